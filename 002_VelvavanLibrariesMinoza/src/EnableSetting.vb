''' <summary>
''' UnSupport sits at &amp;HFA, apart from the 0-based values that follow. The SDK's EnableSetting
''' uses the same numbers.
''' </summary>
Public Enum EnableSetting As Integer
    UnSupport = &HFA
    Disable = 0
    Enable
End Enum
