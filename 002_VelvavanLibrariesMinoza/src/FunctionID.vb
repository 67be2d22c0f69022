''' <summary>
''' Button functions are below 32. Foot switch functions run from 32 (FootSWRevButton) in the order
''' of the foot pedal list.
''' </summary>
Public Enum FunctionID As Integer
    Disable = 0
    FolderButton
    PriorityMode
    Information
    RecordingMode
    MicSenseMode
    VCVAMode
    MenuButton
    PendingButton
    FileLock
    InsertRecMode
    NewButton
    VerbalButton
    IndexButton
    DisplayButton
    SpeedButton
    FileCopy
    FolderCopy
    AllCopy
    WifiButton
    FootSWRevButton = 32
    FootSWPlayButton
    FootSWFfButton
    FootSWRecButton
    FootSWStopButton
    FootSWNewButton
    FootSWButtonDisable
    FootSWInsertButton
    FootSWIndexButton
    FootSWPriorityButton
    FootSWEofBof
    FootSWContinuousPush
    FootSWNormal
End Enum
