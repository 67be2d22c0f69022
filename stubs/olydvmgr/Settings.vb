' Stand-in for the Minoza recorder SDK (olydvmgr): the recorder information and settings objects
' handed out by QueryODIInterface. The information is fixed; the settings start from the device
' defaults below and are kept in the recorder's device.ini (see SettingsBase).

Namespace olydvmgr

    ''' <summary>
    ''' What the recorder tells about itself (fixed values, apart from model, serial number and
    ''' IDs, which are the device's). No voice guidance files and no icons.
    ''' </summary>
    Friend Class RecorderInfo
        Inherits SettingsBase
        Implements IOLDMRecorderCoreInfo, IOLDMRecorderCoreInfo5, IOLDMDisplaySupportInfo, IOLDMPlaybackSupportInfo,
            IOLDMRecordSupportInfo, IOLDMRecordVoiceGuidance, IOLDMRecordIconData

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMRecorderCoreInfo5.Version, IOLDMDisplaySupportInfo.Version,
            IOLDMPlaybackSupportInfo.Version, IOLDMRecordSupportInfo.Version, IOLDMRecordVoiceGuidance.Version, IOLDMRecordIconData.Version

        ' The HID product ID of the recorder.
        Public ReadOnly Property ProductIDSub As UInteger = 1 Implements IOLDMRecorderCoreInfo.ProductIDSub
        Public ReadOnly Property ProductIDSub5 As UShort = 1 Implements IOLDMRecorderCoreInfo5.ProductIDSub

        Public ReadOnly Property ModelName As String Implements IOLDMRecorderCoreInfo5.ModelName
            Get
                Return Recorder.Model
            End Get
        End Property

        Public ReadOnly Property SerialNumber As String Implements IOLDMRecorderCoreInfo5.SerialNumber
            Get
                Return Recorder.SerialNumber
            End Get
        End Property

        Public ReadOnly Property VenderID As UShort Implements IOLDMRecorderCoreInfo5.VenderID
            Get
                Return CUShort(Recorder.VenderID)
            End Get
        End Property

        Public ReadOnly Property ProductIDMain As UShort Implements IOLDMRecorderCoreInfo5.ProductIDMain
            Get
                Return CUShort(Recorder.ProductID)
            End Get
        End Property

        Public ReadOnly Property ButtonType As Byte = 1 Implements IOLDMRecorderCoreInfo5.ButtonType
        Public ReadOnly Property Country As Byte = 0 Implements IOLDMRecorderCoreInfo5.Country
        Public ReadOnly Property EncoderFormatEx As UInteger = 0 Implements IOLDMRecorderCoreInfo5.EncoderFormatEx
        Public ReadOnly Property EndianInf As Byte = 0 Implements IOLDMRecorderCoreInfo5.EndianInf
        Public ReadOnly Property ExternalMicInf As Byte = 0 Implements IOLDMRecorderCoreInfo5.ExternalMicInf
        Public ReadOnly Property ImageFormat As UShort = 0 Implements IOLDMRecorderCoreInfo5.ImageFormat
        Public ReadOnly Property LanguageInf As UShort = 0 Implements IOLDMRecorderCoreInfo5.LanguageInf
        Public ReadOnly Property MaxLCDContrast As Byte = 10 Implements IOLDMRecorderCoreInfo5.MaxLCDContrast
        Public ReadOnly Property MaxVolume As Byte = 30 Implements IOLDMRecorderCoreInfo5.MaxVolume
        Public ReadOnly Property MusicFolderFormatEx As UInteger = 0 Implements IOLDMRecorderCoreInfo5.MusicFolderFormatEx
        Public ReadOnly Property MusicFuncInf As Byte = 0 Implements IOLDMRecorderCoreInfo5.MusicFuncInf
        Public ReadOnly Property NumOfMaxFile As UShort = 200 Implements IOLDMRecorderCoreInfo5.NumOfMaxFile
        Public ReadOnly Property NumOfMaxMusicFolder As UShort = 0 Implements IOLDMRecorderCoreInfo5.NumOfMaxMusicFolder
        Public ReadOnly Property NumOfMaxPINPermission As Byte = 10 Implements IOLDMRecorderCoreInfo5.NumOfMaxPINPermission
        Public ReadOnly Property NumOfMaxVoiceFolder As UShort = 5 Implements IOLDMRecorderCoreInfo5.NumOfMaxVoiceFolder
        Public ReadOnly Property NumOfSupportMusicFolderTree As Byte = 0 Implements IOLDMRecorderCoreInfo5.NumOfSupportMusicFolderTree
        Public ReadOnly Property OptionInf As UShort = 0 Implements IOLDMRecorderCoreInfo5.OptionInf
        Public ReadOnly Property PodCastInf As UShort = 0 Implements IOLDMRecorderCoreInfo5.PodCastInf
        Public ReadOnly Property PowerSaveTimerSetting As UShort = 0 Implements IOLDMRecorderCoreInfo5.PowerSaveTimerSetting
        Public ReadOnly Property SaveButton As Byte = 0 Implements IOLDMRecorderCoreInfo5.SaveButton
        Public ReadOnly Property SupportBeepEvent As UShort = 0 Implements IOLDMRecorderCoreInfo5.SupportBeepEvent
        Public ReadOnly Property SupportDownloadFileType As Byte = 0 Implements IOLDMRecorderCoreInfo5.SupportDownloadFileType
        Public ReadOnly Property SupportDSSMode As UShort = 0 Implements IOLDMRecorderCoreInfo5.SupportDSSMode
        Public ReadOnly Property SupportMediaChange As UShort = 0 Implements IOLDMRecorderCoreInfo5.SupportMediaChange
        Public ReadOnly Property SupportPINPermissionTiming As Byte = 0 Implements IOLDMRecorderCoreInfo5.SupportPINPermissionTiming
        Public ReadOnly Property SupportSliderType As UShort = 0 Implements IOLDMRecorderCoreInfo5.SupportSliderType

        ' Modes the recorder can be switched to: 1 storage, 2 HID and audio, 8 composite.
        Public ReadOnly Property SupportUSBMode As UShort = 11 Implements IOLDMRecorderCoreInfo5.SupportUSBMode
        Public ReadOnly Property USBClassInf As UShort = 0 Implements IOLDMRecorderCoreInfo5.USBClassInf
        Public ReadOnly Property VoiceFolderFormatEx As UInteger = 0 Implements IOLDMRecorderCoreInfo5.VoiceFolderFormatEx

        Public ReadOnly Property MusicModePlay As UShort = 0 Implements IOLDMDisplaySupportInfo.MusicModePlay
        Public ReadOnly Property VoiceModePlay As UShort = 0 Implements IOLDMDisplaySupportInfo.VoiceModePlay
        Public ReadOnly Property VoiceModeRec As UShort = 0 Implements IOLDMDisplaySupportInfo.VoiceModeRec

        Public ReadOnly Property AlaramScheduleSetting As UShort = 0 Implements IOLDMPlaybackSupportInfo.AlaramScheduleSetting
        Public ReadOnly Property AlarmPattern As Byte = 0 Implements IOLDMPlaybackSupportInfo.AlarmPattern
        Public ReadOnly Property AlarmSound As Byte = 0 Implements IOLDMPlaybackSupportInfo.AlarmSound
        Public ReadOnly Property BackSkipSetting As UShort = 0 Implements IOLDMPlaybackSupportInfo.BackSkipSetting
        Public ReadOnly Property EqualizerMode As UShort = 0 Implements IOLDMPlaybackSupportInfo.EqualizerMode
        Public ReadOnly Property ForwardSkipSetting As UShort = 0 Implements IOLDMPlaybackSupportInfo.ForwardSkipSetting
        Public ReadOnly Property MaxEqualizer As Byte = 0 Implements IOLDMPlaybackSupportInfo.MaxEqualizer
        Public ReadOnly Property MaxPlaySpeed As Byte = 0 Implements IOLDMPlaybackSupportInfo.MaxPlaySpeed
        Public ReadOnly Property MinPlaySpeed As Byte = 0 Implements IOLDMPlaybackSupportInfo.MinPlaySpeed
        Public ReadOnly Property MusicPlayMode As UShort = 0 Implements IOLDMPlaybackSupportInfo.MusicPlayMode
        Public ReadOnly Property PlaySpeed As Byte = 0 Implements IOLDMPlaybackSupportInfo.PlaySpeed
        Public ReadOnly Property SupportEuphonyMode As Byte = 0 Implements IOLDMPlaybackSupportInfo.SupportEuphonyMode
        Public ReadOnly Property VoicePlayMode As UShort = 0 Implements IOLDMPlaybackSupportInfo.VoicePlayMode
        Public ReadOnly Property WowTechnology As Byte = 0 Implements IOLDMPlaybackSupportInfo.WowTechnology

        Public ReadOnly Property PlayOptionArbiterInfo(ByVal index As UInteger) As UInteger Implements IOLDMPlaybackSupportInfo.PlayOptionArbiterInfo
            Get
                Return 0UI
            End Get
        End Property

        Public ReadOnly Property RecMode As UInteger = 0 Implements IOLDMRecordSupportInfo.RecMode
        Public ReadOnly Property RecSensitivityMode As Byte = 0 Implements IOLDMRecordSupportInfo.RecSensitivityMode
        Public ReadOnly Property RecTimerSetting As UShort = 0 Implements IOLDMRecordSupportInfo.RecTimerSetting
        Public ReadOnly Property SupportRecMode As Byte = 0 Implements IOLDMRecordSupportInfo.SupportRecMode

        Public ReadOnly Property NumOfVoiceGuidanceFile As UShort = 0 Implements IOLDMRecordVoiceGuidance.NumOfVoiceGuidanceFile
        Public ReadOnly Property VoiceGuidLanguage As UShort = 0 Implements IOLDMRecordVoiceGuidance.VoiceGuidLanguage

        Public Function EnumVoiceGuidanceFile(ByRef fileName As String) As Byte Implements IOLDMRecordVoiceGuidance.EnumVoiceGuidanceFile
            fileName = ""
            Return 0
        End Function

        ' One byte of icon data (the callers size their buffer from it) and no icons.
        Public ReadOnly Property IconDataSize As UShort = 1 Implements IOLDMRecordIconData.IconDataSize
        Public ReadOnly Property NumOfIconEntry As UShort = 0 Implements IOLDMRecordIconData.NumOfIconEntry

        Public Sub GetIconData(ByRef iconData As Byte) Implements IOLDMRecordIconData.GetIconData
            iconData = 0
        End Sub

        Public ReadOnly Property IconHandle(ByVal index As UShort) As IntPtr Implements IOLDMRecordIconData.IconHandle
            Get
                Return IntPtr.Zero
            End Get
        End Property
    End Class

    ' The author ID and the clock are the recorder's own (shared with IOLDMDVRConfiguration).
    Friend Class GeneralMenuInfo
        Inherits SettingsBase
        Implements IOLDMGeneralMenuInfo

        Private Property AuthorID As String Implements IOLDMGeneralMenuInfo.AuthorID
            Get
                Return Recorder.AuthorID
            End Get
            Set(ByVal value As String)
                Recorder.AuthorID = value
            End Set
        End Property

        Private Property ClockData As Date Implements IOLDMGeneralMenuInfo.ClockData
            Get
                Return Recorder.Clock
            End Get
            Set(ByVal value As Date)
                Recorder.Clock = value
            End Set
        End Property

        Public ReadOnly Property AuthorIDSize As UShort = 16 Implements IOLDMGeneralMenuInfo.AuthorIDSize
        Public Property AutoDownloadEnable As Byte Implements IOLDMGeneralMenuInfo.AutoDownloadEnable
        Public Property BacklightSetting As Byte Implements IOLDMGeneralMenuInfo.BacklightSetting
        Public Property BeepSetting As Byte Implements IOLDMGeneralMenuInfo.BeepSetting
        Public Property DateDispMode As Byte Implements IOLDMGeneralMenuInfo.DateDispMode
        Public Property ExternalMic As Byte Implements IOLDMGeneralMenuInfo.ExternalMic
        Public Property LcdContrastSettting As Byte = 5 Implements IOLDMGeneralMenuInfo.LcdContrastSettting
        Public Property LcdDispLanguage As Byte Implements IOLDMGeneralMenuInfo.LcdDispLanguage
        Public Property LEDSetting As Byte Implements IOLDMGeneralMenuInfo.LEDSetting
        Public Property PowerSaveTimerSetting As Byte Implements IOLDMGeneralMenuInfo.PowerSaveTimerSetting
        Public Property TimeDispMode As Byte Implements IOLDMGeneralMenuInfo.TimeDispMode
        Public Property UsbChargeEnable As Byte Implements IOLDMGeneralMenuInfo.UsbChargeEnable
        Public Property UsbClassSetting As Byte Implements IOLDMGeneralMenuInfo.UsbClassSetting
        Public Property Volume As Byte = 15 Implements IOLDMGeneralMenuInfo.Volume

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMGeneralMenuInfo.Version

        Public Sub Flush() Implements IOLDMGeneralMenuInfo.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMGeneralMenuInfo.Reset
            RestoreDefaults()
        End Sub
    End Class

    ' Handed out as IOLDMBasicGeneralSetting, used as IOLDMBasicGeneralSetting2.
    Friend Class BasicGeneralSetting
        Inherits SettingsBase
        Implements IOLDMBasicGeneralSetting, IOLDMBasicGeneralSetting2

        Private Property AuthorID As String Implements IOLDMBasicGeneralSetting2.AuthorID
            Get
                Return Recorder.AuthorID
            End Get
            Set(ByVal value As String)
                Recorder.AuthorID = value
            End Set
        End Property

        Private Property Clock As Date Implements IOLDMBasicGeneralSetting2.Clock
            Get
                Return Recorder.Clock
            End Get
            Set(ByVal value As Date)
                Recorder.Clock = value
            End Set
        End Property

        Public Property ActiveMediaLockSetting As Byte Implements IOLDMBasicGeneralSetting2.ActiveMediaLockSetting
        Public Property ActiveMediaSetting As Byte Implements IOLDMBasicGeneralSetting2.ActiveMediaSetting
        Public Property BeepEnableSetting As Byte Implements IOLDMBasicGeneralSetting2.BeepEnableSetting
        Public Property BeepLockSetting As Byte Implements IOLDMBasicGeneralSetting2.BeepLockSetting
        Public Property PriorityLevel As Byte Implements IOLDMBasicGeneralSetting2.PriorityLevel
        Public Property SleepModeLockSetting As Byte Implements IOLDMBasicGeneralSetting2.SleepModeLockSetting
        Public Property SleepModeSetting As Byte Implements IOLDMBasicGeneralSetting2.SleepModeSetting
        Public Property USBModeLockSetting As Byte Implements IOLDMBasicGeneralSetting2.USBModeLockSetting
        Public Property USBModeSetting As Byte Implements IOLDMBasicGeneralSetting2.USBModeSetting

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMBasicGeneralSetting2.Version

        Public Sub Flush() Implements IOLDMBasicGeneralSetting2.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMBasicGeneralSetting2.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class AlarmPlaybackInfo
        Inherits SettingsBase
        Implements IOLDMAlarmPlaybackInfo

        Public ReadOnly Property NumOfMaxAlarmSetup As UShort = 3 Implements IOLDMAlarmPlaybackInfo.NumOfMaxAlarmSetup

        Public Property AlarmEnable(ByVal index As UShort) As Byte Implements IOLDMAlarmPlaybackInfo.AlarmEnable
            Get
                Return GetItem("AlarmEnable", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("AlarmEnable", index, value)
            End Set
        End Property

        Public Property AlarmKindOfSound(ByVal index As UShort) As Byte Implements IOLDMAlarmPlaybackInfo.AlarmKindOfSound
            Get
                Return GetItem("AlarmKindOfSound", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("AlarmKindOfSound", index, value)
            End Set
        End Property

        Public Property AlarmPlayFileExtension(ByVal index As UShort) As String Implements IOLDMAlarmPlaybackInfo.AlarmPlayFileExtension
            Get
                Return GetItem("AlarmPlayFileExtension", index, "")
            End Get
            Set(ByVal value As String)
                SetItem("AlarmPlayFileExtension", index, value)
            End Set
        End Property

        Public Property AlarmPlayFileName(ByVal index As UShort) As String Implements IOLDMAlarmPlaybackInfo.AlarmPlayFileName
            Get
                Return GetItem("AlarmPlayFileName", index, "")
            End Get
            Set(ByVal value As String)
                SetItem("AlarmPlayFileName", index, value)
            End Set
        End Property

        Public Property AlarmPlayFolderNo(ByVal index As UShort) As UShort Implements IOLDMAlarmPlaybackInfo.AlarmPlayFolderNo
            Get
                Return GetItem("AlarmPlayFolderNo", index, CUShort(1))
            End Get
            Set(ByVal value As UShort)
                SetItem("AlarmPlayFolderNo", index, value)
            End Set
        End Property

        Public Property AlarmSchedule(ByVal index As UShort) As Byte Implements IOLDMAlarmPlaybackInfo.AlarmSchedule
            Get
                Return GetItem("AlarmSchedule", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("AlarmSchedule", index, value)
            End Set
        End Property

        Public Property AlarmSetupDate(ByVal index As UShort) As Date Implements IOLDMAlarmPlaybackInfo.AlarmSetupDate
            Get
                Return GetItem("AlarmSetupDate", index, New Date(2000, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetItem("AlarmSetupDate", index, value)
            End Set
        End Property

        Public Property AlarmVolume(ByVal index As UShort) As Byte Implements IOLDMAlarmPlaybackInfo.AlarmVolume
            Get
                Return GetItem("AlarmVolume", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("AlarmVolume", index, value)
            End Set
        End Property

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMAlarmPlaybackInfo.Version

        Public Sub Flush() Implements IOLDMAlarmPlaybackInfo.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMAlarmPlaybackInfo.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class VoiceGuidanceInfo
        Inherits SettingsBase
        Implements IOLDMVoiceGuidanceInfo

        Public Property VoiceGuidanceEnable As Byte Implements IOLDMVoiceGuidanceInfo.VoiceGuidanceEnable
        Public Property VoiceGuidancePlayMode As Byte Implements IOLDMVoiceGuidanceInfo.VoiceGuidancePlayMode
        Public Property VoiceGuidFastPlaySpeed As Byte Implements IOLDMVoiceGuidanceInfo.VoiceGuidFastPlaySpeed
        Public Property VoiceGuidSlowPlaySpeed As Byte Implements IOLDMVoiceGuidanceInfo.VoiceGuidSlowPlaySpeed
        Public Property VoiceGuidVolumeLevel As Byte Implements IOLDMVoiceGuidanceInfo.VoiceGuidVolumeLevel

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMVoiceGuidanceInfo.Version

        Public Sub Flush() Implements IOLDMVoiceGuidanceInfo.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMVoiceGuidanceInfo.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class VoicePlaybackInfo
        Inherits SettingsBase
        Implements IOLDMVoicePlaybackInfo

        Public ReadOnly Property MaxSkipInterval As Byte = 10 Implements IOLDMVoicePlaybackInfo.MaxSkipInterval
        Public Property BackSkipInterval As UShort Implements IOLDMVoicePlaybackInfo.BackSkipInterval
        Public Property FastPlayMode As Byte Implements IOLDMVoicePlaybackInfo.FastPlayMode
        Public Property ForwardSkipInterval As UShort Implements IOLDMVoicePlaybackInfo.ForwardSkipInterval
        Public Property NoiseCancelMode As Byte Implements IOLDMVoicePlaybackInfo.NoiseCancelMode
        Public Property PlayMode As UShort Implements IOLDMVoicePlaybackInfo.PlayMode
        Public Property PlaySpeedMode As Byte Implements IOLDMVoicePlaybackInfo.PlaySpeedMode
        Public Property RewMode As Byte Implements IOLDMVoicePlaybackInfo.RewMode
        Public Property SkipIntervalMode As Byte Implements IOLDMVoicePlaybackInfo.SkipIntervalMode
        Public Property SlowPlayMode As Byte Implements IOLDMVoicePlaybackInfo.SlowPlayMode
        Public Property VoiceFilter As Byte Implements IOLDMVoicePlaybackInfo.VoiceFilter

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMVoicePlaybackInfo.Version

        Public Sub Flush() Implements IOLDMVoicePlaybackInfo.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMVoicePlaybackInfo.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class VoiceRecordInfo
        Inherits SettingsBase
        Implements IOLDMVoiceRecordInfo

        Public Property DvmSetting As Byte Implements IOLDMVoiceRecordInfo.DvmSetting
        Public Property RecMode As Byte Implements IOLDMVoiceRecordInfo.RecMode
        Public Property RecSensitivity As Byte Implements IOLDMVoiceRecordInfo.RecSensitivity
        Public Property VcvaMode As Byte Implements IOLDMVoiceRecordInfo.VcvaMode
        Public Property WindFilter As Byte Implements IOLDMVoiceRecordInfo.WindFilter

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMVoiceRecordInfo.Version

        Public Sub Flush() Implements IOLDMVoiceRecordInfo.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMVoiceRecordInfo.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class VoiceDispInfo
        Inherits SettingsBase
        Implements IOLDMVoiceDispInfo

        Public Property DispModePlay As Byte Implements IOLDMVoiceDispInfo.DispModePlay
        Public Property DispModeRec As Byte Implements IOLDMVoiceDispInfo.DispModeRec

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMVoiceDispInfo.Version

        Public Sub Flush() Implements IOLDMVoiceDispInfo.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMVoiceDispInfo.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class TimerRecordingInfo
        Inherits SettingsBase
        Implements IOLDMTimerRecordingInfo

        Public ReadOnly Property NumOfMaxTimerRecSetup As UShort = 3 Implements IOLDMTimerRecordingInfo.NumOfMaxTimerRecSetup

        Public Property RecordMode(ByVal index As UShort) As Byte Implements IOLDMTimerRecordingInfo.RecordMode
            Get
                Return GetItem("RecordMode", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("RecordMode", index, value)
            End Set
        End Property

        Public Property RecordSensitivity(ByVal index As UShort) As Byte Implements IOLDMTimerRecordingInfo.RecordSensitivity
            Get
                Return GetItem("RecordSensitivity", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("RecordSensitivity", index, value)
            End Set
        End Property

        Public Property RecordStartTime(ByVal index As UShort) As Date Implements IOLDMTimerRecordingInfo.RecordStartTime
            Get
                Return GetItem("RecordStartTime", index, New Date(2000, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetItem("RecordStartTime", index, value)
            End Set
        End Property

        Public Property RecordStopTime(ByVal index As UShort) As Date Implements IOLDMTimerRecordingInfo.RecordStopTime
            Get
                Return GetItem("RecordStopTime", index, New Date(2000, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetItem("RecordStopTime", index, value)
            End Set
        End Property

        Public Property TimerEnable(ByVal index As UShort) As Byte Implements IOLDMTimerRecordingInfo.TimerEnable
            Get
                Return GetItem("TimerEnable", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("TimerEnable", index, value)
            End Set
        End Property

        Public Property TimerRecFolderNo(ByVal index As UShort) As UShort Implements IOLDMTimerRecordingInfo.TimerRecFolderNo
            Get
                Return GetItem("TimerRecFolderNo", index, CUShort(1))
            End Get
            Set(ByVal value As UShort)
                SetItem("TimerRecFolderNo", index, value)
            End Set
        End Property

        Public Property TimerSchedule(ByVal index As UShort) As Byte Implements IOLDMTimerRecordingInfo.TimerSchedule
            Get
                Return GetItem("TimerSchedule", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("TimerSchedule", index, value)
            End Set
        End Property

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMTimerRecordingInfo.Version

        Public Sub Flush() Implements IOLDMTimerRecordingInfo.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMTimerRecordingInfo.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class MusicPlaybackInfo
        Inherits SettingsBase
        Implements IOLDMMusicPlaybackInfo

        Public Property EqualizerMode As Byte Implements IOLDMMusicPlaybackInfo.EqualizerMode
        Public Property EuphonySetting As Byte Implements IOLDMMusicPlaybackInfo.EuphonySetting
        Public Property PlayMode As UShort Implements IOLDMMusicPlaybackInfo.PlayMode
        Public Property RandomMode As Byte Implements IOLDMMusicPlaybackInfo.RandomMode

        Public Property EqualizerSetting(ByVal index As UShort) As Byte Implements IOLDMMusicPlaybackInfo.EqualizerSetting
            Get
                Return GetItem("EqualizerSetting", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("EqualizerSetting", index, value)
            End Set
        End Property

        Public Property WowParameter(ByVal index As UShort) As Byte Implements IOLDMMusicPlaybackInfo.WowParameter
            Get
                Return GetItem("WowParameter", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("WowParameter", index, value)
            End Set
        End Property

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMMusicPlaybackInfo.Version

        Public Sub Flush() Implements IOLDMMusicPlaybackInfo.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMMusicPlaybackInfo.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class MusicDispPlayInfo
        Inherits SettingsBase
        Implements IOLDMMusicDispPlayInfo

        Public Property DispModePlay As Byte Implements IOLDMMusicDispPlayInfo.DispModePlay

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMMusicDispPlayInfo.Version

        Public Sub Flush() Implements IOLDMMusicDispPlayInfo.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMMusicDispPlayInfo.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class CommentTableInfo
        Inherits SettingsBase
        Implements IOLDMCommentTableInfo

        Public ReadOnly Property CommentSize As UShort = 32 Implements IOLDMCommentTableInfo.CommentSize
        Public ReadOnly Property NumOfMaxCommentList As UShort = 10 Implements IOLDMCommentTableInfo.NumOfMaxCommentList
        Public Property NumOfCommentEntry As UShort Implements IOLDMCommentTableInfo.NumOfCommentEntry

        Public Property CommentList(ByVal index As UShort) As String Implements IOLDMCommentTableInfo.CommentList
            Get
                Return GetItem("CommentList", index, "")
            End Get
            Set(ByVal value As String)
                SetItem("CommentList", index, value)
            End Set
        End Property

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMCommentTableInfo.Version

        Public Sub Flush() Implements IOLDMCommentTableInfo.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMCommentTableInfo.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class FolderTableInfo
        Inherits SettingsBase
        Implements IOLDMFolderTableInfo

        Public ReadOnly Property FolderNameSize As UShort = 16 Implements IOLDMFolderTableInfo.FolderNameSize
        Public ReadOnly Property NumOfMaxFolderNameTemplate As UShort = 10 Implements IOLDMFolderTableInfo.NumOfMaxFolderNameTemplate
        Public Property NumOfFolderTemplateEntry As UShort Implements IOLDMFolderTableInfo.NumOfFolderTemplateEntry

        Public Property FolderTemplate(ByVal index As UShort) As String Implements IOLDMFolderTableInfo.FolderTemplate
            Get
                Return GetItem("FolderTemplate", index, "")
            End Get
            Set(ByVal value As String)
                SetItem("FolderTemplate", index, value)
            End Set
        End Property

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMFolderTableInfo.Version

        Public Sub Flush() Implements IOLDMFolderTableInfo.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMFolderTableInfo.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class JobDatabaseInfo
        Inherits SettingsBase
        Implements IOLDMJobDatabaseInfo

        Public ReadOnly Property WorkTypeIDSize As UShort = 16 Implements IOLDMJobDatabaseInfo.WorkTypeIDSize
        Public Property AuthorIDNumber As Byte Implements IOLDMJobDatabaseInfo.AuthorIDNumber
        Public Property PriorityLevel As Byte Implements IOLDMJobDatabaseInfo.PriorityLevel
        Public Property WorkTypeID As String Implements IOLDMJobDatabaseInfo.WorkTypeID
        Public Property WorkTypeIDNumber As Byte Implements IOLDMJobDatabaseInfo.WorkTypeIDNumber

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMJobDatabaseInfo.Version

        Public Sub Flush() Implements IOLDMJobDatabaseInfo.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMJobDatabaseInfo.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class AuthorIDTable
        Inherits SettingsBase
        Implements IOLDMAuthorIDTable

        Public ReadOnly Property AuthorIDSize As UShort = 16 Implements IOLDMAuthorIDTable.AuthorIDSize
        Public ReadOnly Property NumOfMaxAuthorID As UShort = 10 Implements IOLDMAuthorIDTable.NumOfMaxAuthorID
        Public Property NumOfAuthorEntry As UShort Implements IOLDMAuthorIDTable.NumOfAuthorEntry

        Public Property AuthorID(ByVal index As UShort) As String Implements IOLDMAuthorIDTable.AuthorID
            Get
                Return GetItem("AuthorID", index, "")
            End Get
            Set(ByVal value As String)
                SetItem("AuthorID", index, value)
            End Set
        End Property

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMAuthorIDTable.Version

        Public Sub Flush() Implements IOLDMAuthorIDTable.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMAuthorIDTable.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class WorktypeIDTable
        Inherits SettingsBase
        Implements IOLDMWorktypeIDTable

        Public ReadOnly Property WorkTypeIDSize As UShort = 16 Implements IOLDMWorktypeIDTable.WorkTypeIDSize
        Public ReadOnly Property NumOfMaxWorktypeID As UShort = 10 Implements IOLDMWorktypeIDTable.NumOfMaxWorktypeID
        Public Property NumOfWorktypeIDEntry As UShort Implements IOLDMWorktypeIDTable.NumOfWorktypeIDEntry

        Public Property WorkTypeID(ByVal index As UShort) As String Implements IOLDMWorktypeIDTable.WorkTypeID
            Get
                Return GetItem("WorkTypeID", index, "")
            End Get
            Set(ByVal value As String)
                SetItem("WorkTypeID", index, value)
            End Set
        End Property

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMWorktypeIDTable.Version

        Public Sub Flush() Implements IOLDMWorktypeIDTable.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMWorktypeIDTable.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class OptionItemIDTable
        Inherits SettingsBase
        Implements IOLDMOptionItemIDTable

        Public ReadOnly Property OptionItemIDSize As UShort = 20 Implements IOLDMOptionItemIDTable.OptionItemIDSize
        Public ReadOnly Property NumOfMaxOptionItemID As UShort = 10 Implements IOLDMOptionItemIDTable.NumOfMaxOptionItemID
        Public Property NumOfOptionItemEntry As UShort Implements IOLDMOptionItemIDTable.NumOfOptionItemEntry

        Public Property OptionItemID(ByVal index As UShort) As String Implements IOLDMOptionItemIDTable.OptionItemID
            Get
                Return GetItem("OptionItemID", index, "")
            End Get
            Set(ByVal value As String)
                SetItem("OptionItemID", index, value)
            End Set
        End Property

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMOptionItemIDTable.Version

        Public Sub Flush() Implements IOLDMOptionItemIDTable.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMOptionItemIDTable.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class BasicPlaybackSetting4
        Inherits SettingsBase
        Implements IOLDMBasicPlaybackSetting4

        Public Property BackSkipIndexSetting As Byte Implements IOLDMBasicPlaybackSetting4.BackSkipIndexSetting
        Public Property BackSkipLockSetting As Byte Implements IOLDMBasicPlaybackSetting4.BackSkipLockSetting
        Public Property BackSkipSetting As UShort Implements IOLDMBasicPlaybackSetting4.BackSkipSetting
        Public Property CueReviewSoundLockSetting As Byte Implements IOLDMBasicPlaybackSetting4.CueReviewSoundLockSetting
        Public Property CueReviewSoundSetting As Byte Implements IOLDMBasicPlaybackSetting4.CueReviewSoundSetting
        Public Property CueReviewSpeedSetting As Byte = 3 Implements IOLDMBasicPlaybackSetting4.CueReviewSpeedSetting
        Public Property FastPlaybackSpeedLockSetting As Byte Implements IOLDMBasicPlaybackSetting4.FastPlaybackSpeedLockSetting
        Public Property FastPlaybackSpeedSetting As Byte Implements IOLDMBasicPlaybackSetting4.FastPlaybackSpeedSetting
        Public Property ForwardSkipIndexSetting As Byte Implements IOLDMBasicPlaybackSetting4.ForwardSkipIndexSetting
        Public Property ForwardSkipLockSetting As Byte Implements IOLDMBasicPlaybackSetting4.ForwardSkipLockSetting
        Public Property ForwardSkipSetting As UShort Implements IOLDMBasicPlaybackSetting4.ForwardSkipSetting
        Public Property PlaybackModeLockSetting As Byte Implements IOLDMBasicPlaybackSetting4.PlaybackModeLockSetting
        Public Property PlaybackModeSetting As Byte Implements IOLDMBasicPlaybackSetting4.PlaybackModeSetting
        Public Property SlowPlaybackSpeedSetting As Byte Implements IOLDMBasicPlaybackSetting4.SlowPlaybackSpeedSetting
        Public Property SpeedModeLockSetting As Byte Implements IOLDMBasicPlaybackSetting4.SpeedModeLockSetting
        Public Property SpeedModeSetting As Byte Implements IOLDMBasicPlaybackSetting4.SpeedModeSetting
        Public Property Volume As Byte = 15 Implements IOLDMBasicPlaybackSetting4.Volume

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMBasicPlaybackSetting4.Version

        Public Sub Flush() Implements IOLDMBasicPlaybackSetting4.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMBasicPlaybackSetting4.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class BasicRecordingSetting
        Inherits SettingsBase
        Implements IOLDMBasicRecordingSetting

        Public Property MicrophoneSensitivityLockSetting As Byte Implements IOLDMBasicRecordingSetting.MicrophoneSensitivityLockSetting
        Public Property MicrophoneSensitivitySetting As Byte Implements IOLDMBasicRecordingSetting.MicrophoneSensitivitySetting
        Public Property RecordingFormatLockSetting As Byte Implements IOLDMBasicRecordingSetting.RecordingFormatLockSetting
        Public Property RecordingFormatSetting As Byte Implements IOLDMBasicRecordingSetting.RecordingFormatSetting
        Public Property VCVAModeLockSetting As Byte Implements IOLDMBasicRecordingSetting.VCVAModeLockSetting
        Public Property VCVAModeSetting As Byte Implements IOLDMBasicRecordingSetting.VCVAModeSetting

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMBasicRecordingSetting.Version

        Public Sub Flush() Implements IOLDMBasicRecordingSetting.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMBasicRecordingSetting.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class BasicDisplaySetting3
        Inherits SettingsBase
        Implements IOLDMBasicDisplaySetting3

        Public Property BacklightLockSetting As Byte Implements IOLDMBasicDisplaySetting3.BacklightLockSetting
        Public Property BacklightSetting As Byte Implements IOLDMBasicDisplaySetting3.BacklightSetting
        Public Property BrightnessLockSetting As Byte Implements IOLDMBasicDisplaySetting3.BrightnessLockSetting
        Public Property BrightnessSetting As Byte = 1 Implements IOLDMBasicDisplaySetting3.BrightnessSetting
        Public Property ContrastLockSetting As Byte Implements IOLDMBasicDisplaySetting3.ContrastLockSetting
        Public Property ContrastSetting As Byte = 5 Implements IOLDMBasicDisplaySetting3.ContrastSetting
        Public Property DateFormatLockSetting As Byte Implements IOLDMBasicDisplaySetting3.DateFormatLockSetting
        Public Property DateFormatSetting As Byte Implements IOLDMBasicDisplaySetting3.DateFormatSetting
        Public Property DimLightTimeLockSetting As Byte Implements IOLDMBasicDisplaySetting3.DimLightTimeLockSetting
        Public Property DimLightTimeSetting As Byte Implements IOLDMBasicDisplaySetting3.DimLightTimeSetting
        Public Property LanguageLockSetting As Byte Implements IOLDMBasicDisplaySetting3.LanguageLockSetting
        Public Property LanguageSetting As Byte Implements IOLDMBasicDisplaySetting3.LanguageSetting
        Public Property LEDModeLockSetting As Byte Implements IOLDMBasicDisplaySetting3.LEDModeLockSetting
        Public Property LEDModeSetting As Byte Implements IOLDMBasicDisplaySetting3.LEDModeSetting
        Public Property LightingTimeLockSetting As Byte Implements IOLDMBasicDisplaySetting3.LightingTimeLockSetting
        Public Property LightingTimeSetting As Byte Implements IOLDMBasicDisplaySetting3.LightingTimeSetting
        Public Property TimeFormatLockSetting As Byte Implements IOLDMBasicDisplaySetting3.TimeFormatLockSetting
        Public Property TimeFormatSetting As Byte Implements IOLDMBasicDisplaySetting3.TimeFormatSetting

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMBasicDisplaySetting3.Version

        Public Sub Flush() Implements IOLDMBasicDisplaySetting3.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMBasicDisplaySetting3.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class AdvancedGeneralSetting3
        Inherits SettingsBase
        Implements IOLDMAdvancedGeneralSetting3

        Public ReadOnly Property SplashMessageSize As UShort = 32 Implements IOLDMAdvancedGeneralSetting3.SplashMessageSize
        Public Property BeepEventTypeLockSetting As Byte Implements IOLDMAdvancedGeneralSetting3.BeepEventTypeLockSetting
        Public Property BeepEventTypeSetting As UShort Implements IOLDMAdvancedGeneralSetting3.BeepEventTypeSetting
        Public Property EnableRemovableMediaLockSetting As Byte Implements IOLDMAdvancedGeneralSetting3.EnableRemovableMediaLockSetting
        Public Property EnableRemovableMediaSetting As Byte Implements IOLDMAdvancedGeneralSetting3.EnableRemovableMediaSetting
        Public Property FileDeletePermissionSetting As Byte Implements IOLDMAdvancedGeneralSetting3.FileDeletePermissionSetting
        Public Property MenuSetPermissionSetting As Byte Implements IOLDMAdvancedGeneralSetting3.MenuSetPermissionSetting
        Public Property PermissionLockSetting As Byte Implements IOLDMAdvancedGeneralSetting3.PermissionLockSetting
        Public Property RewButtonPermissionSetting As Byte Implements IOLDMAdvancedGeneralSetting3.RewButtonPermissionSetting
        Public Property SlideSwitchGuideLockSetting As Byte Implements IOLDMAdvancedGeneralSetting3.SlideSwitchGuideLockSetting
        Public Property SlideSwitchGuideSetting As Byte Implements IOLDMAdvancedGeneralSetting3.SlideSwitchGuideSetting
        Public Property SplashMessage As String Implements IOLDMAdvancedGeneralSetting3.SplashMessage
        Public Property SplashMessageLockSetting As Byte Implements IOLDMAdvancedGeneralSetting3.SplashMessageLockSetting
        Public Property SplashMessageSetting As Byte Implements IOLDMAdvancedGeneralSetting3.SplashMessageSetting

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMAdvancedGeneralSetting3.Version

        Public Sub Flush() Implements IOLDMAdvancedGeneralSetting3.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMAdvancedGeneralSetting3.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class AdvancedDisplaySetting3
        Inherits SettingsBase
        Implements IOLDMAdvancedDisplaySetting3

        Public Property LowerAreaLockSetting As Byte Implements IOLDMAdvancedDisplaySetting3.LowerAreaLockSetting
        Public Property LowerAreaSetting As Byte Implements IOLDMAdvancedDisplaySetting3.LowerAreaSetting
        Public Property MiddleAreaLockSetting As Byte Implements IOLDMAdvancedDisplaySetting3.MiddleAreaLockSetting
        Public Property MiddleAreaSetting As Byte Implements IOLDMAdvancedDisplaySetting3.MiddleAreaSetting
        Public Property UpperAreaLockSetting As Byte Implements IOLDMAdvancedDisplaySetting3.UpperAreaLockSetting
        Public Property UpperAreaSetting As Byte Implements IOLDMAdvancedDisplaySetting3.UpperAreaSetting

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMAdvancedDisplaySetting3.Version

        Public Sub Flush() Implements IOLDMAdvancedDisplaySetting3.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMAdvancedDisplaySetting3.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class SecuritySetting
        Inherits SettingsBase
        Implements IOLDMSecuritySetting

        Public Property AuthenticationLockSetting As Byte Implements IOLDMSecuritySetting.AuthenticationLockSetting
        Public Property EnableUINUnlock As Byte Implements IOLDMSecuritySetting.EnableUINUnlock
        Public Property PINAuthenticationPermissionCount As Byte = 5 Implements IOLDMSecuritySetting.PINAuthenticationPermissionCount
        Public Property PINAuthenticationTiming As Byte Implements IOLDMSecuritySetting.PINAuthenticationTiming
        Public Property PINCodeLockSetting As Byte Implements IOLDMSecuritySetting.PINCodeLockSetting
        Public Property SupportPINAuthentication As Byte Implements IOLDMSecuritySetting.SupportPINAuthentication

        ' The PIN itself; empty means none is set.
        Public Property PINCode As String = ""

        Public Sub ChangePINCode(ByVal oldPINCode As String, ByVal newPINCode As String) Implements IOLDMSecuritySetting.ChangePINCode
            If PINCode <> "" AndAlso oldPINCode <> PINCode Then
                Throw New COMException("The old PIN code is wrong.", &H80004005)
            End If
            PINCode = newPINCode
        End Sub

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMSecuritySetting.Version

        Public Sub Flush() Implements IOLDMSecuritySetting.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMSecuritySetting.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class DictationSetting
        Inherits SettingsBase
        Implements IOLDMDictationSetting

        Public Property DownloadFileLockSetting As Byte Implements IOLDMDictationSetting.DownloadFileLockSetting
        Public Property DownloadFileSetting As Byte Implements IOLDMDictationSetting.DownloadFileSetting
        Public Property DSSModeLockSetting As Byte Implements IOLDMDictationSetting.DSSModeLockSetting
        Public Property DSSModeSetting As Byte Implements IOLDMDictationSetting.DSSModeSetting
        Public Property RecordingModeLockSetting As Byte Implements IOLDMDictationSetting.RecordingModeLockSetting
        Public Property RecordingModeSetting As Byte Implements IOLDMDictationSetting.RecordingModeSetting

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMDictationSetting.Version

        Public Sub Flush() Implements IOLDMDictationSetting.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMDictationSetting.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class WorktypeList
        Inherits SettingsBase
        Implements IOLDMWorktypeList

        Public ReadOnly Property NumOfMaxWorktypeList As UShort = 10 Implements IOLDMWorktypeList.NumOfMaxWorktypeList
        Public Property ActiveWorktypeList As UShort Implements IOLDMWorktypeList.ActiveWorktypeList
        Public Property NumOfWorktypeListEntry As UShort Implements IOLDMWorktypeList.NumOfWorktypeListEntry
        Public Property Prompt As Byte Implements IOLDMWorktypeList.Prompt
        Public Property PromptLock As Byte Implements IOLDMWorktypeList.PromptLock
        Public Property WorktypeLockSetting As Byte Implements IOLDMWorktypeList.WorktypeLockSetting

        Public Property WorkTypeName(ByVal index As UShort) As String Implements IOLDMWorktypeList.WorkTypeName
            Get
                Return GetItem("WorkTypeName", index, "")
            End Get
            Set(ByVal value As String)
                SetItem("WorkTypeName", index, value)
            End Set
        End Property

        Public Property BarcodeOption(ByVal index As UShort) As Byte Implements IOLDMWorktypeList.BarcodeOption
            Get
                Return GetItem("BarcodeOption", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("BarcodeOption", index, value)
            End Set
        End Property

        Public Property OptionItemLabelName(ByVal worktypeIndex As UShort, ByVal optionItemIndex As UShort) As String Implements IOLDMWorktypeList.OptionItemLabelName
            Get
                Return GetItem("OptionItemLabelName", worktypeIndex & "." & optionItemIndex, "")
            End Get
            Set(ByVal value As String)
                SetItem("OptionItemLabelName", worktypeIndex & "." & optionItemIndex, value)
            End Set
        End Property

        Public Property OptionItemDefault(ByVal worktypeIndex As UShort, ByVal optionItemIndex As UShort) As String Implements IOLDMWorktypeList.OptionItemDefault
            Get
                Return GetItem("OptionItemDefault", worktypeIndex & "." & optionItemIndex, "")
            End Get
            Set(ByVal value As String)
                SetItem("OptionItemDefault", worktypeIndex & "." & optionItemIndex, value)
            End Set
        End Property

        Public Property OptionItemInput(ByVal worktypeIndex As UShort, ByVal optionItemIndex As UShort) As Byte Implements IOLDMWorktypeList.OptionItemInput
            Get
                Return GetItem("OptionItemInput", worktypeIndex & "." & optionItemIndex, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("OptionItemInput", worktypeIndex & "." & optionItemIndex, value)
            End Set
        End Property

        Public Property OptionItemInputButtonDefault(ByVal worktypeIndex As UShort, ByVal optionItemIndex As UShort) As Byte Implements IOLDMWorktypeList.OptionItemInputButtonDefault
            Get
                Return GetItem("OptionItemInputButtonDefault", worktypeIndex & "." & optionItemIndex, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("OptionItemInputButtonDefault", worktypeIndex & "." & optionItemIndex, value)
            End Set
        End Property

        Public Property OptionItemBarcordeStartDigits(ByVal worktypeIndex As UShort, ByVal optionItemIndex As UShort) As Byte Implements IOLDMWorktypeList.OptionItemBarcordeStartDigits
            Get
                Return GetItem("OptionItemBarcordeStartDigits", worktypeIndex & "." & optionItemIndex, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("OptionItemBarcordeStartDigits", worktypeIndex & "." & optionItemIndex, value)
            End Set
        End Property

        Public Property OptionItemBarcordeStopDigits(ByVal worktypeIndex As UShort, ByVal optionItemIndex As UShort) As Byte Implements IOLDMWorktypeList.OptionItemBarcordeStopDigits
            Get
                Return GetItem("OptionItemBarcordeStopDigits", worktypeIndex & "." & optionItemIndex, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("OptionItemBarcordeStopDigits", worktypeIndex & "." & optionItemIndex, value)
            End Set
        End Property

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMWorktypeList.Version

        Public Sub Flush() Implements IOLDMWorktypeList.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMWorktypeList.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class AuthorProfileList
        Inherits SettingsBase
        Implements IOLDMAuthorProfileList

        Public ReadOnly Property NumOfMaxAuthorProfileList As UShort = 10 Implements IOLDMAuthorProfileList.NumOfMaxAuthorProfileList
        Public Property ActiveAuthorProfileListEntry As UShort Implements IOLDMAuthorProfileList.ActiveAuthorProfileListEntry
        Public Property AuthorProfileLockSetting As Byte Implements IOLDMAuthorProfileList.AuthorProfileLockSetting
        Public Property NumOfAuthorProfileListEntry As UShort Implements IOLDMAuthorProfileList.NumOfAuthorProfileListEntry
        Public Property PromptLockSetting As Byte Implements IOLDMAuthorProfileList.PromptLockSetting
        Public Property PromptSetting As Byte Implements IOLDMAuthorProfileList.PromptSetting

        Public Property AuthorID(ByVal index As UShort) As String Implements IOLDMAuthorProfileList.AuthorID
            Get
                Return GetItem("AuthorID", index, "")
            End Get
            Set(ByVal value As String)
                SetItem("AuthorID", index, value)
            End Set
        End Property

        Public Property PriorityLevel(ByVal index As UShort) As Byte Implements IOLDMAuthorProfileList.PriorityLevel
            Get
                Return GetItem("PriorityLevel", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("PriorityLevel", index, value)
            End Set
        End Property

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMAuthorProfileList.Version

        Public Sub Flush() Implements IOLDMAuthorProfileList.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMAuthorProfileList.Reset
            RestoreDefaults()
        End Sub
    End Class

    ' Entry i is voice folder i + 1; the folder names are the recorder's own (shared with IOLDMDVRConfiguration).
    Friend Class FolderPropertyList3
        Inherits SettingsBase
        Implements IOLDMFolderPropertyList3

        Public ReadOnly Property NumOfEntry As UShort = 5 Implements IOLDMFolderPropertyList3.NumOfEntry

        Public Property FolderName(ByVal index As UShort) As String Implements IOLDMFolderPropertyList3.FolderName
            Get
                Return Recorder.VoiceFolderName(index + 1)
            End Get
            Set(ByVal value As String)
                Recorder.VoiceFolderName(index + 1) = value
            End Set
        End Property

        Public Property FolderPropertyLockSetting(ByVal index As UShort) As Byte Implements IOLDMFolderPropertyList3.FolderPropertyLockSetting
            Get
                Return GetItem("FolderPropertyLockSetting", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("FolderPropertyLockSetting", index, value)
            End Set
        End Property

        Public WriteOnly Property EncryptionPassward(ByVal index As UShort) As String Implements IOLDMFolderPropertyList3.EncryptionPassward
            Set(ByVal value As String)
                SetItem("EncryptionPassward", index, value)
            End Set
        End Property

        Public Property FolderProperty(ByVal index As UShort) As Byte Implements IOLDMFolderPropertyList3.FolderProperty
            Get
                Return GetItem("FolderProperty", index, CByte(1))
            End Get
            Set(ByVal value As Byte)
                SetItem("FolderProperty", index, value)
            End Set
        End Property

        Public Property AssignedWorkType(ByVal index As UShort) As Byte Implements IOLDMFolderPropertyList3.AssignedWorkType
            Get
                Return GetItem("AssignedWorkType", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("AssignedWorkType", index, value)
            End Set
        End Property

        Public Property DeleteLockFlg(ByVal index As UShort) As Byte Implements IOLDMFolderPropertyList3.DeleteLockFlg
            Get
                Return GetItem("DeleteLockFlg", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("DeleteLockFlg", index, value)
            End Set
        End Property

        Public Property EncryptionFlg(ByVal index As UShort) As Byte Implements IOLDMFolderPropertyList3.EncryptionFlg
            Get
                Return GetItem("EncryptionFlg", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("EncryptionFlg", index, value)
            End Set
        End Property

        Public Property EncryptionFormat(ByVal index As UShort) As Byte Implements IOLDMFolderPropertyList3.EncryptionFormat
            Get
                Return GetItem("EncryptionFormat", index, CByte(0))
            End Get
            Set(ByVal value As Byte)
                SetItem("EncryptionFormat", index, value)
            End Set
        End Property

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMFolderPropertyList3.Version

        Public Sub Flush() Implements IOLDMFolderPropertyList3.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMFolderPropertyList3.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class FunctionButtonSetting2
        Inherits SettingsBase
        Implements IOLDMFunctionButtonSetting2

        Public ReadOnly Property NumOfFunctionButton As Byte = 3 Implements IOLDMFunctionButtonSetting2.NumOfFunctionButton

        Public ReadOnly Property ButtonID(ByVal index As UShort) As Byte Implements IOLDMFunctionButtonSetting2.ButtonID
            Get
                Return CByte(index)
            End Get
        End Property

        ' F1 to F3 by mode: Folder, Priority, Information when new or stopped; Verbal, Index,
        ' disabled when recording; Insert, Speed, Index when playing.
        Private Shared ReadOnly NewOrStopDefaults As Byte() = {1, 2, 3}
        Private Shared ReadOnly RecDefaults As Byte() = {12, 13, 0}
        Private Shared ReadOnly PlayDefaults As Byte() = {10, 15, 13}

        Public Property FunctionButtonListLockSetting As Byte Implements IOLDMFunctionButtonSetting2.FunctionButtonListLockSetting
        Public Property RecButtonModeLockSetting As Byte Implements IOLDMFunctionButtonSetting2.RecButtonModeLockSetting
        Public Property RecButtonModeSetting As Byte Implements IOLDMFunctionButtonSetting2.RecButtonModeSetting
        Public Property SlideButtonTypeLockSetting As Byte Implements IOLDMFunctionButtonSetting2.SlideButtonTypeLockSetting
        Public Property SlideButtonTypeSetting As Byte Implements IOLDMFunctionButtonSetting2.SlideButtonTypeSetting

        Public Property FunctionAtNewMode(ByVal index As UShort) As Byte Implements IOLDMFunctionButtonSetting2.FunctionAtNewMode
            Get
                Return GetItem("FunctionAtNewMode", index, NewOrStopDefaults(index))
            End Get
            Set(ByVal value As Byte)
                SetItem("FunctionAtNewMode", index, value)
            End Set
        End Property

        Public Property FunctionAtStopMode(ByVal index As UShort) As Byte Implements IOLDMFunctionButtonSetting2.FunctionAtStopMode
            Get
                Return GetItem("FunctionAtStopMode", index, NewOrStopDefaults(index))
            End Get
            Set(ByVal value As Byte)
                SetItem("FunctionAtStopMode", index, value)
            End Set
        End Property

        Public Property FunctionAtRecMode(ByVal index As UShort) As Byte Implements IOLDMFunctionButtonSetting2.FunctionAtRecMode
            Get
                Return GetItem("FunctionAtRecMode", index, RecDefaults(index))
            End Get
            Set(ByVal value As Byte)
                SetItem("FunctionAtRecMode", index, value)
            End Set
        End Property

        Public Property FunctionAtPlayMode(ByVal index As UShort) As Byte Implements IOLDMFunctionButtonSetting2.FunctionAtPlayMode
            Get
                Return GetItem("FunctionAtPlayMode", index, PlayDefaults(index))
            End Get
            Set(ByVal value As Byte)
                SetItem("FunctionAtPlayMode", index, value)
            End Set
        End Property

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMFunctionButtonSetting2.Version

        Public Sub Flush() Implements IOLDMFunctionButtonSetting2.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMFunctionButtonSetting2.Reset
            RestoreDefaults()
        End Sub
    End Class

    Friend Class FootPedalSetting3
        Inherits SettingsBase
        Implements IOLDMFootPedalSetting3

        Public Property FootPedalModeLockSetting As Byte Implements IOLDMFootPedalSetting3.FootPedalModeLockSetting
        ' A transcription pedal pressed continuously: REW, PLAY and FF, the TOP pedal disabled.
        Public Property FootPedalModeSetting As Byte = 43 Implements IOLDMFootPedalSetting3.FootPedalModeSetting
        Public Property FunctionAtFF As Byte = 34 Implements IOLDMFootPedalSetting3.FunctionAtFF
        Public Property FunctionAtLISTEN As Byte = 33 Implements IOLDMFootPedalSetting3.FunctionAtLISTEN
        Public Property FunctionAtREW As Byte = 32 Implements IOLDMFootPedalSetting3.FunctionAtREW
        Public Property FunctionAtTOP As Byte = 38 Implements IOLDMFootPedalSetting3.FunctionAtTOP
        Public Property OperationTypeSetting As Byte = 1 Implements IOLDMFootPedalSetting3.OperationTypeSetting

        Public ReadOnly Property Version As UInteger = 310 Implements IOLDMFootPedalSetting3.Version

        Public Sub Flush() Implements IOLDMFootPedalSetting3.Flush
            Save()
        End Sub

        Public Sub Reset() Implements IOLDMFootPedalSetting3.Reset
            RestoreDefaults()
        End Sub
    End Class
End Namespace
