' Wraps one device-manager SDK device object and queries COM interfaces from it to build optional
' storage, HID and audio wrappers. It also keeps a private cache (keepData) of identity, mode,
' author ID and button settings that most public getters read. The constructor and ResetDeviceInfo
' both run the same order: storage wrapper, HID wrapper, cache fill, audio wrapper. The cache fill
' reads the first two wrappers, and the audio wrapper reads the device type the cache settled on.
' SetMode tears the wrappers down and sets a mode-changing bit, which ResetDeviceInfo clears when
' it rebuilds. Author ID and button events from the wrappers are relayed through this object's own
' events.
Option Strict On

Imports System.Text
Imports System.Runtime.InteropServices
Imports olydvmgr

'------------------------------------
'  Device class to access Device
'------------------------------------
'
Public Class Device
  Implements IDisposable

#Region "Member variables"
  ''' <summary>
  ''' Source of every interface query and of the identity fields; Dispose releases it with
  ''' Marshal.ReleaseComObject, and ResetDeviceInfo replaces it without releasing the old one.
  ''' </summary>
  Private dmDeviceInterface As IOLDMDevice = Nothing
  Private storageDevClass As StorageDevice = Nothing
  Private hidDevClass As HIDDevice = Nothing
  Private audioDevClass As AudioDevice = Nothing
  ''' <summary>
  ''' Created once by the first SetKeepData and reused by later rebuilds, so the button-notify
  ''' settings survive ResetDeviceInfo. In deviceMode, the bit equal to AUTHORID_MAX_LEN (16) marks
  ''' a mode change in progress.
  ''' </summary>
  Private keepData As KeepDataClass = Nothing
#End Region

#Region "Public member variable"
  ''' <summary>
  ''' Nothing when the storage interface could not be obtained, after DeleteStorageInformation, or
  ''' between SetMode and ResetDeviceInfo.
  ''' </summary>
  Public ReadOnly Property storageDev() As StorageDevice
    Get
      Return storageDevClass
    End Get
  End Property
  ''' <summary>
  ''' Nothing when the HID operation interface could not be obtained, or while the wrappers are torn
  ''' down for a mode change.
  ''' </summary>
  Public ReadOnly Property hidDev() As HIDDevice
    Get
      Return hidDevClass
    End Get
  End Property
  ''' <summary>
  ''' Created only when the audio control interface is available.
  ''' </summary>
  Public ReadOnly Property audioDev() As AudioDevice
    Get
      Return audioDevClass
    End Get
  End Property
#End Region

#Region "Event procedure"
  Public Delegate Sub DelegateAuthorIDChangeNotify(ByVal sender As Object, ByVal e As AuthorIDChangeEventArgs)
  Public Delegate Sub DelegateButtonEventNotify(ByVal sender As Object, ByVal e As ButtonEventArgs)
  Public Delegate Sub DelegateChangeDeviceSetting(ByVal sender As Object, ByVal e As ChangeDeviceSettingEventArgs)
  Public Delegate Sub DelegateModeChangeNotify(ByVal sender As Object, ByVal e As ModeChangeEventArgs)

  ''' <summary>
  ''' Raised after ResetDeviceInfo or DeleteStorageInformation with the cached mode mask at that
  ''' moment.
  ''' </summary>
  Public Event ModeChangeNotify As DelegateModeChangeNotify
  Public Event AuthorIDChangeNotify As DelegateAuthorIDChangeNotify
  ''' <summary>
  ''' Wired to AuthorIDChangeNotify on the storage and HID wrappers. It updates the cache before
  ''' raising, so handlers that call GetAuthorID see the new value, and handlers receive this object
  ''' as the sender.
  ''' </summary>
  Private Sub OnChangeAuthorID(ByVal sender As Object, ByVal e As AuthorIDChangeEventArgs)
    keepData.authorID = e.authorID
    RaiseEvent AuthorIDChangeNotify(Me, e)
  End Sub
  Public Event ButtonEventNotify As DelegateButtonEventNotify
  ''' <summary>
  ''' Drops status notifications and empty events. It forwards the rest only when notification is
  ''' enabled and the notify mask shares at least one bit with the current mode.
  ''' </summary>
  Private Sub OnButtonEventNotify(ByVal sender As Object, ByVal e As ButtonEventArgs)
    If e.eventButton = ButtonNotifyButtonKind.StatusNotify Then Exit Sub
    If e.buttonEvent = ButtonNotifyEventKind.None Then Exit Sub
    ' Example: with the default mask 14, a deviceMode of 15 gives 15 And 14 = 14, so the event is
    ' raised; a deviceMode of 1 gives 0, so it is suppressed.
    If keepData.buttonNotify AndAlso ((keepData.buttonNotifyMode And keepData.deviceMode) > 0) Then
      RaiseEvent ButtonEventNotify(Me, e)
    End If
  End Sub
#End Region

#Region "Private constant"
  ''' <summary>
  ''' Used both as the author ID byte limit and as the deviceMode bit (value 16) that flags a mode
  ''' change in progress.
  ''' </summary>
  Private Const AUTHORID_MAX_LEN As UInteger = 16UI
#End Region

#Region "Public method"
  '** Set I/F firmware mode
  Public Function SetButtonNotifyKind(ByVal customizeButton As Boolean) As ResultCode
    ' Only the MinozaDirectrec device type supports this. Other types get ErrorNoSupport, and a
    ' missing HID wrapper gives ErrorNoData.
    If keepData.deviceType <> DeviceTypeKind.MinozaDirectrec Then Return ResultCode.ErrorNoSupport
    If hidDev Is Nothing Then Return ResultCode.ErrorNoData
    Dim retCode As ResultCode = hidDev.SetButtonNotifyKind(customizeButton)

    Return retCode

  End Function
#End Region


#Region "Constructor / Destructor"

  ''' <summary>
  ''' The order matters. Both wrappers must exist before SetKeepData because it reads odiDev, author
  ''' ID and model name through them. The audio wrapper comes last because it takes the device type
  ''' that SetModeKeepData may have rewritten.
  ''' </summary>
  Public Sub New(ByVal deviceInfo As IOLDMDevice)
    '* Set SDK device info
    dmDeviceInterface = deviceInfo

    '* Create storage class
    CreateStorageClass()

    '* Create HID class for Directrec
    CreateHIDClass()

    '* Set keep data
    SetKeepData()

    '*Create Audio Control class
    CreateAudioClass()

  End Sub

