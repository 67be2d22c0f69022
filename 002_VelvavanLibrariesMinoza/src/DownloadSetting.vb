''' <summary>
''' AllFiles is 0 and EOLFiles 1; EOLFiles makes MinozaController list only finished files.
''' </summary>
Public Enum DownloadSetting As Integer
    AllFiles = 0
    EOLFiles
End Enum
