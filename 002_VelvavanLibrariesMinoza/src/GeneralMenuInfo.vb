Option Explicit On 
Imports olydvmgr
#Region "structure"
''' <summary>
''' General menu information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the GeneralMenuInfo structure.Enabled by Version 1.0 or later.
''' </remarks>
Public Class GeneralMenuInfo
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Beep enabled.
    ''' </summary>
    Public beepSetting As OnOffSetting = OnOffSetting.Off
    ''' <summary>
    ''' LED light enabled.
    ''' </summary>
    Public ledSetting As OnOffSetting = OnOffSetting.Off
    ''' <summary>
    ''' LCD backlight enabled.
    ''' </summary>
    Public backlightSetting As OnOffSetting = OnOffSetting.Off
    ''' <summary>
    ''' LCD screen contrast. Between 0 and 7, where 0 is the lowest contrast, and 7 is the highest contrast.
    ''' </summary>
    Public lcdContrastSetting As Byte = 0
    ''' <summary>
    ''' LCD screen language.
    ''' </summary>
    Public lcdDispLanguage As LanguageSetting = LanguageSetting.Japanese
    ''' <summary>
    ''' Date display format.
    ''' </summary>
    Public dateDispMode As DateFormat = DateFormat.ymd
    ''' <summary>
    ''' Time display format.
    ''' </summary>
    Public timeDispMode As TimeFormat = TimeFormat.Time12
    ''' <summary>
    ''' Volume setting. Between 0 and 30, where 0 is mute and 30 is the maximum setting.
    ''' </summary>
    Public volume As Byte = 0
    ''' <summary>
    ''' Linux system clock.
    ''' </summary>
    Public clockData As Date
    ''' <summary>
    ''' DCP class type for the USB connection.
    ''' </summary>
    Public usbClassSetting As SetModeKind = 0
    ''' <summary>
    ''' Auto download mode.
    ''' </summary>
    Public autoDownloadEnable As OnOffSetting = olydvmgr.OnOffSetting.Off
    ''' <summary>
    ''' USB bus power mode.
    ''' </summary>
    Public usbChargeEnable As OnOffSetting = olydvmgr.OnOffSetting.Off
    ''' <summary>
    ''' Power save setting.          
    ''' </summary>
    Public powerSaveTime As PowerSaveTimer = PowerSaveTimer.Off
    ''' <summary>
    ''' External microphone setting.
    ''' </summary>
    Public externalMic As ExternalMicrophone = ExternalMicrophone.Auto
    ''' <summary>
    ''' The author ID size.
    ''' </summary>
    ''' <remarks>
    ''' The number of the remaining multi byte characters available in the author ID field.
    ''' </remarks>
    Public authorIDSize As UShort = 0
    ''' <summary>
    ''' authorID.
    ''' </summary>
    Public authorID As String = ""

End Class
#End Region
