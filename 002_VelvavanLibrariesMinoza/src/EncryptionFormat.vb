''' <summary>
''' UnSupport sits at &amp;HFA, apart from the 0-based values that follow. The SDK's
''' EncryptionFormat uses the same numbers.
''' </summary>
Public Enum EncryptionFormat As Integer
    UnSupport = &HFA
    Standard = 0
    High
End Enum
