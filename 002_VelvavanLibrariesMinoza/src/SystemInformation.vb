Imports olydvmgr

''' <summary>
''' Provides a single class for the parent client that needs access to the ClassicSystemInformation and the SystemInformationSinceVer3 objects. It has all the accessible objects and devices information.
''' </summary>
''' <remarks>
''' When a user changes the authorID on the device, a notification is sent to the application through the <see cref="AuthorIDChangeNotify"/> event. 
''' <para>When a user changes the micSDHC Card on the device, the notification is sent to the application through the <see cref="ActiveMediaChangeNotify"/> event</para>
''' </remarks>
Public Class SystemInformation
    Implements IDisposable

    Private minozaInterface As olydvmgr.IOLDMMinozaDeviceInfo = Nothing

    Private classicSystemInfoClass As ClassicSystemInformation = Nothing
    ''' <summary>
    ''' Gets the SDK function control IDs that specific to the classic class digital voice recorder devices.
    ''' </summary>
    ''' <value>Unmodifiable object</value>
    ReadOnly Property classicSystemInfo() As ClassicSystemInformation
        Get
            Return classicSystemInfoClass
        End Get
    End Property
    Dim system3InfoClass As SystemInformationSinceVer3 = Nothing
    ''' <summary>
    ''' Gets the SDK function control IDs that specific to the v3.0 or higher class digital voice recorder devices.
    ''' </summary>
    ''' <value>Unmodifiable object</value>
    ReadOnly Property system3Info() As SystemInformationSinceVer3
        Get
            Return system3InfoClass
        End Get
    End Property
    Dim recorderInformationClass As RecorderInformation = Nothing

    ''' <summary>
    ''' Both fields must be set before the Create calls, because those calls read them. If
    ''' minozaInfo is Nothing, both properties stay Nothing.
    ''' </summary>
    Sub New(ByVal minozaInfo As olydvmgr.IOLDMMinozaDeviceInfo, ByVal recorderInformation As RecorderInformation)
        minozaInterface = minozaInfo
        recorderInformationClass = recorderInformation
        CreateClassicSystemInfo()
        CreateSystem3Info()
    End Sub

    ''' <summary>
    ''' Leaves classicSystemInfo as Nothing when the device does not provide IOLDMGeneralMenuInfo,
    ''' so callers must check for Nothing.
    ''' </summary>
    Private Sub CreateClassicSystemInfo()
        If (minozaInterface Is Nothing) Then
            Return
        End If
        Dim generalMenuInfoIntrPtr As IntPtr = CType(0, IntPtr)
        Dim result As Boolean = False
        Dim generalMenuInfoIntr As olydvmgr.IOLDMGeneralMenuInfo = Nothing
        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMGeneralMenuInfo, generalMenuInfoIntrPtr)
        If (result = True) AndAlso (generalMenuInfoIntrPtr <> CType(0, IntPtr)) Then
            ' Wraps the raw IUnknown pointer in a runtime callable wrapper typed to the requested
            ' interface.
            generalMenuInfoIntr = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(generalMenuInfoIntrPtr), olydvmgr.IOLDMGeneralMenuInfo)
            System.Runtime.InteropServices.Marshal.Release(generalMenuInfoIntrPtr)
        End If
        If (generalMenuInfoIntr Is Nothing) Then
        Else
            classicSystemInfoClass = New ClassicSystemInformation(minozaInterface, generalMenuInfoIntr, recorderInformationClass)
        End If
        If classicSystemInfo Is Nothing = False Then
            ' The handler is attached only when the object exists. AddHandler on Nothing would
            ' throw.
            AddHandler classicSystemInfo.AuthorIDChangeNotify, AddressOf OnChangeAuthorID
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as CreateClassicSystemInfo, but for v3.0 devices. Only this object feeds
    ''' ActiveMediaChangeNotify.
    ''' </summary>
    Private Sub CreateSystem3Info()
        If (minozaInterface Is Nothing) Then
            Return
        End If
        Dim basicGeneralInfoIntrPtr As IntPtr = CType(0, IntPtr)
        Dim result As Boolean = False
        Dim basicGeneralInfoIntr As olydvmgr.IOLDMBasicGeneralSetting = Nothing
        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMBasicGeneralSetting, basicGeneralInfoIntrPtr)

        If (result = True) AndAlso (basicGeneralInfoIntrPtr <> CType(0, IntPtr)) Then
            basicGeneralInfoIntr = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(basicGeneralInfoIntrPtr), olydvmgr.IOLDMBasicGeneralSetting)
            System.Runtime.InteropServices.Marshal.Release(basicGeneralInfoIntrPtr)
        End If
        If (basicGeneralInfoIntr Is Nothing) Then
        Else
            system3InfoClass = New SystemInformationSinceVer3(minozaInterface, basicGeneralInfoIntr, recorderInformationClass)
        End If

        If system3Info Is Nothing = False Then
            ' When both objects exist, both feed OnChangeAuthorID. AuthorIDChangeNotify can
            ' therefore originate from either of them.
            AddHandler system3Info.AuthorIDChangeNotify, AddressOf OnChangeAuthorID
            AddHandler system3Info.ActiveMediaChangeNotify, AddressOf OnChangeActiveMedia
        End If
    End Sub
    Private Function GetInterfaceFromSDK(ByVal id As System.Guid, ByRef ptr As IntPtr) As Boolean
        ' Reset first, so every False return leaves ptr at zero.
        ptr = CType(0, IntPtr)
        If minozaInterface Is Nothing Then
            Return False
        End If
        Try
            minozaInterface.QueryODIInterface(id, ptr)
            If (ptr = CType(0, IntPtr)) Then
                Return False
            End If
            Return True
        Catch e As Exception

            ' Any exception from QueryODIInterface is treated as the interface being unavailable.
            ptr = CType(0, IntPtr)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Delegate for the <see cref="AuthorIDChangeNotify"/> event.
    ''' </summary>
    Public Delegate Sub DelegateAuthorIDChangeNotify(ByVal sender As Object, ByVal e As AuthorIDChangeEventArgs)
    ''' <summary>
    ''' Delegate for the <see cref="ActiveMediaChangeNotify"/> event.
    ''' </summary>
    Public Delegate Sub DelegateChangeActiveMedia(ByVal sender As Object, ByVal e As ActiveMediaChangeEventArgs)

    ''' <summary>
    ''' The system notifies you when the AuthorID setting is changed by the user on the device. The notification is sent through the AuthorIDChangeNotify event.
    ''' </summary>
    ''' <remarks>
    ''' This notification mechanism will work only in the <paramref name="Bidirectional mode">bidirectional communication</paramref> mode.
    ''' </remarks>
    Event AuthorIDChangeNotify As DelegateAuthorIDChangeNotify
    Private Sub OnChangeAuthorID(ByVal sender As Object, ByVal e As Velvavan.Libraries.Minoza.AuthorIDChangeEventArgs)
        ' Re-raised with Me as sender, so handlers see this object rather than the inner one that
        ' detected the change.
        RaiseEvent AuthorIDChangeNotify(Me, e)
    End Sub
    ''' <summary>
    ''' The system notifies you when the SDHC/SD card setting is changed by the user on the device. The notification is sent through the ActiveMediaChangeNotify event.
    ''' </summary>
    ''' <remarks>
    ''' This notification mechanism will work only in the <paramref name="Bidirectional mode">bidirectional communication</paramref> mode.
    ''' </remarks>
    Event ActiveMediaChangeNotify As DelegateChangeActiveMedia
    Private Sub OnChangeActiveMedia(ByVal sender As Object, ByVal e As Velvavan.Libraries.Minoza.ActiveMediaChangeEventArgs)
        RaiseEvent ActiveMediaChangeNotify(Me, e)
    End Sub
    ''' <summary>
    ''' Each child is set to Nothing after it is disposed, so a second Dispose call does nothing.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose

        If (classicSystemInfoClass Is Nothing) = False Then
            classicSystemInfoClass.Dispose()
            classicSystemInfoClass = Nothing
        End If
        If (system3InfoClass Is Nothing) = False Then
            system3InfoClass.Dispose()
            system3InfoClass = Nothing
        End If
    End Sub

End Class
