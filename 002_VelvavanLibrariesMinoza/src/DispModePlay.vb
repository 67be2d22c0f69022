''' <summary>
''' Each value is the bit number of its mode in the display support mask (PlaybackTime bit 0 to TIME
''' bit 11). A Down value adds &amp;H80 to its mode. UnSupport sits at &amp;HFA.
''' </summary>
Public Enum DispModePlay As Integer
    UnSupport = &HFA
    PlaybackTime = 0
    SeekBar = 1
    FileLength = 2
    FileName = 3
    TagInfo = 4
    RecDate = 5
    RecTime = 6
    RecDateTime = 7
    Comment = 8
    RemainingRecordingTime = 9
    Worktype = 10
    TIME = 11
    DownPlaybackTime = &H80
    DownSeekBar = &H81
    DownFileLength = &H82
    DownFileName = &H83
    DownTagInfo = &H84
    DownRecDate = &H85
    DownRecTime = &H86
    DownRecDateTime = &H87
    DownComment = &H88
    DownRemainingRecordingTime = &H89
    DownWorktype = &H8A
    DownTIME = &H8B
End Enum
