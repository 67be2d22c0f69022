''' <summary>
''' Integer enum whose one member, Unknown, sits at 0, the default.
''' </summary>
Public Enum ProcessWord As Integer
    Unknown = 0
End Enum
