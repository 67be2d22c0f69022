''' <summary>
''' Internal and Removal are also the volume indexes 0 and 1. UnSupport sits at &amp;HFA.
''' </summary>
Public Enum MediaSetting As Integer
    UnSupport = &HFA
    Internal = 0
    Removal
End Enum
