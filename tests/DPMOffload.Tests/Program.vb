Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports DPMOffload

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program started on a data folder of its own (settings at their defaults: DPM files go to
''' DataPath\DPM, schedules come from DataPath\Schedule), with a DPM recorder simulated by the
''' stand-in in Folder (DPM_RECORDER) and Minoza recorders under Root\minoza (MINOZA_RECORDERS).
''' The DPM recorder is registered (License\&lt;serial&gt;.dat under the data path, as Registration
''' writes it) unless asked otherwise. Every dialog it shows is answered: frmMessageBox and
''' MessageBox by OK, their texts kept in Messages; any other form goes to Answer.
''' </summary>
Public Class Program
    Implements IDisposable

    Public Const Serial As String = "4711042"
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "dpmoffload_" & Guid.NewGuid().ToString("N"))
    Public ReadOnly DataPath As String = Path.Combine(Root, "data")
    Public ReadOnly DpmPath As String = Path.Combine(DataPath, "DPM")
    Public ReadOnly Folder As String = Path.Combine(Root, "recorder")
    Public ReadOnly MinozaFolder As String = Path.Combine(Root, "minoza", "R1", "Internal")
    Public ReadOnly Messages As New List(Of String)
    Public Answer As Action(Of Form) = Sub(f)
                                       End Sub
    Public Main As frmMain
    ''' <summary>
    ''' The window came up while files were being offloaded.
    ''' </summary>
    Public ShownWhileOffloading As Boolean
    Private ReadOnly _timer As New Windows.Forms.Timer() With {.Interval = 20}
    Private ReadOnly _answered As New List(Of Form)
    Private _failure As Exception

    Public Sub New(Optional ByVal registered As Boolean = True)
        Directory.CreateDirectory(Path.Combine(DataPath, "License"))
        If registered Then File.WriteAllText(Path.Combine(DataPath, "License", Serial & ".dat"), Serial)
        Directory.CreateDirectory(Path.Combine(Root, "minoza"))
        Environment.SetEnvironmentVariable("DPM_RECORDER", Folder)
        Environment.SetEnvironmentVariable("MINOZA_RECORDERS", Path.Combine(Root, "minoza"))
        Globals.DataPath = DataPath
        Globals.Logging = New Logger()
        Globals.appParentForm = Nothing
        Globals.dpmctrl = Nothing
        Globals.minozaControl = Nothing
        Velvavan.Libraries.Minoza.Globals.DataPath = DataPath
        Global.DPMOffload.My.MySettings.Default("isSynchTime") = False
        AddHandler _timer.Tick, AddressOf Look
        ' The program's thread has one, which the DPM stand-in raises its events through.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
    End Sub

    ''' <summary>
    ''' A DS 8000 (device type 28) with the recorder.ini lines given; it connects once started.
    ''' </summary>
    Public Sub Recorder(ByVal ParamArray lines() As String)
        Directory.CreateDirectory(Folder)
        File.WriteAllLines(Path.Combine(Folder, "recorder.ini"), New String() {"MACAddress=" & Serial, "DeviceType=28"}.Concat(lines).ToArray())
    End Sub

    ''' <summary>
    ''' A recording of 0.2 s of 8 kHz 16-bit mono PCM in folder, with its .info keys.
    ''' </summary>
    Public Function AddRecording(ByVal folder As String, ByVal name As String, ByVal ParamArray info() As String) As String
        Dim fileName As String = Path.Combine(folder, name)
        Using w As New BinaryWriter(File.Create(fileName))
            w.Write(Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + 3200) : w.Write(Encoding.ASCII.GetBytes("WAVEfmt "))
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(16000) : w.Write(CShort(2)) : w.Write(CShort(16))
            w.Write(Encoding.ASCII.GetBytes("data")) : w.Write(3200)
            For i As Integer = 0 To 1599
                w.Write(CShort(Math.Sin(i / 5.0) * 8000))
            Next
        End Using
        File.WriteAllLines(fileName & ".info", info)
        Return fileName
    End Function

    ''' <summary>
    ''' Shows frmMain as My.Application does; returns once it has gone to the tray and made its
    ''' controllers. The message loop runs while the test waits.
    ''' </summary>
    Public Sub Start()
        _timer.Start()
        Main = New frmMain()
        AddHandler Main.VisibleChanged, Sub() ShownWhileOffloading = ShownWhileOffloading OrElse (Main.Visible AndAlso Globals.dpmctrl IsNot Nothing AndAlso Globals.dpmctrl.isDownloadInProgress)
        Main.Show()
        Assert.True(WaitFor(Function() Globals.dpmctrl IsNot Nothing))
    End Sub

    ''' <summary>
    ''' What the recorder holds under key ("" when missing).
    ''' </summary>
    Public Function Setting(ByVal key As String) As String
        Dim line As String = File.ReadAllLines(Path.Combine(Folder, "recorder.ini")).FirstOrDefault(Function(l) l.StartsWith(key & "="))
        Return If(line Is Nothing, "", line.Substring(key.Length + 1))
    End Function

    ''' <summary>
    ''' Waits for the symbol that the end of an offload shows on the recorder, and returns it.
    ''' </summary>
    Public Function WaitForOffload() As String
        WaitFor(Function() Setting("DisplaySymbol") = "dpmSymbolOK" OrElse Setting("DisplaySymbol") = "dpmSymbolError")
        Return Setting("DisplaySymbol")
    End Function

    Public Function Files(ByVal folder As String) As String()
        If Not Directory.Exists(folder) Then Return New String() {}
        Return Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
    End Function

    Public Function Log() As String
        Return String.Concat(Directory.GetFiles(Path.Combine(DataPath, "Logs")).Select(Function(f) File.ReadAllText(f)))
    End Function

    Public Function Tray() As String
        Return Main.NotifyIconDPM.Text
    End Function

    ' Answers from the message loop, so this timer keeps ticking while a dialog waits.
    Private Sub Look(ByVal sender As Object, ByVal e As EventArgs)
        _answered.RemoveAll(Function(f) Not f.Visible)
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f IsNot Main AndAlso Not _answered.Contains(f)).ToList()
            _answered.Add(frm)
            frm.BeginInvoke(New Action(Sub() Reply(frm)))
        Next
    End Sub

    Private Sub Reply(ByVal frm As Form)
        Try
            Select Case frm.GetType().Name
                Case "frmMessageBox"
                    Messages.Add(Find(Of Label)(frm, "lblMessage").Text)
                    Click(frm, "btnOK")
                Case "MessageBoxForm"
                    Messages.Add(CStr(frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)))
                    frm.DialogResult = DialogResult.OK
                Case Else
                    Answer(frm)
            End Select
        Catch ex As Exception
            If _failure Is Nothing Then _failure = ex
            frm.Close()
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Main IsNot Nothing AndAlso Not Main.IsDisposed Then Main.Close()
        _timer.Dispose()
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            frm.Dispose()
        Next
        Environment.SetEnvironmentVariable("DPM_RECORDER", Nothing)
        Environment.SetEnvironmentVariable("MINOZA_RECORDERS", Nothing)
        Directory.Delete(Root, True)
        If _failure IsNot Nothing Then Throw New Exception("Answering a dialog failed", _failure)
    End Sub
End Class

''' <summary>
''' Finds the designer's controls by name; waits with the message loop running.
''' </summary>
Public Module Ui
    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    Public Sub Click(ByVal parent As Control, ByVal name As String)
        Find(Of Button)(parent, name).PerformClick()
    End Sub

    Public Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim giveUp As Date = Date.Now.AddSeconds(seconds)
        Do Until done() OrElse Date.Now > giveUp
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return done()
    End Function
End Module
