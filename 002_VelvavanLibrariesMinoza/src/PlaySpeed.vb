''' <summary>
''' Integer enum with a single member, Normal, whose value is 0.
''' </summary>
Public Enum PlaySpeed As Integer
    Normal = 0
End Enum
