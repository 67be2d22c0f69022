' STAND-IN for the DPM recorder SDK (COM type library DPMCONTROLLib), which this machine lacks.
' This file: the control. No device is involved: the folder named by the environment variable
' DPM_RECORDER is the one recorder (device id 0) while it exists, and that folder is its drive
' (DriveLetter). The control looks at it at Initialize and then every half second: the folder
' appearing raises DPMEventDeviceConnected then DPMEventDeviceReady, the folder disappearing raises
' DPMEventDeviceDisconnected, and an (empty) file named FILEBUTTON created in it is a press of the
' recorder's file button: the control deletes it and raises DPMEventButton(0, dpmButtonEventFile).
' Events come on the thread that called Initialize, through its SynchronizationContext (a WinForms
' thread has one); without one, the first look is made inside Initialize and later ones on a timer
' thread. What an event handler throws is caught here, as a COM caller sees only an error code.

Namespace DPMCONTROLLib

    Public Class DPMControlClass
        Implements DPMControl

        Private Const FolderVariable As String = "DPM_RECORDER"
        Private Const ButtonFile As String = "FILEBUTTON"

        Private _context As SynchronizationContext
        Private _timer As Timer
        Private _initialized As Boolean
        Private _connected As Boolean
        Private _busy As Integer

        Public Event DPMEventDeviceConnected(ByVal deviceId As Integer) Implements DPMControl.DPMEventDeviceConnected
        Public Event DPMEventDeviceReady(ByVal deviceId As Integer) Implements DPMControl.DPMEventDeviceReady
        Public Event DPMEventDeviceDisconnected(ByVal deviceId As Integer) Implements DPMControl.DPMEventDeviceDisconnected
        Public Event DPMEventButton(ByVal deviceId As Integer, ByVal EventId As dpmButtonEventId) Implements DPMControl.DPMEventButton
        ' Never raised: the stand-in reports a failure as a COMException from the call.
        Public Event DPMEventError(ByVal deviceId As Integer, ByVal ErrorCode As Integer) Implements DPMControl.DPMEventError
        Public Event DPMEventProgress(ByVal bstrFileName As String, ByVal PercentComplete As Integer, ByVal PercentSingle As Integer) Implements DPMControl.DPMEventProgress

        ' The recorder folder while it exists, else Nothing.
        Private Shared Function RecorderFolder() As String
            Dim folder As String = Environment.GetEnvironmentVariable(FolderVariable)
            If String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) Then Return Nothing
            Return folder
        End Function

#Region "Connection and events"

        Public Sub Initialize(ByVal flag As Boolean) Implements DPMControl.Initialize
            _context = SynchronizationContext.Current
            _initialized = True
            _connected = False
            _timer = New Timer(AddressOf Tick, Nothing, 500, 500)
            Tick(Nothing)
        End Sub

        Public Sub Deinitialize() Implements DPMControl.Deinitialize
            _initialized = False
            If _timer IsNot Nothing Then _timer.Dispose()
            _timer = Nothing
        End Sub

        Private Sub Tick(ByVal state As Object)
            If _context Is Nothing Then
                Look(Nothing)
            Else
                Try
                    _context.Post(AddressOf Look, Nothing)
                Catch ex As InvalidOperationException
                    ' the caller's thread has ended its message loop: nobody left to tell
                End Try
            End If
        End Sub

        ' One look at the folder. A handler that pumps messages (a dialog, DoEvents) does not make
        ' the next look start before this one ends.
        Private Sub Look(ByVal state As Object)
            If Not _initialized OrElse Interlocked.Exchange(_busy, 1) = 1 Then Return
            Try
                Dim folder As String = RecorderFolder()
                If folder IsNot Nothing AndAlso Not _connected Then
                    _connected = True
                    Raise(Sub() RaiseEvent DPMEventDeviceConnected(0))
                    Raise(Sub() RaiseEvent DPMEventDeviceReady(0))
                ElseIf folder Is Nothing AndAlso _connected Then
                    _connected = False
                    Raise(Sub() RaiseEvent DPMEventDeviceDisconnected(0))
                End If
                If _initialized AndAlso folder IsNot Nothing AndAlso File.Exists(Path.Combine(folder, ButtonFile)) Then
                    File.Delete(Path.Combine(folder, ButtonFile))
                    KeyValues.SetValue(Path.Combine(folder, "recorder.ini"), "LastButtonEvent", CInt(dpmButtonEventId.dpmButtonEventFile).ToString())
                    Raise(Sub() RaiseEvent DPMEventButton(0, dpmButtonEventId.dpmButtonEventFile))
                End If
            Catch ex As IOException
                ' the folder changed under the look: the next one sees it
            Finally
                Interlocked.Exchange(_busy, 0)
            End Try
        End Sub

        Private Sub Raise(ByVal raiseIt As Action)
            Try
                raiseIt()
            Catch ex As Exception
                ' as for a COM control: the handler's exception does not come back into the SDK
            End Try
        End Sub

        ' The files name only dpmDeviceDisconnected; 1 stands for connected.
        Public ReadOnly Property DeviceStatus As dpmDeviceStatus Implements DPMControl.DeviceStatus
            Get
                Return If(RecorderFolder() Is Nothing, dpmDeviceStatus.dpmDeviceDisconnected, CType(1, dpmDeviceStatus))
            End Get
        End Property

        ' There is one recorder: every id gives it.
        Public ReadOnly Property DPMDevice(ByVal deviceId As Integer) As IDPMDevice Implements DPMControl.DPMDevice
            Get
                Dim folder As String = RecorderFolder()
                If folder Is Nothing Then Throw Fail(NoDeviceConnected, "No Device Connected")
                Return New RecorderDevice(folder)
            End Get
        End Property

