Imports System.IO
Imports Velvavan.Libraries.Minoza.StorageDevice

''' <summary>
''' Offloads the Minoza recorders, as DpmController does for the DPM recorders: it hears of each
''' recorder through DeviceController and, by the Config saved under Globals.DataPath, sets its
''' clock, copies the scheduled recordings onto it, removes old empty schedules and downloads its
''' recordings. ConfigureMinoza opens frmMinozaConfig on the connected recorder.
''' </summary>
Public Class MinozaController
    Implements IDisposable

    ''' <summary>
    ''' Raised on every connect of a device with storage, before any offload work starts, and on
    ''' every disconnect, whichever device leaves.
    ''' </summary>
    Public Event DeviceConnectNotify()
    ''' <summary>
    ''' Progress and errors of the connection handler, the downloads and the schedule work arrive
    ''' here rather than being thrown to the caller.
    ''' </summary>
    Public Event ToLog(ByVal message As String)

    ''' <summary>
    ''' Stays Nothing until InitializeMinoza, so no connection events are handled before that call.
    ''' </summary>
    Private WithEvents _deviceController As DeviceController
    Private _parent As Form
    ''' <summary>
    ''' Loaded once in New and not reloaded here, so every recorder that connects later uses the
    ''' same values.
    ''' </summary>
    Private _config As New Config
    ''' <summary>
    ''' The recorder that connected most recently with a storage device, or Nothing; isConnected and
    ''' every public action test it.
    ''' </summary>
    Private _device As Device
    ''' <summary>
    ''' Starts at 0, so no schedules are removed until RemoveSchedulesOlderThan is given a positive
    ''' number.
    ''' </summary>
    Private _scheduleDays As Integer
    ''' <summary>
    ''' One notification form serves every offload notice instead of a new one for each download.
    ''' </summary>
    Private _frmNotify As New frmMessageBox() With { _
              .ShowIcon = True, _
              .Icon = My.Resources.DpmNotConnected}

    ''' <summary>
    ''' The parent owns the dialogs, and its icon becomes the icon of the library's dialogs.
    ''' </summary>
    Public Sub New(ByVal parent As Form)
        _parent = parent
        _config.Load()
        ' With no parent, AppIcon keeps whatever value it already had.
        If parent IsNot Nothing Then Globals.AppIcon = parent.Icon
    End Sub

    Public ReadOnly Property isConnected As Boolean
        Get
            Return _device IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Starts hearing of recorders; those already attached are reported at once.
    ''' </summary>
    Public Sub InitializeMinoza()
        _deviceController = DeviceController.GetInstance()
        _deviceController.StartDeviceNotify()
    End Sub

    ''' <summary>
    ''' Scheduled dictations never recorded into and older than the given days are removed from
    ''' each recorder that connects, and from the one connected now. 0 or less removes nothing.
    ''' </summary>
    Public Sub RemoveSchedulesOlderThan(ByVal days As Integer)
        _scheduleDays = days
        ' The recorder that is already connected is cleaned at once instead of waiting for its
        ' next connect.
        If isConnected Then RemoveOldSchedules()
    End Sub

    Private Sub _deviceController_DeviceConnectionNotify(ByVal Sender As Object, ByVal e As DeviceController.DeviceConnectEventArgs) Handles _deviceController.DeviceConnectionNotify
        Try
            ' _device is cleared only when the leaving device is the current one; another device
            ' leaving keeps it, though the log line and event still fire.
            If e.connectEvent = DeviceController.DeviceConnectEvent.EventDisConnection Then
                If e.targetDevice Is _device Then _device = Nothing
                RaiseEvent ToLog("[Minoza] Device disconnected.")
                RaiseEvent DeviceConnectNotify()
                Return
            End If
            ' A device with no storage device is ignored: _device is unchanged and no event is
            ' raised.
            If e.targetDevice.storageDev Is Nothing Then Return

            ' A newly connected device replaces any previous one as _device.
            _device = e.targetDevice
            RaiseEvent ToLog("[Minoza] Device connected. Device Serial Number is " & _device.storageDev.GetSerialNumber())
            RaiseEvent DeviceConnectNotify()
            ' FdInitialize runs before the Fd calls made by RemoveOldSchedules, AddFileRow and
            ' DownloadFile.
            _device.storageDev.FdInitialize()
            If _config.IsSyncTime Then
                Dim synchronized As Boolean = _device.SynchronizeDateTime()
                RaiseEvent ToLog("[Minoza] Clock synchronized: " & synchronized.ToString())
            End If
            ' As in DpmController, the offload takes the recordings that were there before the
            ' scheduled dictations came.
            RemoveOldSchedules()
            Dim fileNames As List(Of String) = Recordings()
            CopySchedules()
            ' The public DownloadFiles lists the files again, so a manual offload also takes the
            ' schedules copied here.
            If _config.AutomaticOffload Then DownloadFiles(fileNames)
        Catch ex As Exception
            RaiseEvent ToLog("[Minoza] Device connection error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Downloads the recordings of the connected recorder (its finished ones only, when it is set
    ''' so) into Config.DownloadPath: copied as they are, or saved as WAV in Config.ConversionFormat.
    ''' </summary>
    Public Sub DownloadFiles()
        If _device Is Nothing Then Return
        DownloadFiles(Recordings())
    End Sub

    Private Sub DownloadFiles(ByVal fileNames As List(Of String))
        Try
            ' As DpmController's download filter: the recorder may be set to give its finished (EOL) files only.
            Dim dictation As DictationSetting = Nothing
            ' AndAlso reads dictation only after a successful read; if the setting can't be read,
            ' finishedOnly is False and every file is listed.
            Dim finishedOnly As Boolean = _device.storageDev.odiDev.systemInfo.system3Info.GetDictationSetting(dictation) = ResultCode.Success AndAlso dictation.downloadFileSetting = DownloadSetting.EOLFiles
            ' One row for each file that AddFileRow could open and that passed the finished-only
            ' filter.
            Dim files As New MinozaDataSet.ODIDataTable
            For Each fileName As String In fileNames
                AddFileRow(files, fileName, finishedOnly)
            Next
            RaiseEvent ToLog(String.Format("[Minoza] {0} files on the device", files.Count))
            ' With nothing to offload, no dialog or notice is shown.
            If files.Count = 0 Then Return

            ' After OK the loop below downloads whatever rows are left in files once the dialog
            ' returns.
            If _config.IsSelectFiles Then
                Using frm As New frmSelectFiles()
                    frm.FileList = files
                    If frm.ShowDialog(_parent) <> DialogResult.OK Then
                        RaiseEvent ToLog("[Minoza] Download cancelled.")
                        Return
                    End If
                End Using
            End If

            ' CreateDirectory does nothing when the folder already exists.
            Directory.CreateDirectory(_config.DownloadPath)
            Dim filesProcessed As Integer = 0
            For Each row As MinozaDataSet.ODIRow In files
                ' A failed conversion returns False and only lowers the count; an exception, such
                ' as File.Copy hitting an existing target, ends the loop and goes to the Catch.
                If DownloadFile(row.FileName) Then filesProcessed += 1
            Next
            RaiseEvent ToLog(String.Format("[Minoza] {0} of {1} files offloaded", filesProcessed, files.Count))
            _frmNotify.ShowBottomRight(String.Format("{0} file(s) sucessfully offloaded. Please Disconnect or shut the device off.", filesProcessed), "Notification", frmMessageBox.messageType.Warning)
        Catch ex As Exception
            RaiseEvent ToLog("[Minoza] Device Offload was not successful: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the connected recorder's settings, shows them in frmMinozaConfig and, on OK, writes
    ''' them back to the recorder.
    ''' </summary>
    Public Sub ConfigureMinoza(ByVal parent As Form)
        If _device Is Nothing Then Return
        Try
            Dim settings As New MinozaSettings
            Dim result As ResultCode = settings.LoadFromDevice(_device)
            ' Throwing sends a failed read to the message box below, so the dialog never opens on
            ' partly read settings.
            If result <> ResultCode.Success Then Throw New ApplicationException("Reading the device settings failed: " & result.ToString())
            Using frm As New frmMinozaConfig(settings)
                frm.StartPosition = FormStartPosition.CenterScreen
                If frm.ShowDialog(parent) = DialogResult.OK Then
                    ' The result of the write is only logged; the user sees no message when it
                    ' fails.
                    result = settings.SaveToDevice()
                    RaiseEvent ToLog("[Minoza] Device settings saved: " & result.ToString())
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Error Opening Minoza Configuration: " & ex.Message)
            RaiseEvent ToLog("Error Opening Minoza Configuration: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The recordings on every volume but the one on Config.IgnoreDriveLetter.
    ''' </summary>
    Private Function Recordings() As List(Of String)
        ' The list is empty when the volume names can't be read.
        Dim volumes() As String = Nothing
        Dim fileNames As New List(Of String)
        If _device.storageDev.GetVolumeName(volumes) <> ResultCode.Success Then Return fileNames
        For Each volume As String In volumes
            ' The match is a case-insensitive prefix: with IgnoreDriveLetter "E", a volume whose
            ' name starts with "e" or "E" is skipped and the others are scanned; an empty setting
            ' scans every volume.
            If _config.IgnoreDriveLetter <> "" AndAlso volume.StartsWith(_config.IgnoreDriveLetter, StringComparison.OrdinalIgnoreCase) Then Continue For
            ' Whole folder trees are searched, and only .dss and .ds2 files are kept, the
            ' extension compared in lower case.
            fileNames.AddRange(From f In Directory.GetFiles(volume, "*.*", SearchOption.AllDirectories)
                               Where {".dss", ".ds2"}.Contains(Path.GetExtension(f).ToLower()))
        Next
        Return fileNames
    End Function

    Private Sub AddFileRow(ByVal files As MinozaDataSet.ODIDataTable, ByVal fileName As String, ByVal finishedOnly As Boolean)
        Dim storage As StorageDevice = _device.storageDev
        Dim handle As UInteger
        ' A file the SDK can't select is skipped without a row or a log line.
        If storage.FdSelectFile(handle, fileName) <> FileDownloadSDKResult.FD_S_OK Then Return
        Try
            Dim authorID As String = "", workType As String = ""
            Dim length, jobNumber, level As UInteger
            Dim compression As CompressionMode
            Dim encrypt As EncryptionStatus
            Dim priority As PriorityStatus
            Dim status As StatusWord
            Dim startDate, endDate As Date
            Dim options() As DssOptionItem = Nothing
            ' The getters' results are not checked, so a getter that fails leaves its default of
            ' "" or 0.
            storage.FdDssGetAuthorID(handle, authorID)
            storage.FdDssGetWorkTypeID(handle, workType)
            storage.FdDssGetRecTimeLength(handle, length)
            storage.FdDssGetJobNumber(handle, jobNumber)
            storage.FdDssGetCompressionMode(handle, compression)
            storage.FdDssGetEncryptStatus(handle, encrypt)
            storage.FdDssGetPriorityStatus(handle, priority)
            storage.FdDssGetPriorityLevel(handle, level)
            storage.FdDssGetStatusWord(handle, status)
            storage.FdDssGetRecStartDateTime(handle, startDate)
            storage.FdDssGetRecEndDateTime(handle, endDate)
            storage.FdDssGetOptionItems(handle, options)
            ' Returning here still runs the Finally, so the handle is closed.
            If finishedOnly AndAlso status <> StatusWord.Finished Then Return

            Dim row As MinozaDataSet.ODIRow = files.NewODIRow()
            row.ObjectID = Guid.NewGuid()
            row.FileName = fileName
            row.FileType = Path.GetExtension(fileName).TrimStart("."c).ToUpper()
            row.AuthorID = authorID
            row.WorkType = workType
            row.AudioLength = CInt(length)
            row.JobNumber = CInt(jobNumber)
            row.Compression = CInt(compression)
            row.isEncrypted = encrypt <> EncryptionStatus.NotEncrypted
            row.Priority = priority <> PriorityStatus.Normal
            row.PriorityLevel = CInt(level)
            row.IsFinished = status = StatusWord.Finished
            row.RecordingStartDate = startDate
            row.RecordingEndDate = endDate
            ' Exactly ten label and value pairs are filled: with 3 options, Field1 to Field3 get
            ' them and Field4 to Field10 get "", and options after the tenth are dropped.
            For i As Integer = 1 To 10
                row("Field" & i & "Label") = If(i <= options.Length, options(i - 1).name, "")
                row("Field" & i & "Value") = If(i <= options.Length, options(i - 1).id, "")
            Next
            files.AddODIRow(row)
        Finally
            ' Runs on every path once FdSelectFile has succeeded, including the early Return.
            storage.FdCloseHandle(handle)
        End Try
    End Sub

    Private Function DownloadFile(ByVal fileName As String) As Boolean
        Dim storage As StorageDevice = _device.storageDev
        ' NoConversion keeps the recorder's extension; any other format saves as .wav.
        Dim extension As String = If(_config.ConversionFormat = AudioFormats.NoConversion, Path.GetExtension(fileName), ".wav")
        Dim target As String = Path.Combine(_config.DownloadPath, Path.GetFileNameWithoutExtension(fileName) & extension)
        ' On a name clash the target becomes the file name, then "R", then the current time as
        ' MMddyyyyHHmmss, then the extension.
        If File.Exists(target) Then target = Path.Combine(_config.DownloadPath, String.Format("{0}R{1:MMddyyyyHHmmss}{2}", Path.GetFileNameWithoutExtension(fileName), Now(), extension))

        RaiseEvent ToLog(String.Format("[Minoza] Downloading File ""{0}"" to ""{1}""", Path.GetFileName(fileName), target))
        If _config.ConversionFormat = AudioFormats.NoConversion Then
            ' File.Copy does not overwrite, so the target must be free, which the clash check
            ' above provides.
            File.Copy(fileName, target)
        Else
            Dim handle As UInteger
            Dim result As FileDownloadSDKResult = storage.FdSelectFile(handle, fileName)
            If result = FileDownloadSDKResult.FD_S_OK Then
                ' ConversionFormat is passed to the SDK as its UInteger value.
                result = storage.SaveAsWavFile(handle, target, "", CUInt(_config.ConversionFormat), 1UI)
                storage.FdCloseHandle(handle)
            End If
            ' Covers both a file that could not be selected and a save that failed.
            If result <> FileDownloadSDKResult.FD_S_OK Then
                RaiseEvent ToLog(String.Format("[Minoza] Converting File ""{0}"" failed: {1}", Path.GetFileName(fileName), result))
                Return False
            End If
        End If

        ' The device file is deleted only after a successful copy or conversion, because a failed
        ' conversion has already returned False.
        If _config.DeleteAfterDownload Then
            File.Delete(fileName)
            RaiseEvent ToLog(String.Format("[Minoza] Deleted File ""{0}"" from the device", Path.GetFileName(fileName)))
        End If
        Return True
    End Function

    ''' <summary>
    ''' The recordings in Config.SchedulePath go onto the recorder's active volume, and leave
    ''' SchedulePath once they are there.
    ''' </summary>
    Private Sub CopySchedules()
        ' A missing or empty SchedulePath copies nothing.
        If String.IsNullOrEmpty(_config.SchedulePath) OrElse Not Directory.Exists(_config.SchedulePath) Then Return
        Dim volumes() As String = Nothing
        Dim activeIndex As Integer
        If _device.storageDev.GetVolumeName(volumes) <> ResultCode.Success Then Return
        ' When the active volume can't be read, the first volume is used.
        If _device.storageDev.GetActiveVolumeIndex(activeIndex) <> ResultCode.Success Then activeIndex = 0
        For Each schedule As String In Directory.GetFiles(_config.SchedulePath)
            If Not {".dss", ".ds2"}.Contains(Path.GetExtension(schedule).ToLower()) Then Continue For
            Dim target As String = Path.Combine(volumes(activeIndex), Path.GetFileName(schedule))
            ' A file of the same name on the recorder is overwritten; if the copy throws, the
            ' source stays and the exception reaches the connection handler's Catch.
            File.Copy(schedule, target, True)
            ' Deleting after the copy makes each schedule go onto the recorder once.
            File.Delete(schedule)
            RaiseEvent ToLog(String.Format("[Minoza] Scheduled dictation ""{0}"" copied to the device", Path.GetFileName(schedule)))
        Next
    End Sub

    ''' <summary>
    ''' As DpmController.RemoveOldDictations: the recordings with no recorded length, created
    ''' before the days given to RemoveSchedulesOlderThan, are deleted.
    ''' </summary>
    Private Sub RemoveOldSchedules()
        ' Guarded here as well as by RemoveSchedulesOlderThan, since the connection handler calls
        ' this on every connect.
        If _scheduleDays <= 0 Then Return
        Try
            For Each fileName As String In Recordings()
                Dim handle As UInteger
                ' Starting at 1 means a file the SDK can't open is never taken as empty, so it is
                ' kept.
                Dim length As UInteger = 1
                If _device.storageDev.FdSelectFile(handle, fileName) = FileDownloadSDKResult.FD_S_OK Then
                    _device.storageDev.FdDssGetRecTimeLength(handle, length)
                    _device.storageDev.FdCloseHandle(handle)
                End If
                ' With _scheduleDays 7, an empty file created 8 days ago is deleted and one
                ' created 6 days ago stays.
                If length = 0 AndAlso New FileInfo(fileName).CreationTime < Now.AddDays(-1 * _scheduleDays) Then
                    RaiseEvent ToLog(String.Format("[Minoza] Removing expired dictation {0}.", fileName))
                    File.Delete(fileName)
                End If
            Next
        Catch ex As Exception
            RaiseEvent ToLog("[Minoza] Error Removing Old Dictations: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Like DpmController.Dispose, no error escapes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If _deviceController IsNot Nothing Then _deviceController.Dispose()
        Catch ex As Exception
            RaiseEvent ToLog("[Minoza] Error disposing the device controller: " & ex.Message)
        End Try
        ' The fields are cleared even when Dispose failed, so isConnected is False afterwards.
        _deviceController = Nothing
        _device = Nothing
    End Sub
End Class
