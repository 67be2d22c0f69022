<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblStatus = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.NotifyIconDPM = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmsTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuConfigureDPM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDownloadNow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSynchronizeClock = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuConfigureMinoza = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOffloadMinoza = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(12, 12)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(400, 32)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "Waiting for a recorder..."
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 50)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(400, 23)
        Me.ProgressBar1.TabIndex = 1
        '
        'NotifyIconDPM
        '
        Me.NotifyIconDPM.ContextMenuStrip = Me.cmsTray
        Me.NotifyIconDPM.Icon = Global.DPMOffload.My.Resources.Resources.DpmNotConnected
        Me.NotifyIconDPM.Text = "DPM Offload"
        Me.NotifyIconDPM.Visible = True
        '
        'cmsTray
        '
        Me.cmsTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConfigureDPM, Me.mnuDownloadNow, Me.mnuSynchronizeClock, Me.mnuSeparator1, Me.mnuConfigureMinoza, Me.mnuOffloadMinoza, Me.mnuSeparator2, Me.mnuExit})
        Me.cmsTray.Name = "cmsTray"
        Me.cmsTray.Size = New System.Drawing.Size(232, 148)
        '
        'mnuConfigureDPM
        '
        Me.mnuConfigureDPM.Name = "mnuConfigureDPM"
        Me.mnuConfigureDPM.Size = New System.Drawing.Size(231, 22)
        Me.mnuConfigureDPM.Text = "Configure DPM Recorder..."
        '
        'mnuDownloadNow
        '
        Me.mnuDownloadNow.Image = Global.DPMOffload.My.Resources.Resources.Offload
        Me.mnuDownloadNow.Name = "mnuDownloadNow"
        Me.mnuDownloadNow.Size = New System.Drawing.Size(231, 22)
        Me.mnuDownloadNow.Text = "Download Now"
        '
        'mnuSynchronizeClock
        '
        Me.mnuSynchronizeClock.Name = "mnuSynchronizeClock"
        Me.mnuSynchronizeClock.Size = New System.Drawing.Size(231, 22)
        Me.mnuSynchronizeClock.Text = "Synchronize Clock"
        '
        'mnuSeparator1
        '
        Me.mnuSeparator1.Name = "mnuSeparator1"
        Me.mnuSeparator1.Size = New System.Drawing.Size(228, 6)
        '
        'mnuConfigureMinoza
        '
        Me.mnuConfigureMinoza.Name = "mnuConfigureMinoza"
        Me.mnuConfigureMinoza.Size = New System.Drawing.Size(231, 22)
        Me.mnuConfigureMinoza.Text = "Configure Minoza Recorder..."
        '
        'mnuOffloadMinoza
        '
        Me.mnuOffloadMinoza.Name = "mnuOffloadMinoza"
        Me.mnuOffloadMinoza.Size = New System.Drawing.Size(231, 22)
        Me.mnuOffloadMinoza.Text = "Offload Minoza Recorder Now"
        '
        'mnuSeparator2
        '
        Me.mnuSeparator2.Name = "mnuSeparator2"
        Me.mnuSeparator2.Size = New System.Drawing.Size(228, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(231, 22)
        Me.mnuExit.Text = "Exit"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 85)
        Me.ControlBox = False
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Global.DPMOffload.My.Resources.Resources.DpmConnected
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DPM Offload"
        Me.cmsTray.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents NotifyIconDPM As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmsTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuConfigureDPM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDownloadNow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSynchronizeClock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuConfigureMinoza As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOffloadMinoza As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
End Class
