Option Explicit On
Imports olydvmgr
#Region "structure"
''' <summary>
''' Advanced general setting information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the AdvancedGeneralSetting structure.
''' <para>Advanced general setting group is set of device advanced control informations.</para>
''' </remarks>
Public Class AdvancedGeneralSetting
    '''<summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Sets the beep event type which available setting.
    ''' </summary>
    Public beepEventTypeSetting As UShort = 0
    '''<summary>
    ''' The lock status of <paramref name="beepEventTypeSetting" />.
    ''' </summary>
    Public beepEventTypeLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    '''  Slide switch guide.  Indicates which function assigned to the FF slide.
    ''' </summary>
    Public slideSwitchGuideSetting As OnOffSetting = OnOffSetting.Off
    '''<summary>
    ''' The lock status of <paramref name="slideSwitchGuideSetting" />.
    ''' </summary>
    Public slideSwitchGuideLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Sets the SDHC/SD card facility is enabled or not.
    ''' </summary>
    Public removableMediaSetting As EnableSetting = EnableSetting.UnSupport
    '''<summary>
    ''' The lock status of <paramref name="removableMediaSetting" />.
    ''' </summary>
    Public removableMediaLockSetting As LockSetting = LockSetting.UnSupport
    '''<summary>
    ''' The lock status of permission settings such as Fast/Rewind, delete and set menu options.
    ''' </summary>
    ''' <remarks>
    ''' You can change permission to edit a file and settings by Device menu. For example, you can protect settings from changing with fixed active profile and work type, etc.
    ''' </remarks>
    Public permissionLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Permission to delete a file.
    ''' </summary>
    Public fileDeletePermissionSetting As EditFlag = EditFlag.Allowed
    '''<summary>
    ''' Permission to change setting.
    ''' </summary>
    Public menuSetPermissionSetting As EditFlag = EditFlag.Allowed
    ''' <summary>
    ''' Permission to Fast rewind button.
    ''' </summary>
    Public rewButtonPermissionSetting As EditFlag = EditFlag.Allowed
    ''' <summary>
    ''' Splash screen to display when device starts up.
    ''' </summary>
    Public splashMessageSetting As SplashMessage = SplashMessage.TimeDayGreeting
    '''<summary>
    ''' The lock status of <paramref name="splashMessageSetting" />.
    ''' </summary>
    Public splashMessageLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    '''The message string size.
    ''' </summary>
    ''' <paramref name="splashMessageStr">The number of the remaining multi byte characters available in the authorID field.</paramref>
    Public splashMessageSize As UShort = 0
    ''' <summary>
    ''' The splashMessage string.
    ''' </summary>
    Public splashMessageStr As String = ""
End Class
#End Region
