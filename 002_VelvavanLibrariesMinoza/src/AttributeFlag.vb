''' <summary>
''' Unsigned 32-bit attribute value where 0 is writable and 1 read-only.
''' </summary>
Public Enum AttributeFlag As UInt32
    Writable = 0
    [ReadOnly] = 1
End Enum
