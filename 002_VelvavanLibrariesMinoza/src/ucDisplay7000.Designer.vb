<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDisplay7000
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.gbLanguage = New System.Windows.Forms.GroupBox()
        Me.cmbLanguage = New System.Windows.Forms.ComboBox()
        Me.gbClockFormat = New System.Windows.Forms.GroupBox()
        Me.rb24H = New System.Windows.Forms.RadioButton()
        Me.rb12H = New System.Windows.Forms.RadioButton()
        Me.gbDateFormat = New System.Windows.Forms.GroupBox()
        Me.cmbDateFormat = New System.Windows.Forms.ComboBox()
        Me.gbLEDMode = New System.Windows.Forms.GroupBox()
        Me.rbLEDModeOn = New System.Windows.Forms.RadioButton()
        Me.rbLEDModeOff = New System.Windows.Forms.RadioButton()
        Me.gbBacklight = New System.Windows.Forms.GroupBox()
        Me.lblBrightness = New System.Windows.Forms.Label()
        Me.numBrightness = New System.Windows.Forms.NumericUpDown()
        Me.lblDimLightTime = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbDimLight = New System.Windows.Forms.ComboBox()
        Me.cmbLightTime = New System.Windows.Forms.ComboBox()
        Me.gbDisplayArea = New System.Windows.Forms.GroupBox()
        Me.lblLowerArea = New System.Windows.Forms.Label()
        Me.cmbLowerArea = New System.Windows.Forms.ComboBox()
        Me.lblMiddleArea = New System.Windows.Forms.Label()
        Me.lblUpperArea = New System.Windows.Forms.Label()
        Me.cmbMiddleArea = New System.Windows.Forms.ComboBox()
        Me.cmbUpperArea = New System.Windows.Forms.ComboBox()
        Me.gbLanguage.SuspendLayout()
        Me.gbClockFormat.SuspendLayout()
        Me.gbDateFormat.SuspendLayout()
        Me.gbLEDMode.SuspendLayout()
        Me.gbBacklight.SuspendLayout()
        CType(Me.numBrightness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDisplayArea.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbLanguage
        '
        Me.gbLanguage.Controls.Add(Me.cmbLanguage)
        Me.gbLanguage.Location = New System.Drawing.Point(215, 162)
        Me.gbLanguage.Name = "gbLanguage"
        Me.gbLanguage.Size = New System.Drawing.Size(188, 61)
        Me.gbLanguage.TabIndex = 4
        Me.gbLanguage.TabStop = False
        Me.gbLanguage.Text = "Language"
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
        'gbClockFormat
        '
        Me.gbClockFormat.Controls.Add(Me.rb24H)
        Me.gbClockFormat.Controls.Add(Me.rb12H)
        Me.gbClockFormat.Location = New System.Drawing.Point(215, 85)
        Me.gbClockFormat.Name = "gbClockFormat"
        Me.gbClockFormat.Size = New System.Drawing.Size(188, 61)
        Me.gbClockFormat.TabIndex = 3
        Me.gbClockFormat.TabStop = False
        Me.gbClockFormat.Text = "Clock Format"
        '
        'rb24H
        '
        Me.rb24H.AutoSize = True
        Me.rb24H.Location = New System.Drawing.Point(114, 28)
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
        Me.rb12H.Location = New System.Drawing.Point(31, 28)
        Me.rb12H.Name = "rb12H"
        Me.rb12H.Size = New System.Drawing.Size(43, 17)
        Me.rb12H.TabIndex = 0
        Me.rb12H.TabStop = True
        Me.rb12H.Text = "12h"
        Me.rb12H.UseVisualStyleBackColor = True
        '
        'gbDateFormat
        '
        Me.gbDateFormat.Controls.Add(Me.cmbDateFormat)
        Me.gbDateFormat.Location = New System.Drawing.Point(215, 18)
        Me.gbDateFormat.Name = "gbDateFormat"
        Me.gbDateFormat.Size = New System.Drawing.Size(188, 61)
        Me.gbDateFormat.TabIndex = 2
        Me.gbDateFormat.TabStop = False
        Me.gbDateFormat.Text = "Date Format"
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
        'gbLEDMode
        '
        Me.gbLEDMode.Controls.Add(Me.rbLEDModeOn)
        Me.gbLEDMode.Controls.Add(Me.rbLEDModeOff)
        Me.gbLEDMode.Location = New System.Drawing.Point(19, 162)
        Me.gbLEDMode.Name = "gbLEDMode"
        Me.gbLEDMode.Size = New System.Drawing.Size(185, 61)
        Me.gbLEDMode.TabIndex = 1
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
        'gbBacklight
        '
        Me.gbBacklight.Controls.Add(Me.lblBrightness)
        Me.gbBacklight.Controls.Add(Me.numBrightness)
        Me.gbBacklight.Controls.Add(Me.lblDimLightTime)
        Me.gbBacklight.Controls.Add(Me.Label1)
        Me.gbBacklight.Controls.Add(Me.cmbDimLight)
        Me.gbBacklight.Controls.Add(Me.cmbLightTime)
        Me.gbBacklight.Location = New System.Drawing.Point(19, 18)
        Me.gbBacklight.Name = "gbBacklight"
        Me.gbBacklight.Size = New System.Drawing.Size(185, 128)
        Me.gbBacklight.TabIndex = 0
        Me.gbBacklight.TabStop = False
        Me.gbBacklight.Text = "Backlight"
        '
        'lblBrightness
        '
        Me.lblBrightness.AutoSize = True
        Me.lblBrightness.Location = New System.Drawing.Point(6, 96)
        Me.lblBrightness.Name = "lblBrightness"
        Me.lblBrightness.Size = New System.Drawing.Size(56, 13)
        Me.lblBrightness.TabIndex = 4
        Me.lblBrightness.Text = "Brightness"
        '
        'numBrightness
        '
        Me.numBrightness.Location = New System.Drawing.Point(89, 91)
        Me.numBrightness.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.numBrightness.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numBrightness.Name = "numBrightness"
        Me.numBrightness.Size = New System.Drawing.Size(82, 20)
        Me.numBrightness.TabIndex = 5
        Me.numBrightness.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDimLightTime
        '
        Me.lblDimLightTime.AutoSize = True
        Me.lblDimLightTime.Location = New System.Drawing.Point(6, 60)
        Me.lblDimLightTime.Name = "lblDimLightTime"
        Me.lblDimLightTime.Size = New System.Drawing.Size(77, 13)
        Me.lblDimLightTime.TabIndex = 2
        Me.lblDimLightTime.Text = "Dim Light Time"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Lighting Time"
        '
        'cmbDimLight
        '
        Me.cmbDimLight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDimLight.FormattingEnabled = True
        Me.cmbDimLight.Items.AddRange(New Object() {"30 seconds", "1 minute", "2 minutes", "5 minutes", "Always ON"})
        Me.cmbDimLight.Location = New System.Drawing.Point(89, 57)
        Me.cmbDimLight.Name = "cmbDimLight"
        Me.cmbDimLight.Size = New System.Drawing.Size(82, 21)
        Me.cmbDimLight.TabIndex = 3
        '
        'cmbLightTime
        '
        Me.cmbLightTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLightTime.FormattingEnabled = True
        Me.cmbLightTime.Items.AddRange(New Object() {"5 seconds", "10 seconds", "30 seconds", "1 minute"})
        Me.cmbLightTime.Location = New System.Drawing.Point(89, 23)
        Me.cmbLightTime.Name = "cmbLightTime"
        Me.cmbLightTime.Size = New System.Drawing.Size(82, 21)
        Me.cmbLightTime.TabIndex = 1
        '
        'gbDisplayArea
        '
        Me.gbDisplayArea.Controls.Add(Me.lblLowerArea)
        Me.gbDisplayArea.Controls.Add(Me.cmbLowerArea)
        Me.gbDisplayArea.Controls.Add(Me.lblMiddleArea)
        Me.gbDisplayArea.Controls.Add(Me.lblUpperArea)
        Me.gbDisplayArea.Controls.Add(Me.cmbMiddleArea)
        Me.gbDisplayArea.Controls.Add(Me.cmbUpperArea)
        Me.gbDisplayArea.Location = New System.Drawing.Point(19, 239)
        Me.gbDisplayArea.Name = "gbDisplayArea"
        Me.gbDisplayArea.Size = New System.Drawing.Size(384, 152)
        Me.gbDisplayArea.TabIndex = 5
        Me.gbDisplayArea.TabStop = False
        Me.gbDisplayArea.Text = "Device Display Areas"
        '
        'lblLowerArea
        '
        Me.lblLowerArea.AutoSize = True
        Me.lblLowerArea.Location = New System.Drawing.Point(40, 113)
        Me.lblLowerArea.Name = "lblLowerArea"
        Me.lblLowerArea.Size = New System.Drawing.Size(61, 13)
        Me.lblLowerArea.TabIndex = 4
        Me.lblLowerArea.Text = "Lower Area"
        '
        'cmbLowerArea
        '
        Me.cmbLowerArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLowerArea.FormattingEnabled = True
        Me.cmbLowerArea.Location = New System.Drawing.Point(123, 110)
        Me.cmbLowerArea.Name = "cmbLowerArea"
        Me.cmbLowerArea.Size = New System.Drawing.Size(215, 21)
        Me.cmbLowerArea.TabIndex = 5
        '
        'lblMiddleArea
        '
        Me.lblMiddleArea.AutoSize = True
        Me.lblMiddleArea.Location = New System.Drawing.Point(40, 72)
        Me.lblMiddleArea.Name = "lblMiddleArea"
        Me.lblMiddleArea.Size = New System.Drawing.Size(63, 13)
        Me.lblMiddleArea.TabIndex = 2
        Me.lblMiddleArea.Text = "Middle Area"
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
        'cmbMiddleArea
        '
        Me.cmbMiddleArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMiddleArea.FormattingEnabled = True
        Me.cmbMiddleArea.Location = New System.Drawing.Point(123, 69)
        Me.cmbMiddleArea.Name = "cmbMiddleArea"
        Me.cmbMiddleArea.Size = New System.Drawing.Size(215, 21)
        Me.cmbMiddleArea.TabIndex = 3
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
        'ucDisplay7000
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.gbDisplayArea)
        Me.Controls.Add(Me.gbLanguage)
        Me.Controls.Add(Me.gbClockFormat)
        Me.Controls.Add(Me.gbDateFormat)
        Me.Controls.Add(Me.gbLEDMode)
        Me.Controls.Add(Me.gbBacklight)
        Me.Name = "ucDisplay7000"
        Me.Size = New System.Drawing.Size(422, 447)
        Me.gbLanguage.ResumeLayout(False)
        Me.gbClockFormat.ResumeLayout(False)
        Me.gbClockFormat.PerformLayout()
        Me.gbDateFormat.ResumeLayout(False)
        Me.gbLEDMode.ResumeLayout(False)
        Me.gbLEDMode.PerformLayout()
        Me.gbBacklight.ResumeLayout(False)
        Me.gbBacklight.PerformLayout()
        CType(Me.numBrightness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDisplayArea.ResumeLayout(False)
        Me.gbDisplayArea.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents gbLanguage As System.Windows.Forms.GroupBox
    Private WithEvents gbClockFormat As System.Windows.Forms.GroupBox
    Private WithEvents gbDateFormat As System.Windows.Forms.GroupBox
    Private WithEvents gbLEDMode As System.Windows.Forms.GroupBox
    Private WithEvents gbBacklight As System.Windows.Forms.GroupBox
    Friend WithEvents lblBrightness As System.Windows.Forms.Label
    Friend WithEvents lblDimLightTime As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbDisplayArea As System.Windows.Forms.GroupBox
    Friend WithEvents lblLowerArea As System.Windows.Forms.Label
    Friend WithEvents lblMiddleArea As System.Windows.Forms.Label
    Friend WithEvents lblUpperArea As System.Windows.Forms.Label
    Friend WithEvents cmbDateFormat As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLowerArea As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMiddleArea As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUpperArea As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents rb24H As System.Windows.Forms.RadioButton
    Friend WithEvents rb12H As System.Windows.Forms.RadioButton
    Friend WithEvents rbLEDModeOn As System.Windows.Forms.RadioButton
    Friend WithEvents rbLEDModeOff As System.Windows.Forms.RadioButton
    Friend WithEvents numBrightness As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbDimLight As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLightTime As System.Windows.Forms.ComboBox

End Class
