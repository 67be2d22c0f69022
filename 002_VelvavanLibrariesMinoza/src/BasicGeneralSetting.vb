Option Explicit On 
Imports olydvmgr
#Region "structure"
''' <summary>
''' Basic general setting information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the BasicGeneralSetting structure.
''' </remarks>
Public Class BasicGeneralSetting
    ''' <summary>
    '''  Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Linux system clock.
    ''' </summary>
    Public clock As Date
    ''' <summary>
    '''  Work Type ID setting.
    ''' </summary>
    Public priorityLevel As Byte = 0
    ''' <summary>
    ''' Author ID setting.
    ''' </summary>
    ''' <remarks>
    ''' User can set 16 characters.
    ''' </remarks>
    Public authorID As String = ""
    ''' <summary>
    ''' DCP class type for the USB connection.
    ''' </summary>
    Public usbModeSetting As SetModeKind = 0
    ''' <summary>
    ''' The lock status of <paramref name="usbModeSetting" />.
    ''' </summary>
    Public usbModeLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Sets the active device to receive basic information from a USB connection.
    ''' </summary>
    Public activeMediaSetting As MediaSetting = MediaSetting.Internal
    ''' <summary>
    ''' The lock status of <paramref name="activeMediaSetting" />.
    ''' </summary>
    Public activeMediaLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Buzzer sound enable/disable setting.
    ''' </summary>
    Public beepEnableSetting As OnOffSetting = OnOffSetting.Off
    ''' <summary>
    ''' The lock status of <paramref name="beepEnableSetting" />.
    ''' </summary>
    Public beepLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Sleep mode setting.  
    ''' </summary>
    ''' <remarks>
    ''' When the recorder is in the end of COMPLETE for the time you set here, the recorder enters into deep sleep mode and consumes minimum power.
    ''' </remarks>
    Public sleepModeSetting As SleepMode = SleepMode.Off
    ''' <summary>
    ''' The lock status of <paramref name="sleepModeSetting" />.
    ''' </summary>
    Public sleepModeLockSetting As LockSetting = LockSetting.Unlock
End Class
#End Region
