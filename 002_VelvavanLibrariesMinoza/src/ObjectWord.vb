''' <summary>
''' Integer enum with one member, Unknown, equal to an unset variable's 0.
''' </summary>
Public Enum ObjectWord As Integer
    Unknown = 0
End Enum