#End Region

#Region "Private method"

  ''' <summary>
  ''' Rebuilds all wrappers and the cache from a new SDK device object; a Nothing argument changes
  ''' nothing. Because SetCoreKeepData overwrites deviceMode from the new Mode, the mode-changing
  ''' bit set by SetMode is cleared here.
  ''' </summary>
  Public Sub ResetDeviceInfo(ByVal deviceInfo As IOLDMDevice)
    If deviceInfo Is Nothing Then Exit Sub

    dmDeviceInterface = deviceInfo
    If Not (storageDevClass Is Nothing) Then
      storageDevClass.Dispose()
      storageDevClass = Nothing
    End If
    If Not (hidDevClass Is Nothing) Then
      hidDevClass.Dispose()
      hidDevClass = Nothing
    End If
    If Not (audioDevClass Is Nothing) Then
      audioDevClass.Dispose()
      audioDevClass = Nothing
    End If
    '* Create storage class
    CreateStorageClass()

    '* Create HID class for Directrec
    CreateHIDClass()

    '* Set keep data
    SetKeepData()

    '*Create Audio Control class
    CreateAudioClass()
    '* raise mode change event.
    Dim revent As New ModeChangeEventArgs(keepData.deviceMode)
    ' Listeners receive the freshly derived mode, for example 15 when the new SDK Mode is 4.
    RaiseEvent ModeChangeNotify(Me, revent)

  End Sub

  '***************************************************************************************************************
  '* This method is called while handling VIVO_UP-DOWN event
  '***************************************************************************************************************
  Public Sub DeleteStorageInformation()

    ' Unhooks the author ID handler before disposal, so the disposed wrapper can no longer call
    ' into this object.
    If Not (storageDevClass Is Nothing) Then
      RemoveHandler storageDevClass.AuthorIDChangeNotify, AddressOf OnChangeAuthorID
      storageDevClass.Dispose()
      storageDevClass = Nothing
    End If

    ' Clears only the value-1 bit, which elsewhere pairs with the storage wrapper. For example, 15
    ' becomes 14; other bits and the mode-changing flag stay as they were.
    keepData.deviceMode = keepData.deviceMode And &HFFFFFFFEUI

    '* raise mode change event.
    Dim revent As New ModeChangeEventArgs(keepData.deviceMode)
    RaiseEvent ModeChangeNotify(Me, revent)

  End Sub

  '* Set keep data using in future 
  Private Sub SetKeepData()
    ' Without an SDK object nothing is filled, and an existing cache keeps its previous values.
    ' Core data must come first because the mode step tests deviceType and deviceMode.
    If dmDeviceInterface Is Nothing Then Exit Sub
    '* Set core keep data
    SetCoreKeepData()

    '* Set mode keep data
    SetModeKeepData()
  End Sub

  '* Set core keep data
  Private Sub SetCoreKeepData()

    ' Allocates only on the first call, which preserves author ID and button settings across
    ' ResetDeviceInfo.
    If keepData Is Nothing Then keepData = New KeepDataClass
    If keepData Is Nothing Then Exit Sub

    keepData.deviceHandle = dmDeviceInterface.DeviceHandle

    If Not (dmDeviceInterface.Product Is Nothing) Then
      ' An empty character array makes TrimEnd remove trailing white space.
      keepData.productName = dmDeviceInterface.Product.TrimEnd(New Char() {})
    Else
      keepData.productName = ""
    End If
    keepData.venderID = dmDeviceInterface.VenderID
    keepData.productID = dmDeviceInterface.ProductID

    keepData.supportMode = dmDeviceInterface.SupportMode

    keepData.deviceType = CType(dmDeviceInterface.DeviceType, DeviceTypeKind)

    ' Maps the SDK Mode to the cached mode mask and the allowed SetMode mask: 1→(1,1), 2→(6,2),
    ' 3→(4,4), 4→(15,8). Any other Mode gives deviceMode 0 and leaves supportChangeMode as it was.
    If dmDeviceInterface.Mode = 1UI Then
      keepData.deviceMode = 1UI
      keepData.supportChangeMode = 1UI
    ElseIf dmDeviceInterface.Mode = 2UI Then
      keepData.deviceMode = 6UI
      keepData.supportChangeMode = 2UI
    ElseIf dmDeviceInterface.Mode = 3UI Then
      keepData.deviceMode = 4UI
      keepData.supportChangeMode = 4UI
    ElseIf dmDeviceInterface.Mode = 4UI Then
      keepData.deviceMode = 15UI
      keepData.supportChangeMode = 8UI
    Else
      keepData.deviceMode = 0UI
    End If

  End Sub

  '* Set mode keep data
  Private Sub SetModeKeepData()

    If keepData Is Nothing Then Exit Sub

    ' A MinozaDVR type is reclassified as MinozaODI when the storage wrapper exposes odiDev, or
    ' when deviceMode has the 2 or 4 bit set.
    If (keepData.deviceType = DeviceTypeKind.MinozaDVR) Then
      If (Not (storageDev Is Nothing)) AndAlso (Not (storageDev.odiDev Is Nothing)) Then
        '* ODI, replacement DeviceType kind
        keepData.deviceType = DeviceTypeKind.MinozaODI
      End If
      ' Example: SDK Mode 3 gives deviceMode 4, and 4 And 6 = 4, so the type becomes ODI. Mode 1
      ' gives 1, and 1 And 6 = 0, so the type stays DVR unless odiDev exists.
      If (keepData.deviceMode And 6UI) > 0 Then
        '* ODI, replacement DeviceType kind
        keepData.deviceType = DeviceTypeKind.MinozaODI
      End If
    End If

    '* get model name per mode
    keepData.modelName = GetModelName()
    ' An empty result, such as one during a mode change or after a failed read, keeps the
    ' previously cached author ID.
    Dim authorID As String = GetAuthorID()
    If authorID <> "" Then
      keepData.authorID = authorID
    End If

    '* Replace keep data using in future of ODI.
    If (keepData.deviceType = DeviceTypeKind.MinozaODI) Then

      ' Runs only after any DVR-to-ODI promotion above, because it reads ODI-only recorder data.
      KeepMinozaDeviceData()

    End If

  End Sub

  '* Replace keep data using in future of ODI.
  Private Sub KeepMinozaDeviceData()

    ' Sets supportChangeMode from supportMode first, so it has a value even when recorder core
    ' info is unreadable.
    Dim deviceSupportMode As UInteger = 7UI
    ' Example: a supportMode containing bit 8 gives 9 (Storage plus Composite). A supportMode of 7
    ' has all of bits 1, 2 and 4, giving 3. A supportMode of 5 matches neither branch, so the
    ' value from SetCoreKeepData stays.
    If (keepData.supportMode And 8UI) > 0 Then
      '* support unique
      keepData.supportChangeMode = 9UI
    ElseIf (keepData.supportMode And deviceSupportMode) = deviceSupportMode Then
      '* full support device
      keepData.supportChangeMode = 3UI
    End If

    Dim gotData As Boolean = False
    '* Get RecorderCoreInfo
    If (Not (storageDev Is Nothing)) AndAlso (Not (storageDev.odiDev Is Nothing)) AndAlso (Not (storageDev.odiDev.recorderInfo Is Nothing)) Then
      '* get Supportmode of DVR IF
      Dim recorderCoreInfo As RecorderCoreInfo = Nothing
      ' On success, the recorder's own product IDs and save-button setting replace the cached
      ' ones.
      Dim resultCode As ResultCode = storageDev.odiDev.recorderInfo.GetRecorderCoreInfo(recorderCoreInfo)
      If resultCode = ResultCode.Success Then

        '* keep data
        keepData.productID1 = recorderCoreInfo.productIDMain
        keepData.productID2 = recorderCoreInfo.productIDSub
        keepData.saveButton = recorderCoreInfo.saveButton
        ' The supportUSB values &HFADA and 0 leave the value chosen above; any other value
        ' replaces supportChangeMode directly.
        If recorderCoreInfo.supportUSB = &HFADA Then
          '* mask member
        ElseIf recorderCoreInfo.supportUSB = 0 Then
          '* mask member
        Else
          keepData.supportChangeMode = recorderCoreInfo.supportUSB
        End If

        gotData = True
      End If
    End If

    ' Without core info, only the product ID matching the active interface is filled. A
    ' HID-capable mode (bit 4) fills productID2, otherwise a storage mode (bit 1) fills
    ' productID1, and the other field stays at its earlier value.
    If Not (gotData) Then
      If (keepData.deviceMode And 4UI) = 4UI AndAlso (Not (hidDev Is Nothing)) Then
        keepData.productID2 = keepData.productID
      ElseIf (keepData.deviceMode And 1UI) = 1UI AndAlso (Not (storageDev Is Nothing)) Then
        keepData.productID1 = keepData.productID
      End If
    End If

  End Sub

  '* Create storage class
  Private Sub CreateStorageClass()
    ' Builds the storage wrapper with DVR configuration and device info when both interfaces
    ' exist, or a plain wrapper when only the storage operation interface exists. Otherwise the
    ' field is left unset.
    Dim IID As Guid
    Dim nIntPtr As IntPtr = IntPtr.Zero
    Dim result As Boolean = False

    Dim oLDMStorageOperation As IOLDMStorageOperation7 = Nothing
    '* Get IOLDMStorageOperation7 Interface
    IID = DeviceManagerID.IID_IOLDMStorageOperation7
    result = GetInterfaceFromSDK(IID, nIntPtr)
    If result AndAlso nIntPtr <> IntPtr.Zero Then
      ' The runtime wrapper holds its own COM reference, so the raw pointer's reference from the
      ' query is released at once.
      oLDMStorageOperation = CType(Marshal.GetObjectForIUnknown(nIntPtr), IOLDMStorageOperation7)
      Marshal.Release(nIntPtr)
    End If

    Dim oLDMDVRConfiguration As IOLDMDVRConfiguration = Nothing
    '* Get IOLDMDVRConfiguration Interface
    IID = DeviceManagerID.IID_IOLDMDVRConfiguration
    result = GetInterfaceFromSDK(IID, nIntPtr)
    If result AndAlso nIntPtr <> IntPtr.Zero Then
      oLDMDVRConfiguration = CType(Marshal.GetObjectForIUnknown(nIntPtr), IOLDMDVRConfiguration)
      Marshal.Release(nIntPtr)
    End If

    ' Only this branch subscribes to AuthorIDChangeNotify; the plain storage wrapper built below
    ' is not hooked.
    If Not oLDMStorageOperation Is Nothing AndAlso Not oLDMDVRConfiguration Is Nothing Then

      '* Get Minoza device information
      Dim oLDMMinozaDeviceInfo7 As IOLDMMinozaDeviceInfo = Nothing
      ' A failed device info query still builds the storage wrapper, with no Minoza device
      ' info.
      Try
        oLDMDVRConfiguration.QueryMinozaDeviceInfo(oLDMMinozaDeviceInfo7)
      Catch ex As Exception
        oLDMMinozaDeviceInfo7 = Nothing
      End Try

      storageDevClass = New StorageDevice(oLDMStorageOperation, oLDMDVRConfiguration, oLDMMinozaDeviceInfo7)
      ' The wrapper was just created, so the read-only property returns the same object as
      ' storageDevClass.
      AddHandler storageDev.AuthorIDChangeNotify, AddressOf OnChangeAuthorID
    ElseIf Not (oLDMStorageOperation Is Nothing) Then
      '* create storageDevClass
      storageDevClass = New StorageDevice(oLDMStorageOperation, Nothing, Nothing)

    End If

  End Sub

  '* Create HID class
  Private Sub CreateHIDClass()
    ' The Directrec configuration interface is optional. The HID wrapper is built whenever the HID
    ' operation interface exists, and receives Nothing for configuration if that query fails.
    Dim IID As Guid
    Dim nIntPtr As IntPtr = IntPtr.Zero
    Dim result As Boolean = False

    Dim oLDMHIDOperation2 As IOLDMHIDOperation2 = Nothing
    '* Get IOLDMHIDOperation Interface
    IID = DeviceManagerID.IID_IOLDMHIDOperation2
    result = GetInterfaceFromSDK(IID, nIntPtr)
    If result AndAlso nIntPtr <> IntPtr.Zero Then
      oLDMHIDOperation2 = CType(Marshal.GetObjectForIUnknown(nIntPtr), IOLDMHIDOperation2)
      Marshal.Release(nIntPtr)
    End If

    If Not (oLDMHIDOperation2 Is Nothing) Then
      '* get IOLDMDirectrecConfiguration2 Interface
      Dim oLDMDirectrecConfiguration2 As IOLDMDirectrecConfiguration2 = Nothing
      IID = DeviceManagerID.IID_IOLDMDirectrecConfiguration2
      result = GetInterfaceFromSDK(IID, nIntPtr)
      If result AndAlso nIntPtr <> IntPtr.Zero Then
        oLDMDirectrecConfiguration2 = CType(Marshal.GetObjectForIUnknown(nIntPtr), IOLDMDirectrecConfiguration2)
        Marshal.Release(nIntPtr)
      End If
      '* Create HIDDevice class
      hidDevClass = New HIDDevice(oLDMHIDOperation2, oLDMDirectrecConfiguration2)
      ' Subscribing here lets author ID changes reported by the HID wrapper update the cache and
      ' reach this object's listeners.
      If Not (hidDevClass Is Nothing) Then
        AddHandler hidDevClass.AuthorIDChangeNotify, AddressOf OnChangeAuthorID
      End If

    End If

    '* Regist button notification event (Minoza DVR/ODI is not support button notification on Device class)
    If Not (hidDev Is Nothing) Then
      ' Button events are subscribed whenever a HID wrapper exists; OnButtonEventNotify does the
      ' filtering.
      AddHandler hidDev.ButtonEventNotify, AddressOf OnButtonEventNotify
    End If

  End Sub

  '* CreateAudioClass()
  Private Sub CreateAudioClass()
    ' Runs after SetKeepData, so keepData exists whenever the audio interface was obtained, and
    ' the wrapper receives the possibly promoted device type.
    Dim IID As Guid
    Dim nInPtr As IntPtr = IntPtr.Zero
    Dim result As Boolean

    Dim oAudioControl As IOLDMAudioControl2 = Nothing
    '* Get IOLDMAudioControl Interface
    IID = DeviceManagerID.IID_IOLDMAudioControl2
    result = GetInterfaceFromSDK(IID, nInPtr)
    If result AndAlso nInPtr <> IntPtr.Zero Then
      oAudioControl = CType(Marshal.GetObjectForIUnknown(nInPtr), IOLDMAudioControl2)
      Marshal.Release(nInPtr)
    End If

    If Not (oAudioControl Is Nothing) Then
      audioDevClass = New AudioDevice(oAudioControl, keepData.deviceType)
    End If

  End Sub

  ''' <summary>
  ''' Returns True only with a non-zero pointer. A missing SDK object, an exception from the query,
  ''' or a null result all give False with ptr reset to IntPtr.Zero.
  ''' </summary>
  Private Function GetInterfaceFromSDK(ByVal id As Guid, ByRef ptr As IntPtr) As Boolean

    ptr = IntPtr.Zero

    If dmDeviceInterface Is Nothing Then Return False

    Try
      dmDeviceInterface.QueryFunctionInterface(id, ptr)
      If ptr = IntPtr.Zero Then
        Return False
      End If
    Catch ex As Exception
      ptr = IntPtr.Zero
      Return False
    End Try

    Return True

  End Function

  Private Function GetModelName() As String
    Dim modelName As String = ""

    ' During a mode change no source is queried and an empty name is returned.
    If (keepData.deviceMode And AUTHORID_MAX_LEN) > 0 Then Return modelName

    ' For ODI devices the recorder's model name is preferred. A failed read or a missing
    ' recorderInfo falls through to the SDK product string.
    If keepData.deviceType = DeviceTypeKind.MinozaODI Then
      '* Minoza ODI
      If (Not (storageDev Is Nothing)) AndAlso (Not (storageDev.odiDev Is Nothing)) AndAlso (Not (storageDev.odiDev.recorderInfo Is Nothing)) Then
        Dim resultCode As ResultCode
        Dim modelname2 As String = ""
        resultCode = storageDev.odiDev.recorderInfo.GetModelName(modelname2)
        If resultCode = ResultCode.Success Then
          modelName = modelname2
        End If
      End If
    End If

    ' Also covers an ODI device whose recorder returned an empty name.
    If modelName = "" Then
      '* Minoza DVR/Directrec or can't get model name from ODI
      If Not (dmDeviceInterface Is Nothing) Then
        If Not (dmDeviceInterface.Product Is Nothing) Then
          modelName = dmDeviceInterface.Product
          If Not modelName Is Nothing Then
            modelName = modelName.TrimEnd(New Char() {})
          Else
            modelName = ""
          End If

        End If
      End If
    End If
    modelName = modelName.TrimEnd(New Char() {})

    Return modelName

  End Function

  ''' <summary>
  ''' Reads the author ID live from the storage wrapper for DVR and ODI types, or from the Directrec
  ''' sub-device for Directrec. Other types, missing wrappers, failures and a mode change in
  ''' progress all yield an empty string.
  ''' </summary>
  Private Function GetAuthorID() As String
    Dim authorID As String = ""
    Dim rawString As String = ""
    Dim resultCode As ResultCode = ResultCode.ResError

    If (keepData.deviceMode And AUTHORID_MAX_LEN) > 0 Then Return authorID

    If (keepData.deviceType = DeviceTypeKind.MinozaODI) OrElse (keepData.deviceType = DeviceTypeKind.MinozaDVR) Then
      If Not (storageDev Is Nothing) Then
        resultCode = storageDev.GetAuthorID(rawString)
        If resultCode = ResultCode.Success Then
          authorID = rawString
        End If
      End If
    ElseIf keepData.deviceType = DeviceTypeKind.MinozaDirectrec Then
      If Not (hidDev Is Nothing) _
      AndAlso (Not (hidDev.directrecDev Is Nothing)) Then
        resultCode = hidDev.directrecDev.GetAuthorID(rawString)
        If resultCode = ResultCode.Success Then
          authorID = rawString
        End If
      End If
    End If

    ' Trailing white space is trimmed, so the padding in the device's field does not reach callers
    ' or the cache.
    If authorID <> "" Then
      authorID = authorID.TrimEnd(New Char() {})
    End If

    Return authorID

  End Function

  ''' <summary>
  ''' Validation comes before the mode check, so an invalid ID reports ErrorInvalidArgument even
  ''' during a mode change. A missing wrapper returns ResError, and unsupported types return
  ''' ErrorNoSupport.
  ''' </summary>
  Private Function SetAuthorIDToDevice(ByVal authorID As String, ByVal flush As Boolean) As ResultCode
    Dim retCode As ResultCode = ResultCode.ResError

    Dim checkStatus As Boolean = CheckAuthorID(authorID)
    If Not checkStatus Then Return ResultCode.ErrorInvalidArgument

    If (keepData.deviceMode And AUTHORID_MAX_LEN) > 0 Then Return ResultCode.ResError

    '* Set authorID
    If (keepData.deviceType = DeviceTypeKind.MinozaODI) OrElse (keepData.deviceType = DeviceTypeKind.MinozaDVR) Then
      If Not (storageDev Is Nothing) Then
        retCode = storageDev.SetAuthorID(authorID, flush)
      End If
    ElseIf keepData.deviceType = DeviceTypeKind.MinozaDirectrec Then
      If Not (hidDev Is Nothing) Then
        If Not (hidDev.directrecDev Is Nothing) Then
          ' The Directrec path takes no flush argument, so the flush flag applies only to DVR and
          ' ODI devices.
          retCode = hidDev.directrecDev.SetAuthorID(authorID)
        End If
      End If
    Else
      retCode = ResultCode.ErrorNoSupport
    End If

    Return retCode

  End Function

#End Region

  ''' <summary>
  ''' Counts bytes, not characters, so the limit depends on the encoding that Encoding.Default
  ''' selects.
  ''' </summary>
  Public Shared Function CheckAuthorID(ByVal authorID As String, ByVal maxLength As Integer) As Boolean
    Dim buffer As Byte() = Encoding.Default.GetBytes(authorID)
    If (buffer.Length = 0) OrElse (buffer.Length > maxLength) Then
      Return False
    End If
    Return True
  End Function

  ''' <summary>
  ''' Accepts 1 to 16 bytes under Encoding.Default. Nothing and empty strings fail.
  ''' </summary>
  Public Shared Function CheckAuthorID(ByVal authorID As String) As Boolean
    If authorID Is Nothing Then
      Return False
    End If

    Dim buffer As Byte() = Encoding.Default.GetBytes(authorID)
    ' Example: "ABCDEFGHIJKLMNOP" is 16 single-byte characters and passes; one more character
    ' makes 17 bytes and fails. A character that encodes to several bytes uses up more of the
    ' limit.
    If (buffer.Length = 0) OrElse (buffer.Length > AUTHORID_MAX_LEN) Then
      Return False
    End If

    Return True
  End Function

  '***************************************************************************************
  '*　Product ID of ODI storage
  '***************************************************************************************
  Public Function GetODIStorageProductID() As UInteger
    ' Stays 0 unless recorder core info or the fallback in KeepMinozaDeviceData filled it in.
    Return keepData.productID1
  End Function

  '***************************************************************************************
  '*　Product ID of ODI HID
  '***************************************************************************************
  Public Function GetODIHIDProductID() As UInteger
    ' Filled from recorder core info, or from the HID fallback in KeepMinozaDeviceData; otherwise
    ' it stays 0.
    Return keepData.productID2
  End Function

  '***************************************************************************************
  '* Get Vender ID
  '***************************************************************************************
  Public Function GetVenderID() As UInteger
    Return keepData.venderID
  End Function

  '***************************************************************************************
  '* Get Device Handle
  '***************************************************************************************
  Public Function GetDeviceHandle() As UInteger
    ' Cached at the last SetCoreKeepData, so it reflects the SDK object from the constructor or
    ' the latest ResetDeviceInfo.
    Return keepData.deviceHandle
  End Function

  '***************************************************************************************
  '* Set button event notify information
  '***************************************************************************************
  Public Sub SetButtonEventControl(ByVal sendEvent As Boolean, ByVal sendMode As UInteger)
    ' The mask is compared against deviceMode in OnButtonEventNotify. The mode-changing bit is
    ' removed so that this flag alone can never let an event through.
    keepData.buttonNotify = sendEvent
    keepData.buttonNotifyMode = sendMode
    If (keepData.buttonNotifyMode And AUTHORID_MAX_LEN) > 0 Then
      ' Example: a sendMode of 31 is stored as 15.
      keepData.buttonNotifyMode = keepData.buttonNotifyMode And &HFFFFFFEFUI
    End If
  End Sub

  '***************************************************************************************
  '* Get device support mode
  '***************************************************************************************
  Public Function GetSupportSetMode(ByRef supportSetMode As UInteger) As ResultCode
    ' The bits match the checks in SetMode: 1 allows Storage, 2 allows HIDAudio and 8 allows
    ' Composite.
    supportSetMode = keepData.supportChangeMode
    Return ResultCode.Success
  End Function

  '***************************************************************************************
  '* Get device support mode
  '***************************************************************************************
  Public Function GetSupportMode(ByRef supportMode As UInteger) As ResultCode
    supportMode = keepData.supportMode
    Return ResultCode.Success
  End Function

  '***************************************************************************************
  '* Get device mode
  '***************************************************************************************
  '* Possible execute mode. Minoza DVR(Not  modechange), Minoza ODI(Set mode != set mode)
  '***************************************************************************************
  Public Function GetMode(ByRef deviceMode As UInteger) As ResultCode
    ' The result can include the value-16 bit while a mode change is pending.
    deviceMode = keepData.deviceMode
    Return ResultCode.Success
  End Function

  '***************************************************************************************
  '* Set device mode
  '***************************************************************************************
  '* Possible execute mode. Minoza DVR(Not  modechange), Minoza ODI(Set mode != set mode)
  '***************************************************************************************
  Public Function SetMode(ByVal deviceMode As SetModeKind) As ResultCode

    ' Only ODI devices can switch modes, and a second request is refused until ResetDeviceInfo
    ' clears the mode-changing bit.
    If (keepData.deviceType <> DeviceTypeKind.MinozaODI) Then
      Return ResultCode.ErrorNoSupport
    ElseIf (keepData.deviceMode And AUTHORID_MAX_LEN) > 0 Then
      Return ResultCode.ErrorModeChanging
    End If
    ' Each target mode needs its bit in supportChangeMode. For example, with supportChangeMode 3,
    ' Storage and HIDAudio pass but Composite fails.
    If deviceMode = SetModeKind.Storage Then
      If (keepData.supportChangeMode And 1UI) = 0 Then
        Return ResultCode.ErrorInvalidArgument
      End If
    ElseIf deviceMode = SetModeKind.HIDAudio Then
      If (keepData.supportChangeMode And 2UI) = 0 Then
        Return ResultCode.ErrorInvalidArgument
      End If
    ElseIf deviceMode = SetModeKind.Composite Then
      If (keepData.supportChangeMode And 8UI) = 0 Then
        Return ResultCode.ErrorInvalidArgument
      End If
    Else
      Return ResultCode.ErrorInvalidArgument
    End If

    ' Checked before teardown, so a rejected request leaves the wrappers intact.
    If dmDeviceInterface Is Nothing Then Return ResultCode.ErrorNoData

    ' The wrappers are disposed before the SDK Mode is written. Their handlers are not removed
    ' here, and the fields stay Nothing until ResetDeviceInfo rebuilds them.
    If Not (storageDevClass Is Nothing) Then
      storageDevClass.Dispose()
      storageDevClass = Nothing
    End If
    If Not (hidDevClass Is Nothing) Then
      hidDevClass.Dispose()
      hidDevClass = Nothing
    End If
    If Not (audioDevClass Is Nothing) Then
      audioDevClass.Dispose()
      audioDevClass = Nothing
    End If

    'deviceMode propery (mode change) Deny, however start the mode change "true"
    dmDeviceInterface.Mode = CUInt(deviceMode)
    ' From here on, most getters return ErrorModeChanging and the live lookups return empty
    ' strings until the cache is rebuilt.
    keepData.deviceMode = keepData.deviceMode Or AUTHORID_MAX_LEN
    Return ResultCode.Success

  End Function

  '***************************************************************************************
  '* Get device model name
  '***************************************************************************************
  '* Possible execute mode. Minoza DVR(Not  modechange), Minoza ODI(Set mode != set mode)
  '***************************************************************************************
  Public Function GetModelName(ByRef name As String) As ResultCode
    ' A live lookup comes first. If it is empty, as during a mode change, the name cached at the
    ' last rebuild or setting notification is returned instead.
    name = GetModelName()
    If name = "" Then name = keepData.modelName
    Return ResultCode.Success
  End Function

  '***************************************************************************************
  '* Get device AuthorID
  '***************************************************************************************
  '* Possible execute mode. Minoza DVR(Not  modechange), Minoza ODI(Set mode != set mode)
  '***************************************************************************************
  Public Function GetAuthorID(ByRef authorIDString As String) As ResultCode
    ' The cache is refreshed only by a non-empty live value that differs from it, so an empty live
    ' read never erases a known ID.
    Dim authorIDNow As String = GetAuthorID()
    If (authorIDNow <> keepData.authorID) AndAlso (authorIDNow <> "") Then
      keepData.authorID = authorIDNow
    End If

    authorIDString = keepData.authorID
    Return ResultCode.Success
  End Function

  '***************************************************************************************
  '* Set device AuthorID
  '***************************************************************************************
  '* Possible execute mode. Minoza DVR(Not  modechange), Minoza ODI(Set mode != set mode)
  '***************************************************************************************
  '* SetAuthorID() is not using authorID max length. This method call other object method.
  '***************************************************************************************
  Public Function SetAuthorID(ByVal authorIDString As String) As ResultCode
    ' Checked here too, so a pending mode change reports ErrorModeChanging rather than the
    ' ResError that SetAuthorIDToDevice would give.
    If (keepData.deviceMode And AUTHORID_MAX_LEN) > 0 Then
      Return ResultCode.ErrorModeChanging
    End If

    ' Writes with flush set to True. The cache is updated only on success, so a failed write
    ' leaves the old ID readable.
    Dim rcode As ResultCode = SetAuthorIDToDevice(authorIDString, True)
    If rcode = ResultCode.Success Then
      keepData.authorID = authorIDString
    End If

    Return rcode
  End Function

  ''' <summary>
  ''' type is set to UnKnown first, so callers get a defined value on every error path.
  ''' </summary>
  Public Function GetButtonType(ByRef type As ButtonType) As ResultCode
    type = ButtonType.UnKnown
    If (keepData.deviceMode And AUTHORID_MAX_LEN) > 0 Then
      Return ResultCode.ErrorModeChanging
    End If

    type = GetButtonType()
    If type = ButtonType.UnKnown Then
      Return ResultCode.ResError
    End If

    Return ResultCode.Success

  End Function

  ''' <summary>
  ''' Asks the HID wrapper first. For ODI devices only, it falls back to the recorder core info when
  ''' the HID source is missing or gives UnKnown.
  ''' </summary>
  Private Function GetButtonType() As ButtonType
    Dim type As ButtonType = ButtonType.UnKnown
    Dim resultCode As ResultCode
    If Not (hidDev Is Nothing) Then
      Dim hidOperation As HIDOperation = Nothing
      resultCode = hidDev.GetHIDOperation(hidOperation)
      If resultCode = ResultCode.Success Then
        type = hidOperation.buttonType
      End If
    End If

    If type = ButtonType.UnKnown _
    AndAlso keepData.deviceType = DeviceTypeKind.MinozaODI _
    AndAlso Not (storageDev Is Nothing) AndAlso Not (storageDev.odiDev Is Nothing) _
    AndAlso Not (storageDev.odiDev.recorderInfo Is Nothing) Then

      Dim recorderCoreInfo As RecorderCoreInfo = Nothing
      resultCode = storageDev.odiDev.recorderInfo.GetRecorderCoreInfo(recorderCoreInfo)
      If resultCode = ResultCode.Success Then
        type = recorderCoreInfo.buttonType
      End If
    End If

    Return type
  End Function

  '***************************************************************************************
  '* Get device device type
  '***************************************************************************************
  '* Possible execute mode. Minoza DVR(Not  modechange), Minoza ODI(Set mode != set mode)
  '***************************************************************************************
  Public Function GetDevType(ByRef type As DeviceTypeKind) As ResultCode
    type = keepData.deviceType
    Return ResultCode.Success
  End Function

  '***************************************************************************************
  '* Get device information
  '***************************************************************************************
  '* Not possible execute mode. Minoza DVR(all mode), Minoza ODI(Set mode == set mode)
  '***************************************************************************************
  Public Function GetDeviceInformation(ByRef devInfo As DeviceInfo) As ResultCode
    ' devInfo stays Nothing on every error return.
    devInfo = Nothing

    If (keepData.deviceMode And AUTHORID_MAX_LEN) > 0 Then
      Return ResultCode.ErrorModeChanging
    End If
    ' Unlike the cached getters, each field is read live from the SDK object on every call.
    If dmDeviceInterface Is Nothing Then Return ResultCode.ErrorNoData

    devInfo = New DeviceInfo
    devInfo.manufacture = dmDeviceInterface.Manufacture
    If Not (dmDeviceInterface.Product Is Nothing) Then
      devInfo.product = dmDeviceInterface.Product
      If Not devInfo.product Is Nothing Then
        devInfo.product = devInfo.product.TrimEnd(New Char() {})
      Else
        devInfo.product = ""
      End If
    Else
      devInfo.product = ""
    End If
    devInfo.venderID = dmDeviceInterface.VenderID
    devInfo.productID = dmDeviceInterface.ProductID
    devInfo.serialNumber = dmDeviceInterface.SerialNumber
    devInfo.version = dmDeviceInterface.Version
    ' The SDK status is cast to DeviceStatus without a range check.
    devInfo.status = CType(dmDeviceInterface.Status, DeviceStatus)
    devInfo.deviceHandle = dmDeviceInterface.DeviceHandle

    Return ResultCode.Success

  End Function


  Public Function GetSaveButton() As SaveButton
    Return keepData.saveButton
  End Function
#Region "Sync time"
  ''' <summary>
  ''' Sends the local clock value from Now through the storage wrapper. It returns False when there
  ''' is no storage wrapper or the wrapper reports any non-success code.
  ''' </summary>
  Public Function SynchronizeDateTime() As Boolean
    Dim blnSynchronized As Boolean
    If storageDevClass Is Nothing Then
      blnSynchronized = False
    Else
      Dim objRet As ResultCode = storageDevClass.SetDate(Now)
      blnSynchronized = (objRet = ResultCode.Success)
    End If
    Return blnSynchronized
  End Function
#End Region

#Region "VendorSetting Change notification event"

  '* Vendor specific setting change event
  Public Event ChangeDeviceSetting As DelegateChangeDeviceSetting

  '* Notification change setting event
  Public Sub NotificationChangeDeviceSetting(ByVal changeLargeItem As DeviceSettingChangeLargeItem, ByVal changeSmallItem As UInt16)
    ' Updates the cache for certain changes, then raises ChangeDeviceSetting for the rest. Some
    ' DVR sub-items, and changes to a wrapper that does not exist, return without raising any
    ' event.
    If (changeLargeItem = DeviceSettingChangeLargeItem.ChangeDVR) Then
      If (storageDev Is Nothing) Then Exit Sub
      Dim changeDVRItem As DeviceSettingChangeDVRItem = CType(changeSmallItem, DeviceSettingChangeDVRItem)
      ' These DVR sub-items end here with no event; any DVR sub-item not listed raises one.
      If (changeDVRItem = DeviceSettingChangeDVRItem.RecorderCoreInfo) Then
        Exit Sub
      ElseIf (changeDVRItem = DeviceSettingChangeDVRItem.DisplaySupportInfo) Then
        Exit Sub
      ElseIf (changeDVRItem = DeviceSettingChangeDVRItem.PlaybackSupportInfo) Then
        Exit Sub
      ElseIf (changeDVRItem = DeviceSettingChangeDVRItem.RecordSupportInfo) Then
        Exit Sub
      ElseIf (changeDVRItem = DeviceSettingChangeDVRItem.RecordVoiceGuidance) Then
        Exit Sub
      ElseIf (changeDVRItem = DeviceSettingChangeDVRItem.RecordIconData) Then
        Exit Sub
      ElseIf (changeDVRItem = DeviceSettingChangeDVRItem.GeneralMenuInfo) Then
        ' Assigned directly, so an empty live read here clears the cached author ID.
        keepData.authorID = GetAuthorID()
      End If
    ElseIf (changeLargeItem = DeviceSettingChangeLargeItem.ChangeStorage) Then
      If (storageDev Is Nothing) Then Exit Sub

    ElseIf (changeLargeItem = DeviceSettingChangeLargeItem.ChangeHID) Then
      If (hidDev Is Nothing) Then Exit Sub

    ElseIf (changeLargeItem = DeviceSettingChangeLargeItem.ChangeDirectrec) Then
      ' Directrec notices are handled only when the cached type is MinozaDirectrec.
      If (keepData.deviceType <> DeviceTypeKind.MinozaDirectrec) Then Exit Sub
      Dim changeDirectrecItem As DeviceSettingChangeDirectrecItem = CType(changeSmallItem, DeviceSettingChangeDirectrecItem)
      If (changeDirectrecItem = DeviceSettingChangeDirectrecItem.ModelName) Then
        '* Get model name of directrec
        If Not (dmDeviceInterface Is Nothing) Then
          If Not (dmDeviceInterface.Product Is Nothing) Then
            ' Refreshes both the product name and the model name, so GetModelName's fallback
            ' returns the new name.
            keepData.productName = dmDeviceInterface.Product
            If Not keepData.productName Is Nothing Then
              keepData.productName = keepData.productName.TrimEnd(New Char() {})
            Else
              keepData.productName = ""
            End If
            keepData.modelName = keepData.productName
          End If
        End If
      ElseIf (changeDirectrecItem = DeviceSettingChangeDirectrecItem.UserID) Then
        '* Set authorID
        keepData.authorID = GetAuthorID()
      End If
    ElseIf (changeLargeItem = DeviceSettingChangeLargeItem.ChangeAudioControl) Then
      If (audioDev Is Nothing) Then Exit Sub

    End If

    ' Storage, HID and audio notices have no cache work; they only require the wrapper to exist
    ' before the event is raised.
    Dim cevent As New ChangeDeviceSettingEventArgs(changeLargeItem, changeSmallItem)
    RaiseEvent ChangeDeviceSetting(Me, cevent)

  End Sub
#End Region

#Region "IDispose"
  ''' <summary>
  ''' Disposes the wrappers first, then releases the SDK object. Handlers added to the wrappers are
  ''' not removed here.
  ''' </summary>
  Public Sub Dispose() Implements IDisposable.Dispose
    If hidDevClass IsNot Nothing Then
      hidDevClass.Dispose()
      hidDevClass = Nothing
    End If
    If storageDevClass IsNot Nothing Then
      storageDevClass.Dispose()
      storageDevClass = Nothing
    End If
    If audioDevClass IsNot Nothing Then
      audioDevClass.Dispose()
      audioDevClass = Nothing
    End If
    '* Release SDK interface
    If Not (dmDeviceInterface Is Nothing) Then
      ' Releasing the runtime wrapper drops this object's reference to the SDK device; it is set
      ' to Nothing afterwards so a second Dispose does nothing more.
      Marshal.ReleaseComObject(dmDeviceInterface)
      dmDeviceInterface = Nothing
    End If
  End Sub
#End Region

#Region "class data"
  '-----------------------------------------------------------------------------
  '  KeepData class
  '-----------------------------------------------------------------------------
  '
  Private Class KeepDataClass
    Public deviceHandle As UInteger = 0
    Public productName As String = ""
    Public modelName As String = ""
    Public authorID As String = ""
    Public venderID As UInteger = 0
    Public productID As UInteger = 0
    Public productID1 As UInteger = 0
    Public productID2 As UInteger = 0
    Public supportMode As UInteger = 0
    ''' <summary>
    ''' A bit mask, not an ordinal: 1 is tied to the storage wrapper, 4 to the HID wrapper, and 16
    ''' marks a pending mode change.
    ''' </summary>
    Public deviceMode As UInteger = 0
    ''' <summary>
    ''' Holds the SetModeKind bits that SetMode accepts (1, 2, 8).
    ''' </summary>
    Public supportChangeMode As UInteger = 0
    ''' <summary>
    ''' Starts as MinozaDVR and is overwritten from the SDK type, then may be promoted to ODI.
    ''' </summary>
    Public deviceType As DeviceTypeKind = DeviceTypeKind.MinozaDVR
    Public buttonNotify As Boolean = True
    ''' <summary>
    ''' The default mask 14 forwards button events in any mode with bit 2, 4 or 8 set, but not in a
    ''' storage-only mode of 1.
    ''' </summary>
    Public buttonNotifyMode As UInteger = 14UI
    Public saveButton As SaveButton = SaveButton.NewOrFolder
  End Class
#End Region

#Region "Event class data"
  '-----------------------------------------------------------------------------
  '  Mode change event class
  '-----------------------------------------------------------------------------
  '
  Public Class ModeChangeEventArgs
    Inherits EventArgs
#Region "var"
    Private nowMode As UInteger
#End Region
    ''' <summary>
    ''' Captures the mode mask at the moment the event is raised; later cache changes do not alter
    ''' it.
    ''' </summary>
    Public Sub New(ByVal mode As UInteger)
      nowMode = mode
    End Sub
    Public ReadOnly Property deviceMode() As UInteger
      Get
        Return nowMode
      End Get
    End Property
  End Class

  '-----------------------------------------------------------------------------
  '* Set Value Change notification event
  '-----------------------------------------------------------------------------
  '
  Public Class ChangeDeviceSettingEventArgs
    Inherits EventArgs
#Region "var"
    Private largeItem As DeviceSettingChangeLargeItem
    Private smallItem As UInt16
#End Region
    ''' <summary>
    ''' changeSmallItem is passed through unconverted, so handlers must interpret it according to
    ''' changeLargeItem.
    ''' </summary>
    Public Sub New(ByVal changeLargeItem As DeviceSettingChangeLargeItem, ByVal changeSmallItem As UInt16)
      largeItem = changeLargeItem
      smallItem = changeSmallItem
    End Sub
    Public ReadOnly Property changeLargeItem() As DeviceSettingChangeLargeItem
      Get
        Return largeItem
      End Get
    End Property
    Public ReadOnly Property changeSmallItem() As UInt16
      Get
        Return smallItem
      End Get
    End Property
  End Class
#End Region

End Class
