#Region "structure"
''' <summary>
''' Job Database Information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the JobDatabaseInfo structure.            
''' </remarks>
Public Class JobDatabaseInfo
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Indicates the priority level block.
    ''' </summary>
    Public priorityLevel As Byte = 0
    ''' <summary>
    ''' Index number of author ID.  
    ''' <remarks>If this index value is set to "0xFF", the selection in this parameter is "No setting" that corresponds to the item is not set.  This parameter uses the <paramref name="noAuthorIDNumber"/> value.</remarks> 
    ''' </summary>
    Public authorIDNumber As Byte = 255  '0xFF
    ''' <summary>
    ''' Index number of work type name.
    ''' <remarks>If this index value is set to "0xFF", the selection in this parameter is "No setting" that corresponds to the item is not set.  This parameter uses the <paramref name="noWorkTypeIDNumber"/> value.</remarks> 
    ''' </summary>
    Public workTypeIDNumber As Byte = 255 '0xFF
    ''' <summary>
    ''' Work Type ID String size.  
    ''' </summary>
    Public workTypeIDSize As UShort = 0
    ''' <summary>
    '''Selected work type ID.  
    ''' </summary>
    Public workTypeID As String = ""

    ''' <summary>
    ''' Indicates an author ID number that is no setting.
    ''' </summary>
    Public Const noAuthorIDNumber As Byte = 255   '0xFF

    ''' <summary>
    ''' Indicates a work type ID number that is no setting.
    ''' </summary>
    Public Const noWorkTypeIDNumber As Byte = 255   '0xFF

End Class
#End Region
