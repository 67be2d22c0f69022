''' <summary>
''' End modes as Integer values; Finish, 0, is the only value defined.
''' </summary>
Public Enum EndMode As Integer
    Finish = 0
End Enum
