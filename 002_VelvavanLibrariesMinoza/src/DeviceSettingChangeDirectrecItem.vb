''' <summary>
''' The low word of Param3 in a ChangeDirectrec notice. Values start at 1.
''' </summary>
Public Enum DeviceSettingChangeDirectrecItem As Integer
    ModelName = 1
    UserID
End Enum
