''' <summary>
''' Allowed is 0 and Denied is 1, numbered implicitly from zero.
''' </summary>
Public Enum EditFlag As Integer
    Allowed = 0
    Denied
End Enum
