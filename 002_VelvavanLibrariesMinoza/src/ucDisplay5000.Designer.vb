<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDisplay5000
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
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
        Me.lblLowerArea = New System.Windows.Forms.Label
        Me.cmbLowerArea = New System.Windows.Forms.ComboBox
        Me.lblUpperArea = New System.Windows.Forms.Label
        Me.cmbUpperArea = New System.Windows.Forms.ComboBox
        Me.gbDisplayArea = New System.Windows.Forms.GroupBox
        Me.gbBacklight = New System.Windows.Forms.GroupBox
        Me.rbBacklightON = New System.Windows.Forms.RadioButton
        Me.rbBacklightOFF = New System.Windows.Forms.RadioButton
        Me.rbLEDModeOff = New System.Windows.Forms.RadioButton
        Me.gbLEDMode = New System.Windows.Forms.GroupBox
        Me.rbLEDModeOn = New System.Windows.Forms.RadioButton
        Me.cmbDateFormat = New System.Windows.Forms.ComboBox
        Me.gbDateFormat = New System.Windows.Forms.GroupBox
        Me.rb24H = New System.Windows.Forms.RadioButton
        Me.rb12H = New System.Windows.Forms.RadioButton
        Me.gbClockFormat = New System.Windows.Forms.GroupBox
        Me.cmbLanguage = New System.Windows.Forms.ComboBox
        Me.gbLanguage = New System.Windows.Forms.GroupBox
        Me.gbContrast = New System.Windows.Forms.GroupBox
        Me.DarkLabel = New System.Windows.Forms.Label
        Me.LightLabel = New System.Windows.Forms.Label
        Me.ContrastTrack = New System.Windows.Forms.TrackBar
        Me.gbDisplayArea.SuspendLayout()
        Me.gbBacklight.SuspendLayout()
        Me.gbLEDMode.SuspendLayout()
        Me.gbDateFormat.SuspendLayout()
        Me.gbClockFormat.SuspendLayout()
        Me.gbLanguage.SuspendLayout()
        Me.gbContrast.SuspendLayout()
        CType(Me.ContrastTrack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLowerArea
        '
        Me.lblLowerArea.AutoSize = True
        Me.lblLowerArea.Location = New System.Drawing.Point(40, 72)
        Me.lblLowerArea.Name = "lblLowerArea"
        Me.lblLowerArea.Size = New System.Drawing.Size(61, 13)
        Me.lblLowerArea.TabIndex = 4
        Me.lblLowerArea.Text = "Lower Area"
        '
        'cmbLowerArea
        '
        Me.cmbLowerArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLowerArea.FormattingEnabled = True
        Me.cmbLowerArea.Location = New System.Drawing.Point(123, 69)
        Me.cmbLowerArea.Name = "cmbLowerArea"
        Me.cmbLowerArea.Size = New System.Drawing.Size(215, 21)
        Me.cmbLowerArea.TabIndex = 5
        '
        'lblUpperArea
        '
        Me.lblUpperArea.AutoSize = True
        Me.lblUpperArea.Location = New System.Drawing.Point(40, 31)
        Me.lblUpperArea.Name = "lblUpperArea"
        Me.lblUpperArea.Size = New System.Drawing.Size(61, 13)
        Me.lblUpperArea.TabIndex = 0
        Me.lblUpperArea.Text = "Upper Area"
        '
        'cmbUpperArea
        '
        Me.cmbUpperArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUpperArea.FormattingEnabled = True
        Me.cmbUpperArea.Location = New System.Drawing.Point(123, 28)
        Me.cmbUpperArea.Name = "cmbUpperArea"
        Me.cmbUpperArea.Size = New System.Drawing.Size(215, 21)
        Me.cmbUpperArea.TabIndex = 1
        '
        'gbDisplayArea
        '
        Me.gbDisplayArea.Controls.Add(Me.lblLowerArea)
        Me.gbDisplayArea.Controls.Add(Me.cmbLowerArea)
        Me.gbDisplayArea.Controls.Add(Me.lblUpperArea)
        Me.gbDisplayArea.Controls.Add(Me.cmbUpperArea)
        Me.gbDisplayArea.Location = New System.Drawing.Point(19, 272)
        Me.gbDisplayArea.Name = "gbDisplayArea"
        Me.gbDisplayArea.Size = New System.Drawing.Size(384, 114)
        Me.gbDisplayArea.TabIndex = 6
        Me.gbDisplayArea.TabStop = False
        Me.gbDisplayArea.Text = "Device Display Areas"
        '
        'gbBacklight
        '
        Me.gbBacklight.Controls.Add(Me.rbBacklightON)
        Me.gbBacklight.Controls.Add(Me.rbBacklightOFF)
        Me.gbBacklight.Location = New System.Drawing.Point(19, 18)
        Me.gbBacklight.Name = "gbBacklight"
        Me.gbBacklight.Size = New System.Drawing.Size(185, 61)
        Me.gbBacklight.TabIndex = 0
        Me.gbBacklight.TabStop = False
        Me.gbBacklight.Text = "Backlight"
        '
        'rbBacklightON
        '
        Me.rbBacklightON.AutoSize = True
        Me.rbBacklightON.Location = New System.Drawing.Point(114, 27)
        Me.rbBacklightON.Name = "rbBacklightON"
        Me.rbBacklightON.Size = New System.Drawing.Size(41, 17)
        Me.rbBacklightON.TabIndex = 1
        Me.rbBacklightON.TabStop = True
        Me.rbBacklightON.Text = "ON"
        Me.rbBacklightON.UseVisualStyleBackColor = True
        '
        'rbBacklightOFF
        '
        Me.rbBacklightOFF.AutoSize = True
        Me.rbBacklightOFF.Location = New System.Drawing.Point(31, 27)
        Me.rbBacklightOFF.Name = "rbBacklightOFF"
        Me.rbBacklightOFF.Size = New System.Drawing.Size(45, 17)
        Me.rbBacklightOFF.TabIndex = 0
        Me.rbBacklightOFF.TabStop = True
        Me.rbBacklightOFF.Text = "OFF"
        Me.rbBacklightOFF.UseVisualStyleBackColor = True
        '
        'rbLEDModeOff
        '
        Me.rbLEDModeOff.AutoSize = True
        Me.rbLEDModeOff.Location = New System.Drawing.Point(31, 27)
        Me.rbLEDModeOff.Name = "rbLEDModeOff"
        Me.rbLEDModeOff.Size = New System.Drawing.Size(45, 17)
        Me.rbLEDModeOff.TabIndex = 0
        Me.rbLEDModeOff.TabStop = True
        Me.rbLEDModeOff.Text = "OFF"
        Me.rbLEDModeOff.UseVisualStyleBackColor = True
        '
        'gbLEDMode
        '
        Me.gbLEDMode.Controls.Add(Me.rbLEDModeOn)
        Me.gbLEDMode.Controls.Add(Me.rbLEDModeOff)
        Me.gbLEDMode.Location = New System.Drawing.Point(19, 196)
        Me.gbLEDMode.Name = "gbLEDMode"
        Me.gbLEDMode.Size = New System.Drawing.Size(185, 61)
        Me.gbLEDMode.TabIndex = 2
        Me.gbLEDMode.TabStop = False
        Me.gbLEDMode.Text = "LED Mode"
        '
        'rbLEDModeOn
        '
        Me.rbLEDModeOn.AutoSize = True
        Me.rbLEDModeOn.Location = New System.Drawing.Point(114, 27)
        Me.rbLEDModeOn.Name = "rbLEDModeOn"
        Me.rbLEDModeOn.Size = New System.Drawing.Size(41, 17)
        Me.rbLEDModeOn.TabIndex = 1
        Me.rbLEDModeOn.TabStop = True
        Me.rbLEDModeOn.Text = "ON"
        Me.rbLEDModeOn.UseVisualStyleBackColor = True
        '
        'cmbDateFormat
        '
        Me.cmbDateFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDateFormat.FormattingEnabled = True
        Me.cmbDateFormat.Items.AddRange(New Object() {"Year Month Day", "Month Day Year", "Day Month Year"})
        Me.cmbDateFormat.Location = New System.Drawing.Point(16, 23)
        Me.cmbDateFormat.Name = "cmbDateFormat"
        Me.cmbDateFormat.Size = New System.Drawing.Size(152, 21)
        Me.cmbDateFormat.TabIndex = 0
        '
        'gbDateFormat
        '
        Me.gbDateFormat.Controls.Add(Me.cmbDateFormat)
        Me.gbDateFormat.Location = New System.Drawing.Point(215, 18)
        Me.gbDateFormat.Name = "gbDateFormat"
        Me.gbDateFormat.Size = New System.Drawing.Size(188, 61)
        Me.gbDateFormat.TabIndex = 3
        Me.gbDateFormat.TabStop = False
        Me.gbDateFormat.Text = "Date Format"
        '
        'rb24H
        '
        Me.rb24H.AutoSize = True
        Me.rb24H.Location = New System.Drawing.Point(114, 39)
        Me.rb24H.Name = "rb24H"
        Me.rb24H.Size = New System.Drawing.Size(43, 17)
        Me.rb24H.TabIndex = 1
        Me.rb24H.TabStop = True
        Me.rb24H.Text = "24h"
        Me.rb24H.UseVisualStyleBackColor = True
        '
        'rb12H
        '
        Me.rb12H.AutoSize = True
        Me.rb12H.Location = New System.Drawing.Point(31, 39)
        Me.rb12H.Name = "rb12H"
        Me.rb12H.Size = New System.Drawing.Size(43, 17)
        Me.rb12H.TabIndex = 0
        Me.rb12H.TabStop = True
        Me.rb12H.Text = "12h"
        Me.rb12H.UseVisualStyleBackColor = True
        '
        'gbClockFormat
        '
        Me.gbClockFormat.Controls.Add(Me.rb24H)
        Me.gbClockFormat.Controls.Add(Me.rb12H)
        Me.gbClockFormat.Location = New System.Drawing.Point(215, 94)
        Me.gbClockFormat.Name = "gbClockFormat"
        Me.gbClockFormat.Size = New System.Drawing.Size(188, 87)
        Me.gbClockFormat.TabIndex = 4
        Me.gbClockFormat.TabStop = False
        Me.gbClockFormat.Text = "Clock Format"
        '
        'cmbLanguage
        '
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Location = New System.Drawing.Point(16, 23)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(152, 21)
        Me.cmbLanguage.TabIndex = 0
        '
        'gbLanguage
        '
        Me.gbLanguage.Controls.Add(Me.cmbLanguage)
        Me.gbLanguage.Location = New System.Drawing.Point(215, 196)
        Me.gbLanguage.Name = "gbLanguage"
        Me.gbLanguage.Size = New System.Drawing.Size(188, 61)
        Me.gbLanguage.TabIndex = 5
        Me.gbLanguage.TabStop = False
        Me.gbLanguage.Text = "Language"
        '
        'gbContrast
        '
        Me.gbContrast.Controls.Add(Me.DarkLabel)
        Me.gbContrast.Controls.Add(Me.LightLabel)
        Me.gbContrast.Controls.Add(Me.ContrastTrack)
        Me.gbContrast.Location = New System.Drawing.Point(19, 94)
        Me.gbContrast.Name = "gbContrast"
        Me.gbContrast.Size = New System.Drawing.Size(185, 87)
        Me.gbContrast.TabIndex = 1
        Me.gbContrast.TabStop = False
        Me.gbContrast.Text = "Contrast"
        '
        'DarkLabel
        '
        Me.DarkLabel.AutoSize = True
        Me.DarkLabel.Location = New System.Drawing.Point(149, 60)
        Me.DarkLabel.Name = "DarkLabel"
        Me.DarkLabel.Size = New System.Drawing.Size(30, 13)
        Me.DarkLabel.TabIndex = 3
        Me.DarkLabel.Text = "Dark"
        '
        'LightLabel
        '
        Me.LightLabel.AutoSize = True
        Me.LightLabel.Location = New System.Drawing.Point(3, 60)
        Me.LightLabel.Name = "LightLabel"
        Me.LightLabel.Size = New System.Drawing.Size(30, 13)
        Me.LightLabel.TabIndex = 2
        Me.LightLabel.Text = "Light"
        '
        'ContrastTrack
        '
        Me.ContrastTrack.Location = New System.Drawing.Point(6, 24)
        Me.ContrastTrack.Name = "ContrastTrack"
        Me.ContrastTrack.Size = New System.Drawing.Size(173, 45)
        Me.ContrastTrack.TabIndex = 1
        '
        'ucDisplay5000
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.gbContrast)
        Me.Controls.Add(Me.gbDisplayArea)
        Me.Controls.Add(Me.gbBacklight)
        Me.Controls.Add(Me.gbLEDMode)
        Me.Controls.Add(Me.gbDateFormat)
        Me.Controls.Add(Me.gbClockFormat)
        Me.Controls.Add(Me.gbLanguage)
        Me.Name = "ucDisplay5000"
        Me.Size = New System.Drawing.Size(422, 447)
        Me.gbDisplayArea.ResumeLayout(False)
        Me.gbDisplayArea.PerformLayout()
        Me.gbBacklight.ResumeLayout(False)
        Me.gbBacklight.PerformLayout()
        Me.gbLEDMode.ResumeLayout(False)
        Me.gbLEDMode.PerformLayout()
        Me.gbDateFormat.ResumeLayout(False)
        Me.gbClockFormat.ResumeLayout(False)
        Me.gbClockFormat.PerformLayout()
        Me.gbLanguage.ResumeLayout(False)
        Me.gbContrast.ResumeLayout(False)
        Me.gbContrast.PerformLayout()
        CType(Me.ContrastTrack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblLowerArea As System.Windows.Forms.Label
    Friend WithEvents cmbLowerArea As System.Windows.Forms.ComboBox
    Friend WithEvents lblUpperArea As System.Windows.Forms.Label
    Friend WithEvents cmbUpperArea As System.Windows.Forms.ComboBox
    Friend WithEvents gbDisplayArea As System.Windows.Forms.GroupBox
    Private WithEvents gbBacklight As System.Windows.Forms.GroupBox
    Friend WithEvents rbLEDModeOff As System.Windows.Forms.RadioButton
    Friend WithEvents rbLEDModeOn As System.Windows.Forms.RadioButton
    Friend WithEvents cmbDateFormat As System.Windows.Forms.ComboBox
    Private WithEvents gbDateFormat As System.Windows.Forms.GroupBox
    Friend WithEvents rb24H As System.Windows.Forms.RadioButton
    Friend WithEvents rb12H As System.Windows.Forms.RadioButton
    Private WithEvents gbClockFormat As System.Windows.Forms.GroupBox
    Friend WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Private WithEvents gbLanguage As System.Windows.Forms.GroupBox
    Private WithEvents gbContrast As System.Windows.Forms.GroupBox
    Private WithEvents DarkLabel As System.Windows.Forms.Label
    Private WithEvents LightLabel As System.Windows.Forms.Label
    Friend WithEvents rbBacklightON As System.Windows.Forms.RadioButton
    Friend WithEvents rbBacklightOFF As System.Windows.Forms.RadioButton
    Friend WithEvents ContrastTrack As System.Windows.Forms.TrackBar
    Friend WithEvents gbLEDMode As System.Windows.Forms.GroupBox

End Class
