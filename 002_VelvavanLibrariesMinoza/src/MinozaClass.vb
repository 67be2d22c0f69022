Imports System
Imports System.Runtime.InteropServices

''' <summary>
''' MinozaCLass Provide Namespace;
''' </summary>
''' <remarks></remarks>
#Region "Action Code"


''' <summary>
''' Carries an active-media change. Whatever a constructor does not set keeps its default: index
''' -1 and setting UnSupport. Example: New(media) gives activeMediaIndex -1, and New(3) gives
''' activeMediaSetting UnSupport.
''' </summary>
Public Class ActiveMediaChangeEventArgs
    Inherits EventArgs
    ''' <summary>
    ''' The field starts at -1 so that New(media) and New() leave a value no real position is likely
    ''' to use. A handler can tell that no index was given only by checking for -1.
    ''' </summary>
    Private activeIndex As Integer = -1
    ''' <summary>
    ''' This default holds after New(index) or New(). A handler reading activeMediaSetting then gets
    ''' UnSupport, not a real media value, so it must not read it as a chosen setting.
    ''' </summary>
    Private activeMedia As MediaSetting = MediaSetting.UnSupport
    ''' <summary>
    ''' Sets only the index; the media setting stays UnSupport.
    ''' </summary>
    Public Sub New(ByVal index As Integer)
        ' The value is stored unchecked. Negative numbers, including -1, are kept as given, so a
        ' caller passing -1 here gets the same result as a constructor that never sets the index.
        activeIndex = index
    End Sub

    ''' <summary>
    ''' Field initializers run before this body, so activeIndex is already -1 here and stays so.
    ''' Only the media setting changes.
    ''' </summary>
    Public Sub New(ByVal media As MediaSetting)
        activeMedia = media
    End Sub

    ''' <summary>
    ''' The arguments come media first, then index. New(5) alone would set only the index, so
    ''' overloads with a single Integer argument and those with a MediaSetting argument pick
    ''' different fields.
    ''' </summary>
    Public Sub New(ByVal media As MediaSetting, ByVal index As Integer)
        ' Both fields are assigned, so this is the only constructor after which neither default
        ' remains.
        activeIndex = index
        activeMedia = media
    End Sub

    ''' <summary>
    ''' Both values keep their defaults, -1 and UnSupport.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' There is no setter, so the value is fixed once the object is built. Every handler attached
    ''' to the same event sees the same index.
    ''' </summary>
    Public ReadOnly Property activeMediaIndex() As Integer
        Get
            Return activeIndex
        End Get
    End Property

    ''' <summary>
    ''' This returns exactly what a constructor stored, or UnSupport when none stored a media value.
    ''' </summary>
    Public ReadOnly Property activeMediaSetting() As MediaSetting
        Get
            Return activeMedia
        End Get
    End Property
End Class


