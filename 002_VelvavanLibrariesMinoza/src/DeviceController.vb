' Keeps a live list of connected devices on top of the DMAPI COM device manager and reports
' changes to the application through DeviceConnectionNotify. The private constructor enumerates
' the devices already present, wraps the device at a fixed virtual handle, and registers a
' DeviceNotifyInfo sink with the manager. The sink moves each manager callback onto the thread
' that created its hidden Control and raises typed events, which the Process methods handle by
' updating connectDeviceList. Callers get the single instance from GetInstance, subscribe, then
' call StartDeviceNotify, which replays existing devices as additions and turns on event raising;
' Dispose tears down devices and COM objects.
Imports System
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports DMAPI = olydvmgr

Public Class DeviceController
    Implements IDisposable

#Region "Public Property Method"
    ''' <summary>
    ''' Set only by the constructor, when the manager returns a device for the fixed virtual handle;
    ''' otherwise it stays Nothing, and Dispose checks for that.
    ''' </summary>
    Public VirtualDevice As Device

#End Region

#Region "DMAPI Device Connect Disconnect Event"
    ''' <summary>
    ''' Notification sink registered with the device manager; it turns raw callback codes and packed
    ''' parameters into typed events that are raised on the thread that constructed it.
    ''' </summary>
    Private Class DeviceNotifyInfo
        Implements DMAPI.IOLDMDeviceNotification

        ''' <summary>
        ''' Codes compared against Param1 in OnDeviceNotify; only the connect, disconnect and
        ''' setting-change codes are acted on, and any other Param1 is ignored.
        ''' </summary>
        Private Enum DeviceEventID As Integer
            DeviceNotifyStart = 1724
            DeviceConnect = 1725
            DeviceDisConnect = 1726
            DeviceSettingChange = 1729
        End Enum

        Public Event AddConnectDevice As DelegateAddConnectDevice
        Public Event DisConnectDevice As DelegateDisConnectDevice
        Public Event ChangeDeviceSetting As DelegateChangeDeviceSetting

        ''' <summary>
        ''' Created and given a handle in the constructor so Invoke can marshal callbacks to the
        ''' constructing thread.
        ''' </summary>
        Private invokeControl As Control = Nothing

        Public Sub New()

            invokeControl = New Control()
            invokeControl.CreateControl()
        End Sub

        Public Sub OnDeviceErrorNotify(ByVal Param1 As UInteger, ByVal Param2 As UInteger, ByVal Param3 As UInteger) Implements DMAPI.IOLDMDeviceNotification.OnDeviceErrorNotify
            Throw New Exception("The method or operation is not implemented.")
        End Sub

        Public Sub OnDeviceNotify(ByVal Param1 As UInteger, ByVal Param2 As UInteger, ByVal Param3 As UInteger) Implements DMAPI.IOLDMDeviceNotification.OnDeviceNotify

            ' Param2 is passed on as the device handle. For connect and disconnect, Param3 is the
            ' device type; for setting changes it carries two packed items.
            If Param1 = DeviceEventID.DeviceConnect Then
                If Not invokeControl Is Nothing Then
                    Try
                        ' Invoke blocks until the controller's handler has run on the control's
                        ' thread; anything thrown along the way is caught and discarded, so it
                        ' never leaves OnDeviceNotify.
                        invokeControl.Invoke(New DelegateAddConnectDeviceBridge(AddressOf RaiseAddConnectDevice), New Object() {Param2, Param3})
                    Catch e As Exception

                    End Try
                End If
            ElseIf Param1 = DeviceEventID.DeviceDisConnect Then
                If Not invokeControl Is Nothing Then
                    Try
                        invokeControl.Invoke(New DelegateDisConnectDeviceBridge(AddressOf RaiseDisConnectDevice), New Object() {Param2, Param3})
                    Catch e As Exception

                    End Try
                End If
            ElseIf Param1 = DeviceEventID.DeviceSettingChange Then
                Dim changeLargeItem As DeviceSettingChangeLargeItem
                ' The high 16 bits become the large item and the low 16 bits the small item; for
                ' example Param3 = &H00030005 gives large item 3 and small item 5.
                Dim buf As UInt16 = CUShort((Param3 And &HFFFF0000UI) >> 16)
                changeLargeItem = CType(buf, DeviceSettingChangeLargeItem)
                Dim changeSmallItem As UInt16 = CUShort(Param3 And &HFFFFUI)
                If Not invokeControl Is Nothing Then
                    Try
                        invokeControl.Invoke(New DelegateChangeDeviceSettingBridge(AddressOf RaiseChangeDeviceSetting), New Object() {Param2, changeLargeItem, changeSmallItem})
                    Catch e As Exception

                    End Try
                End If
            End If

        End Sub

        ''' <summary>
        ''' Bridge targets take the raw UInteger type so the Object array passed to Invoke matches;
        ''' the cast to EventDeviceType happens here.
        ''' </summary>
        Private Sub RaiseAddConnectDevice(ByVal deviceHandle As UInteger, ByVal deviceType As UInteger)
            RaiseEvent AddConnectDevice(deviceHandle, CType(deviceType, EventDeviceType))
        End Sub

        Private Sub RaiseDisConnectDevice(ByVal deviceHandle As UInteger, ByVal deviceType As UInteger)
            RaiseEvent DisConnectDevice(deviceHandle, CType(deviceType, EventDeviceType))
            Return
        End Sub

        Private Sub RaiseChangeDeviceSetting(ByVal deviceHandle As UInteger, ByVal changeLargeItem As DeviceSettingChangeLargeItem, ByVal changeSmallItem As UInt16)
            RaiseEvent ChangeDeviceSetting(deviceHandle, changeLargeItem, changeSmallItem)
        End Sub

        Public Sub OnDeviceNotifyString(ByVal Param1 As UInteger, ByVal Param2 As UInteger, ByVal Param3 As String) Implements DMAPI.IOLDMDeviceNotification.OnDeviceNotifyString
            Throw New Exception("The method or operation is not implemented.")
        End Sub


        ''' <summary>
        ''' Typed event signatures; unlike the bridge delegates below, the device type is already an
        ''' EventDeviceType.
        ''' </summary>
        Public Delegate Sub DelegateAddConnectDevice(ByVal deviceHandle As UInteger, ByVal deviceType As EventDeviceType)
        Public Delegate Sub DelegateDisConnectDevice(ByVal deviceHandle As UInteger, ByVal deviceType As EventDeviceType)
        Public Delegate Sub DelegateChangeDeviceSetting(ByVal deviceHandle As UInteger, ByVal changeLargeItem As DeviceSettingChangeLargeItem, ByVal changeSmallItem As UInt16)

        ''' <summary>
        ''' To make chage fun the calling by invoke
        ''' </summary>
        ''' <param name="deviceHandle"></param>
        ''' <param name="changeLargeItem"></param>
        ''' <param name="changeSmallItem"></param>
        ''' <remarks></remarks>
        Public Delegate Sub DelegateChangeDeviceSettingBridge(ByVal deviceHandle As UInteger, ByVal changeLargeItem As DeviceSettingChangeLargeItem, ByVal changeSmallItem As UInt16)
        ''' <summary>
        ''' To make connect fun the calling by invoke
        ''' </summary>
        ''' <param name="deviceHandle"></param>
        ''' <param name="deviceType"></param>
        ''' <remarks></remarks>
        Public Delegate Sub DelegateAddConnectDeviceBridge(ByVal deviceHandle As UInteger, ByVal deviceType As UInteger)
        ''' <summary>
        ''' To make disconnect fun the calling by invoke
        ''' </summary>
        ''' <param name="deviceHandle"></param>
        ''' <param name="deviceType"></param>
        ''' <remarks></remarks>
        Public Delegate Sub DelegateDisConnectDeviceBridge(ByVal deviceHandle As UInteger, ByVal deviceType As UInteger)

    End Class
#End Region

#Region "Device Search Event"
    ''' <summary>
    ''' EventComposite is raised when a handle already in the list connects again and its
    ''' information is refreshed.
    ''' </summary>
    Public Enum DeviceConnectEvent
        EventAddConnection = 1
        EventDisConnection = 2
        EventComposite = 3
    End Enum

    Public Enum EventDeviceType
        StorageDevice = 1
        HidDevice = 2
    End Enum

    ''' <summary>
    ''' Immutable pair of the event kind and the Device it concerns, fixed at construction.
    ''' </summary>
    Public Class DeviceConnectEventArgs
        Inherits EventArgs
        Public Sub New(ByVal DevEvent As DeviceConnectEvent, ByVal dev As Device)
            myEvent = DevEvent
            eventDevice = dev
        End Sub
        Private myEvent As DeviceConnectEvent
        Private eventDevice As Device
        Public ReadOnly Property connectEvent() As DeviceConnectEvent
            Get
                Return myEvent
            End Get
        End Property
        Public ReadOnly Property targetDevice() As Device
            Get
                Return eventDevice
            End Get
        End Property
    End Class

    Public Delegate Sub DelegateDeviceConnectionNotify(ByVal Sender As Object, ByVal e As DeviceConnectEventArgs)
    Public Event DeviceConnectionNotify As DelegateDeviceConnectionNotify

