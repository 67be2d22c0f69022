' Holds application-wide state shared across the forms: data and schedule paths, the current
' process, the main form reference and the two device controllers. The Minoza controller's events
' are forwarded to the main form's status display and to the log. Logger appends timestamped lines
' to one file per day in a Logs folder beside the executable. Set appParentForm before the
' controller can raise its connect notification.
#Region " Imports "
Imports Velvavan.Libraries.Dpm
Imports Velvavan.Libraries.Minoza
Imports System.IO
#End Region

Module Globals

#Region " Properties "
    Public DataPath As String = My.Application.Info.DirectoryPath()
    Public DpmPath As String = ""
    Public SchedulePath As String
    Public CurrentProcess As String = String.Empty
    Public appParentForm As frmMain
    Public isSynchTime As Boolean


    Public WithEvents minozaControl As MinozaController

    Public dpmctrl As DpmController

    ''' <summary>
    ''' Calls into appParentForm, so that field must be assigned before this event fires.
    ''' </summary>
    Private Sub minozaControl_DeviceConnectNotify() Handles minozaControl.DeviceConnectNotify
        appParentForm.UpdateDpmStatus()
    End Sub

    Private Sub minozaControl_ToLog(ByVal message As System.String) Handles minozaControl.ToLog
        Logging.Write(message)
    End Sub

    ''' <summary>
    ''' Logger's constructor reads DataPath, which is declared and initialized earlier in this
    ''' module.
    ''' </summary>
    Public Logging As New Logger
#End Region


End Module

Public Class Logger

#Region " Private Properties "

    Private sLogDir As String


#End Region


#Region " Public Functions "


    Public Sub New()
        ' The trailing backslash matters because Write joins the file name straight onto this
        ' folder string.
        sLogDir = Path.Combine(Globals.DataPath, "Logs\")
    End Sub

    Public Sub Write(ByVal sData As String)
        ' Any exception from creating the folder or writing is caught and dropped, so a log call
        ' never raises to its caller.
        Try
            If Not Directory.Exists(sLogDir) Then Directory.CreateDirectory(sLogDir)

            ' Naming the file by the long date starts a new file each day; Append with
            ' FileShare.ReadWrite lets other handles keep the file open.
            Using _myWriter As New StreamWriter(File.Open(String.Format("{0}{1}.log", sLogDir, Date.Today.ToLongDateString()),
                                                    FileMode.Append, FileAccess.Write, FileShare.ReadWrite))
                _myWriter.WriteLine("[" & DateTime.Now.TimeOfDay.ToString & "] " & sData)
                _myWriter.Close()

            End Using


        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
