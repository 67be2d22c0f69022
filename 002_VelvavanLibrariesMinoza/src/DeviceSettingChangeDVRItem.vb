''' <summary>
''' The low word of Param3 in a ChangeDVR notice. Values start at 1.
''' </summary>
Public Enum DeviceSettingChangeDVRItem As Integer
    RecorderCoreInfo = 1
    DisplaySupportInfo
    PlaybackSupportInfo
    RecordSupportInfo
    RecordVoiceGuidance
    RecordIconData
    GeneralMenuInfo
End Enum
