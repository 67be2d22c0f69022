' Stand-in for the Minoza recorder SDK (the COM type library olydvmgr), which needs a device that
' this machine lacks. This file declares the enums and interfaces that the callers in
' 002_VelvavanLibrariesMinoza/src use, with the member names and types those callers imply.
' The GUIDs are the interface IDs the callers pass to QueryFunctionInterface / QueryODIInterface
' (DeviceManagerID in MinozaClass.vb); the stand-in finds the interface it hands out by them.
' Names keep the callers' spelling (VenderID, LcdContrastSettting, EncryptionPassward,
' OptionItemBarcorde..., AlaramScheduleSetting).

Namespace olydvmgr

    ' The six enums below also exist in the project (Velvavan.Libraries.Minoza) and the code
    ' converts arrays and compares values between the two copies: both must keep the same
    ' underlying type and values.
    Public Enum OnOffSetting As Integer
        [Off] = 0
        [On] = 1
    End Enum

    Public Enum LockSetting As Integer
        UnSupport = &HFA
        Unlock = 0
        Lock = 1
    End Enum

    Public Enum EnableSetting As Integer
        UnSupport = &HFA
        Disable = 0
        Enable = 1
    End Enum

    Public Enum EncryptionFormat As Integer
        UnSupport = &HFA
        Standard = 0
        High = 1
    End Enum

    Public Enum RecMode As Integer
        DssSP = 0
        DssQP = 1
    End Enum

    Public Enum RecSensitivity As Integer
        Dictation = 0
        Conference = 1
    End Enum

    ' Project fields of the project's SliderType / RecButtonMode start from these members.
    Public Enum SliderType As Integer
        TypeA = 0
    End Enum

    Public Enum RecButtonMode As Integer
        UnSupport = &HFA
    End Enum

    Public Enum EqualizerMode As Integer
        Flat = 0
    End Enum

    Public Enum EuphonySetting As Integer
        [Off] = 0
    End Enum

    ' The callers use Schedule and WowParameter only as types; VB needs one member.
    Public Enum Schedule As Integer
        NotNamed = 0
    End Enum

    Public Enum WowParameter As Integer
        NotNamed = 0
    End Enum

    ' The device manager's objects.
    <Guid("665C2497-DC77-4177-AD33-5F99A8363B98")>
    Public Interface IOLDMDevice
        ''' <summary>
        ''' None of the interfaces in this stub carry ComImport or InterfaceType. .NET therefore
        ''' treats them as ordinary managed interfaces: casting a COM object to one does not go
        ''' through QueryInterface. Interfaces imported from a type library carry ComImport, and
        ''' casting a COM object to them calls QueryInterface.
        ''' </summary>
        ReadOnly Property DeviceHandle As UInteger
        ReadOnly Property DeviceType As UInteger
        ReadOnly Property Manufacture As String
        Property Mode As UInteger
        ReadOnly Property Product As String
        ReadOnly Property ProductID As UInteger
        ReadOnly Property SerialNumber As String
        ReadOnly Property Status As UInteger
        ReadOnly Property SupportMode As UInteger
        ReadOnly Property VenderID As UInteger
        ReadOnly Property Version As UInteger
        Sub QueryFunctionInterface(ByRef riid As Guid, ByRef ppInterface As IntPtr)
    End Interface

    ''' <summary>
    ''' COLDMDevice is declared here as a plain interface with no CoClass or Guid attribute, so New
    ''' COLDMDevice() does not compile against this stub. An interop assembly imported from a COM
    ''' type library instead pairs a coclass interface with a creatable class marked by CoClass.
    ''' </summary>
    Public Interface COLDMDevice
        Inherits IOLDMDevice
    End Interface

    Public Interface COLDMEnumDevice
        ReadOnly Property DeviceCount As UInteger
        Sub [Next](ByRef device As COLDMDevice)
    End Interface

    ' Sinks: implemented by the callers, called by the stand-in.
    <Guid("3A2C3D51-CA7C-11D3-8593-00A0D30EDDAE")>
    Public Interface IOLDMDeviceNotification
        Sub OnDeviceErrorNotify(ByVal Param1 As UInteger, ByVal Param2 As UInteger, ByVal Param3 As UInteger)
        Sub OnDeviceNotify(ByVal Param1 As UInteger, ByVal Param2 As UInteger, ByVal Param3 As UInteger)
        Sub OnDeviceNotifyString(ByVal Param1 As UInteger, ByVal Param2 As UInteger, ByVal Param3 As String)
    End Interface

    <Guid("7B5B0D86-3772-4A6B-B7DD-D7FAFE68FFBA")>
    Public Interface IOLDMButtonNotification
        Sub OnButtonChange(ByVal Param1 As UInteger, ByVal Param2 As UInteger, ByVal Param3 As UInteger)
    End Interface

    Public Interface IOLDMFileProgressNotification
        Sub OnProgressNotify(ByVal totalFileSize As ULong, ByVal totalBytesTransferred As ULong)
    End Interface

    ' Function interfaces, handed out by IOLDMDevice.QueryFunctionInterface and
    ' IOLDMMinozaDeviceInfo.QueryODIInterface (alphabetical).
    <Guid("6a0abe9e-a7cd-4f36-8068-4e11fef28d59")>
    Public Interface IOLDMAdvancedDisplaySetting3
        Sub Flush()
        Property LowerAreaLockSetting As Byte
        Property LowerAreaSetting As Byte
        Property MiddleAreaLockSetting As Byte
        Property MiddleAreaSetting As Byte
        Sub Reset()
        Property UpperAreaLockSetting As Byte
        Property UpperAreaSetting As Byte
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("228D3611-8C70-4c83-92BC-3FC4109946A0")>
    Public Interface IOLDMAdvancedGeneralSetting3
        Property BeepEventTypeLockSetting As Byte
        Property BeepEventTypeSetting As UShort
        Property EnableRemovableMediaLockSetting As Byte
        Property EnableRemovableMediaSetting As Byte
        Property FileDeletePermissionSetting As Byte
        Sub Flush()
        Property MenuSetPermissionSetting As Byte
        Property PermissionLockSetting As Byte
        Sub Reset()
        Property RewButtonPermissionSetting As Byte
        Property SlideSwitchGuideLockSetting As Byte
        Property SlideSwitchGuideSetting As Byte
        Property SplashMessage As String
        Property SplashMessageLockSetting As Byte
        Property SplashMessageSetting As Byte
        ReadOnly Property SplashMessageSize As UShort
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("b618eb1f-9343-442a-ad67-60d3961b4552")>
    Public Interface IOLDMAlarmPlaybackInfo
        Property AlarmEnable(ByVal index As UShort) As Byte
        Property AlarmKindOfSound(ByVal index As UShort) As Byte
        Property AlarmPlayFileExtension(ByVal index As UShort) As String
        Property AlarmPlayFileName(ByVal index As UShort) As String
        Property AlarmPlayFolderNo(ByVal index As UShort) As UShort
        Property AlarmSchedule(ByVal index As UShort) As Byte
        Property AlarmSetupDate(ByVal index As UShort) As Date
        Property AlarmVolume(ByVal index As UShort) As Byte
        Sub Flush()
        ReadOnly Property NumOfMaxAlarmSetup As UShort
        Sub Reset()
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("44A7EAE6-86D9-4EAA-9AE0-C47AEB26E053")>
    Public Interface IOLDMAudioControl2
        Property MicSense As UInteger
        Property LEDCtrlMode As UInteger
        Property LEDSwitch As UInteger
        WriteOnly Property DrRecLED(ByVal color As UInteger) As UInteger
        WriteOnly Property DrInsertLED As UInteger
    End Interface

    <Guid("C8C08FC4-C265-4CE7-BF83-AD92FC3A2CD1")>
    Public Interface IOLDMAuthorIDTable
        Property AuthorID(ByVal index As UShort) As String
        ReadOnly Property AuthorIDSize As UShort
        Sub Flush()
        Property NumOfAuthorEntry As UShort
        ReadOnly Property NumOfMaxAuthorID As UShort
        Sub Reset()
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("018AC1A6-237B-4D5A-A4BA-687ACDC99332")>
    Public Interface IOLDMAuthorProfileList
        Property ActiveAuthorProfileListEntry As UShort
        Property AuthorID(ByVal index As UShort) As String
        Property AuthorProfileLockSetting As Byte
        Sub Flush()
        Property NumOfAuthorProfileListEntry As UShort
        ReadOnly Property NumOfMaxAuthorProfileList As UShort
        Property PriorityLevel(ByVal index As UShort) As Byte
        Property PromptLockSetting As Byte
        Property PromptSetting As Byte
        Sub Reset()
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("fe9b4dde-6140-4c71-a3b9-4dd48195d1db")>
    Public Interface IOLDMBasicDisplaySetting3
        Property BacklightLockSetting As Byte
        Property BacklightSetting As Byte
        Property BrightnessLockSetting As Byte
        Property BrightnessSetting As Byte
        Property ContrastLockSetting As Byte
        Property ContrastSetting As Byte
        Property DateFormatLockSetting As Byte
        Property DateFormatSetting As Byte
        Property DimLightTimeLockSetting As Byte
        Property DimLightTimeSetting As Byte
        Sub Flush()
        Property LanguageLockSetting As Byte
        Property LanguageSetting As Byte
        Property LEDModeLockSetting As Byte
        Property LEDModeSetting As Byte
        Property LightingTimeLockSetting As Byte
        Property LightingTimeSetting As Byte
        Sub Reset()
        Property TimeFormatLockSetting As Byte
        Property TimeFormatSetting As Byte
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("0B2533CB-47BC-4617-9561-CA24955899A4")>
    Public Interface IOLDMBasicGeneralSetting
    End Interface

    ''' <summary>
    ''' This interface, COLDMDevice, COLDMEnumDevice and IOLDMFileProgressNotification have no Guid
    ''' attribute, so Type.GUID for them is generated by .NET from the type itself. Each interface
    ''' imported from a type library carries the fixed interface ID from that library.
    ''' </summary>
    Public Interface IOLDMBasicGeneralSetting2
        Property ActiveMediaLockSetting As Byte
        Property ActiveMediaSetting As Byte
        Property AuthorID As String
        Property BeepEnableSetting As Byte
        Property BeepLockSetting As Byte
        Property Clock As Date
        Sub Flush()
        Property PriorityLevel As Byte
        Sub Reset()
        Property SleepModeLockSetting As Byte
        Property SleepModeSetting As Byte
        Property USBModeLockSetting As Byte
        Property USBModeSetting As Byte
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("4AADA5AD-9D1A-4009-B911-0306198365AE")>
    Public Interface IOLDMBasicPlaybackSetting4
        Property BackSkipIndexSetting As Byte
        Property BackSkipLockSetting As Byte
        Property BackSkipSetting As UShort
        Property CueReviewSoundLockSetting As Byte
        Property CueReviewSoundSetting As Byte
        Property CueReviewSpeedSetting As Byte
        Property FastPlaybackSpeedLockSetting As Byte
        Property FastPlaybackSpeedSetting As Byte
        Sub Flush()
        Property ForwardSkipIndexSetting As Byte
        Property ForwardSkipLockSetting As Byte
        Property ForwardSkipSetting As UShort
        Property PlaybackModeLockSetting As Byte
        Property PlaybackModeSetting As Byte
        Sub Reset()
        Property SlowPlaybackSpeedSetting As Byte
        Property SpeedModeLockSetting As Byte
        Property SpeedModeSetting As Byte
        ReadOnly Property Version As UInteger
        Property Volume As Byte
    End Interface

    <Guid("BC998EF4-BA0D-45A1-82F8-1A7630345F3C")>
    Public Interface IOLDMBasicRecordingSetting
        Sub Flush()
        Property MicrophoneSensitivityLockSetting As Byte
        Property MicrophoneSensitivitySetting As Byte
        Property RecordingFormatLockSetting As Byte
        Property RecordingFormatSetting As Byte
        Sub Reset()
        Property VCVAModeLockSetting As Byte
        Property VCVAModeSetting As Byte
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("B95E9AAE-3808-4896-8FA1-6C3AA011BA6E")>
    Public Interface IOLDMCommentTableInfo
        Property CommentList(ByVal index As UShort) As String
        ReadOnly Property CommentSize As UShort
        Sub Flush()
        Property NumOfCommentEntry As UShort
        ReadOnly Property NumOfMaxCommentList As UShort
        Sub Reset()
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("5D58BBE3-D26F-44EB-B2A8-6874F9F117E2")>
    Public Interface IOLDMDictationSetting
        Property DownloadFileLockSetting As Byte
        Property DownloadFileSetting As Byte
        Property DSSModeLockSetting As Byte
        Property DSSModeSetting As Byte
        Sub Flush()
        Property RecordingModeLockSetting As Byte
        Property RecordingModeSetting As Byte
        Sub Reset()
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("d2223a35-09b5-48f9-9644-9dd93a482a1d")>
    Public Interface IOLDMDirectrecConfiguration2
        Property UserID As String
        Property BeepSound As UInteger
        Property ButtonClickSuppression As UInteger
        Property CustomButtonID(ByVal buttonID As Byte) As Byte
        Sub GetCustomizableButtons(ByRef buttonArray As Object, ByVal capacity As UInteger, ByRef numOfButtons As UInteger)
        Sub GetSupportFunctions(ByRef functionArray As Object, ByVal capacity As UInteger, ByRef numOfFunctions As UInteger)
        Sub ResetButtonCustomize()
        Property VolumeControl As UInteger
        Property PowerMode As UInteger
        Property TrackBall As UInteger
        Property TrackBallSensitivity As UInteger
    End Interface

    <Guid("1074ab35-6a80-428b-9b5b-3ec82c0e99e6")>
    Public Interface IOLDMDisplaySupportInfo
        ReadOnly Property MusicModePlay As UShort
        ReadOnly Property Version As UInteger
        ReadOnly Property VoiceModePlay As UShort
        ReadOnly Property VoiceModeRec As UShort
    End Interface

    <Guid("D5FE6824-99BB-41DD-A2A6-6A863EEA72DE")>
    Public Interface IOLDMDVRConfiguration
        Property UserID As String
        Property FolderName(ByVal folderNo As Byte) As String
        WriteOnly Property DateAndTime As Date
        Property JobNumber As UInteger
        ReadOnly Property SerialID As String
        WriteOnly Property DownloadProgress As Byte
        Sub QueryMinozaDeviceInfo(ByRef minozaDeviceInfo As IOLDMMinozaDeviceInfo)
    End Interface

    <Guid("EBB23FBE-AAFE-4CF3-A811-9A16D4F878E1")>
    Public Interface IOLDMFolderPropertyList3
        Property AssignedWorkType(ByVal index As UShort) As Byte
        Property DeleteLockFlg(ByVal index As UShort) As Byte
        Property EncryptionFlg(ByVal index As UShort) As Byte
        Property EncryptionFormat(ByVal index As UShort) As Byte
        WriteOnly Property EncryptionPassward(ByVal index As UShort) As String
        Sub Flush()
        Property FolderName(ByVal index As UShort) As String
        Property FolderProperty(ByVal index As UShort) As Byte
        Property FolderPropertyLockSetting(ByVal index As UShort) As Byte
        ReadOnly Property NumOfEntry As UShort
        Sub Reset()
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("5F98AD72-8160-4AF7-A316-C29C5DAE6B0E")>
    Public Interface IOLDMFolderTableInfo
        Sub Flush()
        ReadOnly Property FolderNameSize As UShort
        Property FolderTemplate(ByVal index As UShort) As String
        Property NumOfFolderTemplateEntry As UShort
        ReadOnly Property NumOfMaxFolderNameTemplate As UShort
        Sub Reset()
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("83B9BC96-7C8B-4b68-9318-5E156AA29DB3")>
    Public Interface IOLDMFootPedalSetting3
        Sub Flush()
        Property FootPedalModeLockSetting As Byte
        Property FootPedalModeSetting As Byte
        Property FunctionAtFF As Byte
        Property FunctionAtLISTEN As Byte
        Property FunctionAtREW As Byte
        Property FunctionAtTOP As Byte
        Property OperationTypeSetting As Byte
        Sub Reset()
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("426DCA4D-F8A5-4336-87A2-1261ABF441FD")>
    Public Interface IOLDMFunctionButtonSetting2
        ReadOnly Property ButtonID(ByVal index As UShort) As Byte
        Sub Flush()
        Property FunctionAtNewMode(ByVal index As UShort) As Byte
        Property FunctionAtPlayMode(ByVal index As UShort) As Byte
        Property FunctionAtRecMode(ByVal index As UShort) As Byte
        Property FunctionAtStopMode(ByVal index As UShort) As Byte
        Property FunctionButtonListLockSetting As Byte
        ReadOnly Property NumOfFunctionButton As Byte
        Property RecButtonModeLockSetting As Byte
        Property RecButtonModeSetting As Byte
        Sub Reset()
        Property SlideButtonTypeLockSetting As Byte
        Property SlideButtonTypeSetting As Byte
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("3A2C3D5D-CA7C-11D3-8593-00A0D30EDDAE")>
    Public Interface IOLDMGeneralMenuInfo
        Property AuthorID As String
        ReadOnly Property AuthorIDSize As UShort
        Property AutoDownloadEnable As Byte
        Property BacklightSetting As Byte
        Property BeepSetting As Byte
        Property ClockData As Date
        Property DateDispMode As Byte
        Property ExternalMic As Byte
        Sub Flush()
        Property LcdContrastSettting As Byte
        Property LcdDispLanguage As Byte
        Property LEDSetting As Byte
        Property PowerSaveTimerSetting As Byte
        Sub Reset()
        Property TimeDispMode As Byte
        Property UsbChargeEnable As Byte
        Property UsbClassSetting As Byte
        ReadOnly Property Version As UInteger
        Property Volume As Byte
    End Interface

    <Guid("14b27dd7-e78e-4802-a4bd-8042e9a31e81")>
    Public Interface IOLDMHIDOperation2
        Sub Advise(ByVal sink As IOLDMButtonNotification, ByRef cookie As UInteger, ByVal flags As UInteger)
        Sub Unadvise(ByVal cookie As UInteger)
        ReadOnly Property ButtonType As UInteger
        Property FootPedalEventMode As UInteger
    End Interface

    <Guid("F25A3BEB-0BD4-4428-A2C1-C38FB0CCCC57")>
    Public Interface IOLDMJobDatabaseInfo
        Property AuthorIDNumber As Byte
        Sub Flush()
        Property PriorityLevel As Byte
        Sub Reset()
        ReadOnly Property Version As UInteger
        Property WorkTypeID As String
        Property WorkTypeIDNumber As Byte
        ReadOnly Property WorkTypeIDSize As UShort
    End Interface

    <Guid("E8C29E26-97AB-469A-8DA4-FAA763E0FBC0")>
    Public Interface IOLDMMinozaDeviceInfo
        Sub QueryODIInterface(ByRef riid As Guid, ByRef ppInterface As IntPtr)
        Sub Reset()
    End Interface

    <Guid("7C354E93-B77C-4F95-A99F-6B216D84A955")>
    Public Interface IOLDMMusicDispPlayInfo
        Property DispModePlay As Byte
        Sub Flush()
        Sub Reset()
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("0EA8A07E-205C-438B-8F12-A700A43045E2")>
    Public Interface IOLDMMusicPlaybackInfo
        Property EqualizerMode As Byte
        Property EqualizerSetting(ByVal index As UShort) As Byte
        Property EuphonySetting As Byte
        Sub Flush()
        Property PlayMode As UShort
        Property RandomMode As Byte
        Sub Reset()
        ReadOnly Property Version As UInteger
        Property WowParameter(ByVal index As UShort) As Byte
    End Interface

    <Guid("641d9052-fb4b-4559-847c-f5a2880a16b2")>
    Public Interface IOLDMOptionItemIDTable
        Sub Flush()
        ReadOnly Property NumOfMaxOptionItemID As UShort
        Property NumOfOptionItemEntry As UShort
        Property OptionItemID(ByVal index As UShort) As String
        ReadOnly Property OptionItemIDSize As UShort
        Sub Reset()
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("620A63C1-F0CB-4AFA-8C70-78D3F8CBA074")>
    Public Interface IOLDMPlaybackSupportInfo
        ReadOnly Property AlaramScheduleSetting As UShort
        ReadOnly Property AlarmPattern As Byte
        ReadOnly Property AlarmSound As Byte
        ReadOnly Property BackSkipSetting As UShort
        ReadOnly Property EqualizerMode As UShort
        ReadOnly Property ForwardSkipSetting As UShort
        ReadOnly Property MaxEqualizer As Byte
        ReadOnly Property MaxPlaySpeed As Byte
        ReadOnly Property MinPlaySpeed As Byte
        ReadOnly Property MusicPlayMode As UShort
        ReadOnly Property PlayOptionArbiterInfo(ByVal index As UInteger) As UInteger
        ReadOnly Property PlaySpeed As Byte
        ReadOnly Property SupportEuphonyMode As Byte
        ReadOnly Property Version As UInteger
        ReadOnly Property VoicePlayMode As UShort
        ReadOnly Property WowTechnology As Byte
    End Interface

    <Guid("915F06B0-FC55-45D7-B42D-70A935DABDD7")>
    Public Interface IOLDMRecorderCoreInfo
        ReadOnly Property ProductIDSub As UInteger
    End Interface

    <Guid("60a9ad93-67f1-49dd-9193-f10ab4d3ed1d")>
    Public Interface IOLDMRecorderCoreInfo5
        ReadOnly Property ButtonType As Byte
        ReadOnly Property Country As Byte
        ReadOnly Property EncoderFormatEx As UInteger
        ReadOnly Property EndianInf As Byte
        ReadOnly Property ExternalMicInf As Byte
        ReadOnly Property ImageFormat As UShort
        ReadOnly Property LanguageInf As UShort
        ReadOnly Property MaxLCDContrast As Byte
        ReadOnly Property MaxVolume As Byte
        ReadOnly Property ModelName As String
        ReadOnly Property MusicFolderFormatEx As UInteger
        ReadOnly Property MusicFuncInf As Byte
        ReadOnly Property NumOfMaxFile As UShort
        ReadOnly Property NumOfMaxMusicFolder As UShort
        ReadOnly Property NumOfMaxPINPermission As Byte
        ReadOnly Property NumOfMaxVoiceFolder As UShort
        ReadOnly Property NumOfSupportMusicFolderTree As Byte
        ReadOnly Property OptionInf As UShort
        ReadOnly Property PodCastInf As UShort
        ReadOnly Property PowerSaveTimerSetting As UShort
        ReadOnly Property ProductIDMain As UShort
        ReadOnly Property ProductIDSub As UShort
        ReadOnly Property SaveButton As Byte
        ReadOnly Property SerialNumber As String
        ReadOnly Property SupportBeepEvent As UShort
        ReadOnly Property SupportDownloadFileType As Byte
        ReadOnly Property SupportDSSMode As UShort
        ReadOnly Property SupportMediaChange As UShort
        ReadOnly Property SupportPINPermissionTiming As Byte
        ReadOnly Property SupportSliderType As UShort
        ReadOnly Property SupportUSBMode As UShort
        ReadOnly Property USBClassInf As UShort
        ReadOnly Property VenderID As UShort
        ReadOnly Property Version As UInteger
        ReadOnly Property VoiceFolderFormatEx As UInteger
    End Interface

    <Guid("49FCE945-008D-45CE-AA73-09C15DEF313D")>
    Public Interface IOLDMRecordIconData
        Sub GetIconData(ByRef iconData As Byte)
        ReadOnly Property IconDataSize As UShort
        ReadOnly Property IconHandle(ByVal index As UShort) As IntPtr
        ReadOnly Property NumOfIconEntry As UShort
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("F7ABC048-D5D0-429C-8886-8BCC94D15876")>
    Public Interface IOLDMRecordSupportInfo
        ReadOnly Property RecMode As UInteger
        ReadOnly Property RecSensitivityMode As Byte
        ReadOnly Property RecTimerSetting As UShort
        ReadOnly Property SupportRecMode As Byte
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("D4BA9EB3-CEE5-4E00-B084-0C9B312902F7")>
    Public Interface IOLDMRecordVoiceGuidance
        Function EnumVoiceGuidanceFile(ByRef fileName As String) As Byte
        ReadOnly Property NumOfVoiceGuidanceFile As UShort
        ReadOnly Property Version As UInteger
        ReadOnly Property VoiceGuidLanguage As UShort
    End Interface

    <Guid("462dfbb0-91c4-4410-82ab-f1de0b512a83")>
    Public Interface IOLDMSecuritySetting
        Property AuthenticationLockSetting As Byte
        Sub ChangePINCode(ByVal oldPINCode As String, ByVal newPINCode As String)
        Property EnableUINUnlock As Byte
        Sub Flush()
        Property PINAuthenticationPermissionCount As Byte
        Property PINAuthenticationTiming As Byte
        Property PINCodeLockSetting As Byte
        Sub Reset()
        Property SupportPINAuthentication As Byte
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("e70370e8-44b8-4e2f-bfd9-cc11ef7a1207")>
    Public Interface IOLDMStorageOperation7
        ReadOnly Property NumOfMaxVolume As UInteger
        ReadOnly Property LogicalVolume(ByVal index As UInteger) As String
        ReadOnly Property SupportFormat As UInteger
        ReadOnly Property CardStatus As UInteger
        Sub FdInitialize()
        Sub FdUninitialize()
        Function FdSelectDssFile(ByVal path As String) As UInteger
        Sub FdCloseHandle(ByVal handle As UInteger)
        Function FdDssGetEncryptStatus(ByVal handle As UInteger) As UInteger
        Function FdDssGetVerbalCommentStatus(ByVal handle As UInteger) As UInteger
        Sub FdDssSetPassword(ByVal handle As UInteger, ByVal password As String)
        Function FdDssGetLicenseID(ByVal handle As UInteger) As UInteger
        Function FdDssGetCompressionMode(ByVal handle As UInteger) As UInteger
        Function FdDssGetAuthorID(ByVal handle As UInteger) As String
        Function FdDssGetJobNumber(ByVal handle As UInteger) As UInteger
        Function FdDssGetStatusWord(ByVal handle As UInteger) As UInteger
        Function FdDssGetRecStartDateTime(ByVal handle As UInteger) As Date
        Function FdDssGetRecEndDateTime(ByVal handle As UInteger) As Date
        Function FdDssGetRecTimeLength(ByVal handle As UInteger) As UInteger
        Function FdDssGetPriorityLevel(ByVal handle As UInteger) As UInteger
        Function FdDssGetTypistID(ByVal handle As UInteger) As String
        Function FdDssGetObjectWord(ByVal handle As UInteger) As UInteger
        Function FdDssGetProcessWord(ByVal handle As UInteger) As UInteger
        Function FdDssGetAttributeFlag(ByVal handle As UInteger) As UInteger
        Function FdDssGetIndexMarkCapacity(ByVal handle As UInteger) As UInteger
        Sub FdDssGetIndexMarks(ByVal handle As UInteger, ByRef indexMarks As Object, ByRef numOfEntry As UInteger, ByVal capacity As UInteger)
        Function FdDssGetQuality(ByVal handle As UInteger) As UInteger
        Function FdDssGetWorkTypeID(ByVal handle As UInteger) As String
        Function FdDssGetOptionItemCapacity(ByVal handle As UInteger) As UInteger
        Sub FdDssGetOptionItems(ByVal handle As UInteger, ByRef nameArray As Object, ByRef idArray As Object, ByRef numOfEntry As UInteger, ByVal capacity As UInteger)
        Function FdDssGetPriorityStatus(ByVal handle As UInteger) As UInteger
        Function FdDssGetPlaybackPosition(ByVal handle As UInteger) As UInteger
        Function FdDssGetNotes(ByVal handle As UInteger) As String
        Function FdDssGetVerbalCommentCapacity(ByVal handle As UInteger) As UInteger
        Sub FdDssGetVerbalComments(ByVal handle As UInteger, ByRef startTimeArray As Object, ByRef endTimeArray As Object, ByRef numOfEntry As UInteger, ByVal capacity As UInteger)
        Function FdDssGetSerialNumber(ByVal handle As UInteger) As String
        Sub FdSaveAsWavFile(ByVal handle As UInteger, ByVal newFileName As String, ByVal audioFormat As UInteger, ByVal failIfExists As UInteger, ByVal progress As IOLDMFileProgressNotification)
        Sub FdSaveAsWavFileAndSeparateVerbalComment(ByVal handle As UInteger, ByVal newFileName As String, ByVal verbalCommentFileName As String, ByVal audioFormat As UInteger, ByVal failIfExists As UInteger, ByVal progress As IOLDMFileProgressNotification)
    End Interface

    <Guid("28D66874-D624-4F64-93B5-2A5C90DA2123")>
    Public Interface IOLDMTimerRecordingInfo
        Sub Flush()
        ReadOnly Property NumOfMaxTimerRecSetup As UShort
        Property RecordMode(ByVal index As UShort) As Byte
        Property RecordSensitivity(ByVal index As UShort) As Byte
        Property RecordStartTime(ByVal index As UShort) As Date
        Property RecordStopTime(ByVal index As UShort) As Date
        Sub Reset()
        Property TimerEnable(ByVal index As UShort) As Byte
        Property TimerRecFolderNo(ByVal index As UShort) As UShort
        Property TimerSchedule(ByVal index As UShort) As Byte
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("3D5BB723-DE20-4F36-9AC5-E9DF73930B95")>
    Public Interface IOLDMVoiceDispInfo
        Property DispModePlay As Byte
        Property DispModeRec As Byte
        Sub Flush()
        Sub Reset()
        ReadOnly Property Version As UInteger
    End Interface

    <Guid("A2B1CF83-EAA1-11D3-859D-00A0D30EDDAE")>
    Public Interface IOLDMVoiceGuidanceInfo
        Sub Flush()
        Sub Reset()
        ReadOnly Property Version As UInteger
        Property VoiceGuidanceEnable As Byte
        Property VoiceGuidancePlayMode As Byte
        Property VoiceGuidFastPlaySpeed As Byte
        Property VoiceGuidSlowPlaySpeed As Byte
        Property VoiceGuidVolumeLevel As Byte
    End Interface

    <Guid("BFDE092E-6DA0-4076-BDC3-5F3D9952C24A")>
    Public Interface IOLDMVoicePlaybackInfo
        Property BackSkipInterval As UShort
        Property FastPlayMode As Byte
        Sub Flush()
        Property ForwardSkipInterval As UShort
        ReadOnly Property MaxSkipInterval As Byte
        Property NoiseCancelMode As Byte
        Property PlayMode As UShort
        Property PlaySpeedMode As Byte
        Sub Reset()
        Property RewMode As Byte
        Property SkipIntervalMode As Byte
        Property SlowPlayMode As Byte
        ReadOnly Property Version As UInteger
        Property VoiceFilter As Byte
    End Interface

    <Guid("D2CDBF9F-8D45-4CFA-AAFE-20CB511287E2")>
    Public Interface IOLDMVoiceRecordInfo
        Property DvmSetting As Byte
        Sub Flush()
        Property RecMode As Byte
        Property RecSensitivity As Byte
        Sub Reset()
        Property VcvaMode As Byte
        ReadOnly Property Version As UInteger
        Property WindFilter As Byte
    End Interface

    <Guid("CF784AC5-09F9-4eca-8185-40BA7EC3EC63")>
    Public Interface IOLDMWorktypeIDTable
        Sub Flush()
        ReadOnly Property NumOfMaxWorktypeID As UShort
        Property NumOfWorktypeIDEntry As UShort
        Sub Reset()
        ReadOnly Property Version As UInteger
        Property WorkTypeID(ByVal index As UShort) As String
        ReadOnly Property WorkTypeIDSize As UShort
    End Interface

    <Guid("7044b4a7-0464-4a5b-aea0-41bff05d76d0")>
    Public Interface IOLDMWorktypeList
        Property ActiveWorktypeList As UShort
        Property BarcodeOption(ByVal index As UShort) As Byte
        Sub Flush()
        ReadOnly Property NumOfMaxWorktypeList As UShort
        Property NumOfWorktypeListEntry As UShort
        Property OptionItemBarcordeStartDigits(ByVal worktypeIndex As UShort, ByVal optionItemIndex As UShort) As Byte
        Property OptionItemBarcordeStopDigits(ByVal worktypeIndex As UShort, ByVal optionItemIndex As UShort) As Byte
        Property OptionItemDefault(ByVal worktypeIndex As UShort, ByVal optionItemIndex As UShort) As String
        Property OptionItemInput(ByVal worktypeIndex As UShort, ByVal optionItemIndex As UShort) As Byte
        Property OptionItemInputButtonDefault(ByVal worktypeIndex As UShort, ByVal optionItemIndex As UShort) As Byte
        Property OptionItemLabelName(ByVal worktypeIndex As UShort, ByVal optionItemIndex As UShort) As String
        Property Prompt As Byte
        Property PromptLock As Byte
        Sub Reset()
        ReadOnly Property Version As UInteger
        Property WorktypeLockSetting As Byte
        Property WorkTypeName(ByVal index As UShort) As String
    End Interface

End Namespace
