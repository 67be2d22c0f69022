' Stand-in for the Minoza recorder SDK (olydvmgr): the device manager and the recorder devices.
' A recorder is a subfolder of the folder named by the environment variable MINOZA_RECORDERS.
' Creating or removing such a subfolder while the program runs connects or disconnects that
' recorder: the manager polls the folder and tells its advised sinks.

Namespace olydvmgr

    ''' <summary>
    ''' Maps each subfolder of the folder named by the RecordersVariable environment variable to a
    ''' RecorderDevice. The handle is kept per folder path, so a folder that is removed and
    ''' recreated gets its old handle back; the virtual handle gets one folderless device, created
    ''' on first request. Scan runs on EnumDevices, on Advise and once a second on a background
    ''' watcher thread: it compares the folders with the device list and, while any sink is advised,
    ''' queues connect or disconnect notices, and Reconnect queues a connect notice after a mode
    ''' change. The watcher copies and clears the queue under the gate, then calls every sink
    ''' outside it and swallows their exceptions; it ends on the first poll that finds no sink. Each
    ''' RecorderDevice keeps its mode and settings in a KeyValueFile over device.ini and saves after
    ''' each write. Its mode decides which interfaces QueryFunctionInterface returns, and
    ''' QueryODIInterface creates one settings object per type on first request and caches it.
    ''' </summary>
    Public Class COLDeviceManagerClass

        Friend Const RecordersVariable As String = "MINOZA_RECORDERS"
        Private Const VirtualDeviceHandle As UInteger = &HA0000101UI
        Private Const NoticeConnect As UInteger = 1725
        Private Const NoticeDisconnect As UInteger = 1726
        Private Const PollMilliseconds As Integer = 1000

        Private ReadOnly gate As New Object()
        Private ReadOnly devices As New Dictionary(Of String, RecorderDevice)
        Private ReadOnly knownHandles As New Dictionary(Of String, UInteger)
        Private nextHandle As UInteger = 1
        Private virtualDevice As RecorderDevice = Nothing
        Private ReadOnly sinks As New Dictionary(Of UInteger, IOLDMDeviceNotification)
        Private nextCookie As UInteger = 1
        Private ReadOnly pending As New List(Of UInteger())
        Private watcher As Thread = Nothing

        ''' <summary>
        ''' The connected recorder with this handle, or the virtual device (a recorder without a
        ''' folder, for recordings already on the PC); Nothing for an unknown handle.
        ''' </summary>
        Public Sub GetDevice(ByVal deviceHandle As UInteger, ByRef device As COLDMDevice)
            SyncLock gate
                If deviceHandle = VirtualDeviceHandle Then
                    If virtualDevice Is Nothing Then
                        virtualDevice = New RecorderDevice(Me, VirtualDeviceHandle, Nothing)
                    End If
                    device = virtualDevice
                Else
                    device = devices.Values.FirstOrDefault(Function(d) d.Handle = deviceHandle)
                End If
            End SyncLock
        End Sub

        Public Sub EnumDevices(ByRef enumDevice As COLDMEnumDevice)
            SyncLock gate
                Scan()
                enumDevice = New DeviceEnumerator(devices.Values.OrderBy(Function(d) d.Handle).ToList())
            End SyncLock
        End Sub

        ''' <summary>
        ''' From now on the sink hears of recorder folders that appear (1725) or disappear (1726),
        ''' with the device handle and the device type (1 storage, 2 HID) as parameters.
        ''' </summary>
        Public Sub Advise(ByVal sink As IOLDMDeviceNotification, ByRef cookie As UInteger)
            SyncLock gate
                cookie = nextCookie
                nextCookie += 1UI
                sinks(cookie) = sink
                Scan()
                If watcher Is Nothing Then
                    watcher = New Thread(AddressOf Watch)
                    watcher.IsBackground = True
                    watcher.Start()
                End If
            End SyncLock
        End Sub

        Public Sub Unadvise(ByVal cookie As UInteger)
            SyncLock gate
                sinks.Remove(cookie)
            End SyncLock
        End Sub

        ''' <summary>
        ''' A recorder whose mode was set comes back in its new mode: it is announced again.
        ''' </summary>
        Friend Sub Reconnect(ByVal device As RecorderDevice)
            SyncLock gate
                If devices.ContainsValue(device) Then
                    pending.Add(New UInteger() {NoticeConnect, device.Handle, device.NoticeType})
                End If
            End SyncLock
        End Sub

        ' Brings the device list in line with the recorder folders. Changes are queued for the
        ' sinks only while there are sinks. Called with the gate held.
        Private Sub Scan()
            Dim present As List(Of String) = RecorderFolders()
            For Each folder As String In devices.Keys.ToList()
                If Not present.Contains(folder) Then
                    If sinks.Count > 0 Then
                        pending.Add(New UInteger() {NoticeDisconnect, devices(folder).Handle, devices(folder).NoticeType})
                    End If
                    devices.Remove(folder)
                End If
            Next
            For Each folder As String In present
                If Not devices.ContainsKey(folder) Then
                    If Not knownHandles.ContainsKey(folder) Then
                        knownHandles(folder) = nextHandle
                        nextHandle += 1UI
                    End If
                    Dim device As New RecorderDevice(Me, knownHandles(folder), folder)
                    devices(folder) = device
                    If sinks.Count > 0 Then
                        pending.Add(New UInteger() {NoticeConnect, device.Handle, device.NoticeType})
                    End If
                End If
            Next
        End Sub

        Private Shared Function RecorderFolders() As List(Of String)
            Dim root As String = Environment.GetEnvironmentVariable(RecordersVariable)
            If String.IsNullOrEmpty(root) OrElse Not Directory.Exists(root) Then
                Return New List(Of String)()
            End If
            Return Directory.GetDirectories(root).OrderBy(Function(f) f, StringComparer.Ordinal).ToList()
        End Function

        ' Runs while sinks are advised. The sinks are called outside the gate: they call back
        ' into GetDevice.
        Private Sub Watch()
            Do
                Thread.Sleep(PollMilliseconds)
                Dim notices As List(Of UInteger())
                Dim targets As List(Of IOLDMDeviceNotification)
                SyncLock gate
                    If sinks.Count = 0 Then
                        watcher = Nothing
                        Return
                    End If
                    Scan()
                    notices = New List(Of UInteger())(pending)
                    pending.Clear()
                    targets = sinks.Values.ToList()
                End SyncLock
                For Each notice As UInteger() In notices
                    For Each sink As IOLDMDeviceNotification In targets
                        Try
                            sink.OnDeviceNotify(notice(0), notice(1), notice(2))
                        Catch ex As Exception
                            ' A COM caller would only see an error code: the notice is dropped.
                        End Try
                    Next
                Next
            Loop
        End Sub

    End Class

    Friend Class DeviceEnumerator
        Implements COLDMEnumDevice

        Private ReadOnly list As List(Of RecorderDevice)
        Private position As Integer = 0

        Public Sub New(ByVal devices As List(Of RecorderDevice))
            list = devices
        End Sub

        Public ReadOnly Property DeviceCount As UInteger Implements COLDMEnumDevice.DeviceCount
            Get
                Return CUInt(list.Count)
            End Get
        End Property

        Public Sub [Next](ByRef device As COLDMDevice) Implements COLDMEnumDevice.Next
            If position < list.Count Then
                device = list(position)
                position += 1
            Else
                device = Nothing
            End If
        End Sub

    End Class

    ''' <summary>
    ''' One recorder. Its identity, mode and settings are kept in device.ini in its folder; the
    ''' volumes are its subfolders. Mode 1 is storage, 2 HID and audio, 3 HID, 4 all of them.
    ''' </summary>
    Friend Class RecorderDevice
        Implements COLDMDevice, IOLDMDVRConfiguration, IOLDMMinozaDeviceInfo, IOLDMHIDOperation2, IOLDMAudioControl2

        Friend ReadOnly Handle As UInteger
        Friend ReadOnly Folder As String
        Friend ReadOnly Settings As KeyValueFile
        Private ReadOnly manager As COLDeviceManagerClass
        Private ReadOnly storage As RecorderStorage
        Private ReadOnly odiObjects As New Dictionary(Of Type, SettingsBase)

        ' The objects QueryODIInterface hands out; each is found by the IIDs of its interfaces.
        Private Shared ReadOnly odiTypes As Type() = {
            GetType(RecorderInfo), GetType(GeneralMenuInfo), GetType(BasicGeneralSetting),
            GetType(AlarmPlaybackInfo), GetType(VoiceGuidanceInfo), GetType(VoicePlaybackInfo),
            GetType(VoiceRecordInfo), GetType(VoiceDispInfo), GetType(TimerRecordingInfo),
            GetType(MusicPlaybackInfo), GetType(MusicDispPlayInfo), GetType(CommentTableInfo),
            GetType(FolderTableInfo), GetType(JobDatabaseInfo), GetType(AuthorIDTable),
            GetType(WorktypeIDTable), GetType(OptionItemIDTable), GetType(BasicPlaybackSetting4),
            GetType(BasicRecordingSetting), GetType(BasicDisplaySetting3), GetType(AdvancedGeneralSetting3),
            GetType(AdvancedDisplaySetting3), GetType(SecuritySetting), GetType(DictationSetting),
            GetType(WorktypeList), GetType(AuthorProfileList), GetType(FolderPropertyList3),
            GetType(FunctionButtonSetting2), GetType(FootPedalSetting3)}

        Public Sub New(ByVal owner As COLDeviceManagerClass, ByVal deviceHandle As UInteger, ByVal recorderFolder As String)
            manager = owner
            Handle = deviceHandle
            Folder = recorderFolder
            Settings = New KeyValueFile(If(recorderFolder Is Nothing, Nothing, Path.Combine(recorderFolder, "device.ini")))
            storage = New RecorderStorage(Me)
        End Sub

        ' Device type of the connect and disconnect notices: 1 storage, 2 HID.
        Friend ReadOnly Property NoticeType As UInteger
            Get
                Return If(Mode = 1UI, 1UI, 2UI)
            End Get
        End Property

        Friend ReadOnly Property Model As String
            Get
                Return Settings.GetValue("Model", "DS-7000")
            End Get
        End Property

        Friend Property AuthorID As String
            Get
                Return Settings.GetValue("Device.AuthorID", "AUTHOR")
            End Get
            Set(ByVal value As String)
                Settings.SetValue("Device.AuthorID", value)
                Settings.Save()
            End Set
        End Property

        Friend Property Clock As Date
            Get
                Return Settings.GetValue("Device.Clock", Date.Now)
            End Get
            Set(ByVal value As Date)
                Settings.SetValue("Device.Clock", value)
                Settings.Save()
            End Set
        End Property

        ' Voice folders 1 to 5 are the folders A to E.
        Friend Property VoiceFolderName(ByVal folderNo As Integer) As String
            Get
                Return Settings.GetValue("Device.FolderName." & folderNo, "Folder " & Convert.ToChar(64 + folderNo))
            End Get
            Set(ByVal value As String)
                Settings.SetValue("Device.FolderName." & folderNo, value)
                Settings.Save()
            End Set
        End Property

