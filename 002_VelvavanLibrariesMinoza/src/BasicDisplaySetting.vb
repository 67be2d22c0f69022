Option Explicit On 
Imports olydvmgr
#Region "structure"
''' <summary>
''' Basic display setting information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the BasicDisplaySetting structure.
''' <para>Basic display setting group is set of device basic control informations.</para>
''' <para>However, it can control each settings without Basic display setting group when you use the control IDs including this group. </para>
''' </remarks>
Public Class BasicDisplaySetting
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Display screen indicator LED setting.  
    ''' <remarks>If this setting is enabled, the recorder lights the LCD backlight for the time you set in <paramref name="lightingTimeSetting"/>.</remarks>
    ''' </summary>
    Public backlightSetting As OnOffSetting = OnOffSetting.Off
    '''<summary>
    ''' The lock status of <paramref name="backlightSetting" />.
    ''' </summary>
    Public backlightLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Work state indicator LED setting.
    ''' </summary>
    ''' <remarks>
    ''' Work state indicator LED is blinking to see that you're working in device. If you do not need an indicator LED, disable here.
    ''' </remarks>
    Public ledModeSetting As OnOffSetting = OnOffSetting.Off
    '''<summary>
    ''' The lock status of <paramref name="ledModeSetting" />.
    ''' </summary>
    Public ledModeLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' LCD screen contrast. Between 0 and 7, where 0 is the lowest contrast, and 7 is the highest contrast.
    ''' </summary>
    Public contrastSetting As Byte = 0
    '''<summary>
    ''' The lock status of <paramref name="contrastSetting" />.
    ''' </summary>
    Public contrastLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Display the date in one of the available formats.  Setting this structure member also sets the date format in the Voice Menu.
    ''' </summary>
    Public dateFormatSetting As DateFormat = DateFormat.ymd
    '''<summary>
    ''' The lock status of <paramref name="dateFormatSetting" />.
    ''' </summary>
    Public dateFormatLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Display the time in one of the available formats.  Setting this structure member also sets the time format in the Voice Menu.
    ''' </summary>
    Public timeFormatSetting As TimeFormat = TimeFormat.Time12
    '''<summary>
    ''' The lock status of <paramref name="timeFormatSetting" />.
    ''' </summary>
    Public timeFormatLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Sets the device display language.
    ''' </summary>
    Public language As LanguageSetting = LanguageSetting.Japanese
    '''<summary>
    ''' The lock status of <paramref name="language" />.
    ''' </summary>
    Public languageLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Set backlight LCD for specific time.
    ''' </summary>
    Public lightingTimeSetting As LightingTimeSetting = LightingTimeSetting.Sec5
    '''<summary>
    ''' The lock status of <paramref name="lightingTimeSetting" />.
    ''' </summary>
    Public lightingTimeLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Set device work state indicator LED light for specific time.
    ''' </summary>
    Public dimLightSetting As DimLightTimeSetting = DimLightTimeSetting.Sec30
    '''<summary>
    ''' The lock status of <paramref name="dimLightSetting" />.
    ''' </summary>
    Public dimLightLockSetting As LockSetting = LockSetting.Unlock
    '''<summary>
    ''' Display screen brightness in ten detailed levels. Level 0 to Level 8 available.
    ''' </summary>
    Public brightnessSetting As Byte = 0
    '''<summary>
    ''' The lock status of <paramref name="brightnessSetting" />.
    ''' </summary>
    Public brightnessLockSetting As LockSetting = LockSetting.Unlock
End Class
#End Region
