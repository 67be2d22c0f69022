Imports olydvmgr
#Region "structure"
''' <summary>
''' Alarm playback related information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the AlarmPlaybackInfo structure.
''' </remarks>
Public Class AlarmPlaybackInfo
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Set the number of the currently set alarms.
    ''' </summary>
    Public numOfAlarmSetup As UShort = 0
    ''' <summary>
    ''' The setting status of each alarm: either enabled or disabled.
    ''' </summary>
    Public enableList() As olydvmgr.OnOffSetting = Nothing
    ''' <summary>
    ''' Alarm schedulers at which alarm acts.
    ''' </summary>
    Public scheduleList() As olydvmgr.Schedule = Nothing
    ''' <summary>
    ''' When you set the alarms to "One Time", you store the year/month/day and time that have been set as a device recognizable value.
    ''' </summary>
    Public setupDateList() As Date = Nothing
    ''' <summary>
    ''' Alarm sound volume level.  
    ''' </summary>
    Public volumeList() As Byte = Nothing
    ''' <summary>
    ''' Sets the sound type for the alarm.
    ''' </summary>
    Public kindList() As AlarmSoundKind = Nothing
    ''' <summary>
    ''' The folder number where Alarm playback item was assigned. Number of up to 16 alarms can be set.
    ''' </summary>
    Public playFolderList() As DeviceVoiceFolderNo = Nothing
    ''' <summary>
    ''' The playback item name list is set in a unicode string format 256 characters for each alarm.
    ''' </summary>
    Public playFileNameList() As String = Nothing
    ''' <summary>
    ''' The extension for each of alarm playback items.
    ''' </summary>
    Public fileExtensionList() As String = Nothing


End Class
''' <summary>
''' Voice guidance related information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the VoiceGuidanceInfo structure.
''' </remarks>
Public Class VoiceGuidanceInfo
    ''' <summary>
    '''Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Voice guidance feature enabled/disabled.  
    ''' </summary>
    Public enable As OnOffSetting = OnOffSetting.Off
    ''' <summary>
    ''' Voice Guidance speed up mode. Toggle to enable fast playback at a higher or lower volume.  
    ''' <remarks>The only possible default value of this parameter is none.</remarks>
    ''' </summary>
    Public playMode As PlaySpeedMode = PlaySpeedMode.Nomal
    ''' <summary>
    ''' The slow playback speed that can be set in configuration.
    ''' </summary>
    Public slowPlaySpeed As PlaySpeed = 0
    ''' <summary>
    ''' The fast playback speed that can be set in configuration.
    ''' </summary>
    Public fastPlaySpeed As PlaySpeed = 0
    ''' <summary>
    ''' Voice guidance volume level.   
    ''' </summary>
    Public volumeLevel As VoiceGuidVolume = VoiceGuidVolume.Low
End Class
''' <summary>
''' Voicewriter recording related information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the VoiceRecordInfo structure.
''' </remarks>
Public Class VoiceRecordInfo
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Recording format.       
    ''' </summary>
    Public voiceRecMode As RecMode = RecMode.DssSP
    ''' <summary>
    ''' Sets the active microphone sensitivity level and change the microphone's playback volume based on the level you choose.   
    ''' </summary>
    Public recSensitivity As RecSensitivity = RecSensitivity.Dictation
    ''' <summary>
    ''' VCVA enabled.    
    ''' </summary>
    Public vcvaMode As OnOffSetting = OnOffSetting.Off
    ''' <summary>
    '''  Wind filter.      
    ''' </summary>
    Public windFilter As OnOffSetting = OnOffSetting.Off
    ''' <summary>
    ''' Indicate the voice recording controlled by DVM on or off.
    ''' </summary>
    Public dvm As DVMSetting = DVMSetting.Off
End Class
''' <summary>
''' Voicewriter playback related information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the VoicePlaybackInfo structure.
''' </remarks>
Public Class VoicePlaybackInfo
    ''' <summary>
    ''' Version number.
    ''' </summary>
    ''' <remarks>Enabled by Version 1.1.8.3968 or later.</remarks>
    Public version As UInteger = 0
    ''' <summary>
    ''' Sets the active playback path.
    ''' </summary>
    Public voicePlayMode As PlayMode = PlayMode.File
    ''' <summary>
    ''' Sets the play speed mode.
    ''' </summary>
    Public playSpeedMode As PlaySpeedMode = PlaySpeedMode.Nomal
    ''' <summary>
    ''' Slow-playback speed in relation to normal speed. 
    ''' </summary>
    Public slowPlayMode As PlaySpeed = 0
    ''' <summary>
    ''' Fast-playback speed in relation to normal speed.   
    ''' </summary>
    Public fastPlayMode As PlaySpeed = 0
    ''' <summary>
    ''' Sets the mounts of time the recorder skips back.             
    ''' <remarks>
    ''' This parameter uses the ModeIndex.          
    ''' </remarks>
    ''' </summary>
    Public backSkipInterval As UShort = 0
    ''' <summary>
    ''' Rewind-with-tone index.     
    ''' </summary>
    ''' <remarks>Setting this mode index also sets the Skip backward index; setting the Skip backward index also sets this mode index.  </remarks>
    Public setRewMode As RewMode = RewMode.Nomal
    ''' <summary>
    ''' Sets the mounts of time the recorder forward skip. 
    ''' <remarks> This parameter uses the ModeIndex. </remarks>
    ''' </summary>
    Public forwardSkipInterval As UShort = 0
    ''' <summary>
    ''' The maximum mounts of time the recorder skips backward.
    ''' </summary>
    Public maxSkipInterval As Byte = 0
    ''' <summary>
    ''' Skip interval setting.        
    ''' </summary>
    ''' <remarks>This parameter uses the ModeIndex. </remarks>
    Public skipIntervalMode As SkipInterval = SkipInterval.FileSkip
    ''' <summary>
    ''' Noise cancelation mode.            
    ''' </summary>
    ''' <remarks>
    ''' This parameter uses the ModeIndex.   
    ''' Available for DSM-720B / DSM-920 / DSM-S / DS-8000 /DS-8000BP Series 
    ''' </remarks>
    Public noiseCancel As NoiseCancelMode = NoiseCancelMode.Off
    ''' <summary>
    ''' Voice filter.
    ''' </summary>
    ''' <remarks>Available for DSM-8000 Series</remarks>
    Public voiceFilter As OnOffSetting = OnOffSetting.Off
