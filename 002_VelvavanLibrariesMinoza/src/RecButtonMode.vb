''' <summary>
''' UnSupport sits at &amp;HFA, apart from the 0-based values that follow. The SDK's RecButtonMode
''' uses the same numbers.
''' </summary>
Public Enum RecButtonMode As Integer
    UnSupport = &HFA
    ContinuousPress = 0
    NormalPress
End Enum
