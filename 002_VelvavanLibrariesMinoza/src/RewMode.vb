''' <summary>
''' Integer enum with one member, Nomal, set to 0.
''' </summary>
Public Enum RewMode As Integer
    Nomal = 0
End Enum
