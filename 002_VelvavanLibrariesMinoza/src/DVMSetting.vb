''' <summary>
''' Off, value 0, is the only member, its name written in brackets.
''' </summary>
Public Enum DVMSetting As Integer
    [Off] = 0
End Enum
