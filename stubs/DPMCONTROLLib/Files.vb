' STAND-IN for the DPM recorder SDK (COM type library DPMCONTROLLib), which this machine lacks.
' This file: the recordings. A recording is a file named *.dss or *.ds2 holding ordinary PCM WAV
' data. What the recorder knows of it is kept beside it in <recording>.info (e.g. A0001.dss.info),
' one key=value a line, the keys being the IDPMFileInfo member names:
'   Author, JobNumber, Priority, FileType, DictationLength (seconds), EOL, InstructionFileExists,
'   SpokenInstructionList, BarcodeString, CompressionMode (a dpmCompressionMode number),
'   RecordingStartDate, RecordingStartTime, RecordingEndDate, RecordingEndTime
'   (e.g. 2024-05-31 and 14:05:00), KeywordContentString.0 .. KeywordContentString.3,
'   EncryptionPassword (set: the recording is encrypted; Decrypt wants this password).
' A missing key reads as 0, False or ""; a missing date or time as the file's last write time, a
' missing DictationLength as the length of the audio.

Namespace DPMCONTROLLib

    Friend Module Recordings
        ' The recordings in a folder, by name, without the folder.
        Friend Function Names(ByVal folder As String) As List(Of String)
            Return Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)) _
                .Where(Function(n) {".dss", ".ds2"}.Contains(Path.GetExtension(n).ToLowerInvariant())) _
                .OrderBy(Function(n) n, StringComparer.OrdinalIgnoreCase).ToList()
        End Function

        Friend Function InfoFile(ByVal recording As String) As String
            Return recording & ".info"
        End Function

        Friend Sub MustExist(ByVal file As String)
            If Not IO.File.Exists(file) Then Throw Fail(FileNotFound, "File not found: " & file)
        End Sub

        ' The seconds of audio a recording holds, a started second counting whole: its data
        ' chunk's size over its fmt chunk's byte rate.
        Friend Function AudioSeconds(ByVal file As String) As Integer
            Dim bytes() As Byte = IO.File.ReadAllBytes(file)
            Dim byteRate As Integer, at As Integer = 12
            Do While at + 8 <= bytes.Length
                Dim size As Integer = BitConverter.ToInt32(bytes, at + 4)
                Select Case System.Text.Encoding.ASCII.GetString(bytes, at, 4)
                    Case "fmt " : byteRate = BitConverter.ToInt32(bytes, at + 16)
                    Case "data" : If byteRate > 0 Then Return CInt(Math.Ceiling(Math.Min(size, bytes.Length - at - 8) / byteRate))
                End Select
                at += 8 + size + (size And 1)
            Loop
            Return 0
        End Function

        ' An empty recording: a WAV header (PCM, 8000 Hz, mono, 16 bit) and no samples.
        Friend Sub WriteEmptyWave(ByVal file As String)
            Dim ascii As System.Text.Encoding = System.Text.Encoding.ASCII
            Using w As New BinaryWriter(IO.File.Create(file))
                w.Write(ascii.GetBytes("RIFF")) : w.Write(36) : w.Write(ascii.GetBytes("WAVE"))
                w.Write(ascii.GetBytes("fmt ")) : w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1))
                w.Write(8000) : w.Write(16000) : w.Write(CShort(2)) : w.Write(CShort(16))
                w.Write(ascii.GetBytes("data")) : w.Write(0)
            End Using
        End Sub
    End Module

    Friend Class RecordingList
        Implements IDPMFileList

        Private _path As String = ""
        Private _names As New List(Of String)

        ' Setting the path takes the list of the recordings in that folder.
        Public Property Path As String Implements IDPMFileList.Path
            Get
                Return _path
            End Get
            Set(ByVal value As String)
                _path = value
                _names = Recordings.Names(value)
            End Set
        End Property

        Public ReadOnly Property Count As Integer Implements IDPMFileList.Count
            Get
                Return _names.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As String Implements IDPMFileList.Item
            Get
                Return _names(index - 1)
            End Get
        End Property
    End Class

    Friend Class RecordingInfo
        Implements IDPMFileInfo

        Private ReadOnly _file As String
        Private ReadOnly _values As Dictionary(Of String, String)

        Friend Sub New(ByVal file As String)
            _file = file
            _values = KeyValues.Load(InfoFile(file))
        End Sub

        Friend ReadOnly Property Password As String
            Get
                Return Text(_values, "EncryptionPassword")
            End Get
        End Property

        Private Function Moment(ByVal key As String) As Date
            Dim value As String = Text(_values, key)
            If value.Length = 0 Then Return IO.File.GetLastWriteTime(_file)
            Return Date.Parse(value, CultureInfo.InvariantCulture)
        End Function

        Public ReadOnly Property FileName As String Implements IDPMFileInfo.FileName
            Get
                Return _file
            End Get
        End Property
        Public ReadOnly Property Author As String Implements IDPMFileInfo.Author
            Get
                Return Text(_values, "Author")
            End Get
        End Property
        Public ReadOnly Property DictationLength As Integer Implements IDPMFileInfo.DictationLength
            Get
                Return Number(_values, "DictationLength", AudioSeconds(_file))
            End Get
        End Property
        Public ReadOnly Property FileType As Integer Implements IDPMFileInfo.FileType
            Get
                Return Number(_values, "FileType")
            End Get
        End Property
        Public ReadOnly Property JobNumber As Integer Implements IDPMFileInfo.JobNumber
            Get
                Return Number(_values, "JobNumber")
            End Get
        End Property
        Public ReadOnly Property Priority As Integer Implements IDPMFileInfo.Priority
            Get
                Return Number(_values, "Priority")
            End Get
        End Property
        Public ReadOnly Property RecordingStartDate As Date Implements IDPMFileInfo.RecordingStartDate
            Get
                Return Moment("RecordingStartDate")
            End Get
        End Property
        Public ReadOnly Property RecordingStartTime As Date Implements IDPMFileInfo.RecordingStartTime
            Get
                Return Moment("RecordingStartTime")
            End Get
        End Property
        Public ReadOnly Property RecordingEndDate As Date Implements IDPMFileInfo.RecordingEndDate
            Get
                Return Moment("RecordingEndDate")
            End Get
        End Property
        Public ReadOnly Property RecordingEndTime As Date Implements IDPMFileInfo.RecordingEndTime
            Get
                Return Moment("RecordingEndTime")
            End Get
        End Property
        Public ReadOnly Property InstructionFileExists As Boolean Implements IDPMFileInfo.InstructionFileExists
            Get
                Return Flag(_values, "InstructionFileExists")
            End Get
        End Property
        Public ReadOnly Property SpokenInstructionList As String Implements IDPMFileInfo.SpokenInstructionList
            Get
                Return Text(_values, "SpokenInstructionList")
            End Get
        End Property
        Public ReadOnly Property EOL As Boolean Implements IDPMFileInfo.EOL
            Get
                Return Flag(_values, "EOL")
            End Get
        End Property
        Public ReadOnly Property CompressionMode As dpmCompressionMode Implements IDPMFileInfo.CompressionMode
            Get
                Return CType(Number(_values, "CompressionMode"), dpmCompressionMode)
            End Get
        End Property
        Public ReadOnly Property BarcodeString As String Implements IDPMFileInfo.BarcodeString
            Get
                Return Text(_values, "BarcodeString")
            End Get
        End Property
        Public ReadOnly Property IsEncrypted As Boolean Implements IDPMFileInfo.IsEncrypted
            Get
                Return Password.Length > 0
            End Get
        End Property

        ' Written to the .info file at once.
        Public Property KeywordContentString(ByVal keywordIndex As Integer) As String Implements IDPMFileInfo.KeywordContentString
            Get
                Return Text(_values, "KeywordContentString." & keywordIndex)
            End Get
            Set(ByVal value As String)
                _values("KeywordContentString." & keywordIndex) = If(value, "")
                KeyValues.Save(InfoFile(_file), _values)
            End Set
        End Property
    End Class

End Namespace
