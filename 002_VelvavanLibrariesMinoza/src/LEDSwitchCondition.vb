''' <summary>
''' LED switch conditions numbered from 0; UnSupport sits apart at &amp;HFA.
''' </summary>
Public Enum LEDSwitchCondition As Integer
    UnSupport = &HFA
    [Off] = 0
End Enum