End Class
''' <summary>
''' Timer Recording related information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the TimerRecordingInfo structure.
''' </remarks>
Public Class TimerRecordingInfo
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Maximum number of timers.
    ''' </summary>
    Public maxTimer As UShort = 0
    ''' <summary>
    ''' Array of ON/OFF for enabling or disabling timer.
    ''' </summary>
    Public enableList() As olydvmgr.OnOffSetting = Nothing
    ''' <summary>
    ''' Array of Schedule of each timer.
    ''' </summary>
    Public timerScheduleList() As olydvmgr.Schedule = Nothing
    ''' <summary>
    '''Array of Start time of each timer.
    ''' </summary>
    Public startTimeList() As Date
    '''<summary>
    '''Array of Stop time of each timer.
    '''</summary>
    Public stopTimeList() As Date
    ''' <summary>
    ''' Recording format.
    ''' </summary>
    Public recordModeList() As olydvmgr.RecMode = Nothing
    ''' <summary>
    ''' Microphone sensitivity level for each timer.
    ''' </summary>
    Public recSensitivityList() As olydvmgr.RecSensitivity = Nothing
    ''' <summary>
    ''' Target folder for the recording file.
    ''' </summary>
    Public folderNoList() As DeviceVoiceFolderNo = Nothing
End Class
''' <summary>
''' Music playback related information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the MusicPlaybackInfo structure.
''' </remarks>
Public Class MusicPlaybackInfo
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Active playback path of music.
    ''' </summary>
    Public musicPlayMode As PlayMode = PlayMode.File
    ''' <summary>
    ''' Random playback mode.
    ''' </summary>
    Public randomMode As OnOffSetting = olydvmgr.OnOffSetting.Off
    ''' <summary>
    ''' Equalizer mode.
    ''' </summary>
    Public equalizerMode As EqualizerMode = olydvmgr.EqualizerMode.Flat
    ''' <summary>
    ''' User set equalizer mode values.
    ''' </summary>
    Public equalizerSettingList(4) As Byte
    ''' <summary>
    ''' Wow mode values. 
    ''' </summary>
    ''' <remarks>Enabled by Version 1.2.2.3902 or later.</remarks>
    Public wowParamList(2) As olydvmgr.WowParameter
    ''' <summary>
    ''' Euphony setting.
    ''' </summary>
    ''' <remarks>
    ''' Available for DS-3500 series.
    ''' </remarks>
    Public euphony As EuphonySetting = olydvmgr.EuphonySetting.Off
End Class

''' <summary>
''' Comment Table Information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the CommentTableInfo structure.  
''' </remarks>
Public Class CommentTableInfo
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' The maximum number of comment name templates that you can register to the recorder.          
    ''' </summary>
    Public maxComment As UShort = 0
    ''' <summary>
    ''' The memory size of array <paramref name="commentList"/>.  Foreign language support application code needs to multiply this value by two when computing the .net memory 
    ''' allocation size.                           
    ''' </summary>
    Public size As UShort = 0
    ''' <summary>
    ''' Number of current structured entries.                    
    ''' </summary>
    Public commentEntry As UShort = 0
    ''' <summary>
    ''' Array of comment name templates.  
    ''' </summary>
    Public commentList() As String = Nothing
End Class
''' <summary>
''' Folder Table Information.
''' </summary>
''' <remarks>
''' The data buffer should be interpreted using the FolderTableInfo structure.              
''' </remarks>
Public Class FolderTableInfo
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Get the maximum number of folder name templates.      
    ''' </summary>
    Public maxFolderNameTemplate As UShort = 0
    ''' <summary>
    ''' Folder name string size.      
    ''' </summary>
    Public folderNameSize As UShort = 0
    ''' <summary>
    ''' Number of current structured entries.          
    ''' </summary>
    Public folderTemplateEntry As UShort = 0
    ''' <summary>
    ''' Array of folder name templates.      
    ''' </summary>
    Public folderTemplateList() As String = Nothing
End Class
#End Region
