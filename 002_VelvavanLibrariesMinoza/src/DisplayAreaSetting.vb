''' <summary>
''' UnSupport sits at &amp;HFA, apart from the 0-based values that follow. Values are written to the
''' device as bytes.
''' </summary>
Public Enum DisplayAreaSetting As Integer
    UnSupport = &HFA
    BLANK = 0
    FileName
    AuthorID
    WorkType
    LevelMeter
    RecordingTime
    OptionItem1
    OptionItem2
    OptionItem3
    OptionItem4
    OptionItem5
    OptionItem6
    OptionItem7
    OptionItem8
    OptionItem9
    OptionItem10
End Enum
