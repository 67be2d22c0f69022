Imports System.Text
Imports Velvavan.Libraries.Minoza

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A data folder and a Minoza recorder simulated by the SDK stand-in: a folder under
''' MINOZA_RECORDERS whose volumes are its subfolders.
''' </summary>
Public Class Recorder
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "minoza_" & Guid.NewGuid().ToString("N"))
    Public ReadOnly DataPath As String = Path.Combine(Root, "data")
    Public ReadOnly Folder As String = Path.Combine(Root, "recorders", "R1")
    Public ReadOnly Internal As String = Path.Combine(Folder, "Internal")
    Public ReadOnly SD As String = Path.Combine(Folder, "SD")

    Public Sub New()
        Directory.CreateDirectory(DataPath)
        Directory.CreateDirectory(Internal)
        Directory.CreateDirectory(SD)
        Environment.SetEnvironmentVariable("MINOZA_RECORDERS", Path.Combine(Root, "recorders"))
        Globals.DataPath = DataPath
    End Sub

    ''' <summary>
    ''' A recording of the given seconds of 16 kHz 16-bit mono PCM, with its .info keys.
    ''' </summary>
    Public Function AddRecording(ByVal folder As String, ByVal name As String, ByVal seconds As Double, ByVal ParamArray info() As String) As String
        Dim fileName As String = Path.Combine(folder, name)
        File.WriteAllBytes(fileName, Wav(16000, CInt(16000 * seconds)))
        File.WriteAllLines(fileName & ".info", info)
        Return fileName
    End Function

    Public Shared Function Wav(ByVal rate As Integer, ByVal samples As Integer) As Byte()
        Using ms As New MemoryStream(), w As New BinaryWriter(ms)
            w.Write(Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + samples * 2) : w.Write(Encoding.ASCII.GetBytes("WAVEfmt "))
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(rate) : w.Write(rate * 2) : w.Write(CShort(2)) : w.Write(CShort(16))
            w.Write(Encoding.ASCII.GetBytes("data")) : w.Write(samples * 2)
            For i As Integer = 0 To samples - 1
                w.Write(CShort(Math.Sin(i / 5.0) * 8000))
            Next
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Sample rate and bits of a WAV file's fmt chunk.
    ''' </summary>
    Public Shared Function WavFormat(ByVal fileName As String) As Tuple(Of Integer, Integer)
        Dim bytes() As Byte = File.ReadAllBytes(fileName)
        Return Tuple.Create(BitConverter.ToInt32(bytes, 24), CInt(BitConverter.ToInt16(bytes, 34)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.StopWaiting()
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            frm.Dispose()
        Next
        Directory.Delete(Root, True)
    End Sub
End Class

''' <summary>
''' Finds the designer's controls by name, and answers a dialog that the code under test shows.
''' </summary>
Public Module Ui
    Private ReadOnly _waiting As New List(Of Timer)

    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    Public Sub Click(ByVal parent As Control, ByVal name As String)
        Find(Of Button)(parent, name).PerformClick()
    End Sub

    ''' <summary>
    ''' Runs answer on the form of type T as soon as it is shown (modal dialogs included).
    ''' </summary>
    Public Sub WhenShown(Of T As Form)(ByVal answer As Action(Of T), Optional ByVal isIt As Func(Of T, Boolean) = Nothing)
        Dim timer As New Timer() With {.Interval = 20}
        _waiting.Add(timer)
        AddHandler timer.Tick, Sub()
                                   Dim frm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible AndAlso (isIt Is Nothing OrElse isIt(f)))
                                   If frm Is Nothing Then Return
                                   timer.Dispose()
                                   answer(frm)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Stops waiting for the dialogs that a failed test never showed.
    ''' </summary>
    Public Sub StopWaiting()
        _waiting.ForEach(Sub(t) t.Dispose())
        _waiting.Clear()
    End Sub

    ''' <summary>
    ''' Runs answer on the message box (MessageBox.Show) as soon as it is shown.
    ''' </summary>
    Public Sub WhenMessageShown(ByVal answer As Action(Of Form))
        WhenShown(Of Form)(answer, Function(f) f.GetType().Name.Contains("MessageBox"))
    End Sub
End Module