''' <summary>
''' Stores the ID exactly as given, Nothing included, with no check.
''' </summary>
Public Class AuthorIDChangeEventArgs
    Inherits EventArgs
    ''' <summary>
    ''' The field has no initializer. The single constructor always assigns it, so its value is
    ''' whatever the caller passed, including Nothing.
    ''' </summary>
    Private changeAuthorID As String
    Public Sub New(ByVal authorID As String)
        ' No trimming or validation takes place. An empty string and Nothing are stored as two
        ' distinct values.
        changeAuthorID = authorID
    End Sub

    ''' <summary>
    ''' The stored reference comes back unchanged. Strings are immutable, so a handler cannot alter
    ''' what the next handler sees through this property.
    ''' </summary>
    Public ReadOnly Property authorID() As String
        Get
            Return changeAuthorID
        End Get
    End Property
End Class

''' <summary>
''' The button and event kind are fixed at construction; there are no setters.
''' </summary>
Public Class ButtonEventArgs
    Inherits EventArgs
    ''' <summary>
    ''' This is the only constructor, so both enum values must be known when the args are created.
    ''' Neither can be supplied later.
    ''' </summary>
    Public Sub New(ByVal button As ButtonNotifyButtonKind, ByVal eventKind As ButtonNotifyEventKind)
        ' The private fields are declared below this constructor. In VB that order does not
        ' matter, because fields exist before any constructor body runs.
        eventButtonKind = button
        buttonEventKind = eventKind
    End Sub
    ''' <summary>
    ''' This field is written only in the constructor above. No other member assigns it, so it stays
    ''' constant.
    ''' </summary>
    Private eventButtonKind As ButtonNotifyButtonKind
    Private buttonEventKind As ButtonNotifyEventKind

    ''' <summary>
    ''' This returns which button the notification concerns. buttonEvent gives what happened to it,
    ''' and a handler usually needs both together.
    ''' </summary>
    Public ReadOnly Property eventButton() As ButtonNotifyButtonKind
        Get
            Return eventButtonKind
        End Get
    End Property


    ''' <summary>
    ''' This returns the event kind stored at construction, independent of the button value.
    ''' </summary>
    Public ReadOnly Property buttonEvent() As ButtonNotifyEventKind
        Get
            Return buttonEventKind
        End Get
    End Property
End Class

#End Region


''' <summary>
''' Plain holder with public mutable fields. Strings start empty rather than Nothing, numbers
''' start at 0, and status starts at Ready.
''' </summary>
Public Class DeviceInfo
    ''' <summary>
    ''' It starts as an empty string, so callers can use string members such as Length before the
    ''' object is filled, without a Nothing check.
    ''' </summary>
    Public manufacture As String = ""
    Public product As String = ""
    ''' <summary>
    ''' UInteger holds 0 to 4294967295. Since 0 is also the unfilled value, code cannot tell an
    ''' unset ID from a real ID of 0.
    ''' </summary>
    Public venderID As UInteger = 0
    Public productID As UInteger = 0
    ''' <summary>
    ''' The serial number is kept as text rather than a number, so leading zeros or letters survive
    ''' as given.
    ''' </summary>
    Public serialNumber As String = ""
    ''' <summary>
    ''' Version is a single UInteger with no separate major and minor parts. Any split would have to
    ''' be made by the code that reads it.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Ready is the value before any status is written. A freshly constructed DeviceInfo therefore
    ''' reports Ready even though no device was ever checked.
    ''' </summary>
    Public status As DeviceStatus = DeviceStatus.Ready
    ''' <summary>
    ''' The handle is stored as a 32-bit UInteger, not IntPtr. A value wider than 32 bits cannot be
    ''' held here.
    ''' </summary>
    Public deviceHandle As UInteger = 0
End Class


