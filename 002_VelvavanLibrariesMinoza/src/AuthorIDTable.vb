Option Explicit On 
#Region "structure"
''' <summary>
''' Author ID table information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the AuthorIDTable structure.
''' </remarks>
Public Class AuthorIDTable
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Maximum number of Author IDs sustained by the active profile.
    ''' </summary>
    Public maxAuthorID As UShort = 0
    ''' <summary>
    ''' The size size.
    ''' </summary>
    ''' <remarks>
    ''' The number of the remaining multi byte characters available in the <paramref name="authorIDList" /> field.
    ''' </remarks>
    Public authorIDSize As UShort = 0
    ''' <summary>
    ''' The number of stored Author IDs.
    ''' </summary>
    Public authorIDEntry As UShort = 0
    ''' <summary>
    ''' Array of authorId.
    ''' </summary>
    Public authorIDList() As String = Nothing
End Class
#End Region
