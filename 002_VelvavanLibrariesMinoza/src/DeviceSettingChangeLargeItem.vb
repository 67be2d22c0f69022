''' <summary>
''' The high word of Param3 in the setting-change notice. Values start at 1, like the other notice
''' parameters.
''' </summary>
Public Enum DeviceSettingChangeLargeItem As Integer
    ChangeDVR = 1
    ChangeStorage
    ChangeHID
    ChangeDirectrec
    ChangeAudioControl
End Enum
