Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A data path and a DPM recorder simulated by the SDK stand-in: the folder DPM_RECORDER names,
''' with its recorder.ini. The recorder starts registered (License\&lt;serial&gt;.dat under the data
''' path, holding the serial, as Registration writes it) unless asked otherwise.
''' </summary>
Public Class Recorder
    Implements IDisposable

    Public Const Serial As String = "4711042"
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "dpm_" & Guid.NewGuid().ToString("N"))
    Public ReadOnly DataPath As String = Path.Combine(Root, "data")
    Public ReadOnly Folder As String = Path.Combine(Root, "recorder")

    ''' <summary>
    ''' A DS 8000 (device type 28) with keyword options and security, and the extra recorder.ini
    ''' lines given.
    ''' </summary>
    Public Sub New(ByVal ParamArray lines() As String)
        Me.New(True, lines)
    End Sub

    Public Sub New(ByVal registered As Boolean, ByVal ParamArray lines() As String)
        Directory.CreateDirectory(Folder)
        Directory.CreateDirectory(Path.Combine(DataPath, "License"))
        If registered Then File.WriteAllText(Path.Combine(DataPath, "License", Serial & ".dat"), Serial)
        File.WriteAllLines(Path.Combine(Folder, "recorder.ini"), New String() {"MACAddress=" & Serial, "DeviceType=28",
            "DeviceCapacilities.Security=True", "DeviceCapacilities.KeywordBarcodeScan=True", "DeviceCapacilities.KeywordVoiceCommand=True",
            "DeviceCapacilities.KeywordMandatory=True"}.Concat(lines).ToArray())
        Environment.SetEnvironmentVariable("DPM_RECORDER", Folder)
    End Sub

    ''' <summary>
    ''' What the recorder holds under key ("" when missing).
    ''' </summary>
    Public Function Setting(ByVal key As String) As String
        Dim line As String = File.ReadAllLines(Path.Combine(Folder, "recorder.ini")).FirstOrDefault(Function(l) l.StartsWith(key & "=", StringComparison.OrdinalIgnoreCase))
        Return If(line Is Nothing, "", line.Substring(key.Length + 1))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("DPM_RECORDER", Nothing)
        Directory.Delete(Root, True)
    End Sub
End Class

''' <summary>
''' Answers every form shown while it lives, each once: message boxes with Yes (an OK-only box
''' ignores it) and their texts kept in Messages; file dialogs with FileName; any other form goes to
''' answer. An exception in answer closes that form and is thrown again by Dispose.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Shown As New List(Of Form)
    Public FileName As String
    Private ReadOnly _answer As Action(Of Form)
    Private ReadOnly _timer As New Timer() With {.Interval = 20}
    Private _failure As Exception

    Public Sub New(Optional ByVal answer As Action(Of Form) = Nothing)
        _answer = answer
        AddHandler _timer.Tick, AddressOf Look
        _timer.Start()
    End Sub

    ' The answer runs later from the message loop, so this timer keeps ticking while it waits in
    ' a nested dialog.
    Private Sub Look(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not Shown.Contains(f)).ToList()
            Shown.Add(frm)
            frm.BeginInvoke(New Action(Sub() Answer(frm)))
        Next
    End Sub

    Private Sub Answer(ByVal frm As Form)
        Try
            Select Case frm.GetType().Name
                Case "MessageBoxForm"
                    Messages.Add(CStr(frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)))
                    frm.DialogResult = DialogResult.Yes
                Case "DialogForm"
                    frm.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                    frm.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                Case Else
                    If _answer IsNot Nothing Then _answer(frm)
            End Select
        Catch ex As Exception
            If _failure Is Nothing Then _failure = ex
            frm.Close()
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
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

    Public Function WaitFor(ByVal done As Func(Of Boolean)) As Boolean
        Dim giveUp As Date = Date.Now.AddSeconds(10)
        Do Until done() OrElse Date.Now > giveUp
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return done()
    End Function

    ''' <summary>
    ''' Types one character into a text box; True when the box takes it.
    ''' </summary>
    Public Function Takes(ByVal box As TextBox, ByVal c As Char) As Boolean
        Dim e As New KeyPressEventArgs(c)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, New Object() {e})
        Return Not e.Handled
    End Function
End Module
