''' <summary>
''' Its only member, UnSupport, is &amp;HFA, so a zero value names nothing.
''' </summary>
Public Enum PlayOptionArbiter As Integer
    UnSupport = &HFA
End Enum
