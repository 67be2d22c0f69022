''' <summary>
''' UnSupport sits at &amp;HFA, apart from the 0-based values that follow. The SDK's LockSetting
''' uses the same numbers.
''' </summary>
Public Enum LockSetting As Integer
    UnSupport = &HFA
    Unlock = 0
    Lock
End Enum
