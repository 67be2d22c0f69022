Imports System.Diagnostics.ProcessStartInfo
Imports System.IO
Imports System.IO.Directory
Imports System.IO.File
Imports Velvavan.Libraries.Minoza.MinozaLog
Imports Velvavan.Libraries.Minoza.StringExtensions


Public Class MainTest

    Public Shared Sub Main()

        Dim dataPath As String = My.Application.Info.DirectoryPath
        If File.Exists(Path.Combine(My.Application.Info.DirectoryPath, "datapath.txt")) Then
            ' The whole file text, without leading or trailing line breaks or spaces, is used as
            ' the folder.
            dataPath = File.ReadAllText(Path.Combine(My.Application.Info.DirectoryPath, "datapath.txt")).Trim()
        End If

        'Initializes the config object to be set into the wrapper
        Dim olyConfig As New Config
        olyConfig.Load()
        olyConfig.AutomaticOffload = True
        ' The download and schedule folders sit under dataPath, so the path from datapath.txt
        ' decides where offloaded files and schedules go.
        olyConfig.DownloadPath = Path.Combine(dataPath, "Otemp2")
        olyConfig.SchedulePath = Path.Combine(dataPath, "Schedule")
        olyConfig.ConversionFormat = StorageDevice.AudioFormats.PCM_8x16
        olyConfig.IsSyncTime = True
        olyConfig.IsSelectFiles = False
        olyConfig.DeleteAfterDownload = False
        olyConfig.IgnoreDriveLetter = ""
        ' Save stores these overrides, so they replace the loaded values on every run.
        olyConfig.Save()

        Dim OlyController As New MinozaController(Nothing)
        OlyController.RemoveSchedulesOlderThan(1)
        OlyController.InitializeMinoza()

        OlyController.Dispose()
    End Sub

End Class