''' <summary>
''' IIDs and CLSIDs for the device manager's COM types. Each value must match that type library
''' exactly. IID_IOLDMDVRConfiguration and IID_IOLDMRecorderCoreInfo are passed to query calls
''' in DeviceController.
''' </summary>
Friend Class DeviceManagerID

    ''' <summary>
    ''' The fields are Shared but not ReadOnly, so any code in this assembly can overwrite one,
    ''' and every later query using it changes. Guid parsing ignores case and accepts braces, so
    ''' the mixed upper- and lower-case text below gives the intended values.
    ''' </summary>
    Public Shared IID_IOLDMStorageOperation As Guid = New Guid("{3DA76BD9-25AA-4B3F-91E1-3690E1D45C5E}")
    ''' <summary>
    ''' Each numbered interface has its own GUID, separate from its base. IID_IOLDMStorageOperation,
    ''' 3, 6 and 7 are four distinct values, and a query for one does not return the others.
    ''' </summary>
    Public Shared IID_IOLDMStorageOperation3 As Guid = New Guid("{B183BAF1-8F49-40a6-A8CD-A7ADB9E5B5AF}")
    Public Shared IID_IOLDMStorageOperation6 As Guid = New Guid("{ff97e548-e745-11d3-8593-00a0d30eddae}")
    Public Shared IID_IOLDMStorageOperation7 As Guid = New Guid("{e70370e8-44b8-4e2f-bfd9-cc11ef7a1207}")
    Public Shared IID_IOLDMButtonNotification As Guid = New Guid("{7B5B0D86-3772-4A6B-B7DD-D7FAFE68FFBA}")
    Public Shared IID_IOLDMHIDOperation As Guid = New Guid("{C47591DF-0206-4438-9CAC-0B2D01DB5DAA}")
    ''' <summary>
    ''' The suffixed IIDs follow the same rule. IID_IOLDMHIDOperation2 must be queried with its own
    ''' value, not IID_IOLDMHIDOperation.
    ''' </summary>
    Public Shared IID_IOLDMHIDOperation2 As Guid = New Guid("{14b27dd7-e78e-4802-a4bd-8042e9a31e81}")
    Public Shared IID_IOLDMMinozaDeviceInfo As Guid = New Guid("{E8C29E26-97AB-469A-8DA4-FAA763E0FBC0}")
    Public Shared IID_IOLDMDVRConfiguration As Guid = New Guid("{D5FE6824-99BB-41DD-A2A6-6A863EEA72DE}")
    Public Shared IID_IOLDMDirectrecConfiguration As Guid = New Guid("{1F1DA1BE-116F-4BC8-9829-5D7AE3A6F1BE}")
    Public Shared IID_IOLDMDirectrecConfiguration2 As Guid = New Guid("{d2223a35-09b5-48f9-9644-9dd93a482a1d}")
    Public Shared IID_IOLDMDevice As Guid = New Guid("{665C2497-DC77-4177-AD33-5F99A8363B98}")
    Public Shared IID_IOLDMEnumDevice As Guid = New Guid("{3A2C3D50-CA7C-11D3-8593-00A0D30EDDAE}")
    Public Shared IID_IOLDMDeviceNotification As Guid = New Guid("{3A2C3D51-CA7C-11D3-8593-00A0D30EDDAE}")
    Public Shared IID_IOLDMAdvancedGeneralSetting As Guid = New Guid("{53CC6EC1-F1E1-4B18-AB66-D93CEDA8E67D}")
    Public Shared IID_IOLDMAdvancedGeneralSetting3 As Guid = New Guid("{228D3611-8C70-4c83-92BC-3FC4109946A0}")
    Public Shared IID_IOLDMAdvancedDisplaySetting As Guid = New Guid("{3A2C3D54-CA7C-11D3-8593-00A0D30EDDAE}")
    Public Shared IID_IOLDMAdvancedDisplaySetting3 As Guid = New Guid("{6a0abe9e-a7cd-4f36-8068-4e11fef28d59}")
    Public Shared IID_IOLDeviceManager As Guid = New Guid("{3A2C3D55-CA7C-11D3-8593-00A0D30EDDAE}")
    Public Shared IID_IOLDMAlarmPlaybackInfo As Guid = New Guid("{b618eb1f-9343-442a-ad67-60d3961b4552}")
    Public Shared IID_IOLDMAudioControl As Guid = New Guid("{504E38C4-8182-40DA-8C60-0722CB963B20}")
    Public Shared IID_IOLDMAudioControl2 As Guid = New Guid("{44A7EAE6-86D9-4EAA-9AE0-C47AEB26E053}")
    Public Shared IID_IOLDMAuthorIDTable As Guid = New Guid("{C8C08FC4-C265-4CE7-BF83-AD92FC3A2CD1}")
    Public Shared IID_IOLDMAuthorProfileList As Guid = New Guid("{018AC1A6-237B-4D5A-A4BA-687ACDC99332}")
    Public Shared IID_IOLDMBasicDisplaySetting As Guid = New Guid("{3A2C3D56-CA7C-11D3-8593-00A0D30EDDAE}")
    Public Shared IID_IOLDMBasicDisplaySetting3 As Guid = New Guid("{fe9b4dde-6140-4c71-a3b9-4dd48195d1db}")
    Public Shared IID_IOLDMBasicGeneralSetting As Guid = New Guid("{0B2533CB-47BC-4617-9561-CA24955899A4}")
    Public Shared IID_IOLDMBasicPlaybackSetting As Guid = New Guid("{8AE85C28-59A9-4600-A2C5-3C80E899AF34}")
    Public Shared IID_IOLDMBasicPlaybackSetting4 As Guid = New Guid("{4AADA5AD-9D1A-4009-B911-0306198365AE}")
    Public Shared IID_IOLDMBasicRecordingSetting As Guid = New Guid("{BC998EF4-BA0D-45A1-82F8-1A7630345F3C}")
    Public Shared IID_IOLDMCommentTableInfo As Guid = New Guid("{B95E9AAE-3808-4896-8FA1-6C3AA011BA6E}")
    Public Shared IID_IOLDMDictationSetting As Guid = New Guid("{5D58BBE3-D26F-44EB-B2A8-6874F9F117E2}")
    Public Shared IID_IOLDMDisplaySupportInfo As Guid = New Guid("{1074ab35-6a80-428b-9b5b-3ec82c0e99e6}")
    Public Shared IID_IOLDMFolderPropertyList As Guid = New Guid("{0C0C6B44-A9A2-45C7-887D-2C1788A64887}")
    Public Shared IID_IOLDMFolderPropertyList3 As Guid = New Guid("{EBB23FBE-AAFE-4CF3-A811-9A16D4F878E1}")
    Public Shared IID_IOLDMFolderTableInfo As Guid = New Guid("{5F98AD72-8160-4AF7-A316-C29C5DAE6B0E}")
    Public Shared IID_IOLDMFootPedalSetting As Guid = New Guid("{4155FC60-2439-4253-9726-0FD4051831D9}")
    Public Shared IID_IOLDMFootPedalSetting3 As Guid = New Guid("{83B9BC96-7C8B-4b68-9318-5E156AA29DB3}")
    Public Shared IID_IOLDMFunctionButtonSetting As Guid = New Guid("{3A2C3D5C-CA7C-11D3-8593-00A0D30EDDAE}")
    Public Shared IID_IOLDMFunctionButtonSetting2 As Guid = New Guid("{426DCA4D-F8A5-4336-87A2-1261ABF441FD}")
    Public Shared IID_IOLDMGeneralMenuInfo As Guid = New Guid("{3A2C3D5D-CA7C-11D3-8593-00A0D30EDDAE}")
    Public Shared IID_IOLDMGeneralMenuInfo3 As Guid = New Guid("{9D01B23F-D09D-40ad-BCEF-BA48F40C2029}")
    Public Shared IID_IOLDMJobDatabaseInfo As Guid = New Guid("{F25A3BEB-0BD4-4428-A2C1-C38FB0CCCC57}")
    Public Shared IID_IOLDMMusicDispPlayInfo As Guid = New Guid("{7C354E93-B77C-4F95-A99F-6B216D84A955}")
    Public Shared IID_IOLDMMusicPlaybackInfo As Guid = New Guid("{0EA8A07E-205C-438B-8F12-A700A43045E2}")
    Public Shared IID_IOLDMRecorderCoreInfo As Guid = New Guid("{915F06B0-FC55-45D7-B42D-70A935DABDD7}")
    Public Shared IID_IOLDMRecorderCoreInfo5 As Guid = New Guid("{60a9ad93-67f1-49dd-9193-f10ab4d3ed1d}")
    Public Shared IID_IOLDMPlaybackSupportInfo As Guid = New Guid("{620A63C1-F0CB-4AFA-8C70-78D3F8CBA074}")
    Public Shared IID_IOLDMRecordSupportInfo As Guid = New Guid("{F7ABC048-D5D0-429C-8886-8BCC94D15876}")
    Public Shared IID_IOLDMRecordIconData As Guid = New Guid("{49FCE945-008D-45CE-AA73-09C15DEF313D}")
    Public Shared IID_IOLDMVoicePlaybackInfo As Guid = New Guid("{BFDE092E-6DA0-4076-BDC3-5F3D9952C24A}")
    Public Shared IID_IOLDMVoiceRecordInfo As Guid = New Guid("{D2CDBF9F-8D45-4CFA-AAFE-20CB511287E2}")
    Public Shared IID_IOLDMVoiceDispInfo As Guid = New Guid("{3D5BB723-DE20-4F36-9AC5-E9DF73930B95}")
    Public Shared IID_IOLDMRecordVoiceGuidance As Guid = New Guid("{D4BA9EB3-CEE5-4E00-B084-0C9B312902F7}")
    Public Shared IID_IOLDMVoiceGuidanceInfo As Guid = New Guid("{A2B1CF83-EAA1-11D3-859D-00A0D30EDDAE}")
    Public Shared IID_IOLDMTimerRecordingInfo As Guid = New Guid("{28D66874-D624-4F64-93B5-2A5C90DA2123}")
    Public Shared IID_IOLDMWorktypeIDTable As Guid = New Guid("{CF784AC5-09F9-4eca-8185-40BA7EC3EC63}")
    Public Shared IID_IOLDMOptionItemIDTable As Guid = New Guid("{641d9052-fb4b-4559-847c-f5a2880a16b2}")
    Public Shared IID_IOLDMSecuritySetting As Guid = New Guid("{462dfbb0-91c4-4410-82ab-f1de0b512a83}")

    ''' <summary>
    ''' This is the last interface ID. Fields from here on identify the type library or coclasses,
    ''' not interfaces.
    ''' </summary>
    Public Shared IID_IOLDMWorktypeList As Guid = New Guid("{7044b4a7-0464-4a5b-aea0-41bff05d76d0}")
    ''' <summary>
    ''' A LIBID identifies the type library as a whole rather than any single class or interface.
    ''' </summary>
    Public Shared LIBID_MinozaDeviceManager As Guid = New Guid("{1FEAE772-7552-48A7-8CB1-B4397FF1948D}")
    ''' <summary>
    ''' CLSIDs name creatable classes. In COM a CLSID is given to object creation and an IID to the
    ''' interface request, so the CLSID_ and IID_ fields of one type are not interchangeable.
    ''' </summary>
    Public Shared CLSID_COLDMStorageOperation As Guid = New Guid("{2FA15BDC-1857-42BC-859E-69E06C188BDF}")
    Public Shared CLSID_COLDMHIDOperation As Guid = New Guid("{61F4AB0C-4390-447F-951B-DD168BEAE269}")
    Public Shared CLSID_COLDMMinozaDeviceInfo As Guid = New Guid("{5D23BB13-8914-4FCA-887B-39ED13BE595B}")
    Public Shared CLSID_COLDMDVRConfiguration As Guid = New Guid("{27FDB569-795A-486F-8EB3-C9289635D145}")
    ''' <summary>
    ''' The paired fields share a base name: IID_IOLDMDirectrecConfiguration for the interface and
    ''' this one for the class. Changing one does not change the other.
    ''' </summary>
    Public Shared CLSID_COLDMDirectrecConfiguration As Guid = New Guid("{AA452196-1EB6-4724-8E64-F928DFBF5BA3}")
    Public Shared CLSID_COLDMDevice As Guid = New Guid("{CCB732C8-00EB-4893-BA69-7B669D7CFFFB}")
    Public Shared CLSID_COLDMEnumDevice As Guid = New Guid("{787E9F26-A42A-492A-97D7-9BD60A0EBE27}")
    Public Shared CLSID_COLDeviceManager As Guid = New Guid("{5FD57EFD-BA11-457A-A5C2-38A6C862B921}")
    Public Shared CLSID_COLDMAdvancedGeneralSetting As Guid = New Guid("{50B5A887-9B08-40CB-9A4D-1CC3B6833FE6}")
    Public Shared CLSID_COLDMAlarmPlaybackInfo As Guid = New Guid("{DEBE8141-1F55-463A-BC0C-871D037CB3A4}")
    Public Shared CLSID_COLDMAudioControl As Guid = New Guid("{03885CC3-1EA7-4BCD-A091-9F753305E1BC}")
    Public Shared CLSID_COLDMAuthorIDTable As Guid = New Guid("{06FABD0E-5B57-41C0-84C0-8AA20D4E9385}")
    Public Shared CLSID_COLDMAuthorProfileList As Guid = New Guid("{B2B9DCA1-6DE2-419E-AF2E-61278F362D34}")
    Public Shared CLSID_COLDMBasicDisplaySetting As Guid = New Guid("{1DCE638F-A97B-4788-961E-34C1BAA29BDE}")
    Public Shared CLSID_COLDMBasicGeneralSetting As Guid = New Guid("{498DF37E-FB63-470B-A1CD-D304C29FE71F}")
    Public Shared CLSID_COLDMBasicPlaybackSetting As Guid = New Guid("{662FA20F-10F2-40A8-8D90-5A19001BD4B7}")
    Public Shared CLSID_COLDMBasicRecordingSetting As Guid = New Guid("{94AE75CF-8507-4EC1-9F70-4A93FD09F76C}")
    Public Shared CLSID_COLDMCommentTableInfo As Guid = New Guid("{F3DA1FC0-9BA4-4526-8B8E-02EC21F7537E}")
    Public Shared CLSID_COLDMDictationSetting As Guid = New Guid("{682D50C0-6EEB-4AAC-8DBA-788ACB689E9D}")
    Public Shared CLSID_COLDMDisplaySupportInfo As Guid = New Guid("{150FB490-00C4-47a8-90F2-C8126F372CC4}")
    Public Shared CLSID_COLSPInnerDeviceNotification As Guid = New Guid("{3A2C3D50-CA7C-11D3-8593-00A0D30EDDAE}")
    Public Shared CLSID_COLDMFolderPropertyList As Guid = New Guid("{01C00FBD-0D96-4A3A-9007-AF9A2BC6561A}")
    Public Shared CLSID_COLDMFolderTableInfo As Guid = New Guid("{05A4C7A6-01AB-40A7-9689-A1ABEA2CE851}")
    Public Shared CLSID_COLDMFootPedalSetting As Guid = New Guid("{C9644B8A-C330-4A99-BF0A-83E3F1883EDE}")
    Public Shared CLSID_COLDMFunctionButtonSetting As Guid
    Public Shared CLSID_COLDMGeneralMenuInfo As Guid = New Guid("{C6C4A6C7-D657-4FC1-9941-CB91AB78B205}")
    Public Shared CLSID_COLDMJobDatabaseInfo As Guid = New Guid("{9D1D6AC8-EB89-45D1-8F9B-B6DBD4FC4D6D}")
    Public Shared CLSID_COLDMMusicDispPlayInfo As Guid = New Guid("{8AD45F2A-9CB8-4B1D-93B0-7929E2263D73}")
    Public Shared CLSID_COLDMMusicPlaybackInfo As Guid = New Guid("{1E01685E-7548-48B3-B872-1774FC7B71DE}")
    Public Shared CLSID_COLDMRecorderCoreInfo As Guid = New Guid("{00F353E5-B893-4AE4-AE97-AB1A0C2D3798}")
    Public Shared CLSID_COLDMPlaybackSupportInfo As Guid = New Guid("{916B0468-9CD3-4332-B779-36CE47DB6A6D}")
    Public Shared CLSID_COLDMRecordSupportInfo As Guid = New Guid("{B8769BAB-7811-4E1E-9428-FD13286719F5}")
    Public Shared CLSID_COLDMRecordIconData As Guid = New Guid("{BDE40B81-3F1C-475A-8145-C73E24F6CC83}")
    Public Shared CLSID_COLDMVoicePlaybackInfo As Guid = New Guid("{C10BDA56-D108-4C4C-846A-89DA18E2E7E5}")
    Public Shared CLSID_COLDMVoiceRecordInfo As Guid = New Guid("{208EC361-0D26-4240-838A-6644469F2ED8}")
    Public Shared CLSID_COLDMVoiceDispInfo As Guid = New Guid("{5801386D-BC94-492E-9E38-6DD6BB596D28}")
    Public Shared CLSID_COLDMRecordVoiceGuidance As Guid = New Guid("{43225EEF-B66D-47C9-B13F-F4E6C6A8D412}")
    Public Shared CLSID_COLDMVoiceGuidanceInfo As Guid = New Guid("{9BD23742-D2FC-11D3-8530-00105A9BD674}")
    Public Shared CLSID_COLDMTimerRecordingInfo As Guid = New Guid("{8EFCD342-B224-4BF7-82C2-729AA6850CC8}")
    Public Shared CLSID_COLDMWorktypeIDTable As Guid = New Guid("{3AAA6D97-A39F-4476-A229-48133F0B89D2}")
    Public Shared CLSID_COLDMOptionItemIDTable As Guid = New Guid("{02A4BAE8-C815-4bb0-8B35-38A3AC868BBF}")
    Public Shared CLSID_COLDMSecuritySetting As Guid = New Guid("{B14025EE-0ECD-451E-BEAA-797AFDF03BA9}")
    Public Shared CLSID_COLDMWorktypeList As Guid = New Guid("{dd092b89-ad82-4c22-9eb1-ef932e4fdc94}")

End Class
''' <summary>
''' Holder for configuration values. Until filled, the enumerated settings read UnSupport, the
''' flags read False, and userID is empty.
''' </summary>
Public Class DirectrecConfigurationInfo
    ''' <summary>
    ''' The constructor body is empty, but VB still runs every field initializer below when the
    ''' object is created. The defaults hold even though the fields are declared after it.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' It starts empty rather than Nothing, so string operations on userID work before any value is
    ''' assigned.
    ''' </summary>
    Public userID As String = ""
    ''' <summary>
    ''' UnSupport is the default, so an unfilled object reads as "setting not supported" rather than
    ''' as any real beep choice.
    ''' </summary>
    Public beepSound As BeepSound = BeepSound.UnSupport
    ''' <summary>
    ''' The Boolean flags all start False. A device that was never read therefore looks the same as
    ''' one with every switch off.
    ''' </summary>
    Public buttonClick As Boolean = False
    Public volumeControl As Boolean = False
    ''' <summary>
    ''' Like beepSound, this starts at UnSupport until a real value is written.
    ''' </summary>
    Public powerMode As PowerMode = PowerMode.UnSupport
    ''' <summary>
    ''' This flag and trackBallSensitivity are separate fields. The sensitivity keeps its 250
    ''' default even while trackBall is False.
    ''' </summary>
    Public trackBall As Boolean = False
    ''' <summary>
    ''' &amp;HFA is 250.
    ''' </summary>
    Public trackBallSensitivity As UInteger = &HFA
End Class
