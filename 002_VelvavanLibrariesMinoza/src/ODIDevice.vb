' Wraps one device-manager COM interface for a connected recorder, builds a RecorderInformation
' and a SystemInformation from it, and exposes both as read-only properties. The constructor
' creates the recorder object first because the system object is built with it. Author-ID and
' active-media notifications raised by the SystemInformation are re-raised from this object.
' ResetAll raises the same two events itself after a successful reset. Dispose releases the two
' child objects first and the shared core interface last.
Option Explicit On

' 
' オリンパスインタフェースのデバイスマネージャクラス
' 
Imports olydvmgr

Imports System
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Windows.Forms

Imports Microsoft.VisualBasic

Public Class ODIDevice
    Implements IDisposable

    ' コアインターフェース
    Private minozaDeviceInterface As IOLDMMinozaDeviceInfo = Nothing
    ' レコーダー情報クラスインスタンス
    Private recorderInfoClass As RecorderInformation = Nothing
    ' システム情報クラスインスタンス
    Private systemInfoClass As SystemInformation = Nothing

    ''' <summary>
    ''' The three constants repeat one byte pattern to fill a Byte, a UShort and a UInteger, giving
    ''' each field width a marker of the same form.
    ''' </summary>
    Public Const ODI_UNSUPPORT_BYTE_VALUE As Byte = &HFA
    Public Const ODI_UNSUPPORT_USHORT_VALUE As UShort = &HFAFAUS
    Public Const ODI_UNSUPPORT_UINT_VALUE As UInteger = &HFAFAFAFAUI

