''' <summary>
''' Byte order as Integer values; LittleEndian, 0, is the only value defined.
''' </summary>
Public Enum EndianInf As Integer
    LittleEndian = 0
End Enum
