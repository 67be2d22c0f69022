' Stand-in for the Minoza recorder SDK (olydvmgr): the recorder's storage and its file download
' calls. The volumes are the subfolders of the recorder's folder. A recording is PCM WAV data
' under its .dss/.ds2 name; what the recorder knows of it is read from <recording>.info beside it
' (key=value lines). Saving as WAV writes its audio in the requested PCM format, resampled by sox.

Namespace olydvmgr

    ''' <summary>
    ''' Serves the recorder's storage calls from a folder, where each subfolder counts as one
    ''' volume. FdSelectDssFile gives an existing file a rising handle and keeps its Recording until
    ''' FdCloseHandle or FdUninitialize. Every per-recording call looks the handle up through Item,
    ''' which throws a COMException with E_FAIL for an unknown handle. Most getters return a key
    ''' from the recording's .info file, or a fixed default when the key is missing. Saving checks
    ''' the password and the target, then copies the audio or resamples it with sox. It can also
    ''' move the verbal comment ranges into a second WAV, and it reports progress once before the
    ''' write and once after.
    ''' </summary>
    Friend Class RecorderStorage
        Implements IOLDMStorageOperation7

        Private Const E_FAIL As Integer = &H80004005
        Private Const IndexMarkCapacity As UInteger = 32
        Private Const OptionItemCapacity As UInteger = 10
        Private Const VerbalCommentCapacity As UInteger = 32

        Private ReadOnly recorder As RecorderDevice
        Private ReadOnly recordings As New Dictionary(Of UInteger, Recording)
        Private nextHandle As UInteger = 1

        Public Sub New(ByVal device As RecorderDevice)
            recorder = device
        End Sub

        Private Shared Function Fail(ByVal message As String) As COMException
            Return New COMException(message, E_FAIL)
        End Function

        Private Function Volumes() As String()
            If recorder.Folder Is Nothing OrElse Not Directory.Exists(recorder.Folder) Then
                Return New String() {}
            End If
            Return Directory.GetDirectories(recorder.Folder).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
        End Function

        Private Function Item(ByVal handle As UInteger) As Recording
            Dim found As Recording = Nothing
            If Not recordings.TryGetValue(handle, found) Then
                Throw Fail("No recording is selected with handle " & handle & ".")
            End If
            Return found
        End Function

#Region "Volumes"
        Public ReadOnly Property NumOfMaxVolume As UInteger Implements IOLDMStorageOperation7.NumOfMaxVolume
            Get
                Return CUInt(Volumes().Length)
            End Get
        End Property

        ' The volume's folder, ending with a separator like a drive root.
        Public ReadOnly Property LogicalVolume(ByVal index As UInteger) As String Implements IOLDMStorageOperation7.LogicalVolume
            Get
                Return Volumes()(CInt(index)) & Path.DirectorySeparatorChar
            End Get
        End Property

        Public ReadOnly Property SupportFormat As UInteger Implements IOLDMStorageOperation7.SupportFormat
            Get
                Return 0UI
            End Get
        End Property

        Public ReadOnly Property CardStatus As UInteger Implements IOLDMStorageOperation7.CardStatus
            Get
                Return 0UI
            End Get
        End Property
#End Region

#Region "Selecting recordings"
        Public Sub FdInitialize() Implements IOLDMStorageOperation7.FdInitialize
        End Sub

        Public Sub FdUninitialize() Implements IOLDMStorageOperation7.FdUninitialize
            recordings.Clear()
        End Sub

        Public Function FdSelectDssFile(ByVal path As String) As UInteger Implements IOLDMStorageOperation7.FdSelectDssFile
            If Not File.Exists(path) Then
                Throw Fail("No recording " & path & ".")
            End If
            Dim handle As UInteger = nextHandle
            nextHandle += 1UI
            recordings(handle) = New Recording(path)
            Return handle
        End Function

        Public Sub FdCloseHandle(ByVal handle As UInteger) Implements IOLDMStorageOperation7.FdCloseHandle
            recordings.Remove(handle)
        End Sub

        ' An encrypted recording (one with a Password) can be saved once its password is given.
        Public Sub FdDssSetPassword(ByVal handle As UInteger, ByVal password As String) Implements IOLDMStorageOperation7.FdDssSetPassword
            Dim recording As Recording = Item(handle)
            If recording.Password <> "" AndAlso password <> recording.Password Then
                Throw Fail("Wrong password.")
            End If
            recording.Unlocked = True
        End Sub
