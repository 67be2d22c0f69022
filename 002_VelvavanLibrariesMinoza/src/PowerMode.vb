''' <summary>
''' Only UnSupport, at &amp;HFA, is defined; a default 0 matches no member.
''' </summary>
Public Enum PowerMode As Integer
    UnSupport = &HFA
End Enum
