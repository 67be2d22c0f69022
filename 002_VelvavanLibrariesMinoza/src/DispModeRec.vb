''' <summary>
''' Each value is the bit number of its mode in the display support mask. UnSupport sits at
''' &amp;HFA.
''' </summary>
Public Enum DispModeRec As Integer
    UnSupport = &HFA
    LevelMeter = 0
    MemoryBar
    RecordingTime
    RemainingRecordingTime
End Enum
