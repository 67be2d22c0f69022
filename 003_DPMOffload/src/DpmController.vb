Imports System.IO
Imports Velvavan.Libraries.Minoza.frmMessageBox
Imports DPMCONTROLLib
Imports Velvavan.Libraries.DPM
Imports System.Text.RegularExpressions

''' <summary>
''' Wraps a single DPM COM control. Its events track the connected device, and DownloadFiles
''' offloads recordings from that device. Each offloaded recording is archived, converted to WAV and
''' placed under Globals.DpmPath. Along the way the class pushes scheduled dictations onto the
''' device and removes cancelled ones. Most public methods do nothing while no device is held in
''' dpmDevice.
''' </summary>
Public Class DpmController

#Region "DPM Events"

    ''' <summary>
    ''' Starts a download only for the file-button event when the device is set to download after a
    ''' button press. Any failure here, including a bad device id, is ignored.
    ''' </summary>
    Private Sub dpmCtrl_DPMEventButton(ByVal deviceId As Integer, ByVal EventId As dpmButtonEventId) Handles dpmCtrl.DPMEventButton
        Try
            Dim moduleSettings As IDPMDeviceSettings = dpmCtrl.DPMDevice(deviceId).DeviceSettings
            If EventId = dpmButtonEventId.dpmButtonEventFile AndAlso moduleSettings.DownloadMode = DownloadMode.AfterDLVCpress Then
                DownloadFiles()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dpmCtrl_DPMEventDeviceConnected(ByVal deviceId As Integer) Handles dpmCtrl.DPMEventDeviceConnected
        ' A reconnect clears the lockout that DecryptDS2 sets after three wrong passwords, so
        ' downloads can run again.
        _maxPasswordAttemptsReached = False
    End Sub

    Private Sub dpmCtrl_DPMEventDeviceDisconnected(ByVal deviceId As Integer) Handles dpmCtrl.DPMEventDeviceDisconnected
        Try
            Logging.Write("Connection Terminated - ID = " & deviceId.ToString())
            _maxPasswordAttemptsReached = False
            ' Clearing the device makes isConnected false, and every download, schedule and
            ' file-list method returns early until the next ready event.
            dpmDevice = Nothing
            Globals.appParentForm.lblStatus.Text = "Connection Terminated - ID = " & deviceId.ToString()
            Logging.Write("[DPM] Device Disconnected.")
            _frmNotify.Visible = False
            Globals.appParentForm.UpdateDpmStatus()
        Catch ex As Exception
            Logging.Write("Device Disconnected Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when a device is ready. It registers the device, stores it in dpmDevice, optionally
    ''' syncs the clock and may start a download.
    ''' </summary>
    Private Sub dpmCtrl_DPMEventDeviceReady(ByVal deviceId As Integer) Handles dpmCtrl.DPMEventDeviceReady
        Try
            ' Clearing the cached passcode makes the first encrypted file from this device prompt
            ' for a password again.
            _passcode = String.Empty
            Logging.Write("Device Ready - ID = " & deviceId.ToString())

            Dim device As IDPMDevice = dpmCtrl.DPMDevice(deviceId)
            Logging.Write("[DPM] Device connected. Device Serial Number is " & device.MACAddress)

            ' Identifiers of eight or more characters skip registration. Shorter ones must
            ' register, and a failed registration returns before dpmDevice is set, so the device
            ' stays unusable.
            If device.MACAddress.Length >= 8 Then
                Logging.Write("Serial number: " & device.MACAddress & " is invalid.  Bypassing Registration check.")
            Else
                ' Register the device
                If Not Registration.RegisterRecorder(Nothing, Globals.DataPath, device.MACAddress) Then
                    Return
                End If
            End If
            ' The device is stored before the ignore check, so a ready event raised after
            ' ConfigureDPM still marks the device as connected and refreshes the status.
            dpmDevice = device

            ' Update UI based on status
            appParentForm.UpdateDpmStatus()

            ' Ignore next ready event
            If _ignoreNextReadyEvent Then
                ' The flag is consumed once, so only the first ready event after reconfiguring
                ' skips the clock sync and the automatic download.
                _ignoreNextReadyEvent = False
                Return
            End If

            ' Synchronize date/time
            If Globals.isSynchTime Then dpmDevice.SynchronizeDateTime()

            ' Download files
            If dpmDevice.DeviceSettings.DownloadMode = DownloadMode.AfterConnecting Then DownloadFiles()
        Catch ex As System.Runtime.InteropServices.COMException
            ' COM failures are shown through EventErrorText, which names the HRESULT instead of
            ' showing the raw exception text.
            ShowMessage("Device Ready Error: " & EventErrorText(ex.ErrorCode), My.Application.Info.Title, messageType.Critical)
            Logging.Write("Device Ready Error: " & EventErrorText(ex.ErrorCode))
        Catch ex As Exception
            ShowMessage("Device Ready Error: " & ex.Message, My.Application.Info.Title, messageType.Critical)
            Logging.Write("Device Ready Error: " & ex.Message)
        End Try
    End Sub

    Private Sub dpmCtrl_DPMEventError(deviceId As Integer, ErrorCode As Integer) Handles dpmCtrl.DPMEventError
        ' A zero code maps to "OK" in EventErrorText, so it is not reported.
        If ErrorCode = 0 Then Exit Sub
        appParentForm.DisplayError(String.Format("[DPM] Error returned from DPM Interface. Error Code ({0}) {1}", ErrorCode, EventErrorText(ErrorCode)))
    End Sub

    ''' <summary>
    ''' Progress events arrive during Copy, Convert and Decrypt calls. CurrentProcess supplies the
    ''' step name for the status text.
    ''' </summary>
    Private Sub dpmCtrl_DPMEventProgress(ByVal bstrFileName As String, ByVal PercentComplete As Integer, ByVal PercentSingle As Integer) Handles dpmCtrl.DPMEventProgress
        '' Update UI with file name and copy progress for current file
        appParentForm.lblStatus.Text = String.Format("{0} {1} ({2}%)", CurrentProcess, Path.GetFileName(bstrFileName), PercentSingle)
        ' PercentSingle is the progress of the current file, so the bar restarts for each file
        ' rather than tracking the whole batch.
        appParentForm.ProgressBar1.Value = PercentSingle
        ' DoEvents lets the form repaint while the COM call runs. It can also deliver other
        ' events, which is why DownloadFiles guards against re-entry.
        Application.DoEvents()
    End Sub
#End Region

#Region "Constants"

    ''' <summary>
    ''' Appended to the offload notification, or shown alone, when CreateScheduleFiles pushed new
    ''' scheduled dictations.
    ''' </summary>
    Private Const SCHEDULENOTIFY As String = "Note: Scheduled Dictations were added to the device..."
    Private _formatHelper As New FormatHelper()
    ''' <summary>
    ''' WithEvents wires the handlers above. Assigning a new control in ConfigureDPM moves the
    ''' handlers to that instance.
    ''' </summary>
    Private WithEvents dpmCtrl As DPMControl
    ''' <summary>
    ''' Re-entry guard for DownloadFiles. It is set before any work and cleared in the Finally
    ''' block.
    ''' </summary>
    Private _downloadInProgress As Boolean
    ''' <summary>
    ''' One non-modal notification window is reused for offload results and hidden when the device
    ''' disconnects.
    ''' </summary>
    Private _frmNotify As New frmMessageBox() With { _
              .ShowIcon = True, _
              .Icon = My.Resources.DpmNotConnected}

#End Region

#Region "Private Member Variables"

    ''' <summary>
    ''' The current device, or Nothing. The ready handler sets it only after registration passes,
    ''' and the disconnect handler clears it.
    ''' </summary>
    Private dpmDevice As IDPMDevice = Nothing
    Private _ignoreNextReadyEvent As Boolean
    Private _maxPasswordAttemptsReached As Boolean
    ''' <summary>
    ''' Password cached across files within one connection so each encrypted file does not prompt
    ''' again. It is cleared on a ready event or after a failed decrypt.
    ''' </summary>
    Private _passcode As String = String.Empty

#End Region

#Region "Properties"

    Public ReadOnly Property isConnected As Boolean
        Get
            Return dpmDevice IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Also true for the two Prompter types. When true, CreateScheduleFiles uses the .ds2 suffix
    ''' even without a password key.
    ''' </summary>
    Public ReadOnly Property is8000Series() As Boolean
        Get
            If dpmDevice Is Nothing Then Return False
            Return (dpmDevice.DeviceType = dpmDeviceType.dpmDeviceVoice8000) OrElse (dpmDevice.DeviceType = dpmDeviceType.dpmDevicePrompter7000) OrElse (dpmDevice.DeviceType = dpmDeviceType.dpmDevicePrompter8000)
        End Get
    End Property

    Public ReadOnly Property DpmDrive As String
        Get
            ' Returns an empty string rather than failing while no device is connected.
            If dpmDevice Is Nothing Then Return ""
            Return dpmDevice.DriveLetter
        End Get
    End Property

    Public ReadOnly Property isDownloadInProgress As Boolean
        Get
            Return _downloadInProgress
        End Get
    End Property

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Initialization failures are only logged, so the controller still exists even if the control
    ''' is unusable.
    ''' </summary>
    Public Sub New()
        Try
            ' Create new DPM control
            dpmCtrl = New DPMControlClass()

            ' Initialize DPM control
            dpmCtrl.Initialize(False)
        Catch ex As Exception
            Logging.Write("Error Initializing DPM Controller: " & ex.Message)
        End Try
    End Sub

#End Region

#Region "Dispose"

    ''' <summary>
    ''' Errors are swallowed so shutdown continues even if the control was never initialized.
    ''' </summary>
    Public Sub Dispose()
        Try
            dpmCtrl.Deinitialize()
        Catch
        End Try
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Offloads files from the connected device. Guards run first: no device, password lockout, a
    ''' running download, or no target folder each return at once.
    ''' </summary>
    Public Sub DownloadFiles()
        If dpmDevice Is Nothing Then Return
        If _maxPasswordAttemptsReached Then Exit Sub
        If _downloadInProgress Then Exit Sub
        If String.IsNullOrEmpty(Globals.DpmPath) Then Exit Sub

        ' Set download flag
        _downloadInProgress = True

        Try
            '' Get list of files on the device
            appParentForm.lblStatus.Text = "Checking...."
            ' CurrentProcess prefixes the status text in the progress handler.
            CurrentProcess = "Retrieve Device List"
            Dim fileNames As New List(Of String)
            ' The device's own download filter decides which files are collected. An unlisted
            ' filter leaves the list empty.
            Select Case dpmDevice.DeviceSettings.DownloadFilter
                Case dpmDownloadFilter.dpmDownloadFilterAll
                    fileNames = GetAllFiles()
                Case dpmDownloadFilter.dpmDownloadFilterEOL
                    fileNames = GetEOLFiles()
                Case dpmDownloadFilter.dpmDownloadFilterSelection
                    fileNames = GetSelectionFiles()
                Case dpmDownloadFilter.dpmDownloadFilterPrefix
                    fileNames = GetPrefixFiles()
            End Select
            ' Schedule files are pushed to the device before the count check, so scheduled
            ' dictations still reach it when nothing is downloaded.
            Dim hasScheduledDictations As Boolean = CreateScheduleFiles(dpmDevice.MACAddress)
            ' Iterates a copy (ToList) so entries can be removed from fileNames inside the loop.
            ' Names that no longer exist as files are dropped.
            For Each fileName As String In fileNames.ToList
                If Not File.Exists(fileName) Then fileNames.Remove(fileName)
            Next
            '' Return if there are no files to process
            If fileNames.Count <= 0 Then
                ' With nothing to offload, the user is still told when scheduled dictations were
                ' added.
                If hasScheduledDictations Then _frmNotify.ShowBottomRight(SCHEDULENOTIFY, "Notification", messageType.Warning)
            End If
            ' Exit Sub inside Try still runs the Finally block, so the re-entry flag is cleared.
            If fileNames.Count <= 0 Then Exit Sub


            '' Display status on the interface
            Logging.Write(String.Format("[DPM] {0} files queued for offload from DPM", fileNames.Count))
            appParentForm.NotifyIconDPM.Icon = My.Resources.DpmOffload
            appParentForm.ShowForm()

            '' Process files based on defined filter
            Dim fileProcessedCount As Integer = ProcessFiles(fileNames)

            appParentForm.NotifyIconDPM.Icon = My.Resources.DpmConnected
            appParentForm.Hide()

            '' Notify user that all files have been downloaded

            If (fileProcessedCount > 0) AndAlso (fileNames.Count > 0) Then
                ' Shown only when at least one file was processed. It asks the user to disconnect
                ' and three beeps follow.
                _frmNotify.ShowBottomRight(String.Format("{0} file(s) sucessfully offloaded. Please Disconnect or shut the device off.{1}", fileProcessedCount, If(hasScheduledDictations, vbCrLf & SCHEDULENOTIFY, "")), "Notification", messageType.Warning)
                For i As Integer = 1 To 3
                    ' Each beep is followed by a half-second pause and DoEvents so the
                    ' notification stays responsive.
                    Beep()
                    Threading.Thread.Sleep(500)
                    Application.DoEvents()
                Next
            End If
            ' OK is shown only when every queued file was processed. ProcessFiles stops early on
            ' low disk space, a failed conversion or a lost device, and a short count shows the
            ' error symbol.
            dpmCtrl.DPMDevice(0).DisplaySymbol(If(fileProcessedCount.Equals(fileNames.Count), dpmSymbols.dpmSymbolOK, dpmSymbols.dpmSymbolError))
        Catch ex As Exception
            ' Any exception during the offload ends up here: the form is hidden, the error symbol
            ' is shown and the user is told.
            appParentForm.Hide()
            Try
                Dim message As String
                appParentForm.UpdateDpmStatus()
                message = String.Format("Device Offload was not successful or device was disconnected.  Please correct any problem(s) and retry!{0}{1}", vbCrLf, ex.Message)
                Logging.Write("[DPM]" & message)
                dpmCtrl.DPMDevice(0).DisplaySymbol(dpmSymbols.dpmSymbolError)

                ' Leftover WAV files in DataPath\Convert are moved into DataPath\DPMErrors, so the
                ' Convert folder is empty for the next run.
                If Not Directory.Exists(Path.Combine(DataPath, "DPMErrors")) Then Directory.CreateDirectory(Path.Combine(DataPath, "DPMErrors"))
                For Each oneFile As String In Directory.GetFiles(Path.Combine(DataPath, "Convert"))
                    File.Move(oneFile, Path.Combine(DataPath, "DPMErrors\" & Path.GetFileName(oneFile)))
                Next
                appParentForm.lblStatus.Text = message
                ShowMessage(message, "Offload Error", messageType.Critical)
            Catch
            End Try
        Finally
            ' Reset download flag
            _downloadInProgress = False
        End Try
    End Sub

    ' Remove empty recordings that are older than the given number of days
    Public Sub RemoveOldDictations(ByVal days As Integer)
        ' Deletes device files that have no recorded audio and were created more than the given
        ' number of days ago.
        Try

            ' Return if timeframe is zero
            If days <= 0 Then Exit Sub
            Dim fileInfo As IDPMFileInfo
            ' Loop through all files
            For Each fileName As String In GetAllFiles()

                Dim cFileInfo As FileInfo = New FileInfo(fileName)
                fileInfo = dpmCtrl.FileInfo(fileName)
                ' Both tests must hold. For example, with days = 7, an empty dictation created ten
                ' days ago is deleted, while one created three days ago, or any file with audio,
                ' is kept.
                If fileInfo.DictationLength = 0 _
                    And cFileInfo.CreationTime < Now.AddDays(-1 * days) Then
                    Logging.Write(String.Format("[DPM] Removing expired dictation {0}. Create Date {1}. Limit Date {2}. Dictation Length {3}.", _
                                                fileName, cFileInfo.CreationTime, Now.AddDays(-1 * days), fileInfo.DictationLength))
                    File.Delete(fileName)
                End If
            Next
        Catch ex As System.Runtime.InteropServices.COMException
            Logging.Write("Error Removing Old Dictations: " & EventErrorText(ex.ErrorCode))
        Catch ex As Exception
            Logging.Write("Error Removing Old Dictations: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the device configuration dialog with the control deinitialized, then creates and
    ''' initializes a fresh control.
    ''' </summary>
    Public Sub ConfigureDPM(ByVal parentform As Form)
        Try
            ' The device type is read before the control is deinitialized, because it is passed to
            ' the dialog.
            Dim deviceType As dpmDeviceType = dpmCtrl.DPMDevice(0).DeviceType

            dpmCtrl.Deinitialize()

            Using Configform As New DPMConfig(parentform.Icon, deviceType)
                Configform.StartPosition = FormStartPosition.CenterScreen
                Configform.ShowDialog(parentform)
            End Using

            ' Set before the new control is initialized, so the ready event it triggers is marked
            ' as one to skip for clock sync and download.
            _ignoreNextReadyEvent = True
            dpmCtrl = New DPMControlClass()
            dpmCtrl.Initialize(False)

            ' If the new control finds no device, the disconnect handler is called directly to
            ' clear dpmDevice and reset the UI.
            If dpmCtrl.DeviceStatus = dpmDeviceStatus.dpmDeviceDisconnected Then dpmCtrl_DPMEventDeviceDisconnected(0)
        Catch ex As Exception
            MessageBox.Show("Error Opening DPM Configuration: " & ex.Message)
            Logging.Write("Error Opening DPM Configuration: " & ex.Message)
        End Try
    End Sub

    Public Sub SynchronizeClock()
        Try
            If dpmDevice Is Nothing Then Return
            dpmDevice.SynchronizeDateTime()
            ShowMessage("Synchronization Successfull!", "Clock Synch", messageType.Info)
        Catch ex As Exception
            Logging.Write("Synchronize Clock Error: " & ex.Message)
            ShowMessage("Synchronization failed!", "Clock Synch", messageType.Info)
        End Try
    End Sub

    ''' <summary>
    ''' True when the drive of TargetPath has more than 5,242,880 bytes free. The first two
    ''' characters (for example "C:") select the drive.
    ''' </summary>
    Public Function CheckDiskSpace(ByVal TargetPath As String) As Boolean

        Try
            Dim DiskSpace As Long = My.Computer.FileSystem.GetDriveInfo(TargetPath.Substring(0, 2)).TotalFreeSpace
            Return (DiskSpace > 5242880)
        Catch
            ' Any failure, such as a short path or an unknown drive, returns True, so the offload
            ' is not blocked.
            Return True
        End Try

    End Function


#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Download triggers compared in the button and ready handlers: right after connecting, or on a
    ''' button press.
    ''' </summary>
    Private Enum DownloadMode
        AfterConnecting
        AfterDLVCpress
    End Enum

    ''' <summary>
    ''' Modal message box centered on screen, disposed once closed.
    ''' </summary>
    Private Shared Sub ShowMessage(ByVal message As String, ByVal msgTitle As String, ByVal msgType As messageType)

        Using Notify As New frmMessageBox
            Notify.StartPosition = FormStartPosition.CenterScreen
            Notify.Icon = My.Resources.DpmNotConnected
            Notify.ShowIcon = True
            Notify.ShowDialog(message, msgTitle, msgType)
        End Using
    End Sub

    ''' <summary>
    ''' Pushes scheduled dictations to the device and removes cancelled ones. Returns True if any
    ''' new dictation was moved onto the device.
    ''' </summary>
    Private Function CreateScheduleFiles(ByVal unitID As String) As Boolean
        Dim hasScheduledDictations As Boolean
        Try
            Dim dssSuffix As String
            Dim PasswordKey As String = String.Empty
            ' Column positions within a schedule line. Only the first two entries are used, to
            ' build file names. With this default, the line "A,B,C,D" yields the name parts B and
            ' D.
            Dim defaultFileNameIndex() As String = {"1", "3", "0", "2"}
            If Not Directory.Exists(Path.Combine(SchedulePath, "Upload")) Then Directory.CreateDirectory(Path.Combine(SchedulePath, "Upload"))
            ' The password key is the decoded first line of <unitID>enc.dat. An empty key means
            ' scheduled files are created without a password.
            If File.Exists(Path.Combine(SchedulePath, unitID & "enc.dat")) Then PasswordKey = DecodeKey(File.ReadAllLines(Path.Combine(SchedulePath, unitID & "enc.dat")).First)
            If File.Exists(Path.Combine(SchedulePath, "schfilename.dat")) Then
                Dim filenameList() As String = File.ReadAllLines(Path.Combine(SchedulePath, "schfilename.dat")).First.Split(","c)
                ' A custom column order from schfilename.dat replaces the default only when it has
                ' at least four entries.
                If filenameList.Count >= 4 Then defaultFileNameIndex = filenameList
            End If

            ' .dss is used only when there is no key and the device is not 8000-series. Every
            ' other case uses .ds2.
            dssSuffix = If(String.IsNullOrEmpty(PasswordKey) AndAlso (Not is8000Series), ".dss", ".ds2")

            ' Today's date as yyyyMMdd names the dated schedule subfolder checked below.
            Dim scheduleSuffix As String = String.Format("{0:yyyyMMdd}", Now)
            hasScheduledDictations = AddScheduledDictations(unitID, Path.Combine(SchedulePath, "Default.dat"), PasswordKey, defaultFileNameIndex, dssSuffix)
            ' The call is on the left of OrElse, so every schedule file is processed even after an
            ' earlier one returned True.
            hasScheduledDictations = AddScheduledDictations(unitID, Path.Combine(SchedulePath, "~Default.dat"), PasswordKey, defaultFileNameIndex, dssSuffix) OrElse hasScheduledDictations
            hasScheduledDictations = AddScheduledDictations(unitID, Path.Combine(SchedulePath, unitID & ".dat"), PasswordKey, defaultFileNameIndex, dssSuffix) OrElse hasScheduledDictations
            hasScheduledDictations = AddScheduledDictations(unitID, Path.Combine(SchedulePath, scheduleSuffix & "\Default.dat"), PasswordKey, defaultFileNameIndex, dssSuffix) OrElse hasScheduledDictations
            hasScheduledDictations = AddScheduledDictations(unitID, Path.Combine(SchedulePath, String.Format("{0}\{1}.dat", scheduleSuffix, unitID)), PasswordKey, defaultFileNameIndex, dssSuffix) OrElse hasScheduledDictations

            '' Remove cancelled dictations
            RemoveScheduledDictations(unitID, Path.Combine(SchedulePath, "Cancels\CDefault.dat"), dssSuffix, defaultFileNameIndex)
            ' Cancel files use the same suffix and column order, so they match the names created
            ' by AddScheduledDictations.
            RemoveScheduledDictations(unitID, Path.Combine(SchedulePath, "Cancels\~CDefault.dat"), dssSuffix, defaultFileNameIndex)
            RemoveScheduledDictations(unitID, Path.Combine(SchedulePath, String.Format("Cancels\C{0}.dat", unitID)), dssSuffix, defaultFileNameIndex)

            '' Remove old dictations
            If isConnected AndAlso File.Exists(Path.Combine(DataPath, "schrem.dat")) Then RemoveOldDictations(Convert.ToInt16(File.ReadAllLines(Path.Combine(DataPath, "schrem.dat")).First))
        Catch ex As Exception
            ' Errors are shown but not rethrown. The result reflects the schedule files processed
            ' before the failure.
            appParentForm.DisplayError("Updating Schedule Items = " + ex.Message)
        End Try
        Return hasScheduledDictations
    End Function

    ''' <summary>
    ''' Reads one schedule file and creates an empty dictation in the Upload folder for each new
    ''' entry. It then moves the Upload contents onto the device and returns True if any file was
    ''' moved.
    ''' </summary>
    Private Function AddScheduledDictations(ByVal unitID As String, ByVal scheduleFile As String, ByVal passKey As String, ByVal fileNameIndex As String(), ByVal dssSuffix As String) As Boolean
        Dim returnValue As Boolean
        ' Check if schedule file exists
        If Not ((File.Exists(scheduleFile))) Then Return False

        Try
            CurrentProcess = "Updating Schedule Items"
            Logging.Write("[DPM] Schedule Data file found " & scheduleFile)

            ' Define parameters
            Dim dictationData() As String
            ' The compression follows the suffix: .ds2 uses 7000 ADPCM, and anything else uses no
            ' compression.
            Dim dictationCompressionType As dpmCompressionMode = If((dssSuffix.ToLower() = ".ds2"), dpmCompressionMode.dpmCompression7000ADPCM, dpmCompressionMode.dpmCompressionNone)
            Using schReader As New StreamReader(scheduleFile)

                ' Loop through each reader
                While (Not schReader.EndOfStream)
                    ' Load dictation data 
                    dictationData = schReader.ReadLine.Split(","c)

                    ' Create new dictation 
                    If (dictationData.Length >= 4) Then

                        ' Builds the name <unit>_<col a>_<col b><suffix> from the columns named in
                        ' fileNameIndex, each passed through FixData. With unit "U1", the default
                        ' index and the line "A,B,C,D", the name is U1_B_D.dss.
                        Dim targetFile As String = Path.Combine(SchedulePath, String.Format("Upload\{0}_{1}_{2}{3}", FixData(unitID), FixData(dictationData(Convert.ToInt16(fileNameIndex(0)))), FixData(dictationData(Convert.ToInt16(fileNameIndex(1)))), dssSuffix))
                        ' The same file name on the device drive, used to skip entries already on
                        ' the device.
                        Dim devicefile As String = Path.Combine(String.Format("{0}\", dpmDevice.DriveLetter), Path.GetFileName(targetFile))


                        If Not File.Exists(devicefile) Then
                            Logging.Write("[DPM] Creating new scheduled dictation " & devicefile)
                            ' Creates the dictation in the Upload folder, then fills keywords 0 to
                            ' 3 from the first four columns with unsupported characters removed.
                            dpmCtrl.NewFile(targetFile, passKey, dictationCompressionType)
                            With dpmCtrl.FileInfo(targetFile)
                                .KeywordContentString(0) = StripInvalidCharacter(dictationData(0).Trim())
                                .KeywordContentString(1) = StripInvalidCharacter(dictationData(1).Trim())
                                .KeywordContentString(2) = StripInvalidCharacter(dictationData(2).Trim())
                                .KeywordContentString(3) = StripInvalidCharacter(dictationData(3).Trim())
                            End With
                        End If
                    End If
                End While
            End Using

            '' Move files from schedule upload folder to dictation device
            For Each schFile As String In Directory.GetFiles(Path.Combine(SchedulePath, "Upload"))
                ' Every file in the Upload folder is handled, including ones left by earlier runs.
                ' A name already on the device is deleted locally. Otherwise it is moved to the
                ' device and counts as added.
                If (File.Exists(Path.Combine(String.Format("{0}\", dpmDevice.DriveLetter), Path.GetFileName(schFile)))) Then
                    File.Delete(schFile)
                Else
                    dpmCtrl.Move(schFile, dpmDevice.DriveLetter, True)
                    returnValue = True
                End If
            Next
            ' Runs once, after all moves for this schedule file.
            dpmCtrl.StartDelayedTasks()

            '' Delete processed schedule file
            If Not Path.GetFileName(scheduleFile).StartsWith("~") Then File.Delete(scheduleFile)
        Catch ex As System.Runtime.InteropServices.COMException
            ' Errors only go to the console. The return value keeps whatever was set before the
            ' failure.
            Console.WriteLine(EventErrorText(ex.ErrorCode))
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
        Return returnValue
    End Function

    ''' <summary>
    ''' Deletes device dictations named in a cancel file, but only those that still have no recorded
    ''' audio.
    ''' </summary>
    Private Sub RemoveScheduledDictations(ByVal unitID As String, ByVal cancelFile As String, ByVal dssSuffix As String, ByVal fileNameIndex As String())
        ' Check if cancel file exists
        If Not File.Exists(cancelFile) Then Exit Sub

        Try
            Dim dictationData() As String
            Using schReader As New StreamReader(cancelFile)

                ' Loop through each reader
                While (Not schReader.EndOfStream)
                    ' Load dictation data 
                    dictationData = schReader.ReadLine.Split(","c)
                    If (dictationData.Length >= 4) Then
                        ' Builds the device path directly, using the same naming as
                        ' AddScheduledDictations.
                        Dim targetFile As String = String.Format("{0}\{1}_{2}_{3}{4}", dpmDevice.DriveLetter, FixData(unitID), FixData(dictationData(Convert.ToInt16(fileNameIndex(0)))), FixData(dictationData(Convert.ToInt16(fileNameIndex(1)))), dssSuffix)
                        ' A length above zero means the user has already recorded on it, so that
                        ' file is kept.
                        If File.Exists(targetFile) AndAlso dpmCtrl.FileInfo(targetFile).DictationLength <= 0 Then
                            Logging.Write("[DPM] Cancel File Target Found. Removing dictation " & targetFile)
                            File.Delete(targetFile)
                        End If
                    End If
                End While
            End Using

            '' Delete processed schedule file
            If (Not Path.GetFileName(cancelFile).StartsWith("~")) Then File.Delete(cancelFile)

        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Writes a WAV version of fileName to destFile. It does nothing if destFile already exists.
    ''' </summary>
    Private Sub ConvertFile(ByVal fileName As String, ByVal destFile As String)
        '' Create the directory if it doesn't exist
        If Not Directory.Exists(Path.GetDirectoryName(destFile)) Then Directory.CreateDirectory(Path.GetDirectoryName(destFile))

        '' Return if the file already exists
        If File.Exists(destFile) Then Return

        '' Decrypt DS2 file
        Dim fileInfo As IDPMFileInfo = dpmCtrl.FileInfo(fileName)
        ' Only encrypted .ds2 files go through the password path. Other files are converted
        ' directly to WAV.
        If fileInfo.IsEncrypted AndAlso (fileName.ToLower.EndsWith(".ds2")) Then
            DecryptDS2(fileName, destFile)
        Else
            dpmCtrl.Convert(fileName, destFile, dpmAudioFormat.dpmAudioFormatWav, False)
        End If
    End Sub

    ''' <summary>
    ''' Tries up to three passwords. Success is judged by whether destName exists after Decrypt,
    ''' since Decrypt errors are only logged.
    ''' </summary>
    Private Sub DecryptDS2(ByVal sourceName As String, ByVal destName As String)
        For i As Integer = 1 To 3
            ' A passcode cached from an earlier file is tried first, without prompting.
            If String.IsNullOrEmpty(_passcode) Then
                Using frmPass As New frmPasswordEntry()
                    If (frmPass.ShowDialog() = DialogResult.OK) Then
                        _passcode = frmPass.txtPassword.Text
                    Else
                        Logging.Write("Decrypt DS2 file cancelled by user.")
                        ' Cancelling the prompt leaves no output file, so ProcessFiles stops at
                        ' this file. The lockout flag is not set.
                        Exit Sub
                    End If
                End Using
            End If
            Try
                dpmCtrl.Decrypt(sourceName, destName, dpmAudioFormat.dpmAudioFormatWav, False, _passcode)
            Catch ex As Exception
                Logging.Write("Error decrypting DS2 file.")
            End Try

            If File.Exists(destName) Then Exit Sub
            ' A failed attempt clears the passcode, so the next pass prompts again.
            _passcode = String.Empty
        Next

        '' Set max password attempt flag
        _maxPasswordAttemptsReached = True
        ShowMessage("Maximum password attempts has been reached.", "DPM Control Decrypt", messageType.Critical)
    End Sub

    ''' <summary>
    ''' Archives, converts and places each file, and can delete it from the device. Returns how many
    ''' files completed every step, stopping at the first one that cannot.
    ''' </summary>
    Private Function ProcessFiles(ByVal fileList As List(Of String)) As Integer
        '' Loop through all files
        Dim archivePath As String
        Dim convertPath As String
        Dim wavPath As String

        '' Setup folder paths
        If Not Directory.Exists(Path.Combine(DpmPath, "Archive")) Then Directory.CreateDirectory(Path.Combine(DpmPath, "Archive"))
        If Not Directory.Exists(Path.Combine(DataPath, "Convert")) Then Directory.CreateDirectory(Path.Combine(DataPath, "Convert"))
        If Not Directory.Exists(DpmPath) Then Directory.CreateDirectory(DpmPath)

        Dim filesProcessed As Integer = 0

        For Each fileName As String In fileList

            '' Set execution parameters
            archivePath = Path.Combine(DpmPath, "Archive\" & Path.GetFileName(fileName))

            ' A name clash in Archive adds "R" and a MMddyyyyHHmmss timestamp. For example,
            ' REC1.ds2 becomes REC1R followed by the timestamp and .ds2.
            If File.Exists(archivePath) Then archivePath = Path.Combine(DpmPath, String.Format("Archive\{0}R{1:MMddyyyyHHmmss}{2}", Path.GetFileNameWithoutExtension(fileName), Now(), Path.GetExtension(fileName)))
            ' The WAV file is first written to the Convert staging folder. DownloadFiles moves
            ' leftovers from there to DPMErrors on failure.
            convertPath = Path.Combine(DataPath, String.Format("Convert\{0}.wav", Path.GetFileNameWithoutExtension(fileName)))
            wavPath = Path.Combine(DpmPath, Path.GetFileNameWithoutExtension(fileName) & ".wav")
            ' An existing WAV file in DpmPath is never overwritten; the same R-timestamp suffix is
            ' added.
            If File.Exists(wavPath) Then wavPath = Path.Combine(DpmPath, String.Format("{0}R{1:MMddyyyyHHmmss}.wav", Path.GetFileNameWithoutExtension(fileName), Now()))

            ' The space check happens before each file, so a batch can stop partway with the
            ' earlier files already done.
            If (Not CheckDiskSpace(Path.GetDirectoryName(wavPath))) Then
                ShowMessage("Not enough PC disk space to offload files from the Device. Please correct and retry...", "Download Error", messageType.Warning)
                Return filesProcessed
            End If

            '' Display status on the interface
            dpmCtrl.DPMDevice(0).DisplaySymbol(dpmSymbols.dpmSymbolDownload)

            '' Archive the original file
            CurrentProcess = "Archiving File"
            Logging.Write(String.Format("Archiving File ""{0}"" to ""{1}""", Path.GetFileName(fileName), archivePath))
            ' The archive copy, not the device file, is converted below. The device file therefore
            ' stays untouched until the optional delete.
            dpmCtrl.Copy(fileName, archivePath, False)

            '' Convert and save the audio file on the PC
            CurrentProcess = "Converting File " & Path.GetFileName(fileName)
            Logging.Write(String.Format("Converting File ""{0}"" to ""{1}""", Path.GetFileName(fileName), wavPath))
            ConvertFile(archivePath, convertPath)
            ' No WAV output, for example after a cancelled or failed decrypt, stops the batch
            ' without counting this file.
            If Not File.Exists(convertPath) Then Return filesProcessed

            File.Move(convertPath, wavPath)

            '' Delete original file on the device
            If dpmDevice Is Nothing Then Return filesProcessed
            If dpmDevice.DeviceSettings.DeleteFilesAfterDownload Then dpmCtrl.Delete(fileName, False)

            '' Increment file count
            filesProcessed += 1
        Next
        Return filesProcessed
    End Function

    ''' <summary>
    ''' Builds the work-list rows shown by the file selection dialog, one per device file.
    ''' </summary>
    Private Function GetDpmDatagrid() As dsWorkList.dtWorkListDataTable
        Dim dtWorklist As New dsWorkList.dtWorkListDataTable()
        Try
            For Each fullPath As String In GetAllFiles()
                ' A file whose information cannot be read is skipped, and the other files are
                ' still listed.
                Try
                    Dim sFileInfo As IDPMFileInfo = GetFileInfo(fullPath)
                    Dim dtRow As DataRow = dtWorklist.NewRow()

                    ' Define work item
                    dtRow("FileName") = Path.GetFileName(sFileInfo.FileName)
                    dtRow("Author") = sFileInfo.Author.Trim()
                    dtRow("DictationLength") = _formatHelper.FormatLength(sFileInfo.DictationLength)
                    dtRow("FileType") = _formatHelper.FormatFileType(sFileInfo.FileType)
                    dtRow("FileNumber") = sFileInfo.JobNumber
                    dtRow("Priority") = sFileInfo.Priority
                    dtRow("RecordingStartDate") = _formatHelper.FormatDateTime(sFileInfo.RecordingStartDate, sFileInfo.RecordingStartTime)
                    dtRow("RecordingEndDate") = _formatHelper.FormatDateTime(sFileInfo.RecordingEndDate, sFileInfo.RecordingEndTime)
                    ' Marked true when either an instruction file exists or the spoken instruction
                    ' list has text.
                    dtRow("InstructionFile") = (sFileInfo.InstructionFileExists Or sFileInfo.SpokenInstructionList.ToString.Length > 0)
                    dtRow("EOL") = sFileInfo.EOL
                    dtRow("CompressionMode") = _formatHelper.FormatComp(Convert.ToInt32(sFileInfo.CompressionMode))
                    ' Barcodes are cut to their first 30 characters.
                    dtRow("BarCode") = If((sFileInfo.BarcodeString.Length) > 30, sFileInfo.BarcodeString.Substring(0, 30), sFileInfo.BarcodeString)
                    dtRow("FullPath") = fullPath

                    dtWorklist.Rows.Add(dtRow)
                Catch ex As Exception
                    ' Do nothing here
                End Try
            Next
        Catch ex As Exception

        End Try
        Return dtWorklist
    End Function

    ''' <summary>
    ''' Lists every file on the device drive, or an empty list while no device is connected.
    ''' </summary>
    Private Function GetAllFiles() As List(Of String)
        Dim bufferList As New List(Of String)
        If dpmDevice Is Nothing Then Return bufferList

        Dim fileList As IDPMFileList = dpmCtrl.FileList
        fileList.Path = dpmDevice.DriveLetter
        ' The COM file list is indexed from 1 to Count.
        For dpmIndex As Integer = 1 To fileList.Count
            bufferList.Add(Path.Combine(dpmDevice.DriveLetter, fileList(dpmIndex)))
        Next

        Return bufferList
    End Function

    ''' <summary>
    ''' Keeps only files whose information has the EOL flag set.
    ''' </summary>
    Private Function GetEOLFiles() As List(Of String)
        Dim bufferList As New List(Of String)

        If dpmDevice Is Nothing Then Return bufferList

        Dim fileList As IDPMFileList = dpmCtrl.FileList
        fileList.Path = dpmDevice.DriveLetter

        For dpmIndex As Integer = 1 To fileList.Count
            Dim fileInfo As IDPMFileInfo = dpmCtrl.FileInfo(Path.Combine(dpmDevice.DriveLetter, fileList(dpmIndex)))
            If (fileInfo.EOL) Then
                bufferList.Add(Path.Combine(dpmDevice.DriveLetter, fileList(dpmIndex)))
            End If

        Next
        Return bufferList
    End Function

    ''' <summary>
    ''' Lets the user pick files from the device's work list. An empty list or a cancelled dialog
    ''' returns no files.
    ''' </summary>
    Private Function GetSelectionFiles() As List(Of String)
        ' Define temporary file list
        Dim bufferList As New List(Of String)
        If dpmDevice Is Nothing Then Return bufferList

        Using fileSelect As New frmSelectFiles
            fileSelect.lblDeviceFiles.Text = String.Format("Files on Device ({0})", dpmDevice.DriveLetter)
            fileSelect.DpmWorkList = GetDpmDatagrid()

            If fileSelect.DpmWorkList.Rows.Count <= 0 Then Return bufferList
            If (fileSelect.ShowDialog() = DialogResult.OK) Then
                bufferList = fileSelect.FileList
            End If
        End Using
        Return bufferList
    End Function

    ''' <summary>
    ''' Keeps files whose first keyword contains the device's Keyword1String setting. An empty
    ''' setting selects no files.
    ''' </summary>
    Private Function GetPrefixFiles() As List(Of String)
        ' Define temporary file list
        Dim bufferList As New List(Of String)
        If dpmDevice Is Nothing Then Return bufferList

        Dim fileList As IDPMFileList = dpmCtrl.FileList
        fileList.Path = dpmDevice.DriveLetter

        For dpmIndex As Integer = 1 To fileList.Count
            Dim fullPath As String = Path.Combine(dpmDevice.DriveLetter, fileList(dpmIndex))
            If (dpmDevice.DeviceSettings.Keyword1String.Length > 0) AndAlso (dpmCtrl.FileInfo(fullPath).KeywordContentString(0).Trim.Contains(dpmDevice.DeviceSettings.Keyword1String)) Then bufferList.Add(fullPath)
        Next
        Return bufferList
    End Function

    Private Function GetFileInfo(ByVal fileName As String) As IDPMFileInfo
        ' Returns Nothing when no control exists. GetDpmDatagrid's per-file Try then skips that
        ' file.
        If dpmCtrl Is Nothing Then Return Nothing
        Return dpmCtrl.FileInfo(fileName)
    End Function

    Private Function StripInvalidCharacter(ByVal value As String) As String
        ' Removes every character outside the listed set: space, ASCII letters and digits, _ - / #
        ' * + @ & ' and the listed accented letters.
        Dim fixedvalue As String = Regex.Replace(value, "[^ A-Za-z0-9_\-/#*+@&'çàâèéêîôûßÄäÖöÜüÅåÆæ]", "")
        Return fixedvalue
    End Function

#End Region

#Region "Utility Methods"

    ''' <summary>
    ''' Lowers each character's code by its 1-based position. For example, "BDF" gives A (66-1), B
    ''' (68-2), C (70-3), so "ABC". Any failure returns an empty string.
    ''' </summary>
    Public Function DecodeKey(ByVal value As String) As String
        Try
            Dim returnValue As String = String.Empty
            For i As Integer = 1 To value.Length
                returnValue &= Chr(Asc(Mid(value, i, 1)) - i)
            Next
            Return returnValue
        Catch
            Return String.Empty
        End Try
    End Function

    Public Function FixData(ByVal data As String) As String
        Try
            data = data.Trim()
            ' Date-like values are reformatted with the "mmddHHNN" pattern before the character
            ' stripping.
            If IsDate(data) Then data = Format(data, "mmddHHNN")
            ' Removes the characters Windows does not allow in file names, so the value can be
            ' part of a dictation file name.
            data = data.Replace(":", "").Replace("\", "").Replace("/", "").Replace("*", "").Replace("?", "").Replace("""", "").Replace("<", "").Replace(">", "").Replace("|", "")
        Catch ex As Exception

        End Try
        Return data
    End Function

#End Region

#Region "Enumerator Text"

    ''' <summary>
    ''' Maps COM HRESULT codes from the DPM control to short names. Zero gives "OK" and any unlisted
    ''' code gives "VB".
    ''' </summary>
    Public Function EventErrorText(ByVal ErrorCode As Integer) As String
        Select Case ErrorCode
            Case -2147218931
                Return "Audio Format Not Supported"
            Case -2147467259
                Return "Failed"
            Case -2147218938
                Return "File Exists"
            Case -2147218939
                Return "File Not Found"
            Case -2147218935
                Return "File ReadOnly"
            Case -2147024809
                Return "Invalid Argument"
            Case -2147218936
                Return "Invalid File"
            Case -2147218937
                Return "Invalid Wave Format"
            Case -2147218943
                Return "No Device Connected"
            Case -2147218940
                Return "No Instruction File"
            Case -2147467263
                Return "Not Implemented"
            Case -2147218945
                Return "Not Initialized"
            Case -2147218946
                Return "Not Supported"
            Case 0
                Return "OK"
            Case -2147218930
                Return "Operation Cancelled"
            Case -2147218932
                Return "Out Of Disk Space"
            Case -2147024882
                Return "Out Of Memory"
            Case -2147218941
                Return "Path Not Found"
            Case -2147467261
                Return "Pointer"
            Case -2147218934
                Return "Read Device Configuration"
            Case -2147218942
                Return "Usb"
            Case -2147218933
                Return "Write Device Configuration"
            Case Else
                Return "VB"
        End Select
    End Function

#End Region

End Class
