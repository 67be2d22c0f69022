''' <summary>
''' Holds only UnSupport at &amp;HFA, the unsupported marker other enums share.
''' </summary>
Public Enum BeepSound As Integer
    UnSupport = &HFA
End Enum
