''' <summary>
''' Integer enum with a single member, Low, whose value is 0.
''' </summary>
Public Enum VoiceGuidVolume As Integer
    Low = 0
End Enum
