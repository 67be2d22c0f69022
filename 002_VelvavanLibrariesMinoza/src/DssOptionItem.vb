''' <summary>
''' One option item of a DSS file: its label (name) and its value (id).
''' </summary>
Public Structure DssOptionItem
    Public name As String
    Public id As String
End Structure
