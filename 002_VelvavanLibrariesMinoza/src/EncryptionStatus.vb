''' <summary>
''' MinozaController treats any value other than NotEncrypted, 0, as encrypted.
''' </summary>
Public Enum EncryptionStatus As Integer
    NotEncrypted = 0
End Enum
