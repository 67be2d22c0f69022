''' <summary>
''' Holds only UnSupport, &amp;HFA, the unsupported marker that other setting enums share.
''' </summary>
Public Enum LEDControlMode As Integer
    UnSupport = &HFA
End Enum
