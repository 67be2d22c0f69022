#Region " Imports "
Imports System.IO
#End Region

''' <summary>
''' The program's main form. The program lives in the tray: this window only shows while a DPM
''' recorder is offloaded (DpmController calls ShowForm, then hides it again). It sets the
''' Globals, starts the DPM and Minoza controllers, and its tray menu starts their operations.
''' </summary>
Public Class frmMain

#Region " Private Properties "

    Private _frmError As New frmMessageBox() With { _
              .ShowIcon = True, _
              .Icon = My.Resources.DpmNotConnected}

#End Region

#Region " Form Events "

    ''' <summary>
    ''' The folders and the clock choice come from the program's settings (app.config); empty
    ''' paths stand for folders under the data path.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Globals.appParentForm = Me
        Globals.DpmPath = If(String.IsNullOrEmpty(My.Settings.DpmPath), Path.Combine(DataPath, "DPM"), My.Settings.DpmPath)
        Globals.SchedulePath = If(String.IsNullOrEmpty(My.Settings.SchedulePath), Path.Combine(DataPath, "Schedule"), My.Settings.SchedulePath)
        Globals.isSynchTime = My.Settings.isSynchTime
    End Sub

    ''' <summary>
    ''' Back to the tray before any recorder is heard of: the controllers report the recorders
    ''' already attached as soon as messages are handled.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Hide()
        dpmctrl = New DpmController()
        minozaControl = New MinozaController(Me)
        minozaControl.InitializeMinoza()
        UpdateDpmStatus()
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        NotifyIconDPM.Visible = False
        If dpmctrl IsNot Nothing Then dpmctrl.Dispose()
        If minozaControl IsNot Nothing Then minozaControl.Dispose()
    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' The tray icon and its tip tell whether a DPM or a Minoza recorder is connected.
    ''' </summary>
    Public Sub UpdateDpmStatus()
        Dim isDpm As Boolean = dpmctrl IsNot Nothing AndAlso dpmctrl.isConnected
        Dim isMinoza As Boolean = minozaControl IsNot Nothing AndAlso minozaControl.isConnected
        NotifyIconDPM.Icon = If(isDpm OrElse isMinoza, My.Resources.DpmConnected, My.Resources.DpmNotConnected)
        NotifyIconDPM.Text = String.Format("DPM Offload - DPM: {0}, Minoza: {1}", If(isDpm, "connected", "not connected"), If(isMinoza, "connected", "not connected"))
    End Sub

    ''' <summary>
    ''' Logs the error and shows it in the status line and in a notice at the bottom right,
    ''' which does not stop an offload under way.
    ''' </summary>
    Public Sub DisplayError(ByVal message As String)
        Logging.Write(message)
        lblStatus.Text = message
        _frmError.ShowBottomRight(message, My.Application.Info.Title, frmMessageBox.messageType.Critical)
    End Sub

    ''' <summary>
    ''' Brings the window up from the tray, so the progress of an offload can be seen.
    ''' </summary>
    Public Sub ShowForm()
        Show()
        Activate()
    End Sub

#End Region

#Region " Tray Menu "

    Private Sub mnuConfigureDPM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfigureDPM.Click
        If dpmctrl.isConnected Then dpmctrl.ConfigureDPM(Me)
    End Sub

    Private Sub mnuDownloadNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownloadNow.Click
        dpmctrl.DownloadFiles()
    End Sub

    Private Sub mnuSynchronizeClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSynchronizeClock.Click
        dpmctrl.SynchronizeClock()
    End Sub

    Private Sub mnuConfigureMinoza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfigureMinoza.Click
        minozaControl.ConfigureMinoza(Me)
    End Sub

    Private Sub mnuOffloadMinoza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOffloadMinoza.Click
        minozaControl.DownloadFiles()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Close()
    End Sub

#End Region

End Class
