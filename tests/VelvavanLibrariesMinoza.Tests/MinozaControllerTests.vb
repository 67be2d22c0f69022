Imports Velvavan.Libraries.Minoza
Imports Velvavan.Libraries.Minoza.StorageDevice

''' <summary>
''' xUnit creates one instance per test, so each test gets its own Recorder, and Dispose deletes it
''' afterwards.
''' </summary>
Public Class MinozaControllerTests
    Implements IDisposable

    Private ReadOnly _rec As New Recorder()
    ''' <summary>
    ''' Field initializers run in the order they are declared, so _rec already exists when its
    ''' DataPath is used here.
    ''' </summary>
    Private ReadOnly _downloadPath As String = Path.Combine(_rec.DataPath, "Offload")

    Public Sub Dispose() Implements IDisposable.Dispose
        _rec.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the Config as the program would, lets a MinozaController meet the recorder and
    ''' returns the names of the files it downloaded.
    ''' </summary>
    Private Function Offload(ByVal configure As Action(Of Config), Optional ByVal scheduleDays As Integer = 0) As String()
        ' The defaults turn on automatic offload with 8 kHz 16-bit WAV conversion. Each test
        ' changes only what it needs in configure.
        Dim config As New Config With {.AutomaticOffload = True, .DownloadPath = _downloadPath, .ConversionFormat = AudioFormats.PCM_8x16}
        configure(config)
        config.Save()
        Dim controller As New MinozaController(Nothing)
        ' The schedule age is set before InitializeMinoza meets the recorder. The default of 0
        ' deletes nothing, as RemoveSchedulesOlderThan_DeletesOldEmptyRecordingsOnly shows.
        controller.RemoveSchedulesOlderThan(scheduleDays)
        controller.InitializeMinoza()
        controller.Dispose()
        ' When nothing was downloaded the folder may never have been created, and an empty array
        ' is returned then.
        If Not Directory.Exists(_downloadPath) Then Return New String() {}
        ' Only file names are returned, sorted, so tests can compare them as a fixed array.
        Return Directory.GetFiles(_downloadPath).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
    End Function

    <Fact>
    Public Sub MainTest_OffloadsRecordingsAndCopiesTheSchedule()
        For i As Integer = 1 To 3
            _rec.AddRecording(_rec.Internal, "DS" & i & ".dss", 0.5, "AuthorID=ANNA")
        Next
        Directory.CreateDirectory(Path.Combine(_rec.DataPath, "Schedule"))
        ' The schedule recording is given zero length.
        _rec.AddRecording(Path.Combine(_rec.DataPath, "Schedule"), "SCHED.dss", 0)
        Dim dataPathFile As String = Path.Combine(Path.GetDirectoryName(GetType(MainTest).Assembly.Location), "datapath.txt")
        ' MainTest.Main is given the recorder's data path through datapath.txt next to its
        ' assembly. The Finally block deletes the file even when Main fails.
        File.WriteAllText(dataPathFile, _rec.DataPath)
        Try
            MainTest.Main()
        Finally
            File.Delete(dataPathFile)
        End Try

        ' MainTest offloads into Otemp2 under the data path, not into _downloadPath.
        Dim offloaded() As String = Directory.GetFiles(Path.Combine(_rec.DataPath, "Otemp2"))
        Assert.Equal({"DS1.wav", "DS2.wav", "DS3.wav"}, offloaded.Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        ' WavFormat yields the sample rate and bit depth. 8000 and 16 match the PCM_8x16
        ' conversion.
        Assert.All(offloaded, Sub(f) Assert.Equal(Tuple.Create(8000, 16), Recorder.WavFormat(f)))
        Assert.True(File.Exists(Path.Combine(_rec.Internal, "SCHED.dss")))
        ' The schedule is moved onto the recorder's internal storage: it appears there and leaves
        ' the Schedule folder.
        Assert.False(File.Exists(Path.Combine(_rec.DataPath, "Schedule", "SCHED.dss")))
        Assert.True(File.Exists(Path.Combine(_rec.DataPath, "Velvavan.Libraries.Minoza.Dll.Config")))
    End Sub

    <Fact>
    Public Sub SelectFiles_DownloadsTheTickedFilesOnly_AndNothingOnCancel()
        _rec.AddRecording(_rec.Internal, "DS1.dss", 0.2)
        _rec.AddRecording(_rec.Internal, "DS2.dss", 0.2)
        ' Cancelling the file selection must download nothing.
        WhenShown(Of frmSelectFiles)(Sub(f) Click(f, "btnCancel"))
        Assert.Empty(Offload(Sub(c) c.IsSelectFiles = True))
        WhenShown(Of frmSelectFiles)(Sub(f)
                                         For Each row As DataGridViewRow In Find(Of DataGridView)(f, "dgDPMFiles").Rows
                                             ' Only the row whose bound FileName ends in DS2.dss
                                             ' is ticked.
                                             row.Cells("selected").Value = CType(row.DataBoundItem, Data.DataRowView)("FileName").ToString().EndsWith("DS2.dss")
                                         Next
                                         Click(f, "btnDownload")
                                     End Sub)
        Assert.Equal({"DS2.wav"}, Offload(Sub(c) c.IsSelectFiles = True))
    End Sub

    <Fact>
    Public Sub IgnoreDriveLetter_SkipsThatVolume()
        _rec.AddRecording(_rec.Internal, "DS1.dss", 0.2)
        _rec.AddRecording(_rec.SD, "DS2.dss", 0.2)
        ' The ignored drive letter is set to the SD volume's path itself, so only the internal
        ' recording is downloaded.
        Assert.Equal({"DS1.wav"}, Offload(Sub(c) c.IgnoreDriveLetter = _rec.SD))
    End Sub

    <Fact>
    Public Sub RecorderSetToFinishedFilesOnly_KeepsItsUnfinishedRecordings()
        ' Status word 4 reads back as StatusWord.Finished (see
        ' StorageDevice_ReadsFileMetadataAndSavesAsWav). The recording with 2 counts as unfinished
        ' here.
        _rec.AddRecording(_rec.Internal, "DS1.dss", 0.2, "StatusWord=4")
        _rec.AddRecording(_rec.Internal, "DS2.dss", 0.2, "StatusWord=2")
        ' This device.ini setting tells the recorder to hand over finished files only.
        File.WriteAllText(Path.Combine(_rec.Folder, "device.ini"), "DictationSetting.DownloadFileSetting=1")
        Assert.Equal({"DS1.wav"}, Offload(Sub(c) c.DeleteAfterDownload = True))
        ' DeleteAfterDownload removes only what was downloaded, so the unfinished recording stays.
        Assert.True(File.Exists(Path.Combine(_rec.Internal, "DS2.dss")))
    End Sub

    <Fact>
    Public Sub NoConversion_CopiesTheRecordingAsItIs()
        Dim recording As String = _rec.AddRecording(_rec.Internal, "DS1.ds2", 0.2)
        Assert.Equal({"DS1.ds2"}, Offload(Sub(c) c.ConversionFormat = AudioFormats.NoConversion))
        ' Without conversion the file keeps its extension and its bytes.
        Assert.Equal(File.ReadAllBytes(recording), File.ReadAllBytes(Path.Combine(_downloadPath, "DS1.ds2")))
    End Sub

    <Fact>
    Public Sub DeleteAfterDownload_RemovesTheRecordingFromTheRecorder_AndANameTakenIsNotOverwritten()
        Dim recording As String = _rec.AddRecording(_rec.Internal, "DS1.dss", 0.2)
        Directory.CreateDirectory(_downloadPath)
        ' A file already using the target name must survive the offload untouched.
        File.WriteAllText(Path.Combine(_downloadPath, "DS1.wav"), "earlier")
        Dim offloaded() As String = Offload(Sub(c) c.DeleteAfterDownload = True)
        ' Two files are expected: the earlier DS1.wav and the new download under another name.
        Assert.Equal(2, offloaded.Length)
        Assert.Equal("earlier", File.ReadAllText(Path.Combine(_downloadPath, "DS1.wav")))
        Assert.False(File.Exists(recording))
        _rec.AddRecording(_rec.Internal, "DS2.dss", 0.2)
        Offload(Sub(c) c.DeleteAfterDownload = False)
        ' With DeleteAfterDownload off, the recording stays on the recorder.
        Assert.True(File.Exists(Path.Combine(_rec.Internal, "DS2.dss")))
    End Sub

    ''' <summary>
    ''' The recorder's clock as the library reads it.
    ''' </summary>
    Private Function RecorderClock() As Date
        ' A fresh controller reads the clock from the recorder rather than from any earlier
        ' instance.
        Dim controller As DeviceController = DeviceController.GetInstance()
        Try
            Dim devices() As Device = Nothing
            controller.GetDeviceList(devices)
            Dim general As BasicGeneralSetting = Nothing
            devices.Single().storageDev.odiDev.systemInfo.system3Info.GetBasicGeneralSetting(general)
            Return general.clock
        Finally
            Try
                ' The ArgumentException is ignored for the same reason as in
                ' MinozaLibraryTests.ReleaseController.
                controller.Dispose()
            Catch ex As ArgumentException
            End Try
        End Try
    End Function

    <Fact>
    Public Sub SyncTime_SetsTheRecordersClockOnConnect()
        File.WriteAllText(Path.Combine(_rec.Folder, "device.ini"), "Device.Clock=2001-02-03 04:05:06")
        ' With sync off, the recorder keeps the clock set in device.ini.
        Offload(Sub(c) c.IsSyncTime = False)
        Assert.Equal(New Date(2001, 2, 3, 4, 5, 6), RecorderClock())
        Offload(Sub(c) c.IsSyncTime = True)
        ' With sync on, the clock has to fall within the last minute of the local time.
        Assert.InRange(RecorderClock(), Date.Now.AddMinutes(-1), Date.Now)
    End Sub

    <Fact>
    Public Sub RemoveSchedulesOlderThan_DeletesOldEmptyRecordingsOnly()
        Dim oldEmpty As String = _rec.AddRecording(_rec.Internal, "OLD.dss", 0)
        Dim oldRecorded As String = _rec.AddRecording(_rec.Internal, "REC.dss", 0.2)
        Dim newEmpty As String = _rec.AddRecording(_rec.Internal, "NEW.dss", 0)
        ' Only the two three-day-old files count as old. NEW.dss keeps the current time.
        File.SetLastWriteTime(oldEmpty, Date.Now.AddDays(-3))
        File.SetLastWriteTime(oldRecorded, Date.Now.AddDays(-3))
        ' Automatic offload is turned off so that no download deletes or moves the recordings.
        ' With 0 days nothing is removed.
        Offload(Sub(c) c.AutomaticOffload = False, scheduleDays:=0)
        Assert.True(File.Exists(oldEmpty))
        ' A 2-day limit removes only the empty file that is 3 days old. The recorded file of the
        ' same age stays, and so does the new empty one.
        Offload(Sub(c) c.AutomaticOffload = False, scheduleDays:=2)
        Assert.Equal({False, True, True}, {File.Exists(oldEmpty), File.Exists(oldRecorded), File.Exists(newEmpty)})
    End Sub
End Class
