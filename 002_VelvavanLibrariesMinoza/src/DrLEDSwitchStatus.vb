''' <summary>
''' Off is 0 and On is 1; both names are written in brackets.
''' </summary>
Public Enum DrLEDSwitchStatus As Integer
    [Off] = 0
    [On] = 1
End Enum