#End Region

#Region "Recording data"
        Public Function FdDssGetEncryptStatus(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetEncryptStatus
            Return If(Item(handle).Password <> "", 1UI, 0UI)
        End Function

        Public Function FdDssGetVerbalCommentStatus(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetVerbalCommentStatus
            Return If(Item(handle).Ranges("VerbalComments").Count > 0, 1UI, 0UI)
        End Function

        Public Function FdDssGetLicenseID(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetLicenseID
            Return Item(handle).Info.GetValue("LicenseID", 1UI)
        End Function

        Public Function FdDssGetCompressionMode(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetCompressionMode
            Return Item(handle).Info.GetValue("CompressionMode", 0UI)
        End Function

        Public Function FdDssGetAuthorID(ByVal handle As UInteger) As String Implements IOLDMStorageOperation7.FdDssGetAuthorID
            Return Item(handle).Info.GetValue("AuthorID", "")
        End Function

        Public Function FdDssGetJobNumber(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetJobNumber
            Return Item(handle).Info.GetValue("JobNumber", 0UI)
        End Function

        Public Function FdDssGetStatusWord(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetStatusWord
            Return Item(handle).Info.GetValue("StatusWord", 0UI)
        End Function

        ' By default the recording ends when its file was last written and starts its length before.
        Public Function FdDssGetRecStartDateTime(ByVal handle As UInteger) As Date Implements IOLDMStorageOperation7.FdDssGetRecStartDateTime
            Dim recording As Recording = Item(handle)
            Return recording.Info.GetValue("RecStartDateTime", FdDssGetRecEndDateTime(handle).AddMilliseconds(-recording.LengthMilliseconds()))
        End Function

        Public Function FdDssGetRecEndDateTime(ByVal handle As UInteger) As Date Implements IOLDMStorageOperation7.FdDssGetRecEndDateTime
            Dim recording As Recording = Item(handle)
            Return recording.Info.GetValue("RecEndDateTime", File.GetLastWriteTime(recording.FilePath))
        End Function

        ' Milliseconds of audio.
        Public Function FdDssGetRecTimeLength(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetRecTimeLength
            Return Item(handle).LengthMilliseconds()
        End Function

        Public Function FdDssGetPriorityLevel(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetPriorityLevel
            Return Item(handle).Info.GetValue("PriorityLevel", 0UI)
        End Function

        Public Function FdDssGetTypistID(ByVal handle As UInteger) As String Implements IOLDMStorageOperation7.FdDssGetTypistID
            Return Item(handle).Info.GetValue("TypistID", "")
        End Function

        Public Function FdDssGetObjectWord(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetObjectWord
            Return Item(handle).Info.GetValue("ObjectWord", 0UI)
        End Function

        Public Function FdDssGetProcessWord(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetProcessWord
            Return Item(handle).Info.GetValue("ProcessWord", 0UI)
        End Function

        Public Function FdDssGetAttributeFlag(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetAttributeFlag
            Return Item(handle).Info.GetValue("AttributeFlag", 0UI)
        End Function

        Public Function FdDssGetQuality(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetQuality
            Return Item(handle).Info.GetValue("Quality", 0UI)
        End Function

        Public Function FdDssGetWorkTypeID(ByVal handle As UInteger) As String Implements IOLDMStorageOperation7.FdDssGetWorkTypeID
            Return Item(handle).Info.GetValue("WorkTypeID", "")
        End Function

        Public Function FdDssGetPriorityStatus(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetPriorityStatus
            Return Item(handle).Info.GetValue("PriorityStatus", 0UI)
        End Function

        Public Function FdDssGetPlaybackPosition(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetPlaybackPosition
            Return Item(handle).Info.GetValue("PlaybackPosition", 0UI)
        End Function

        Public Function FdDssGetNotes(ByVal handle As UInteger) As String Implements IOLDMStorageOperation7.FdDssGetNotes
            Return Item(handle).Info.GetValue("Notes", "")
        End Function

        Public Function FdDssGetSerialNumber(ByVal handle As UInteger) As String Implements IOLDMStorageOperation7.FdDssGetSerialNumber
            Return Item(handle).Info.GetValue("SerialNumber", recorder.SerialNumber)
        End Function

        Public Function FdDssGetIndexMarkCapacity(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetIndexMarkCapacity
            Item(handle)
            Return IndexMarkCapacity
        End Function

        ' IndexMarks=1000;2500 (milliseconds).
        Public Sub FdDssGetIndexMarks(ByVal handle As UInteger, ByRef indexMarks As Object, ByRef numOfEntry As UInteger, ByVal capacity As UInteger) Implements IOLDMStorageOperation7.FdDssGetIndexMarks
            Dim marks As UInteger() = Item(handle).Numbers("IndexMarks").Take(CInt(capacity)).ToArray()
            indexMarks = marks
            numOfEntry = CUInt(marks.Length)
        End Sub

        Public Function FdDssGetOptionItemCapacity(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetOptionItemCapacity
            Item(handle)
            Return OptionItemCapacity
        End Function

        ' OptionItemName1=..., OptionItemID1=..., then 2, 3, ... up to the first missing name.
        Public Sub FdDssGetOptionItems(ByVal handle As UInteger, ByRef nameArray As Object, ByRef idArray As Object, ByRef numOfEntry As UInteger, ByVal capacity As UInteger) Implements IOLDMStorageOperation7.FdDssGetOptionItems
            Dim info As KeyValueFile = Item(handle).Info
            Dim names As New List(Of String)
            Dim ids As New List(Of String)
            Do While names.Count < capacity AndAlso info.Contains("OptionItemName" & (names.Count + 1))
                ids.Add(info.GetValue("OptionItemID" & (names.Count + 1), ""))
                names.Add(info.GetValue("OptionItemName" & (names.Count + 1), ""))
            Loop
            nameArray = names.ToArray()
            idArray = ids.ToArray()
            numOfEntry = CUInt(names.Count)
        End Sub

        Public Function FdDssGetVerbalCommentCapacity(ByVal handle As UInteger) As UInteger Implements IOLDMStorageOperation7.FdDssGetVerbalCommentCapacity
            Item(handle)
            Return VerbalCommentCapacity
        End Function

        ' VerbalComments=2000-3500;8000-9000 (start-end in milliseconds).
        Public Sub FdDssGetVerbalComments(ByVal handle As UInteger, ByRef startTimeArray As Object, ByRef endTimeArray As Object, ByRef numOfEntry As UInteger, ByVal capacity As UInteger) Implements IOLDMStorageOperation7.FdDssGetVerbalComments
            Dim comments As List(Of UInteger()) = Item(handle).Ranges("VerbalComments").Take(CInt(capacity)).ToList()
            startTimeArray = comments.Select(Function(c) c(0)).ToArray()
            endTimeArray = comments.Select(Function(c) c(1)).ToArray()
            numOfEntry = CUInt(comments.Count)
        End Sub
#End Region

#Region "Saving as WAV"
        Public Sub FdSaveAsWavFile(ByVal handle As UInteger, ByVal newFileName As String, ByVal audioFormat As UInteger, ByVal failIfExists As UInteger, ByVal progress As IOLDMFileProgressNotification) Implements IOLDMStorageOperation7.FdSaveAsWavFile
            SaveAsWav(handle, newFileName, Nothing, audioFormat, failIfExists, progress)
        End Sub

        ' The verbal comments go to their own file, the rest of the audio to newFileName.
        Public Sub FdSaveAsWavFileAndSeparateVerbalComment(ByVal handle As UInteger, ByVal newFileName As String, ByVal verbalCommentFileName As String, ByVal audioFormat As UInteger, ByVal failIfExists As UInteger, ByVal progress As IOLDMFileProgressNotification) Implements IOLDMStorageOperation7.FdSaveAsWavFileAndSeparateVerbalComment
            SaveAsWav(handle, newFileName, verbalCommentFileName, audioFormat, failIfExists, progress)
        End Sub

        Private Sub SaveAsWav(ByVal handle As UInteger, ByVal target As String, ByVal commentTarget As String, ByVal audioFormat As UInteger, ByVal failIfExists As UInteger, ByVal progress As IOLDMFileProgressNotification)
            Dim recording As Recording = Item(handle)
            If recording.Password <> "" AndAlso Not recording.Unlocked Then
                Throw Fail("The recording is encrypted: give its password first.")
            End If
            If failIfExists <> 0UI AndAlso File.Exists(target) Then
                Throw Fail(target & " exists.")
            End If
            Dim total As ULong = CULng(New FileInfo(recording.FilePath).Length)
            Report(progress, total, 0UL)
            WriteAudio(recording.FilePath, target, audioFormat)
            If commentTarget IsNot Nothing Then
                SeparateVerbalComments(recording, target, commentTarget)
            End If
            Report(progress, total, total, target, commentTarget)
        End Sub

        ' What the sink throws ends the save with its error code, as a COM caller would see it;
        ' the files already written are removed.
        Private Shared Sub Report(ByVal progress As IOLDMFileProgressNotification, ByVal total As ULong, ByVal done As ULong, ByVal ParamArray written As String())
            If progress Is Nothing Then Return
            Try
                progress.OnProgressNotify(total, done)
            Catch ex As Exception
                For Each writtenFile As String In written
                    If writtenFile IsNot Nothing AndAlso File.Exists(writtenFile) Then File.Delete(writtenFile)
                Next
                Throw New COMException("The progress sink stopped the save.", ex.HResult)
            End Try
        End Sub

        ' AudioFormats 1 to 4 are 16-bit PCM at 8000, 11025, 16000 and 32000 Hz; any other value
        ' keeps the recording's own format. sox works on temporary files, so the callers'
        ' Windows-style paths never reach it.
        Private Shared Sub WriteAudio(ByVal source As String, ByVal target As String, ByVal audioFormat As UInteger)
            Dim rates As Integer() = {0, 8000, 11025, 16000, 32000}
            If audioFormat < 1UI OrElse audioFormat > 4UI Then
                File.Copy(source, target, True)
                Return
            End If
            Dim input As String = Path.GetTempFileName()
            Dim output As String = Path.GetTempFileName()
            Try
                File.Copy(source, input, True)
                Dim sox As New ProcessStartInfo("sox", String.Format(CultureInfo.InvariantCulture,
                    "-t wav ""{0}"" -b 16 -e signed-integer -r {1} -t wav ""{2}""", input, rates(CInt(audioFormat)), output))
                sox.UseShellExecute = False
                sox.RedirectStandardError = True
                Using run As Process = Process.Start(sox)
                    Dim errors As String = run.StandardError.ReadToEnd()
                    run.WaitForExit()
                    If run.ExitCode <> 0 Then
                        Throw Fail("sox failed: " & errors)
                    End If
                End Using
                File.Copy(output, target, True)
            Finally
                File.Delete(input)
                File.Delete(output)
            End Try
        End Sub

        Private Shared Sub SeparateVerbalComments(ByVal recording As Recording, ByVal target As String, ByVal commentTarget As String)
            Dim comments As List(Of UInteger()) = recording.Ranges("VerbalComments")
            Dim audio As WavAudio = WavAudio.Load(target)
            If audio Is Nothing OrElse comments.Count = 0 Then Return
            Dim dictation As New MemoryStream()
            Dim comment As New MemoryStream()
            Dim block As Integer = Math.Max(1, audio.BlockAlign)
            For offset As Integer = 0 To audio.Data.Length - block Step block
                Dim milliseconds As Long = CLng(offset) * 1000L \ audio.ByteRate
                Dim inComment As Boolean = comments.Any(Function(c) milliseconds >= c(0) AndAlso milliseconds < c(1))
                If inComment Then
                    comment.Write(audio.Data, offset, block)
                Else
                    dictation.Write(audio.Data, offset, block)
                End If
            Next
            audio.Data = comment.ToArray()
            audio.Save(commentTarget)
            audio.Data = dictation.ToArray()
            audio.Save(target)
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' A selected recording and its .info file.
    ''' </summary>
    Friend Class Recording

        Public ReadOnly FilePath As String
        Public ReadOnly Info As KeyValueFile
        Public Unlocked As Boolean = False

        Public Sub New(ByVal recordingPath As String)
            FilePath = recordingPath
            Info = New KeyValueFile(recordingPath & ".info")
        End Sub

        Public ReadOnly Property Password As String
            Get
                Return Info.GetValue("Password", "")
            End Get
        End Property

        ' 0 when the file holds no WAV audio.
        Public Function LengthMilliseconds() As UInteger
            Dim audio As WavAudio = WavAudio.Load(FilePath)
            If audio Is Nothing OrElse audio.ByteRate <= 0 Then Return 0UI
            Return CUInt(audio.Data.LongLength * 1000L \ audio.ByteRate)
        End Function

        ' "a;b;c"
        Public Function Numbers(ByVal key As String) As List(Of UInteger)
            Return Info.GetValue(key, "").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries).Select(
                Function(n) UInteger.Parse(n.Trim(), CultureInfo.InvariantCulture)).ToList()
        End Function

        ' "a-b;c-d"
        Public Function Ranges(ByVal key As String) As List(Of UInteger())
            Return Info.GetValue(key, "").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries).Select(
                Function(r) r.Split("-"c).Select(Function(n) UInteger.Parse(n.Trim(), CultureInfo.InvariantCulture)).ToArray()).ToList()
        End Function

    End Class

    ''' <summary>
    ''' The format and data chunks of a RIFF WAVE file.
    ''' </summary>
    Friend Class WavAudio

        Public Format As Byte()
        Public Data As Byte()

        Public ReadOnly Property ByteRate As Integer
            Get
                Return BitConverter.ToInt32(Format, 8)
            End Get
        End Property

        Public ReadOnly Property BlockAlign As Integer
            Get
                Return BitConverter.ToInt16(Format, 12)
            End Get
        End Property

        ' Nothing when the file is not WAV.
        Public Shared Function Load(ByVal path As String) As WavAudio
            Dim bytes As Byte() = File.ReadAllBytes(path)
            If bytes.Length < 12 OrElse Encoding.ASCII.GetString(bytes, 0, 4) <> "RIFF" OrElse Encoding.ASCII.GetString(bytes, 8, 4) <> "WAVE" Then
                Return Nothing
            End If
            Dim audio As New WavAudio()
            Dim at As Integer = 12
            Do While at + 8 <= bytes.Length
                Dim id As String = Encoding.ASCII.GetString(bytes, at, 4)
                Dim size As Integer = Math.Min(BitConverter.ToInt32(bytes, at + 4), bytes.Length - at - 8)
                Dim body(size - 1) As Byte
                Array.Copy(bytes, at + 8, body, 0, size)
                If id = "fmt " Then audio.Format = body
                If id = "data" Then audio.Data = body
                at += 8 + size + (size And 1)
            Loop
            If audio.Format Is Nothing OrElse audio.Data Is Nothing Then Return Nothing
            Return audio
        End Function

        Public Sub Save(ByVal path As String)
            Using output As New BinaryWriter(File.Create(path))
                output.Write(Encoding.ASCII.GetBytes("RIFF"))
                output.Write(4 + 8 + Format.Length + 8 + Data.Length)
                output.Write(Encoding.ASCII.GetBytes("WAVEfmt "))
                output.Write(Format.Length)
                output.Write(Format)
                output.Write(Encoding.ASCII.GetBytes("data"))
                output.Write(Data.Length)
                output.Write(Data)
            End Using
        End Sub

    End Class

End Namespace
