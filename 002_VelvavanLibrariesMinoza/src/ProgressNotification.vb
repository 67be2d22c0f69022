Imports System.Runtime.InteropServices
Imports olydvmgr
Imports System.IO
''' <summary>
''' Defines the CancelException class.
''' </summary>
Public Class CancelException
    Inherits COMException

    ''' <summary>
    ''' HRESULT that this exception carries. The constructor applies it.
    ''' </summary>
    Private Const OperationCencelHResult As Integer = &H80040312
    Sub New()
        MyBase.New()

        ' When a COM callback such as OnProgressNotify throws, interop hands the exception's
        ' HResult back to the calling SDK method. This value is therefore what the SDK receives as
        ' the cancel result.
        MyBase.HResult = OperationCencelHResult
    End Sub
End Class
''' <summary>
''' Implements the file transfer progress notification object for the IOLDMDeviceController.CopyFileToDevice and CopyFileFromDevice methods.
''' </summary>
''' <remarks>
''' This object can be used to display a file transfer progress bar and to cancel a pending transfer. It also provides more detailed transfer progress information with greater
''' granularity than the other available transfer notification mechanisms like the MinozaDeviceManager events. It is however Minoza DeviceManager specific unlike the other 
''' notification mechanisms.
''' </remarks>
Public Class ProgressNotification
    Implements olydvmgr.IOLDMFileProgressNotification

    ''' <summary>
    ''' Kept private, so subscribers have to go through pbUpdateProgressEvent.
    ''' </summary>
    Private Event updateProgress As UpdateProgressDelg

    Private m_toFileName As String = ""
    Private m_fromFileName As String = ""
    Private m_title As String = ""
    Public WriteOnly Property ToFileName() As String
        Set(ByVal Value As String)
            m_toFileName = Value
        End Set
    End Property
    Public WriteOnly Property FromFileName() As String
        Set(ByVal Value As String)
            m_fromFileName = Value
        End Set
    End Property
    Public WriteOnly Property Title() As String
        Set(ByVal Value As String)
            m_title = Value
        End Set
    End Property

    ''' <summary>
    ''' Delegate for the file transfer progress event handler.
    ''' </summary>
    ''' <param name="toFile">The file that was transferred to.</param>
    ''' <param name="fromFile">The file that was transferred from.</param>
    ''' <param name="totalFileSize">The total number of bytes that need to be transferred.</param>
    ''' <param name="totalBytesTransferred">The number of bytes that have been transferred so far.</param>
    ''' <param name="title">The window title of the "File Progress" offered by the DeviceManager SDK.</param>
    ''' <param name="notify">The transfer progress percentage, useful for updating a .NET ProgressBar.Value property.</param>
    ''' <param name="isEnd">True if transfer is complete.</param>
    ''' <param name="eventResult">Set to -1 if you want to cancel the transfer operation, otherwise leave at 0.</param>
    Delegate Sub UpdateProgressDelg(ByVal toFile As String, ByVal fromFile As String, ByVal totalFileSize As ULong, ByVal totalBytesTransferred As ULong, ByVal title As String, ByVal notify As Integer, ByVal isEnd As Boolean, ByRef eventResult As Integer)

    Public Custom Event pbUpdateProgressEvent As UpdateProgressDelg
        AddHandler(ByVal value As UpdateProgressDelg)
            AddHandler updateProgress, value
        End AddHandler
        RemoveHandler(ByVal value As UpdateProgressDelg)
            RemoveHandler updateProgress, value
        End RemoveHandler
        RaiseEvent(ByVal toFile As String, ByVal fromFile As String, ByVal totalFileSize As ULong, ByVal totalBytesTransferred As ULong, ByVal title As String, ByVal notify As Integer, ByVal isEnd As Boolean, ByRef eventResult As Integer)
            RaiseEvent updateProgress(toFile, fromFile, totalFileSize, totalBytesTransferred, title, notify, isEnd, eventResult)
        End RaiseEvent
    End Event

    Public Sub OnProgressNotify(ByVal totalFileSize As ULong, ByVal totalBytesTransferred As ULong) Implements olydvmgr.IOLDMFileProgressNotification.OnProgressNotify
        Dim cancelResult As Integer
        Dim Notify As Integer
        Dim isEndTransfer As Boolean = False
        Dim tmpNotify As Double

        ' Starts at 0 so that the transfer continues unless a handler changes it.
        cancelResult = 0

        ' Works out the percentage. For example, 512 of 2048 bytes gives 0.25, so Notify is 25. A
        ' totalFileSize of 0 makes the ratio NaN or infinite, and CInt then throws
        ' OverflowException.
        tmpNotify = totalBytesTransferred / totalFileSize
        Notify = CInt(tmpNotify * 100)
        ' The end flag is set only when the bytes transferred equal the total exactly.
        If tmpNotify = 1 Then
            isEndTransfer = True
        End If
        ' Every handler receives cancelResult by reference. Any handler that sets -1 cancels the
        ' transfer unless a later handler resets it.
        RaiseEvent updateProgress(m_toFileName, m_fromFileName, totalFileSize, totalBytesTransferred, m_title, Notify, isEndTransfer, cancelResult)
        ' Only -1 cancels. Any other value lets the transfer continue.
        If cancelResult = -1 Then
            Dim ce As New CancelException
            Throw ce
        End If
    End Sub

End Class
