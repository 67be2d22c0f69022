''' <summary>
''' Valid folder numbers are 1 to 7; only the first is named.
''' </summary>
Public Enum DeviceVoiceFolderNo As Integer
    Folder1 = 1
End Enum
