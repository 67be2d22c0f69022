''' <summary>
''' Integer enum whose one member, Nomal, is 0 and so the default.
''' </summary>
Public Enum PlaySpeedMode As Integer
    Nomal = 0
End Enum
