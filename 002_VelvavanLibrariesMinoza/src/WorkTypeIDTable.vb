#Region "structure"
''' <summary>
''' Work Type ID table information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the WorkTypeIDTable structure.
''' </remarks>
Public Class WorkTypeIDTable
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Maximum number of Work Type IDs sustained by the work type list.
    ''' </summary>
    Public maxWorkTypeID As UShort = 0
    ''' <summary>
    ''' The size size.
    ''' </summary>
    ''' <remarks>
    ''' The number of the remaining multi byte characters available in the <paramref name="workTypeIDList" /> field.
    ''' </remarks>
    Public workTypeIDSize As UShort = 0
    ''' <summary>
    ''' The number of stored Work Type IDs.
    ''' </summary>
    Public workTypeIDEntry As UShort = 0
    ''' <summary>
    ''' Array of worktypeId.
    ''' </summary>
    Public workTypeIDList() As String = Nothing
End Class
#End Region
