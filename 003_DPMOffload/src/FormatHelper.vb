Imports DPMCONTROLLib

''' <summary>
''' Turns what the DPM recorder tells of a recording into the texts of the work list
''' (DpmController.GetDpmDatagrid).
''' </summary>
Public Class FormatHelper

    ''' <summary>
    ''' A length in seconds as hh:mm:ss, e.g. 3725 as 01:02:05.
    ''' </summary>
    Public Function FormatLength(ByVal seconds As Integer) As String
        Dim t As TimeSpan = TimeSpan.FromSeconds(seconds)
        Return String.Format("{0:00}:{1:00}:{2:00}", Math.Floor(t.TotalHours), t.Minutes, t.Seconds)
    End Function

    ''' <summary>
    ''' The SDK's file type number, as it is.
    ''' </summary>
    Public Function FormatFileType(ByVal fileType As Integer) As String
        Return fileType.ToString()
    End Function

    ''' <summary>
    ''' The day of recDate with the time of recTime, in the current culture's short formats.
    ''' </summary>
    Public Function FormatDateTime(ByVal recDate As Date, ByVal recTime As Date) As String
        Return String.Format("{0:d} {1:t}", recDate, recTime)
    End Function

    ''' <summary>
    ''' The name of a dpmCompressionMode, or the number when the SDK names none.
    ''' </summary>
    Public Function FormatComp(ByVal compressionMode As Integer) As String
        If Not [Enum].IsDefined(GetType(dpmCompressionMode), compressionMode) Then Return compressionMode.ToString()
        Return CType(compressionMode, dpmCompressionMode).ToString()
    End Function

End Class
