#Region "structure"
''' <summary>
''' Option item ID table information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the OptionItemIDTable structure.
''' </remarks>
Public Class OptionItemIDTable
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Maximum number of option item IDs sustained by the work type list.        
    ''' </summary>
    Public maxOptionItem As UShort = 0
    ''' <summary>
    ''' The size size.
    ''' </summary>
    ''' <remarks>
    ''' The number of the remaining Single byte characters available in the <paramref name="optionItemIDList" /> field.
    ''' </remarks>
    Public optionItemSize As UShort = 0
    ''' <summary>
    ''' The number of stored Option item IDs.
    ''' </summary>
    Public optionItemEntry As UShort = 0
    ''' <summary>
    ''' Array of optionItem.
    ''' </summary>
    ''' <remarks>
    ''' The string specified in this field cannot control.
    ''' <para>It is just a text that is used as a parameter for start/stop barcode.</para>
    ''' <para>Character "#" is already included in the string specified in this field.</para>
    ''' </remarks>
    Public optionItemIDList() As String = Nothing
End Class
#End Region
