' STAND-IN for the DPM recorder SDK (COM type library DPMCONTROLLib), which this machine lacks.
' No device is involved: a folder plays the recorder (see DPMControlClass.vb).
' This file: the enums and interfaces that 001_VelvavanLibrariesDPM and 003_DPMOffload use, and
' nothing else. The numbers are the ones the callers imply (combo positions, literals, CType(26..28),
' CType(14)); elsewhere they are only distinct. The files spell some members in up to four ways
' (dpmXxx, dpmType_Xxx, DpmdXXX on load in DPMConfig.LoadSettings, DPM_XXX on save in
' DPMConfig.SaveSettings): the spellings of one member share one value, so that a setting saved
' is the one loaded.

Namespace DPMCONTROLLib

    Public Enum dpmButtonEventId
        dpmButtonEventFile = 1
    End Enum

    ' The files name only the disconnected state; the control reports 1 while connected.
    Public Enum dpmDeviceStatus
        dpmDeviceDisconnected = 0
    End Enum

    Public Enum dpmSymbols
        dpmSymbolOK = 0
        dpmSymbolError = 1
        dpmSymbolDownload = 2
    End Enum

    Public Enum dpmAudioFormat
        dpmAudioFormatWav = 0
    End Enum

    ' The values of IDPMDeviceSettings.DownloadFilter (DPMConfig writes its own DownloadFilter, of the same values).
    Public Enum dpmDownloadFilter
        dpmDownloadFilterAll = 0
        dpmDownloadFilterEOL = 1
        dpmDownloadFilterSelection = 2
        dpmDownloadFilterPrefix = 3
    End Enum

    ' 26, 27 and 28 are the 8000-series layout (DPMConfig.AvailableSettings matches them by number; 28 also gets
    ' "Scan barcode"). DPMConfig.Events names that trio DS_2600/7000/8000 and 003 names its own
    ' 8000-series trio Voice8000/Prompter7000/Prompter8000: both are put on 26..28, in the order
    ' the files list them. The other types only need to be distinct and outside 26..28.
    Public Enum dpmDeviceType
        dpmMicroModule = 1
        dpmMicroModule2 = 2
        dpmMicroModuleDR = 3
        dpmMicroModuleDR2 = 4
        dpmMicronia = 5
        dpmMicronia2 = 6
        dpmPocketDictRS = 7
        dpmPocketDictLight = 8
        dpmPocketDictLightST = 9
        DPM_DEV_DS5100_MIKEP = 10
        DPM_DEV_DS5100_MIKEP_TOUCH = 11
        DPM_DEV_DS8100_ODIN = 12
        dpmDeviceType_ProMobile_8000_Series = 20
        dpmDeviceType_ProMobile_8000_Stand = 21
        dpmDeviceType_ProMobile_DS_8500 = 22
        dpmDeviceType_ProMobile_8000_II = 23
        dpmDeviceType_DS_2600_Series = 26
        dpmDeviceType_DS_7000_Series = 27
        dpmDeviceType_DS_8000_Series = 28
        dpmDeviceVoice8000 = 26
        dpmDevicePrompter7000 = 27
        dpmDevicePrompter8000 = 28
    End Enum

    ' The format combos are matched by value: distinct values are all that counts.
    Public Enum dpmCompressionMode
        dpmCompressionNone = 0
        dpmDss1Sp = 1
        dpmDss1Lp = 2
        dpmDs2Qp = 3
        dpmCompression7000ADPCM = 4
        dpmMp3Hq = 5
        dpmMp3Xhq = 6
        dpmPcmStereo = 7
        dpmPcmMono = 8
        dpmMp3Stereo = 9
        dpmCompressionMode_Four = 10
    End Enum

    ' Combos "Low", "Standard", "High" use the value as position; the "low" radio saves CONF.
    Public Enum dpmMicrophoneSensitivity
        DpmdLOW = 0
        DPM_MIKESENSITIVITY_CONF = 0
        DpmdMEDIUM = 1
        DPM_MIKESENSITIVITY_NORMAL = 1
        dpmMicrophoneSensitivity_Medium = 1
        DpmdHIGH = 2
        DPM_MIKESENSITIVITY_HIGH = 2
    End Enum

    ' The files use no name here, only the values 0 "Directional" and 1 "360° meeting" (combo
    ' positions); VB needs one member, so this one name is made up.
    Public Enum dpmMicrophoneDirectivity
        dpmMicrophoneDirectivity_Directional = 0
    End Enum

    ' Load shows DpmdPERSONAL in the "Dictate" controls and DpmdUserDefinedProfile in the
    ' "Personal" ones; save writes them as DPM_RECPROF_DICTATE and DPM_RECPROF_PERSONAL.
    Public Enum dpmRecordingProfile
        DpmdPERSONAL = 0
        DPM_RECPROF_DICTATE = 0
        DpmdSPEECHRECOG = 1
        DPM_RECPROF_SPEECHRECOG = 1
        DpmdMEETING = 2
        DPM_RECPROF_MEETING = 2
        DpmdUserDefinedProfile = 3
        DPM_RECPROF_PERSONAL = 3
    End Enum

    Public Enum dpmDevicePosition
        DpmdPOSITIONDESKTOP = 0
        DPM_DEVICE_DESK = 0
        DpmdPOSITIONHANDHELD = 1
        DPM_DEVICE_HAND = 1
    End Enum

    ' No name used: 0 Overwrite, 1 Insert, 2 Append (combo positions); the one name is made up.
    Public Enum dpmEditMode
        dpmEditMode_Overwrite = 0
    End Enum

    ' No name used: 0 Automatic, 1 8 s, 2 20 s, 3 Always on (combo positions); name made up.
    Public Enum dpmBacklight
        dpmBacklight_Automatic = 0
    End Enum

    Public Enum dpmFilenamePrefixType
        dpmFilenamePrefixType_None = 0
        DpmdAUTHORED = 1
        DPM_FILENAMEPREFIXTYPE_AUTHOR = 1
        DpmdUSERDEFINED = 2
        DPM_FILENAMEPREFIXTYPE_CUSTOM = 2
    End Enum

    Public Enum dpmFileCounterSource
        DPM_FILECOUNTERSRC_AUTO = 0
        DPM_FILECOUNTERSRC_CUSTOM = 1
        dpmFileCounterSource_Known = 2
    End Enum

    ' The "standard" radio saves DPM_DISPLAY_STANDARD, the other one DPM_DISPLAY_INVERTED.
    Public Enum dpmAppearance
        DpmdSTANDARD = 0
        DPM_DISPLAY_STANDARD = 0
        dpmAppearance_Standard = 0
        DpmdADVANCED = 1
        DPM_DISPLAY_INVERTED = 1
    End Enum

    ' The "file" radio saves DPM_LOWERAREA_DATETIME.
    Public Enum dpmLowerArea
        DpmdLOWERAREA_AUTHOR = 0
        DPM_LOWERAREA_AUTHOR = 0
        DpmdLOWERAREA_FILE = 1
        DPM_LOWERAREA_DATETIME = 1
        dpmLowerArea_Guide = 2
    End Enum

    ' The "used time" radio saves DPM_TOTALTIME_TOTAL.
    Public Enum dpmTotalTimeType
        DpmdTOTALTIMETYPE_USED = 0
        DPM_TOTALTIME_TOTAL = 0
        dpmTotalTimeType_TotalTime = 0
        DpmdTOTALTIMETYPE_REMAIN = 1
        DPM_TOTALTIME_REMAINING = 1
    End Enum

    ' Load ticks the 24-hour box for 0, save writes 24H for a ticked box.
    Public Enum dpmDateTimeFormat
        DPM_DATETIMEFORMAT_24H = 0
        DPM_DATETIMEFORMAT_12H = 1
        dpmDateTimeFormat_MM_DD_YY_HH_MM_SS = 2
    End Enum

    ' Combo "Alphanumeric", "Keyword" (value = position). The reset value must be a position too.
    Public Enum dpmVoiceCommandType
        DpmdVOICECOMMANDTYPE_ALPHA = 0
        DpmdVOICECOMMANDTYPE_KEYWORD = 1
        dpmVoiceCommandType_Always = 0
    End Enum

    ' Combo of 16 functions, value = position.
    Public Enum dpmFunSettings
        dpmFunSettings_EOL_Insert_DEL = 1
    End Enum

    ' Combo "Philips", "International", "Grundig", "Philips Classic", value = position.
    Public Enum dpmFourPosSwitch
        dpmFourPosSwitch_Recording_Mode = 0
    End Enum

    ' The "keyboard mode" radio loads DpmdBARCODESCAN and saves DPM_BARCODEMODE_SCAN.
    Public Enum dpmBarcodeMode
        DpmdBARCODESCAN = 0
        DPM_BARCODEMODE_SCAN = 0
        DPM_BARCODEMODE_KEYBOARD = 1
        dpmBarcodeMode_Unknown = 2
    End Enum

    ' Combo of 13 buttons, value = position.
    Public Enum dpmBarcodeScanButton
        dpmBarcodeScanButton_Btn7 = 7
    End Enum

    Public Enum dpmDisplayAreaString
        dpmDisplayOff = 0
        dpmDisplayAuthor = 1
        dpmDisplayWorkType = 2
        dpmDisplayComment = 3
        dpmDisplayDelivery = 4
        dpmDisplayBarcode = 5
        dpmDisplayCurrentDateTime = 6
        dpmDisplayCreationDateTime = 7
    End Enum

    Public Enum dpmSmartButtons
        DpmdSMARTBUTTON1 = 0
        DPM_BTN_SMART1 = 0
        DpmdSMARTBUTTON2 = 1
        DPM_BTN_SMART2 = 1
        DpmdSMARTBUTTON3 = 2
        DPM_BTN_SMART3 = 2
    End Enum

    Public Enum dpmRecordingState
        DpmdRECORDINGSTATE_STOPEMPTY = 0
        DPM_RECSTATE_NOFILE = 0
        DpmdRECORDINGSTATE_STOP = 1
        DPM_RECSTATE_STOPPED = 1
        DpmdRECORDINGSTATE_RECORD = 2
        DPM_RECSTATE_RECORDING = 2
        DpmdRECORDINGSTATE_STANDBY = 3
        DPM_RECSTATE_PAUSE = 3
        DpmdRECORDINGSTATE_PLAYBACK = 4
        DPM_RECSTATE_PLAYBACK = 4
    End Enum

    ' Distinct inside each combo; 14 is "Scan barcode" (DPMConfig.AvailableSettings CType(14, ...), no name).
    ' DPM_BTNCFG_NONE, the save's "nothing", is the combos' "<Disabled>".
    Public Enum dpmSmartButtonConfiguration
        dpmSmartButtonDisabled = 0
        DPM_BTNCFG_NONE = 0
        dpmSmartButtonSetIndex = 1
        dpmSmartButtonSetInstruction = 2
        dpmSmartButtonChangeEditMode = 3
        dpmSmartButtonSelectAuthor = 4
        dpmSmartButtonSelectWorktype = 5
        dpmSmartButtonSelectComment = 6
        dpmSmartButtonSelectDelivery = 7
        dpmSmartButtonTogglePriority = 8
        dpmSmartButtonFileInformation = 9
        dpmSmartButtonRecordingProfile = 10
        dpmSmartButtonDeleteFile = 11
        dpmSmartButtonToggleEOL = 12
        dpmSmartButtonCreateNewFile = 13
        dpmSmartButtonMuteSpeaker = 15
        dpmSmartButtonPlaybackSpeed = 16
        dpmBtnMainMenu = 17
        DPM_BTNCFG_CANCEL = 18
        DPM_BTNCFG_START_RECORDING = 19
        DPM_BTNCFG_STOP_RECORDING = 20
        DPM_BTNCFG_PLAY = 21
        DPM_BTNCFG_PAUSE = 22
        DPM_BTNCFG_NEW_FILE = 23
        DPM_BTNCFG_FAST_FORWARD = 24
        DPM_BTNCFG_FAST_FORWARD_FILE = 25
        DPM_BTNCFG_BACKSPACE = 26
        DPM_BTNCFG_INSERT_OVERWRITE = 27
    End Enum

    ' Compared with the rows of DPMConfig's keyword options grid (0 Barcode, 1 Voice Command,
    ' 2 Mandatory). No row is the record row.
    Public Enum dpmKeywordOptions
        dpmKWOBarcodeScan = 0
        dpmKWOScanAction = 1
        dpmKWORecord = 3
    End Enum

    Public Interface IDPMFileList
        Property Path As String
        ReadOnly Property Count As Integer
        ' 1-based; the name of the recording, without its folder.
        Default ReadOnly Property Item(ByVal index As Integer) As String
    End Interface

    Public Interface IDPMFileInfo
        ReadOnly Property FileName As String
        ReadOnly Property Author As String
        ReadOnly Property DictationLength As Integer
        ReadOnly Property FileType As Integer
        ReadOnly Property JobNumber As Integer
        ReadOnly Property Priority As Integer
        ReadOnly Property RecordingStartDate As Date
        ReadOnly Property RecordingStartTime As Date
        ReadOnly Property RecordingEndDate As Date
        ReadOnly Property RecordingEndTime As Date
        ReadOnly Property InstructionFileExists As Boolean
        ReadOnly Property SpokenInstructionList As String
        ReadOnly Property EOL As Boolean
        ReadOnly Property CompressionMode As dpmCompressionMode
        ReadOnly Property BarcodeString As String
        ReadOnly Property IsEncrypted As Boolean
        Property KeywordContentString(ByVal keywordIndex As Integer) As String
    End Interface

    ' The type of IDPMDeviceSettings.RecordingProfile(...): the files never name it.
    Public Interface IDPMRecordingProfile
        Property MicrophoneDirectivity(ByVal position As dpmDevicePosition) As dpmMicrophoneDirectivity
        Property MicrophoneSensitivity As dpmMicrophoneSensitivity
        Property RecordingMode As dpmCompressionMode
    End Interface

    Public Interface IDPMDeviceSettings
        Property DeviceBeep As Boolean
        Property NoiseReduction As Boolean
        Property RecordNotify As Boolean
        Property OneFile As Boolean
        Property VoiceActivation As Boolean
        Property DLSButtonEnabled As Boolean
        Property ProMode As Boolean
        Property RecordingMode As dpmCompressionMode
        Property MicrophoneSensitivity As dpmMicrophoneSensitivity
        Property ActiveRecordingProfile As dpmRecordingProfile
        ReadOnly Property RecordingProfile(ByVal profile As dpmRecordingProfile) As IDPMRecordingProfile
        Property EditMode As dpmEditMode
        Property FileNamePrefixType As dpmFilenamePrefixType
        Property FileNamePrefixString As String
        Property FileCounterSource As dpmFileCounterSource
        Property FileCounter As Integer
        Property Appearance As dpmAppearance
        Property LowerArea As dpmLowerArea
        Property TotalTimeType As dpmTotalTimeType
        Property DateTimeFormat As dpmDateTimeFormat
        Property KeywordDisplayAreaStrings(ByVal area As Integer) As dpmDisplayAreaString
        Property Backlight As dpmBacklight
        ' Integer, not the enums: DPMConfig (Option Strict On) compares them with its own enums.
        Property DownloadMode As Integer
        Property DownloadFilter As Integer
        Property Keyword1String As String
        Property DeleteFilesAfterDownload As Boolean
        Property CueReviewSound As Boolean
        Property SliderJumpBackTime As Integer
        ReadOnly Property KeywordUsageCount As Integer
        ReadOnly Property KeywordContentCount As Integer
        Property KeywordUsageString(ByVal keywordIndex As Integer) As String
        Property KeywordContentString(ByVal keywordIndex As Integer, ByVal contentIndex As Integer) As String
        Property KeywordBarcodeScan(ByVal keywordIndex As Integer) As Boolean
        Property KeywordVoiceCommand(ByVal keywordIndex As Integer) As Boolean
        Property KeywordMandatory(ByVal keywordIndex As Integer) As Boolean
        Property VoiceCommandType(ByVal keywordIndex As Integer) As dpmVoiceCommandType
        Property ScanKeywordsFromBarcode As Boolean
        Property LinkKeywords As Boolean
        Property EOLButtonEnabled As Boolean
        Property InsertButtonEnabled As Boolean
        Property DELButtonEnabled As Boolean
        Property PlusButtonEnabled As Boolean
        Property MinusButtonEnabled As Boolean
        Property SmartButtonConfiguration(ByVal button As dpmSmartButtons, ByVal state As dpmRecordingState) As dpmSmartButtonConfiguration
        Property FunctionKey As dpmFunSettings
        Property FourPosSwitch As dpmFourPosSwitch
        Property BarcodeMode As dpmBarcodeMode
        Property BarcodeScanButton As dpmBarcodeScanButton
        Property ProtectDevice As Boolean
        Property AppendMode As Boolean
        Property ProhibitFileAlteration As Boolean
        Property LockTime As Integer
    End Interface

    Public Interface IDPMDeviceCapabilities
        ReadOnly Property VendorId As Integer
        ReadOnly Property DeviceName As String
        ReadOnly Property DisplayModeCount As Integer
        ReadOnly Property KeywordUsageMax As Integer
        ReadOnly Property KeywordContentMax As Integer
        ReadOnly Property Instruction As Boolean
        ReadOnly Property Priority As Boolean
        ReadOnly Property KeywordsReadOnly As Boolean
        ReadOnly Property RequiredInputType As Integer
        ReadOnly Property UserStringMax As Integer
        ReadOnly Property LinkKeywords As Boolean
        ReadOnly Property ScanKeywordsFromBarcode As Boolean
        ReadOnly Property BarcodeScanButton As Boolean
        ReadOnly Property KeywordBarcodeScan As Boolean
        ReadOnly Property KeywordVoiceCommand As Boolean
        ReadOnly Property KeywordMandatory As Boolean
        ReadOnly Property KeywordVoiceCommandMax(ByVal type As dpmVoiceCommandType) As Integer
        ReadOnly Property QualityPlay As Boolean
        ReadOnly Property BarcodeEvent As Boolean
        ReadOnly Property FunctionKey As Boolean
        ReadOnly Property Encryption As Boolean
        ReadOnly Property Security As Boolean
        ReadOnly Property ProhibitFileAlteration As Boolean
        ReadOnly Property FourPosSwitch As Boolean
    End Interface

    Public Interface IDPMDevice
        Property DeviceSettings As IDPMDeviceSettings
        ReadOnly Property DeviceCapacilities As IDPMDeviceCapabilities ' spelled as DPMConfig.Events.vb:163 has it
        ReadOnly Property DeviceType As dpmDeviceType
        ReadOnly Property MACAddress As String ' the serial number
        ReadOnly Property DriveLetter As String
        ReadOnly Property OEMString As String
        ReadOnly Property FirmwareVersion As String
        ReadOnly Property BuildNumber As Integer
        ReadOnly Property LastButtonEvent As dpmButtonEventId
        ReadOnly Property FileCount As Integer
        ReadOnly Property PUKSet As Boolean
        WriteOnly Property PIN(ByVal pukCode As String) As String
        WriteOnly Property EncryptionPassword(ByVal oldPassword As String) As String
        Sub SynchronizeDateTime()
        Sub DisplaySymbol(ByVal symbol As dpmSymbols)
        Sub ResetToFactoryDefaults()
    End Interface

    Public Interface DPMControl
        Sub Initialize(ByVal flag As Boolean)
        Sub Deinitialize()
        ReadOnly Property DeviceStatus As dpmDeviceStatus
        ReadOnly Property DPMDevice(ByVal deviceId As Integer) As IDPMDevice
        ReadOnly Property FileList As IDPMFileList
        ReadOnly Property FileInfo(ByVal fileName As String) As IDPMFileInfo
        Sub Copy(ByVal source As String, ByVal destination As String, ByVal overwrite As Boolean)
        Sub Move(ByVal source As String, ByVal destinationFolder As String, ByVal overwrite As Boolean)
        Sub Delete(ByVal fileName As String, ByVal flag As Boolean)
        Sub Convert(ByVal source As String, ByVal destination As String, ByVal format As dpmAudioFormat, ByVal flag As Boolean)
        Sub Decrypt(ByVal source As String, ByVal destination As String, ByVal format As dpmAudioFormat, ByVal flag As Boolean, ByVal password As String)
        Sub NewFile(ByVal fileName As String, ByVal password As String, ByVal compression As dpmCompressionMode)
        Sub StartDelayedTasks()
        Function ImportConfigurationFile(ByVal fileName As String) As IDPMDeviceSettings
        Sub ExportConfigurationFile(ByVal fileName As String, ByVal settings As IDPMDeviceSettings)

        Event DPMEventDeviceConnected(ByVal deviceId As Integer)
        Event DPMEventDeviceReady(ByVal deviceId As Integer)
        Event DPMEventDeviceDisconnected(ByVal deviceId As Integer)
        Event DPMEventButton(ByVal deviceId As Integer, ByVal EventId As dpmButtonEventId)
        Event DPMEventError(ByVal deviceId As Integer, ByVal ErrorCode As Integer)
        Event DPMEventProgress(ByVal bstrFileName As String, ByVal PercentComplete As Integer, ByVal PercentSingle As Integer)
    End Interface

End Namespace
