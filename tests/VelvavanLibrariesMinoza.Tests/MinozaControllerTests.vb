Imports Velvavan.Libraries.Minoza

Public Class MinozaControllerTests

    <Fact>
    Public Sub MainTest_OffloadsRecordingsAndCopiesTheSchedule()
        Using rec As New Recorder()
            For i As Integer = 1 To 3
                rec.AddRecording(rec.Internal, "DS" & i & ".dss", 0.5, "AuthorID=ANNA")
            Next
            Directory.CreateDirectory(Path.Combine(rec.DataPath, "Schedule"))
            rec.AddRecording(Path.Combine(rec.DataPath, "Schedule"), "SCHED.dss", 0)
            Dim dataPathFile As String = Path.Combine(Path.GetDirectoryName(GetType(MainTest).Assembly.Location), "datapath.txt")
            File.WriteAllText(dataPathFile, rec.DataPath)
            Try
                MainTest.Main()
            Finally
                File.Delete(dataPathFile)
            End Try

            Dim offloaded() As String = Directory.GetFiles(Path.Combine(rec.DataPath, "Otemp2"))
            Assert.Equal({"DS1.wav", "DS2.wav", "DS3.wav"}, offloaded.Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            Assert.All(offloaded, Sub(f) Assert.Equal(Tuple.Create(8000, 16), Recorder.WavFormat(f)))
            Assert.True(File.Exists(Path.Combine(rec.Internal, "SCHED.dss")))
            Assert.False(File.Exists(Path.Combine(rec.DataPath, "Schedule", "SCHED.dss")))
            Assert.True(File.Exists(Path.Combine(rec.DataPath, "Velvavan.Libraries.Minoza.Dll.Config")))
        End Using
    End Sub
End Class