#End Region

#Region "Files"

        Public ReadOnly Property FileList As IDPMFileList Implements DPMControl.FileList
            Get
                Return New RecordingList()
            End Get
        End Property

        Public ReadOnly Property FileInfo(ByVal fileName As String) As IDPMFileInfo Implements DPMControl.FileInfo
            Get
                MustExist(fileName)
                Return New RecordingInfo(fileName)
            End Get
        End Property

        ' Copies the recording and its .info file.
        Public Sub Copy(ByVal source As String, ByVal destination As String, ByVal overwrite As Boolean) Implements DPMControl.Copy
            MustExist(source)
            If File.Exists(destination) AndAlso Not overwrite Then Throw Fail(FileExists, "File exists: " & destination)
            File.Copy(source, destination, True)
            If File.Exists(InfoFile(source)) Then File.Copy(InfoFile(source), InfoFile(destination), True)
        End Sub

        ' Moves the recording and its .info file into destinationFolder.
        Public Sub Move(ByVal source As String, ByVal destinationFolder As String, ByVal overwrite As Boolean) Implements DPMControl.Move
            MustExist(source)
            Dim destination As String = Path.Combine(destinationFolder, Path.GetFileName(source))
            If File.Exists(destination) AndAlso Not overwrite Then Throw Fail(FileExists, "File exists: " & destination)
            File.Delete(destination)
            File.Move(source, destination)
            If File.Exists(InfoFile(source)) Then
                File.Delete(InfoFile(destination))
                File.Move(InfoFile(source), InfoFile(destination))
            End If
        End Sub

        Public Sub Delete(ByVal fileName As String, ByVal flag As Boolean) Implements DPMControl.Delete
            MustExist(fileName)
            File.Delete(fileName)
            File.Delete(InfoFile(fileName))
        End Sub

        ' The recording is PCM WAV data already: its audio is written as the .wav file.
        Private Sub WriteWave(ByVal source As String, ByVal destination As String)
            Raise(Sub() RaiseEvent DPMEventProgress(source, 0, 0))
            File.Copy(source, destination, True)
            Raise(Sub() RaiseEvent DPMEventProgress(source, 100, 100))
        End Sub

        Public Sub Convert(ByVal source As String, ByVal destination As String, ByVal format As dpmAudioFormat, ByVal flag As Boolean) Implements DPMControl.Convert
            MustExist(source)
            WriteWave(source, destination)
        End Sub

        ' A password other than the recording's EncryptionPassword fails with InvalidArgument.
        Public Sub Decrypt(ByVal source As String, ByVal destination As String, ByVal format As dpmAudioFormat, ByVal flag As Boolean, ByVal password As String) Implements DPMControl.Decrypt
            MustExist(source)
            If New RecordingInfo(source).Password <> If(password, "") Then Throw Fail(InvalidArgument, "Wrong password for " & source)
            WriteWave(source, destination)
        End Sub

        ' An empty recording, encrypted when a password is given.
        Public Sub NewFile(ByVal fileName As String, ByVal password As String, ByVal compression As dpmCompressionMode) Implements DPMControl.NewFile
            WriteEmptyWave(fileName)
            Dim values As New Dictionary(Of String, String) From {{"CompressionMode", CInt(compression).ToString()}}
            If Not String.IsNullOrEmpty(password) Then values("EncryptionPassword") = password
            KeyValues.Save(InfoFile(fileName), values)
        End Sub

        ' Every task is done at once here: nothing is left to start.
        Public Sub StartDelayedTasks() Implements DPMControl.StartDelayedTasks
        End Sub

        Public Function ImportConfigurationFile(ByVal fileName As String) As IDPMDeviceSettings Implements DPMControl.ImportConfigurationFile
            MustExist(fileName)
            Return New RecorderSettings(KeyValues.Load(fileName))
        End Function

        Public Sub ExportConfigurationFile(ByVal fileName As String, ByVal settings As IDPMDeviceSettings) Implements DPMControl.ExportConfigurationFile
            KeyValues.Save(fileName, DirectCast(settings, RecorderSettings).Values)
        End Sub

#End Region

    End Class

End Namespace
