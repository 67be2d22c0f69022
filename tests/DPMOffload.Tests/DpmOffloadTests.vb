Imports DPMOffload
Imports Velvavan.Libraries.DPM

''' <summary>
''' The DPM jobs, from the program's start, with the recorder simulated by the stand-in.
''' </summary>
Public Class DpmOffloadTests

    ''' <summary>
    ''' A0001 is at its end of letter, with ANNA as its first keyword; A0002 is not, with BOB.
    ''' </summary>
    <Theory>
    <InlineData(0, "A0001 A0002", True)>
    <InlineData(1, "A0001", False)>
    <InlineData(2, "A0002", True)>
    <InlineData(3, "A0001", False)>
    Public Sub ARecorderConnecting_IsOffloadedByItsDownloadFilter(ByVal filter As Integer, ByVal expected As String, ByVal delete As Boolean)
        ' Disposing at the end closes every open form, deletes the temporary root and rethrows any
        ' exception raised while a dialog was being answered, so a failed assertion inside Answer
        ' fails this test too.
        Using prog As New Program()
            ' Each filter is paired in the InlineData with what it should offload: 0 takes both
            ' files, 1 and 3 only A0001 (end of letter, first keyword ANNA against Keyword1String
            ' AN), and 2 only A0002, the row the Answer below marks. The Boolean is concatenated
            ' as "True" or "False".
            prog.Recorder("DeviceSettings.DownloadFilter=" & filter, "DeviceSettings.Keyword1String=AN", "DeviceSettings.DeleteFilesAfterDownload=" & delete)
            prog.AddRecording(prog.Folder, "A0001.dss", "EOL=True", "KeywordContentString.0=ANNA")
            prog.AddRecording(prog.Folder, "A0002.dss", "KeywordContentString.0=BOB")
            ' Answer runs only for dialogs other than message boxes; it ticks the Selected cell of
            ' A0002 alone and confirms with the download button.
            prog.Answer = Sub(f)
                              For Each row As DataGridViewRow In Find(Of DataGridView)(f, "dgDPMFiles").Rows
                                  row.Cells("Selected").Value = row.Cells("FullPath").Value.ToString().EndsWith("A0002.dss")
                              Next
                              Click(f, "btnDownload")
                          End Sub
            ' Start returns once the DPM controller exists; the offload itself runs while
            ' WaitForOffload pumps the message loop.
            prog.Start()
            ' WaitForOffload gives up after ten seconds and still returns the current symbol, so a
            ' timeout shows up here as a mismatch rather than a hang.
            Assert.Equal("dpmSymbolOK", prog.WaitForOffload())

            ' "A0001 A0002" splits into {"A0001", "A0002"}; Files returns names sorted, so the
            ' InlineData must list them in that order.
            Dim names() As String = expected.Split(" "c)
            Assert.Equal(names.Select(Function(n) n & ".wav"), prog.Files(prog.DpmPath))
            ' Only .dss entries are compared, so other files in Archive do not affect the check.
            Assert.Equal(names.Select(Function(n) n & ".dss"), prog.Files(Path.Combine(prog.DpmPath, "Archive")).Where(Function(n) n.EndsWith(".dss")))
            For Each name As String In names
                ' The recordings are already RIFF PCM, so the test expects each .wav to be byte
                ' for byte the archived .dss.
                Assert.Equal(File.ReadAllBytes(Path.Combine(prog.DpmPath, "Archive", name & ".dss")), File.ReadAllBytes(Path.Combine(prog.DpmPath, name & ".wav")))
            Next
            ' A file stays on the recorder unless deletion is on and it was offloaded; for example
            ' filter 2 with delete True leaves {"A0001.dss"}, and filter 0 with delete True leaves
            ' nothing.
            Dim left() As String = {"A0001.dss", "A0002.dss"}.Where(Function(n) Not delete OrElse Not names.Contains(Path.GetFileNameWithoutExtension(n))).ToArray()
            Assert.Equal(left, prog.Files(prog.Folder).Where(Function(n) n.EndsWith(".dss")))

            ' Set by the VisibleChanged handler in Start when the window becomes visible while a
            ' download is in progress.
            Assert.True(prog.ShownWhileOffloading)
            Assert.False(prog.Main.Visible)
            Assert.Contains("DPM: connected", prog.Tray())
            Assert.EndsWith("(100%)", prog.Main.lblStatus.Text)
            ' Assert.Single also proves no other message was shown; the text must match the
            ' program's wording exactly.
            Assert.Equal(names.Length & " file(s) sucessfully offloaded. Please Disconnect or shut the device off.", Assert.Single(prog.Messages))
            ' Log concatenates every file under DataPath\Logs, so the line may be in any of them.
            Assert.Contains(String.Format("[DPM] {0} files queued for offload from DPM", names.Length), prog.Log())
        End Using
    End Sub

    <Theory>
    <InlineData("secret", 1, True)>
    <InlineData("guess", 3, False)>
    Public Sub AnEncryptedDs2_AsksForThePassword_AndThreeWrongOnesStopTheOffload(ByVal password As String, ByVal asked As Integer, ByVal offloaded As Boolean)
        Using prog As New Program()
            prog.Recorder()
            ' Both files share one password, so a correct answer given once is expected to cover
            ' the second file as well (asked = 1).
            prog.AddRecording(prog.Folder, "B0001.ds2", "EncryptionPassword=secret")
            prog.AddRecording(prog.Folder, "B0002.ds2", "EncryptionPassword=secret")
            ' Captured by the Answer lambda and counted once per password dialog; three wrong
            ' answers give 3.
            Dim asks As Integer
            prog.Answer = Sub(f)
                              asks += 1
                              Find(Of TextBox)(f, "txtPassword").Text = password
                              Click(f, "btnOK")
                          End Sub
            prog.Start()
            Assert.Equal(If(offloaded, "dpmSymbolOK", "dpmSymbolError"), prog.WaitForOffload())
            Assert.Equal(asked, asks)
            If offloaded Then
                Assert.Equal({"B0001.wav", "B0002.wav"}, prog.Files(prog.DpmPath))
            Else
                ' After the third refusal nothing is offloaded, neither file.
                Assert.Empty(prog.Files(prog.DpmPath))
                Assert.Equal({"Maximum password attempts has been reached."}, prog.Messages)
            End If
        End Using
    End Sub

    <Fact>
    Public Sub AfterButtonPress_TheFileButtonStartsTheOffload()
        Using prog As New Program()
            prog.Recorder("DeviceSettings.DownloadMode=1")
            prog.AddRecording(prog.Folder, "C0001.dss")
            prog.Start()
            ' WaitFor runs the full two seconds here; False proves nothing was offloaded before
            ' the button was pressed.
            Assert.False(WaitFor(Function() prog.Files(prog.DpmPath).Any(), 2))
            Assert.Contains("DPM: connected", prog.Tray())
            ' A FILEBUTTON file in the recorder folder signals the button press.
            File.WriteAllText(Path.Combine(prog.Folder, "FILEBUTTON"), "")
            Assert.Equal("dpmSymbolOK", prog.WaitForOffload())
            Assert.Equal({"C0001.wav"}, prog.Files(prog.DpmPath))
        End Using
    End Sub

    ''' <summary>
    ''' Schedule lines are keyword 1..4; the name on the recorder is serial_keyword2_keyword4 (.ds2
    ''' on a DS 8000).
    ''' </summary>
    <Fact>
    Public Sub ScheduledDictations_AreCreatedOnTheRecorder_CancelledAndOldEmptyOnesRemoved()
        Using prog As New Program()
            prog.Recorder("DeviceSettings.DownloadFilter=1")
            ' Lines read "keyword1,keyword2,keyword3,keyword4"; "ANNA,Letter,x,0001" becomes
            ' 4711042_Letter_0001.ds2.
            Dim schedules As String = Path.Combine(prog.DataPath, "Schedule")
            Dim dated As String = Path.Combine(schedules, Date.Now.ToString("yyyyMMdd"))
            Directory.CreateDirectory(dated)
            Directory.CreateDirectory(Path.Combine(schedules, "Cancels"))
            File.WriteAllText(Path.Combine(schedules, "Default.dat"), "ANNA,Letter,x,0001")
            File.WriteAllText(Path.Combine(schedules, "~Default.dat"), "ANNA,Memo,x,0002")
            File.WriteAllText(Path.Combine(schedules, Program.Serial & ".dat"), "BOB,Report,x,0003")
            File.WriteAllText(Path.Combine(dated, "Default.dat"), "CARL,Note,x,0004")
            ' The cancel matches the existing recording 4711042_Gone_0005.ds2, which is expected
            ' to be gone afterwards.
            File.WriteAllText(Path.Combine(schedules, "Cancels", "CDefault.dat"), "ANNA,Gone,x,0005")
            prog.AddRecording(prog.Folder, Program.Serial & "_Gone_0005.ds2", "DictationLength=0")
            File.WriteAllText(Path.Combine(prog.DataPath, "schrem.dat"), "2")
            Dim oldEmpty As String = prog.AddRecording(prog.Folder, "OLD.dss", "DictationLength=0")
            Dim oldRecorded As String = prog.AddRecording(prog.Folder, "KEEP.dss")
            ' Ages are set after AddRecording, which writes with the current time; both files are
            ' three days old, so only being empty separates OLD.dss (removed) from KEEP.dss
            ' (kept).
            File.SetLastWriteTime(oldEmpty, Date.Now.AddDays(-3))
            File.SetLastWriteTime(oldRecorded, Date.Now.AddDays(-3))
            prog.Start()
            ' The scheduling note is the last visible step, so its message marks the end of the
            ' work.
            Assert.True(WaitFor(Function() prog.Messages.Any()))

            Assert.Equal({"4711042_Letter_0001.ds2", "4711042_Memo_0002.ds2", "4711042_Note_0004.ds2", "4711042_Report_0003.ds2", "KEEP.dss"},
                         prog.Files(prog.Folder).Where(Function(n) n.EndsWith(".ds2") OrElse n.EndsWith(".dss")))
            Assert.Contains("KeywordContentString.0=BOB", File.ReadAllLines(Path.Combine(prog.Folder, "4711042_Report_0003.ds2.info")))
            ' Default.dat, 4711042.dat and the dated Default.dat are consumed; only ~Default.dat
            ' stays (subfolders are not counted by Files).
            Assert.Equal({"~Default.dat"}, prog.Files(schedules))
            Assert.Empty(Directory.GetFileSystemEntries(dated))
            Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(schedules, "Cancels")))
            Assert.Equal({"Note: Scheduled Dictations were added to the device..."}, prog.Messages)
        End Using
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub TheClockIsSynchronizedOnConnectWhenChosen_AndFromTheMenu(ByVal onConnect As Boolean)
        Using prog As New Program()
            ' Set after the Program constructor, which resets it to False, and before Start, which
            ' reads it on connect.
            Global.DPMOffload.My.MySettings.Default("isSynchTime") = onConnect
            prog.Recorder()
            prog.Start()
            Assert.True(WaitFor(Function() prog.Tray().Contains("DPM: connected")))
            ' The recorder gets a DateTimeSynchronized line only when synchronising on connect is
            ' chosen.
            Assert.Equal(onConnect, prog.Setting("DateTimeSynchronized") <> "")
            prog.Main.mnuSynchronizeClock.PerformClick()
            Assert.Equal({"Synchronization Successfull!"}, prog.Messages)
            Assert.InRange(Date.Parse(prog.Setting("DateTimeSynchronized")), Date.Now.AddMinutes(-1), Date.Now)
        End Using
    End Sub

    <Fact>
    Public Sub TheMenuOpensTheConfigurationDialog_OnTheConnectedRecorder()
        Using prog As New Program()
            prog.Recorder()
            prog.AddRecording(prog.Folder, "D0001.dss")
            Dim serial As String = Nothing
            prog.Answer = Sub(f)
                              ' The dialog fills the serial asynchronously, so WaitFor pumps the
                              ' message loop inside Answer until the box is filled.
                              Assert.True(WaitFor(Function() Find(Of TextBox)(f, "txtMac").Text <> ""))
                              serial = Find(Of TextBox)(f, "txtMac").Text
                              Click(f, "btnCancel")
                          End Sub
            prog.Start()
            ' The offload is awaited first so the dialog opens on an idle recorder; the returned
            ' symbol is not checked.
            prog.WaitForOffload()
            prog.Main.mnuConfigureDPM.PerformClick()
            Assert.Equal(Program.Serial, serial)
            ' The recorder the controller meets again after the dialog is not offloaded twice.
            Assert.False(WaitFor(Function() prog.Files(prog.DpmPath).Length > 1, 2))
            Assert.Equal({"D0001.wav"}, prog.Files(prog.DpmPath))
        End Using
    End Sub

    <Fact>
    Public Sub AnUnregisteredRecorder_GetsTheRegistrationWizard_AndIsNotOffloaded()
        Using prog As New Program(registered:=False)
            prog.Recorder()
            prog.AddRecording(prog.Folder, "E0001.dss")
            Dim serial As String = Nothing
            ' While the wizard is open, the tray menu reaches nothing on the recorder; closing it cancels.
            prog.Answer = Sub(f)
                              Assert.IsType(Of frmDPMRegWizard)(f)
                              ' The wizard may show again; only its first showing probes the
                              ' menus.
                              If serial Is Nothing Then
                                  serial = Find(Of Label)(f, "lblSerialNumber").Text
                                  prog.Main.mnuDownloadNow.PerformClick()
                                  prog.Main.mnuSynchronizeClock.PerformClick()
                                  prog.Main.mnuConfigureDPM.PerformClick()
                                  ' No DPM folder means nothing was offloaded.
                                  Assert.False(Directory.Exists(prog.DpmPath))
                              End If
                              f.Close()
                          End Sub
            prog.Start()
            Assert.True(WaitFor(Function() serial IsNot Nothing))
            ' Runs the full two seconds expecting False: closing the wizard must not lead to an
            ' offload.
            Assert.False(WaitFor(Function() Directory.Exists(prog.DpmPath), 2))
            prog.Main.mnuDownloadNow.PerformClick()
            Assert.False(Directory.Exists(prog.DpmPath))
            Assert.Equal("Unit Serial Number: " & Program.Serial, serial)
            Assert.StartsWith("The connected device has not been registered", Assert.Single(prog.Messages))
            Assert.Equal("", prog.Setting("DateTimeSynchronized"))
            Assert.Contains("DPM: not connected", prog.Tray())
            Assert.True(File.Exists(Path.Combine(prog.Folder, "E0001.dss")))
            ' The License folder stays empty because the wizard was closed without registering.
            Assert.Empty(Directory.GetFiles(Path.Combine(prog.DataPath, "License")))
        End Using
    End Sub

    <Fact>
    Public Sub Disconnecting_UpdatesTheStatus()
        Using prog As New Program()
            prog.Recorder()
            prog.Start()
            Assert.True(WaitFor(Function() prog.Tray().Contains("DPM: connected")))
            ' Removing the recorder folder is what makes the recorder disconnect.
            Directory.Delete(prog.Folder, True)
            Assert.True(WaitFor(Function() prog.Tray().Contains("DPM: not connected")))
            Assert.Equal("Connection Terminated - ID = 0", prog.Main.lblStatus.Text)
            Assert.Contains("[DPM] Device Disconnected.", prog.Log())
        End Using
    End Sub

    ''' <summary>
    ''' As Main runs it: My.Application makes frmMain its main form, which goes to the tray; Exit
    ''' in the tray menu ends the run.
    ''' </summary>
    <Fact>
    Public Sub TheProgramStartsInTheTray_AndExitEndsIt()
        ' Start is not used; the constructor still prepares the data folder, settings and cleared
        ' globals for Run.
        Using prog As New Program()
            prog.Recorder()
            Dim inTray As Boolean
            Dim ticker As New Timer() With {.Interval = 50}
            AddHandler ticker.Tick, Sub()
                                        Dim main As frmMain = Globals.appParentForm
                                        ' Waits until Run has made frmMain and the controller
                                        ' reports connected.
                                        If main Is Nothing OrElse Globals.dpmctrl Is Nothing OrElse Not Globals.dpmctrl.isConnected Then Return
                                        ' Disposed first so the check and the Exit click happen
                                        ' once only.
                                        ticker.Dispose()
                                        inTray = main.NotifyIconDPM.Visible AndAlso Not main.Visible
                                        main.mnuExit.PerformClick()
                                    End Sub
            ticker.Start()
            ' Run blocks until Exit ends the application, so the asserts below see the final
            ' state.
            Call New Global.DPMOffload.My.MyApplication().Run(New String() {})
            Assert.True(inTray)
            Assert.True(Globals.appParentForm.IsDisposed)
        End Using
    End Sub
End Class