#Region "プロパティ定義"
    ''' <summary>
    ''' レコーダー情報
    ''' </summary>
    ''' <value>レコーダー情報</value>
    Public ReadOnly Property recorderInfo() As RecorderInformation
        Get
            ' Nothing when the constructor received no core interface, and again after Dispose.
            Return recorderInfoClass
        End Get
    End Property

    ''' <summary>
    ''' システム情報
    ''' </summary>
    Public ReadOnly Property systemInfo() As SystemInformation
        Get
            Return systemInfoClass
        End Get
    End Property
#End Region

#Region "イベント定義"
    Public Event AuthorIDChangeNotify As DelegateAuthorIDChangeNotify
    Public Event ActiveMediaChangeNotify As DelegateChangeActiveMedia
#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' A Nothing argument is stored as is and leaves both info objects unset, so the two properties
    ''' return Nothing and ResetAll returns ErrorNoData.
    ''' </summary>
    Public Sub New(ByVal minozaDeviceInfo As IOLDMMinozaDeviceInfo)
        ' コアインターフェース保持
        Me.minozaDeviceInterface = minozaDeviceInfo
        ' レコーダー情報インスタンスの生成
        If (Not (Me.minozaDeviceInterface Is Nothing)) Then
            Me.CreateRecorderInfo()
            Me.CreateSystemInfo()
        End If
    End Sub

    ''' <summary>
    ''' レコーダー情報インスタンスの生成
    ''' </summary>
    Private Sub CreateRecorderInfo()
        recorderInfoClass = New RecorderInformation(Me.minozaDeviceInterface)
    End Sub

    ''' <summary>
    ''' システムインスタンスの生成
    ''' </summary>
    Private Sub CreateSystemInfo()
        ' Handlers are attached here, so subscribers see SystemInformation events only through
        ' OnChangeAuthorID and OnChangeActiveMedia.
        systemInfoClass = New SystemInformation(Me.minozaDeviceInterface, Me.recorderInfoClass)
        AddHandler systemInfoClass.AuthorIDChangeNotify, AddressOf OnChangeAuthorID
        AddHandler systemInfoClass.ActiveMediaChangeNotify, AddressOf OnChangeActiveMedia
    End Sub

    ''' <summary>
    ''' オリンパスコアインターフェースから各インターフェースを取得する
    ''' </summary>
    ''' <param name="id">インターフェースID</param>
    ''' <param name="ptr">インターフェース取得用ポインタ</param>
    ''' <returns>インターフェース取得の成否</returns>
    Private Function GetInterfaceFromSDK(ByVal id As Guid, ByRef ptr As IntPtr) As Boolean
        ' The out pointer is cleared first, so every False return leaves it at zero, including the
        ' early one for a missing core interface.
        ptr = CType(0, IntPtr)
        If (Me.minozaDeviceInterface Is Nothing) Then
            Return False
        End If
        Try
            Me.minozaDeviceInterface.QueryODIInterface(id, ptr)
            If (ptr = CType(0, IntPtr)) Then
                Return False
            End If
            Return True
        Catch ex As Exception
            ptr = 0
            Return False
        End Try
    End Function

    Public Delegate Sub DelegateAuthorIDChangeNotify(ByVal sender As Object, ByVal e As AuthorIDChangeEventArgs)
    Public Delegate Sub DelegateChangeActiveMedia(ByVal sender As Object, ByVal e As ActiveMediaChangeEventArgs)

    ''' <summary>
    ''' AuthorID変更通知ハンドラ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub OnChangeAuthorID(ByVal sender As Object, ByVal e As AuthorIDChangeEventArgs)
        ' Re-raised with this object as sender, so subscribers see the ODIDevice rather than the
        ' SystemInformation that raised it.
        RaiseEvent AuthorIDChangeNotify(Me, e)
    End Sub

    ''' <summary>
    ''' アクティブメディア変更通知イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub OnChangeActiveMedia(ByVal sender As Object, ByVal e As ActiveMediaChangeEventArgs)
        RaiseEvent ActiveMediaChangeNotify(Me, e)
    End Sub

    ''' <summary>
    ''' レコーダーの機能設定をデフォルト(同梱ボリューム)に戻す
    ''' </summary>
    Public Function ResetAll() As ResultCode
        If (Me.minozaDeviceInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If
        Try
            ' If the reset throws, ResError is returned before either notification is raised.
            minozaDeviceInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        ' 通知(AuthorID,ActiveMedia)
        Dim authorArg As New AuthorIDChangeEventArgs("")
        ' An empty author ID is announced after every successful reset.
        RaiseEvent AuthorIDChangeNotify(Me, authorArg)
        ' The media value stays UnSupport when there is no systemInfo or no system3Info; the
        ' result of GetActiveMedia is not checked, so whatever it leaves in ActiveMedia is sent.
        Dim ActiveMedia As MediaSetting = MediaSetting.UnSupport
        If (Not (Me.systemInfo Is Nothing)) Then
            ' AP3
            If (Not (Me.systemInfo.system3Info) Is Nothing) Then
                Me.systemInfo.system3Info.GetActiveMedia(ActiveMedia)
            End If
        End If
        Dim outArg As New ActiveMediaChangeEventArgs(ActiveMedia)
        RaiseEvent ActiveMediaChangeNotify(Me, outArg)

        Return ResultCode.Success
    End Function

    Public Sub Dispose() Implements System.IDisposable.Dispose
        ' システム情報インスタンスの破棄
        If (Not (Me.systemInfoClass) Is Nothing) Then
            ' Both children were built from the core interface, so they are disposed before it is
            ' released.
            Me.systemInfoClass.Dispose()
            Me.systemInfoClass = Nothing
        End If

        ' レコーダー情報インスタンスの破棄
        If (Not (Me.recorderInfoClass) Is Nothing) Then
            Me.recorderInfoClass.Dispose()
            Me.recorderInfoClass = Nothing
        End If

        ' コアインターフェースの解放
        If (Not (Me.minozaDeviceInterface) Is Nothing) Then
            Marshal.ReleaseComObject(Me.minozaDeviceInterface)
            Me.minozaDeviceInterface = Nothing
        End If
    End Sub
#End Region

End Class
