''' <summary>
''' Integer enum holding only UnKnown at 0, so a new field reads UnKnown.
''' </summary>
Public Enum PedalEventMode As Integer
    UnKnown = 0
End Enum
