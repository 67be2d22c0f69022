Option Explicit On 
Imports olydvmgr
#Region "structure"
''' <summary>
''' Security setting information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the SecuritySetting structure.
''' </remarks>
Public Class SecuritySetting
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    '''<summary>
    ''' The lock status of <paramref name="pinCode" />.
    ''' </summary>
    Public pinCodeLockSettng As LockSetting = LockSetting.Unlock
    '''<summary>
    ''' 4 - 8 digit numeric code. User must enter this code at power on in order to unlock the recorder.
    ''' </summary>
    ''' <remarks>This value can be set only. The GetControldatalist method always returns an empty string for this field. 
    ''' If you execute the request list which only includes this field to the SetControlData method, the 
    ''' SDK internal state will be changed that is password was set, but the values set for other security settings will be 
    ''' ignored in the processing and setting. The values that are supposed to set for other settings will be not set on the device 
    ''' in this case. For acknowledgement, please provide a list containing all the fields of the SecuritySetting object 
    ''' in your functional requirement.</remarks>
    Public pinCode As String = ""
    '''<summary>
    ''' 4 - 8 digit numeric code. Put the old code here when changing it.
    ''' </summary>
    ''' <remarks>This value can be set only. The GetControldatalist method always returns an empty string for this field. 
    ''' If you execute the request list which only includes this field to the SetControlData method, the 
    ''' SDK internal state will be changed that is old password was inputted, but the values set for other security settings 
    ''' will be ignored in the processing and setting. The values that are supposed to set for other settings will be not set on the device 
    ''' in this case. For acknowledgement, please provide a list containing all the fields of the SecuritySetting object 
    ''' in your functional requirement. </remarks>
    Public oldPinCode As String = ""
    '''<summary>
    ''' The lock status of <paramref name="supportPINAuthentication" />.
    ''' </summary>
    Public authenticationLockSetting As LockSetting = LockSetting.Unlock
    '''<summary>
    ''' Enable to authenticate PIN; disable to not authenticate PIN.
    ''' </summary>
    ''' <remarks>This item is optional. Depending on the device, this command is not supported.</remarks>
    Public supportPINAuthentication As OnOffSetting = OnOffSetting.Off
    ''' <summary>
    ''' Set PIN authenticate timing.
    ''' </summary>
    ''' <remarks>This item is optional. Depending on the device, this command is not supported.</remarks>
    Public pinAuthenticationTiming As Timing = Timing.PowerOn
    ''' <summary>
    ''' PIN authentication counts.
    ''' </summary>
    ''' <remarks>
    ''' Sets the times that device allows typing wrong PIN. If user triped wrong PIN numer as many times as this setting apply, device doesn't allow to open files and use the device.
    ''' </remarks>
    Public pinAuthenticationCount As Byte = 0
    ''' <summary>
    ''' Disable/Enable unlock button facility.  
    ''' </summary>
    ''' <remarks>When you enable UNLOCK button system, HOLD switch in the device must be slid down when device starts up and user needs press UNLOCK button to unlock the device.</remarks>
    Public enableUINUnlock As OnOffSetting = OnOffSetting.Off
    ''' <remarks>This command is available with DS-3400 / DS-5000 / DS-7000 / DS-8000 / DS-9000 Duo / DS-9000 Standard / DS-9500 / DS-7500 / DM-700 / DM-750 / DM-760 and DM-900.</remarks>
 
End Class
#End Region