#Region "IOLDMDevice"
        Public ReadOnly Property DeviceType As UInteger = 0UI Implements IOLDMDevice.DeviceType
        Public ReadOnly Property Manufacture As String = "Minoza" Implements IOLDMDevice.Manufacture
        Public ReadOnly Property ProductID As UInteger = 1UI Implements IOLDMDevice.ProductID
        Public ReadOnly Property Status As UInteger = 0UI Implements IOLDMDevice.Status
        Public ReadOnly Property SupportMode As UInteger = 15UI Implements IOLDMDevice.SupportMode
        Public ReadOnly Property VenderID As UInteger = 1UI Implements IOLDMDevice.VenderID
        Public ReadOnly Property Version As UInteger = &H10000UI Implements IOLDMDevice.Version

        Public ReadOnly Property DeviceHandle As UInteger Implements IOLDMDevice.DeviceHandle
            Get
                Return Handle
            End Get
        End Property

        Public ReadOnly Property Product As String Implements IOLDMDevice.Product
            Get
                Return Model
            End Get
        End Property

        ' The folder name unless device.ini says otherwise.
        Public ReadOnly Property SerialNumber As String Implements IOLDMDevice.SerialNumber
            Get
                Return Settings.GetValue("SerialNumber", If(Folder Is Nothing, "", Path.GetFileName(Folder)))
            End Get
        End Property

        ' Setting the mode makes the recorder come back in that mode (see Reconnect).
        Public Property Mode As UInteger Implements IOLDMDevice.Mode
            Get
                Return Settings.GetValue("Mode", 1UI)
            End Get
            Set(ByVal value As UInteger)
                Settings.SetValue("Mode", value)
                Settings.Save()
                manager.Reconnect(Me)
            End Set
        End Property

        ''' <summary>
        ''' Storage and DVR configuration in modes 1 and 4 (the virtual device has no DVR
        ''' configuration), HID in modes 2 to 4, audio control in modes 2 and 4.
        ''' </summary>
        Public Sub QueryFunctionInterface(ByRef riid As Guid, ByRef ppInterface As IntPtr) Implements IOLDMDevice.QueryFunctionInterface
            Dim current As UInteger = Mode
            Dim found As Object = Nothing
            If riid = GetType(IOLDMStorageOperation7).GUID AndAlso (current = 1UI OrElse current = 4UI) Then
                found = storage
            ElseIf riid = GetType(IOLDMDVRConfiguration).GUID AndAlso (current = 1UI OrElse current = 4UI) AndAlso Folder IsNot Nothing Then
                found = Me
            ElseIf riid = GetType(IOLDMHIDOperation2).GUID AndAlso current >= 2UI AndAlso current <= 4UI Then
                found = Me
            ElseIf riid = GetType(IOLDMAudioControl2).GUID AndAlso (current = 2UI OrElse current = 4UI) Then
                found = Me
            End If
            ppInterface = If(found Is Nothing, IntPtr.Zero, Marshal.GetIUnknownForObject(found))
        End Sub
#End Region

#Region "IOLDMDVRConfiguration"
        Public Property UserID As String Implements IOLDMDVRConfiguration.UserID
            Get
                Return AuthorID
            End Get
            Set(ByVal value As String)
                AuthorID = value
            End Set
        End Property

        Public Property FolderName(ByVal folderNo As Byte) As String Implements IOLDMDVRConfiguration.FolderName
            Get
                Return VoiceFolderName(folderNo)
            End Get
            Set(ByVal value As String)
                VoiceFolderName(folderNo) = value
            End Set
        End Property

        Public WriteOnly Property DateAndTime As Date Implements IOLDMDVRConfiguration.DateAndTime
            Set(ByVal value As Date)
                Clock = value
            End Set
        End Property

        Public Property JobNumber As UInteger Implements IOLDMDVRConfiguration.JobNumber
            Get
                Return Settings.GetValue("Device.JobNumber", 0UI)
            End Get
            Set(ByVal value As UInteger)
                Settings.SetValue("Device.JobNumber", value)
                Settings.Save()
            End Set
        End Property

        Public ReadOnly Property SerialID As String Implements IOLDMDVRConfiguration.SerialID
            Get
                Return SerialNumber
            End Get
        End Property

        Public WriteOnly Property DownloadProgress As Byte Implements IOLDMDVRConfiguration.DownloadProgress
            Set(ByVal value As Byte)
                Settings.SetValue("Device.DownloadProgress", value)
                Settings.Save()
            End Set
        End Property

        Public Sub QueryMinozaDeviceInfo(ByRef minozaDeviceInfo As IOLDMMinozaDeviceInfo) Implements IOLDMDVRConfiguration.QueryMinozaDeviceInfo
            minozaDeviceInfo = Me
        End Sub
#End Region

#Region "IOLDMMinozaDeviceInfo"
        Public Sub QueryODIInterface(ByRef riid As Guid, ByRef ppInterface As IntPtr) Implements IOLDMMinozaDeviceInfo.QueryODIInterface
            Dim wanted As Guid = riid
            ppInterface = IntPtr.Zero
            For Each odiType As Type In odiTypes
                If odiType.GetInterfaces().Any(Function(i) i.GUID = wanted) Then
                    If Not odiObjects.ContainsKey(odiType) Then
                        Dim created As SettingsBase = CType(Activator.CreateInstance(odiType), SettingsBase)
                        created.Attach(Me)
                        odiObjects(odiType) = created
                    End If
                    ppInterface = Marshal.GetIUnknownForObject(odiObjects(odiType))
                    Return
                End If
            Next
        End Sub

        ''' <summary>
        ''' Back to the device defaults: every setting (each key with a dot) is dropped.
        ''' </summary>
        Public Sub Reset() Implements IOLDMMinozaDeviceInfo.Reset
            For Each odiObject As SettingsBase In odiObjects.Values
                odiObject.LoadDefaults()
            Next
            Settings.RemoveKeys(Function(key) key.Contains("."))
            Settings.Save()
        End Sub
#End Region

#Region "IOLDMHIDOperation2"
        ' No buttons exist here, so the button sink is never called.
        Public Sub Advise(ByVal sink As IOLDMButtonNotification, ByRef cookie As UInteger, ByVal flags As UInteger) Implements IOLDMHIDOperation2.Advise
            cookie = 1UI
        End Sub

        Public Sub Unadvise(ByVal cookie As UInteger) Implements IOLDMHIDOperation2.Unadvise
        End Sub

        Public ReadOnly Property ButtonType As UInteger = 1UI Implements IOLDMHIDOperation2.ButtonType

        Public Property FootPedalEventMode As UInteger Implements IOLDMHIDOperation2.FootPedalEventMode
            Get
                Return Settings.GetValue("HID.FootPedalEventMode", 0UI)
            End Get
            Set(ByVal value As UInteger)
                Settings.SetValue("HID.FootPedalEventMode", value)
                Settings.Save()
            End Set
        End Property
#End Region

#Region "IOLDMAudioControl2"
        Public Property MicSense As UInteger Implements IOLDMAudioControl2.MicSense
            Get
                Return Settings.GetValue("Audio.MicSense", 0UI)
            End Get
            Set(ByVal value As UInteger)
                Settings.SetValue("Audio.MicSense", value)
                Settings.Save()
            End Set
        End Property

        Public Property LEDCtrlMode As UInteger Implements IOLDMAudioControl2.LEDCtrlMode
            Get
                Return Settings.GetValue("Audio.LEDCtrlMode", 0UI)
            End Get
            Set(ByVal value As UInteger)
                Settings.SetValue("Audio.LEDCtrlMode", value)
                Settings.Save()
            End Set
        End Property

        Public Property LEDSwitch As UInteger Implements IOLDMAudioControl2.LEDSwitch
            Get
                Return Settings.GetValue("Audio.LEDSwitch", 0UI)
            End Get
            Set(ByVal value As UInteger)
                Settings.SetValue("Audio.LEDSwitch", value)
                Settings.Save()
            End Set
        End Property

        Public WriteOnly Property DrRecLED(ByVal color As UInteger) As UInteger Implements IOLDMAudioControl2.DrRecLED
            Set(ByVal value As UInteger)
                Settings.SetValue("Audio.DrRecLED." & color, value)
                Settings.Save()
            End Set
        End Property

        Public WriteOnly Property DrInsertLED As UInteger Implements IOLDMAudioControl2.DrInsertLED
            Set(ByVal value As UInteger)
                Settings.SetValue("Audio.DrInsertLED", value)
                Settings.Save()
            End Set
        End Property
#End Region

    End Class

End Namespace
