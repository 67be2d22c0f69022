''' <summary>
''' One option item of a work type as the work type dialogs edit it. InitialValue holds the text
''' shown for the button default: "Default", "Blank" or "Last input value".
''' </summary>
Public Class OptionItem
    Public isInput As Boolean
    Public Label As String
    Public DefaultValue As String
    Public InitialValue As String
    Public BeginPosition As Integer
    Public EndPosition As Integer
End Class
