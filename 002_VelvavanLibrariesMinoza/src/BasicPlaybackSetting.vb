Option Explicit On 
Imports olydvmgr
#Region "structure"
''' <summary>
''' Basic playback setting information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the BasicPlaybackSetting structure.
''' <para>Basic playback setting group is set of device basic control informations.</para>
''' </remarks>
Public Class BasicPlaybackSetting
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Volume setting. Between 0 and 30, where 0 is mute and 30 is the maximum setting.
    ''' </summary>
    Public volume As Byte = 0
    ''' <summary>
    ''' Sets the active playback path.
    ''' </summary>
    Public playbackModeSetting As PlayMode = PlayMode.File
    ''' <summary>
    ''' The lock status of <paramref name="playbackModeSetting" />.
    ''' </summary>
    Public playbackModeLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Sets the speed mode.
    ''' </summary>
    Public speedModeSetting As PlaySpeedMode = PlaySpeedMode.Nomal
    ''' <summary>
    ''' The lock status of <paramref name="speedModeSetting" />.
    ''' </summary>
    Public speedModeLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Slow-playback speed in relation to normal speed.  
    ''' </summary>
    Public slowPlaybackSpeed As PlaySpeed = 0
    ''' <summary>
    ''' The lock status of <paramref name="slowPlaybackSpeed" />.
    ''' </summary>
    Public slowPlaybackSpeedLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Fast-playback speed in relation to normal speed.  
    ''' </summary>
    Public fastPlaybackSpeed As PlaySpeed = 0
    ''' <summary>
    ''' The lock status of <paramref name="fastPlaybackSpeed" />.
    ''' </summary>
    Public fastPlaybackSpeedLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' The mounts of time the recorder skips backward.    
    ''' </summary>
    ''' <remarks>
    ''' This parameter uses the ModeIndex.                 
    ''' </remarks>
    Public backSkipSetting As UShort = 0
    ''' <summary>
    ''' Rewind-with-tone index.
    ''' </summary>
    Public backSkipIndexSetting As RewMode = RewMode.Nomal
    ''' <summary>
    ''' The lock status of <paramref name="backSkipSetting" />.
    ''' </summary>
    Public backSkipLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' The mounts of time the recorder skips forward.    
    ''' </summary>
    ''' <remarks>This parameter uses the ModeIndex.</remarks>
    Public forwardSkipSetting As UShort = 0
    ''' <summary>
    '''  Forward Skip interval setting.
    ''' </summary>
    Public forwardSkipIndexSetting As SkipInterval = SkipInterval.FileSkip
    ''' <summary>
    ''' The lock status of <paramref name="forwardSkipSetting" />.
    ''' </summary>
    Public forwardSkipLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Cue-and-review with tone ON/OFF.
    ''' </summary>
    ''' <remarks>
    ''' Enable to turn on cue-and-review sound;disable to turn off the sound.
    ''' </remarks>
    Public cueReviewSoundSetting As OnOffSetting = OnOffSetting.Off
    ''' <summary>
    ''' Cue-and-review speed.
    ''' </summary>
    Public cueReviewSpeedSetting As Byte = 0
    ''' <summary>
    ''' The lock status of <paramref name="cueReviewSoundSetting" />.
    ''' </summary>				
    Public cueReviewLockSetting As LockSetting = LockSetting.Unlock
End Class
#End Region
