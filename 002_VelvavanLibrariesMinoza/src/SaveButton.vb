''' <summary>
''' Integer enum whose only member, NewOrFolder, is 0, the default.
''' </summary>
Public Enum SaveButton As Integer
    NewOrFolder = 0
End Enum
