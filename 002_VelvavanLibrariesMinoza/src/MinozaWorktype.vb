''' <summary>
''' One work type entry as ucWorktypeList shows and edits it; the entry rides in the list item's
''' Tag.
''' </summary>
Public Class MinozaWorktype
    Public isActive As Boolean
    Public ID As String
    Public Barcode As BarcodeOption
    Public Optionitems As New List(Of OptionItem)
End Class
