Option Explicit On 
Imports olydvmgr
#Region "structure"
''' <summary>
''' Basic recording setting information.
''' </summary>
''' <remarks>
'''The data buffer that is returned should use the BasicRecordingSetting structure.
''' <para>Basic recording setting group is set of device basic control informations.</para>
''' </remarks>
Public Class BasicRecordingSetting
    '''<summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Sets the audio format.
    ''' </summary>
    Public recordingFormatSetting As RecMode = RecMode.DssSP
    '''<summary>
    ''' The lock status of <paramref name="recordingFormatSetting" />.
    ''' </summary>
    Public recordingFormatLockSetting As LockSetting = LockSetting.Unlock
    '''<summary>
    '''Sets the active microphone sensitivity level and change the microphone's recording volume based on the level you choose.
    ''' </summary>
    Public microphoneSensitivitySetting As RecSensitivity = RecSensitivity.Dictation
    '''<summary>
    ''' The lock status of <paramref name="microphoneSensitivitySetting" />.
    ''' </summary>
    Public microphoneSensitivityLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Sets VCVA mode.
    ''' </summary>
    Public vcvaModeSetting As OnOffSetting = OnOffSetting.Off
    ''' <summary>
    ''' The lock status of <paramref name="vcvaModeSetting" />.
    ''' </summary>
    Public vcvaModeLockSetting As LockSetting = LockSetting.Unlock
End Class
#End Region
