Imports DPMOffload
Imports Velvavan.Libraries.Minoza

''' <summary>
''' The Minoza jobs, from the program's start, with a recorder simulated by the stand-in.
''' </summary>
Public Class MinozaOffloadTests

    <Fact>
    Public Sub ARecorderConnecting_IsOffloadedPerItsConfig_AndTheMenuOffloadsAndConfiguresIt()
        Using prog As New Program()
            Dim downloads As String = Path.Combine(prog.DataPath, "Minoza")
            ' Saved under the Minoza DataPath set by the Program constructor; AutomaticOffload
            ' makes a connecting recorder offload at once.
            Dim config As New Config With {.AutomaticOffload = True, .DownloadPath = downloads}
            config.Save()
            Directory.CreateDirectory(prog.MinozaFolder)
            prog.AddRecording(prog.MinozaFolder, "M0001.dss")
            prog.Start()
            Assert.True(WaitFor(Function() prog.Files(downloads).Length = 1))
            Assert.Equal({"M0001.dss"}, prog.Files(downloads))
            Assert.Contains("Minoza: connected", prog.Tray())

            prog.AddRecording(prog.MinozaFolder, "M0002.dss")
            ' Checked straight after the click with no wait, so the menu offload is expected to
            ' finish before PerformClick returns.
            prog.Main.mnuOffloadMinoza.PerformClick()
            Assert.Contains("M0002.dss", prog.Files(downloads))

            ' Confirms the configuration dialog unchanged, which the log records as a successful
            ' save.
            prog.Answer = Sub(f) Click(f, "btnOK")
            prog.Main.mnuConfigureMinoza.PerformClick()
            Assert.Contains("[Minoza] Device settings saved: Success", prog.Log())
        End Using
    End Sub
End Class
