''' <summary>
''' UnSupport sits at &amp;HFA; the classic SDK value &amp;HFAFA is mapped to it and back.
''' </summary>
Public Enum PlayMode As Integer
    UnSupport = &HFA
    File = 0
End Enum
