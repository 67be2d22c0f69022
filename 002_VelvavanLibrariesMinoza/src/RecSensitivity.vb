''' <summary>
''' The SDK's RecSensitivity uses the same numbers.
''' </summary>
Public Enum RecSensitivity As Integer
    Dictation = 0
    Conference
End Enum
