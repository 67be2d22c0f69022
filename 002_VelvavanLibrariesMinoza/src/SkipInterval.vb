''' <summary>
''' Integer enum with one member, FileSkip, at 0, an unset field's value.
''' </summary>
Public Enum SkipInterval As Integer
    FileSkip = 0
End Enum