#End Region

#Region "DMAPI Function"

    ''' <summary>
    ''' Created with the controller; ReleaseProcess releases it and sets it to Nothing, and
    ''' ProcessAddconnectDevice checks for that before using it.
    ''' </summary>
    Private deviceManager As New DMAPI.COLDeviceManagerClass()
    Private deviceNotify As DeviceNotifyInfo = Nothing
    Private enumDev As DMAPI.COLDMEnumDevice = Nothing
    Private connectDeviceList As New List(Of Device)
    ''' <summary>
    ''' Registration cookie from Advise; zero means no registration, and ReleaseProcess then skips
    ''' Unadvise.
    ''' </summary>
    Private cookieAdvise As UInteger = 0

    ''' <summary>
    ''' Same value as the Win32 WM_USER message base.
    ''' </summary>
    Public Const WM_USER As Integer = 1024

    ''' <summary>
    ''' Gates only the raising of DeviceConnectionNotify; the Process methods keep connectDeviceList
    ''' current whether or not it is set.
    ''' </summary>
    Private startEvent As Boolean = False

    ''' <summary>
    ''' Single shared controller built by GetInstance and cleared by Dispose.
    ''' </summary>
    Private Shared devControllerInstance As DeviceController = Nothing

#End Region

#Region "Event Procedure"

    ''' <summary>
    ''' Three outcomes: a known handle is refreshed and reported as EventComposite; a device
    ''' matching a listed entry through FindModeChangeDevice is refreshed with no event; anything
    ''' else is wrapped, added to the list and reported as EventAddConnection.
    ''' </summary>
    Public Sub ProcessAddconnectDevice(ByVal deviceHandle As UInteger, ByVal deviceType As EventDeviceType)

        Dim eventArgument As DeviceConnectEventArgs = Nothing
        Dim devClass As Device = Nothing

        Dim tempDevice As DMAPI.COLDMDevice = Nothing

        If deviceManager Is Nothing Then
            Exit Sub
        End If

        Try
            ' If the manager cannot supply the device object, whether by throwing or by returning
            ' Nothing, the notification is dropped and the list stays unchanged.
            deviceManager.GetDevice(deviceHandle, tempDevice)
            If tempDevice Is Nothing Then
                Exit Sub
            End If
        Catch exp As Exception
            Exit Sub
        End Try

        Dim ret As Boolean

        ret = FindDeviceClass(deviceHandle, devClass)

        If ret = True Then
            Trace.WriteLine("Find Same Device.")
            devClass.ResetDeviceInfo(tempDevice)

            If startEvent Then
                eventArgument = New DeviceConnectEventArgs(DeviceConnectEvent.EventComposite, devClass)
                RaiseEvent DeviceConnectionNotify(Me, eventArgument)
            End If
        Else

            ' The match reuses the existing Device, so subscribers keep the same object and see no
            ' remove/add pair.
            ret = FindModeChangeDevice(tempDevice, devClass)
            If ret = True Then
                Trace.WriteLine("Find Match Changing Device.")
                devClass.ResetDeviceInfo(tempDevice)

            Else
                Trace.WriteLine("New Device.")
                devClass = New Device(tempDevice)
                connectDeviceList.Add(devClass)

                If startEvent Then
                    eventArgument = New DeviceConnectEventArgs(DeviceConnectEvent.EventAddConnection, devClass)
                    RaiseEvent DeviceConnectionNotify(Me, eventArgument)
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' A handle not in the list is ignored. Otherwise the device is reported, removed and disposed,
    ''' unless its mode keeps it alive as described below.
    ''' </summary>
    Public Sub ProcessDisConnectDevice(ByVal deviceHandle As UInteger, ByVal deviceType As EventDeviceType)

        Dim ret As Boolean
        Dim eventArgument As DeviceConnectEventArgs = Nothing
        Dim devClass As Device = Nothing

        ret = FindDeviceClass(deviceHandle, devClass)

        If ret = False Then
            Trace.WriteLine("No Find Match Device")
            Exit Sub
        End If

        Dim mode As UInteger
        ' If GetMode does not succeed, the mode checks are skipped and the device takes the normal
        ' removal path.
        Dim ret_code As ResultCode = devClass.GetMode(mode)
        If ret_code = ResultCode.Success Then
            ' Bit 16 is the same flag FindModeChangeDevice uses to choose reconnect candidates;
            ' here it only produces trace output.
            If (mode And 16UI) > 0 Then
                Trace.WriteLine("DisConnect Device is Mode Change Device")
                If (mode And 2UI) > 0 AndAlso deviceType = EventDeviceType.HidDevice Then
                    Trace.WriteLine("DisConnect Device is Audio Device")
                End If
            End If
            ' With bit 4 set and a storage-type disconnect, only the storage information is
            ' dropped: the device stays listed and no event is raised. A disconnect of any other
            ' type for the same handle then takes the removal path.
            If (mode And 4UI) > 0 AndAlso deviceType = EventDeviceType.StorageDevice Then
                Trace.WriteLine("DisConnect Device is Now Support HID And DisConnect Storage")
                devClass.DeleteStorageInformation()
                Exit Sub
            End If
        End If

        ' The event is raised before removal and disposal, so handlers still receive a live Device
        ' that is still in the list.
        If startEvent Then
            eventArgument = New DeviceConnectEventArgs(DeviceConnectEvent.EventDisConnection, devClass)
            RaiseEvent DeviceConnectionNotify(Me, eventArgument)
        End If

        Dim supMode As UInteger = 0
        ret_code = devClass.GetSupportMode(supMode)

        connectDeviceList.Remove(devClass)

        devClass.Dispose()

    End Sub

    ''' <summary>
    ''' Setting changes for handles not in the list are dropped; known devices receive the unpacked
    ''' large and small items.
    ''' </summary>
    Public Sub ProcessChangeDeviceSetting(ByVal deviceHandle As UInteger, ByVal changeLargeItem As DeviceSettingChangeLargeItem, ByVal changeSmallItem As UInt16)
        Dim ret As Boolean
        Dim devClass As Device = Nothing

        ret = FindDeviceClass(deviceHandle, devClass)

        If ret = False Then
            Exit Sub
        End If

        devClass.NotificationChangeDeviceSetting(changeLargeItem, changeSmallItem)
    End Sub

#End Region

#Region "Find Class"


    ''' <summary>
    ''' Scans the whole list without stopping early, so if two entries share a handle the last one
    ''' wins; devClass is Nothing when it returns False.
    ''' </summary>
    Public Function FindDeviceClass(ByVal DeviceHandle As UInteger, ByRef devClass As Device) As Boolean
        Dim ret As Boolean = False
        devClass = Nothing
        Dim index As Integer
        For index = 0 To connectDeviceList.Count - 1
            If DeviceHandle = connectDeviceList(index).GetDeviceHandle() Then
                devClass = connectDeviceList(index)
                ret = True
            End If
        Next index

        Return ret
    End Function


    ''' <summary>
    ''' Finds the listed device a newly connected one replaces. Only DeviceType 0 devices qualify,
    ''' and both vendor ID and product ID must match an entry whose mode has bit 16 set.
    ''' </summary>
    Public Function FindModeChangeDevice(ByVal dmDevice As DMAPI.IOLDMDevice, ByRef devClass As Device) As Boolean
        devClass = Nothing
        Dim ret As Boolean = False
        If dmDevice.DeviceType <> 0UI Then
            Return False
        End If

        Dim VenderID As UInteger = 0
        Dim ODIHIDProductID As UInteger = 0

        VenderID = dmDevice.VenderID

        ' In modes 1 and 4 the product ID comes from the recorder core interface; in any other
        ' mode the device's own ProductID is used. If that lookup fails, no match is attempted.
        If (dmDevice.Mode = 1UI OrElse dmDevice.Mode = 4UI) Then
            Dim getret As Boolean = GetODIHIDProductID(CType(dmDevice, DMAPI.COLDMDevice), ODIHIDProductID)
            If getret = False Then
                Trace.WriteLine("Failed Get ODI Information.")
                Return False
            End If
        Else
            ODIHIDProductID = dmDevice.ProductID
        End If

        Dim trace_str As String = "NEW VenderID:" + VenderID.ToString() + "HIDProductID:" + ODIHIDProductID.ToString()
        Trace.WriteLine(trace_str)

        Dim index As Integer
        For index = 0 To connectDeviceList.Count - 1
            Dim prevMode As UInteger = 0
            Dim ret_code As ResultCode = connectDeviceList(index).GetMode(prevMode)

            ' The first qualifying entry wins because of Exit For. Example: new vendor 7, product
            ' 20; an entry with mode 17 (17 And 16 = 16), vendor 7 and product 20 is returned.
            If (prevMode And 16UI) > 0 Then
                Trace.WriteLine("Find ModeChanging Device.")

                Dim prevVenderID As UInteger = connectDeviceList(index).GetVenderID()
                Dim prevODIHIDProductID As UInteger = connectDeviceList(index).GetODIHIDProductID()

                trace_str = "VenderID:" + prevVenderID.ToString() + "HIDProductID:" + prevODIHIDProductID.ToString()
                Trace.WriteLine(trace_str)

                If VenderID = prevVenderID AndAlso ODIHIDProductID = prevODIHIDProductID Then
                    Trace.WriteLine("Success Matching Device.")
                    devClass = connectDeviceList(index)
                    ret = True
                    Exit For
                End If
            End If

        Next index

        Return ret
    End Function

    ''' <summary>
    ''' Walks two interface queries to reach the recorder core information. hidProductID is reset to
    ''' 0 first, so callers see 0 whenever False is returned; any exception also yields False.
    ''' </summary>
    Private Function GetODIHIDProductID(ByVal dmDevice As DMAPI.COLDMDevice, ByRef hidProductID As UInteger) As Boolean
        hidProductID = 0
        If dmDevice.DeviceType <> 0UI Then
            Return False
        End If
        Dim iUnknowPtr As IntPtr
        Try
            Dim deviceConfig As DMAPI.IOLDMDVRConfiguration = Nothing
            ' The same pointer variable holds each queried interface in turn and is checked for
            ' zero after each query.
            dmDevice.QueryFunctionInterface(DeviceManagerID.IID_IOLDMDVRConfiguration, iUnknowPtr)
            If iUnknowPtr = 0 Then
                Return False
            End If
            deviceConfig = CType(Marshal.GetObjectForIUnknown(iUnknowPtr), DMAPI.IOLDMDVRConfiguration)
            ' GetObjectForIUnknown's wrapper holds its own reference, so the one returned by the
            ' query is released at once.
            Marshal.Release(iUnknowPtr)
            If deviceConfig Is Nothing Then
                Return False
            End If
            Dim recoderInfo As DMAPI.IOLDMMinozaDeviceInfo = Nothing
            deviceConfig.QueryMinozaDeviceInfo(recoderInfo)
            If recoderInfo Is Nothing Then
                Return False
            End If
            Dim recoderCoreInfo As DMAPI.IOLDMRecorderCoreInfo = Nothing
            recoderInfo.QueryODIInterface(DeviceManagerID.IID_IOLDMRecorderCoreInfo, iUnknowPtr)
            If iUnknowPtr = 0 Then
                Return False
            End If
            recoderCoreInfo = CType(Marshal.GetObjectForIUnknown(iUnknowPtr), DMAPI.IOLDMRecorderCoreInfo)
            Marshal.Release(iUnknowPtr)
            If recoderCoreInfo Is Nothing Then
                Return False
            End If
            hidProductID = recoderCoreInfo.ProductIDSub

        Catch e As Exception

            Return False

        End Try

        Return True
    End Function
#End Region

#Region "public prop fun"

    ''' <summary>
    ''' device find and device connect disconnect event notify 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub New()
        ' Runs once through GetInstance: it fills the list with the devices already present, wraps
        ' the virtual device, then registers for notifications.
        If enumDev Is Nothing AndAlso Not (deviceManager Is Nothing) Then
            deviceManager.EnumDevices(enumDev)
        End If

        If Not (enumDev Is Nothing) Then
            Dim tempDevice As DMAPI.COLDMDevice = Nothing

            Dim index As Integer
            ' Reads up to DeviceCount entries from the enumerator and stops early if Next yields
            ' Nothing.
            For index = 0 To Convert.ToInt16((enumDev.DeviceCount - 1))
                tempDevice = Nothing
                enumDev.Next(tempDevice)
                If tempDevice Is Nothing Then
                    Exit For
                End If
                Dim devClass As New Device(tempDevice)
                connectDeviceList.Add(devClass)
            Next

            Dim tempVirtualidevice As DMAPI.COLDMDevice = Nothing
            Try
                ' The virtual device is looked up by a fixed handle. If the lookup throws or
                ' returns Nothing, VirtualDevice stays Nothing; when found, its storage part is
                ' initialized here and uninitialized in Dispose.
                deviceManager.GetDevice(&HA0000101UI, tempVirtualidevice)
                If Not tempVirtualidevice Is Nothing Then
                    VirtualDevice = New Device(tempVirtualidevice)
                    VirtualDevice.storageDev.FdInitialize()
                End If
            Catch exp As Exception
            End Try
        End If

        ' Handlers are attached before Advise, so the sink already has its subscribers when the
        ' manager first calls it.
        If deviceNotify Is Nothing Then
            deviceNotify = New DeviceNotifyInfo()
            AddHandler deviceNotify.AddConnectDevice, New DeviceNotifyInfo.DelegateAddConnectDevice(AddressOf ProcessAddconnectDevice)
            AddHandler deviceNotify.DisConnectDevice, New DeviceNotifyInfo.DelegateDisConnectDevice(AddressOf ProcessDisConnectDevice)
            AddHandler deviceNotify.ChangeDeviceSetting, New DeviceNotifyInfo.DelegateChangeDeviceSetting(AddressOf ProcessChangeDeviceSetting)
        End If

        If Not deviceManager Is Nothing AndAlso Not deviceNotify Is Nothing Then
            Try
                ' If Advise throws, cookieAdvise stays 0 and the controller never receives
                ' connection changes.
                deviceManager.Advise(deviceNotify, cookieAdvise)
            Catch exp As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds the controller on first use; after Dispose clears the shared field, the next call
    ''' builds a fresh one.
    ''' </summary>
    Public Shared Function GetInstance() As DeviceController
        If devControllerInstance Is Nothing Then
            devControllerInstance = New DeviceController()
        End If
        Return devControllerInstance
    End Function

    ''' <summary>
    ''' Dispose suppresses finalization, so this runs only for a controller that was never disposed
    ''' explicitly.
    ''' </summary>
    Protected Overrides Sub Finalize()
        Try
            Dispose()
        Finally
            MyBase.Finalize()
        End Try
    End Sub

#End Region

#Region "Release Process"

    ''' <summary>
    ''' The enumerator is released first. The sink is unregistered only when a cookie was obtained,
    ''' then the manager is released and cleared, so a repeat call does nothing.
    ''' </summary>
    Private Sub ReleaseProcess()
        If Not enumDev Is Nothing Then
            Marshal.ReleaseComObject(enumDev)
            enumDev = Nothing
        End If

        If Not deviceManager Is Nothing Then
            If Not deviceNotify Is Nothing Then
                If cookieAdvise <> 0 Then
                    Try
                        deviceManager.Unadvise(cookieAdvise)
                    Catch exp As Exception
                        Trace.WriteLine("ERR! : Device Controller Unadvise")
                    End Try
                End If
            End If

            Marshal.ReleaseComObject(deviceManager)
            deviceManager = Nothing
        End If
    End Sub

#End Region

#Region "public propertly"

    ''' <summary>
    ''' get device info array
    ''' </summary>
    ''' <param name="deviceList"></param>
    ''' <remarks></remarks>
    Public Sub GetDeviceList(ByRef deviceList As Device())
        ' Returns a snapshot; later additions or removals do not show up in the returned array.
        deviceList = connectDeviceList.ToArray()
    End Sub

    ''' <summary>
    ''' device change and search event start 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub StartDeviceNotify()
        ' Repeat calls do nothing. The first call replays every device already listed as
        ' EventAddConnection, so a new subscriber sees the current set before live changes arrive.
        If startEvent Then
            Exit Sub
        End If
        startEvent = True
        Dim index As Integer
        For index = 0 To connectDeviceList.Count - 1
            Dim eventArgument As New DeviceConnectEventArgs(DeviceConnectEvent.EventAddConnection, connectDeviceList(index))
            RaiseEvent DeviceConnectionNotify(Me, eventArgument)
        Next

    End Sub

#End Region

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A disposed controller is not handed out by GetInstance again, and needs no finalizing.
        If devControllerInstance Is Me Then devControllerInstance = Nothing
        GC.SuppressFinalize(Me)
        ' Iterating from the end lets RemoveAt run without shifting entries not yet visited; each
        ' storage part is uninitialized before its device is disposed.
        For index As Integer = connectDeviceList.Count - 1 To 0 Step -1
            Dim dev As Device = connectDeviceList(index)

            If Not dev.storageDev Is Nothing Then
                dev.storageDev.FdUninitialize()
            End If
            connectDeviceList.RemoveAt(index)
            dev.Dispose()
        Next

        If Not VirtualDevice Is Nothing Then
            If Not VirtualDevice.storageDev Is Nothing Then
                VirtualDevice.storageDev.FdUninitialize()
            End If
            VirtualDevice.Dispose()
        End If

        ' COM objects are released only after every Device wrapper has been disposed.
        ReleaseProcess()


    End Sub


End Class
