''' <summary>
''' Countries as Integer values; Japan, 0, is the only value defined.
''' </summary>
Public Enum Country As Integer
    Japan = 0
End Enum
