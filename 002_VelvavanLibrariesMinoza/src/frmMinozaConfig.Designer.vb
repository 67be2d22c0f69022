<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMinozaConfig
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
        Me.TableLayoutPanelMain = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.TabControlMain = New System.Windows.Forms.TabControl()
        Me.tpGeneral = New System.Windows.Forms.TabPage()
        Me.gbJobNumber = New System.Windows.Forms.GroupBox()
        Me.lblJobNumberRange = New System.Windows.Forms.Label()
        Me.numJobNumber = New System.Windows.Forms.NumericUpDown()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.gbSplashMessage = New System.Windows.Forms.GroupBox()
        Me.txtCustom = New System.Windows.Forms.TextBox()
        Me.rbCustom = New System.Windows.Forms.RadioButton()
        Me.rbTimeOfDay = New System.Windows.Forms.RadioButton()
        Me.gbPermission = New System.Windows.Forms.GroupBox()
        Me.chkDisableRewind = New System.Windows.Forms.CheckBox()
        Me.chkDisableMenu = New System.Windows.Forms.CheckBox()
        Me.chkDisableErase = New System.Windows.Forms.CheckBox()
        Me.gbAlarm = New System.Windows.Forms.GroupBox()
        Me.chkAlarmRecording = New System.Windows.Forms.CheckBox()
        Me.chkAlarmButton = New System.Windows.Forms.CheckBox()
        Me.chkAlarmPreEnd = New System.Windows.Forms.CheckBox()
        Me.chkAlarmNotification = New System.Windows.Forms.CheckBox()
        Me.chkAlarmError = New System.Windows.Forms.CheckBox()
        Me.gbSlideSwitchGuide = New System.Windows.Forms.GroupBox()
        Me.rbSlideSwitchGuideOn = New System.Windows.Forms.RadioButton()
        Me.rbSlideSwitchGuideOff = New System.Windows.Forms.RadioButton()
        Me.gbCardSelect = New System.Windows.Forms.GroupBox()
        Me.chkDisableSD = New System.Windows.Forms.CheckBox()
        Me.rbSD = New System.Windows.Forms.RadioButton()
        Me.rbMicroSD = New System.Windows.Forms.RadioButton()
        Me.gbBeep = New System.Windows.Forms.GroupBox()
        Me.rbBeepOn = New System.Windows.Forms.RadioButton()
        Me.rbBeepOff = New System.Windows.Forms.RadioButton()
        Me.gbPowerSave = New System.Windows.Forms.GroupBox()
        Me.rbPowerSave60 = New System.Windows.Forms.RadioButton()
        Me.rbPowerSave30 = New System.Windows.Forms.RadioButton()
        Me.rbPowerSave10 = New System.Windows.Forms.RadioButton()
        Me.rbPowerSave5 = New System.Windows.Forms.RadioButton()
        Me.rbPowerSaveOff = New System.Windows.Forms.RadioButton()
        Me.gbUSB = New System.Windows.Forms.GroupBox()
        Me.rbComposite = New System.Windows.Forms.RadioButton()
        Me.rbStorage = New System.Windows.Forms.RadioButton()
        Me.tpPlaybackRecording = New System.Windows.Forms.TabPage()
        Me.gbPlayback = New System.Windows.Forms.GroupBox()
        Me.gbCueReview = New System.Windows.Forms.GroupBox()
        Me.grpCueReviewSpeed = New System.Windows.Forms.GroupBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.trckSpeed = New System.Windows.Forms.TrackBar()
        Me.grpCueReviewSound = New System.Windows.Forms.GroupBox()
        Me.rbCueSoundOn = New System.Windows.Forms.RadioButton()
        Me.rbCueSoundOff = New System.Windows.Forms.RadioButton()
        Me.gbRecording = New System.Windows.Forms.GroupBox()
        Me.gbDownloadFiles = New System.Windows.Forms.GroupBox()
        Me.rbDownloadEOL = New System.Windows.Forms.RadioButton()
        Me.rbDownloadAll = New System.Windows.Forms.RadioButton()
        Me.gbRecMode = New System.Windows.Forms.GroupBox()
        Me.cmbRecFunction = New System.Windows.Forms.ComboBox()
        Me.gbDSSMode = New System.Windows.Forms.GroupBox()
        Me.rbDSSPro = New System.Windows.Forms.RadioButton()
        Me.rbClassicDSS = New System.Windows.Forms.RadioButton()
        Me.gbRecFormat = New System.Windows.Forms.GroupBox()
        Me.rbRecFormatSP = New System.Windows.Forms.RadioButton()
        Me.rbRecFormatQP = New System.Windows.Forms.RadioButton()
        Me.gbMicSensitivity = New System.Windows.Forms.GroupBox()
        Me.rbConference = New System.Windows.Forms.RadioButton()
        Me.rbDictation = New System.Windows.Forms.RadioButton()
        Me.gbVCVAmode = New System.Windows.Forms.GroupBox()
        Me.rbVCVAOn = New System.Windows.Forms.RadioButton()
        Me.rbVCVAOff = New System.Windows.Forms.RadioButton()
        Me.tpDisplay = New System.Windows.Forms.TabPage()
        Me.UcDisplay5000 = New Velvavan.Libraries.Minoza.ucDisplay5000()
        Me.UcDisplay7000 = New Velvavan.Libraries.Minoza.ucDisplay7000()
        Me.tpSecurity = New System.Windows.Forms.TabPage()
        Me.gbDeviceLock = New System.Windows.Forms.GroupBox()
        Me.numMaxAttempts = New System.Windows.Forms.NumericUpDown()
        Me.lblMaximumAttempts = New System.Windows.Forms.Label()
        Me.rbPowerSave = New System.Windows.Forms.RadioButton()
        Me.rbPowerOn = New System.Windows.Forms.RadioButton()
        Me.lblPromptForDevice = New System.Windows.Forms.Label()
        Me.chkDeviceLock = New System.Windows.Forms.CheckBox()
        Me.gbPINCode = New System.Windows.Forms.GroupBox()
        Me.btnPinCode = New System.Windows.Forms.Button()
        Me.ExplainLabel = New System.Windows.Forms.Label()
        Me.tpAuthorList = New System.Windows.Forms.TabPage()
        Me.UcAuthorList = New Velvavan.Libraries.Minoza.ucAuthorList()
        Me.tpWorkTypeList = New System.Windows.Forms.TabPage()
        Me.UcWorktypeList = New Velvavan.Libraries.Minoza.ucWorktypeList()
        Me.tpFolders = New System.Windows.Forms.TabPage()
        Me.UcFolderPage = New Velvavan.Libraries.Minoza.ucFolderPage()
        Me.tpButtons = New System.Windows.Forms.TabPage()
        Me.UcButtons = New Velvavan.Libraries.Minoza.ucButtons()
        Me.tpHandsFree = New System.Windows.Forms.TabPage()
        Me.UcHandsFree = New Velvavan.Libraries.Minoza.ucHandsFree()
        Me.tpDeviceInfo = New System.Windows.Forms.TabPage()
        Me.gbDevice = New System.Windows.Forms.GroupBox()
        Me.txtMode = New System.Windows.Forms.TextBox()
        Me.gbButtonType = New System.Windows.Forms.GroupBox()
        Me.rbSlide = New System.Windows.Forms.RadioButton()
        Me.rbPush = New System.Windows.Forms.RadioButton()
        Me.txtDeviceType = New System.Windows.Forms.TextBox()
        Me.txtVersion = New System.Windows.Forms.TextBox()
        Me.txtSerialNo = New System.Windows.Forms.TextBox()
        Me.txtProductID = New System.Windows.Forms.TextBox()
        Me.txtVenderID = New System.Windows.Forms.TextBox()
        Me.txtProduct = New System.Windows.Forms.TextBox()
        Me.txtManufacture = New System.Windows.Forms.TextBox()
        Me.gbSupportMode = New System.Windows.Forms.GroupBox()
        Me.chkHID = New System.Windows.Forms.CheckBox()
        Me.chkAudio = New System.Windows.Forms.CheckBox()
        Me.chkStorage = New System.Windows.Forms.CheckBox()
        Me.DeviceTypeLabel = New System.Windows.Forms.Label()
        Me.ModeLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.SerialNoLabel = New System.Windows.Forms.Label()
        Me.ProductIDLabel = New System.Windows.Forms.Label()
        Me.VenderIDLabel = New System.Windows.Forms.Label()
        Me.ProductLabel = New System.Windows.Forms.Label()
        Me.ManufactureLabel = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.TableLayoutPanelMain.SuspendLayout()
        Me.TabControlMain.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.gbJobNumber.SuspendLayout()
        CType(Me.numJobNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSplashMessage.SuspendLayout()
        Me.gbPermission.SuspendLayout()
        Me.gbAlarm.SuspendLayout()
        Me.gbSlideSwitchGuide.SuspendLayout()
        Me.gbCardSelect.SuspendLayout()
        Me.gbBeep.SuspendLayout()
        Me.gbPowerSave.SuspendLayout()
        Me.gbUSB.SuspendLayout()
        Me.tpPlaybackRecording.SuspendLayout()
        Me.gbPlayback.SuspendLayout()
        Me.gbCueReview.SuspendLayout()
        Me.grpCueReviewSpeed.SuspendLayout()
        CType(Me.trckSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCueReviewSound.SuspendLayout()
        Me.gbRecording.SuspendLayout()
        Me.gbDownloadFiles.SuspendLayout()
        Me.gbRecMode.SuspendLayout()
        Me.gbDSSMode.SuspendLayout()
        Me.gbRecFormat.SuspendLayout()
        Me.gbMicSensitivity.SuspendLayout()
        Me.gbVCVAmode.SuspendLayout()
        Me.tpDisplay.SuspendLayout()
        Me.tpSecurity.SuspendLayout()
        Me.gbDeviceLock.SuspendLayout()
        CType(Me.numMaxAttempts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPINCode.SuspendLayout()
        Me.tpAuthorList.SuspendLayout()
        Me.tpWorkTypeList.SuspendLayout()
        Me.tpFolders.SuspendLayout()
        Me.tpButtons.SuspendLayout()
        Me.tpHandsFree.SuspendLayout()
        Me.tpDeviceInfo.SuspendLayout()
        Me.gbDevice.SuspendLayout()
        Me.gbButtonType.SuspendLayout()
        Me.gbSupportMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelMain
        '
        Me.TableLayoutPanelMain.ColumnCount = 3
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelMain.Controls.Add(Me.btnHelp, 0, 1)
        Me.TableLayoutPanelMain.Controls.Add(Me.TabControlMain, 0, 0)
        Me.TableLayoutPanelMain.Controls.Add(Me.btnOK, 2, 1)
        Me.TableLayoutPanelMain.Controls.Add(Me.btnCancel, 1, 1)
        Me.TableLayoutPanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelMain.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelMain.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelMain.Name = "TableLayoutPanelMain"
        Me.TableLayoutPanelMain.RowCount = 2
        Me.TableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelMain.Size = New System.Drawing.Size(448, 541)
        Me.TableLayoutPanelMain.TabIndex = 0
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnHelp.Location = New System.Drawing.Point(8, 505)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(8, 0, 0, 8)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(105, 28)
        Me.btnHelp.TabIndex = 3
        Me.btnHelp.Text = "&Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'TabControlMain
        '
        Me.TableLayoutPanelMain.SetColumnSpan(Me.TabControlMain, 3)
        Me.TabControlMain.Controls.Add(Me.tpGeneral)
        Me.TabControlMain.Controls.Add(Me.tpPlaybackRecording)
        Me.TabControlMain.Controls.Add(Me.tpDisplay)
        Me.TabControlMain.Controls.Add(Me.tpSecurity)
        Me.TabControlMain.Controls.Add(Me.tpAuthorList)
        Me.TabControlMain.Controls.Add(Me.tpWorkTypeList)
        Me.TabControlMain.Controls.Add(Me.tpFolders)
        Me.TabControlMain.Controls.Add(Me.tpButtons)
        Me.TabControlMain.Controls.Add(Me.tpHandsFree)
        Me.TabControlMain.Controls.Add(Me.tpDeviceInfo)
        Me.TabControlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlMain.Location = New System.Drawing.Point(6, 6)
        Me.TabControlMain.Margin = New System.Windows.Forms.Padding(6)
        Me.TabControlMain.Multiline = True
        Me.TabControlMain.Name = "TabControlMain"
        Me.TabControlMain.SelectedIndex = 0
        Me.TabControlMain.Size = New System.Drawing.Size(436, 493)
        Me.TabControlMain.TabIndex = 0
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.gbJobNumber)
        Me.tpGeneral.Controls.Add(Me.btnExport)
        Me.tpGeneral.Controls.Add(Me.btnImport)
        Me.tpGeneral.Controls.Add(Me.gbSplashMessage)
        Me.tpGeneral.Controls.Add(Me.gbPermission)
        Me.tpGeneral.Controls.Add(Me.gbAlarm)
        Me.tpGeneral.Controls.Add(Me.gbSlideSwitchGuide)
        Me.tpGeneral.Controls.Add(Me.gbCardSelect)
        Me.tpGeneral.Controls.Add(Me.gbBeep)
        Me.tpGeneral.Controls.Add(Me.gbPowerSave)
        Me.tpGeneral.Controls.Add(Me.gbUSB)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 40)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneral.Size = New System.Drawing.Size(428, 449)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Tag = "general"
        Me.tpGeneral.Text = "General"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'gbJobNumber
        '
        Me.gbJobNumber.Controls.Add(Me.lblJobNumberRange)
        Me.gbJobNumber.Controls.Add(Me.numJobNumber)
        Me.gbJobNumber.Location = New System.Drawing.Point(24, 386)
        Me.gbJobNumber.Name = "gbJobNumber"
        Me.gbJobNumber.Size = New System.Drawing.Size(180, 50)
        Me.gbJobNumber.TabIndex = 4
        Me.gbJobNumber.TabStop = False
        Me.gbJobNumber.Text = "JobNumber"
        '
        'lblJobNumberRange
        '
        Me.lblJobNumberRange.AutoSize = True
        Me.lblJobNumberRange.Location = New System.Drawing.Point(103, 24)
        Me.lblJobNumberRange.Name = "lblJobNumberRange"
        Me.lblJobNumberRange.Size = New System.Drawing.Size(46, 13)
        Me.lblJobNumberRange.TabIndex = 1
        Me.lblJobNumberRange.Text = "(1-9999)"
        '
        'numJobNumber
        '
        Me.numJobNumber.Location = New System.Drawing.Point(21, 20)
        Me.numJobNumber.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numJobNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numJobNumber.Name = "numJobNumber"
        Me.numJobNumber.Size = New System.Drawing.Size(76, 20)
        Me.numJobNumber.TabIndex = 0
        Me.numJobNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnExport
        '
        Me.btnExport.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnExport.Location = New System.Drawing.Point(313, 413)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(87, 24)
        Me.btnExport.TabIndex = 10
        Me.btnExport.Text = "&Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnImport.Location = New System.Drawing.Point(220, 413)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(87, 24)
        Me.btnImport.TabIndex = 9
        Me.btnImport.Text = "&Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'gbSplashMessage
        '
        Me.gbSplashMessage.Controls.Add(Me.txtCustom)
        Me.gbSplashMessage.Controls.Add(Me.rbCustom)
        Me.gbSplashMessage.Controls.Add(Me.rbTimeOfDay)
        Me.gbSplashMessage.Location = New System.Drawing.Point(24, 256)
        Me.gbSplashMessage.Name = "gbSplashMessage"
        Me.gbSplashMessage.Size = New System.Drawing.Size(180, 124)
        Me.gbSplashMessage.TabIndex = 3
        Me.gbSplashMessage.TabStop = False
        Me.gbSplashMessage.Text = "Splash Message"
        '
        'txtCustom
        '
        Me.txtCustom.Enabled = False
        Me.txtCustom.Location = New System.Drawing.Point(33, 91)
        Me.txtCustom.Name = "txtCustom"
        Me.txtCustom.Size = New System.Drawing.Size(120, 20)
        Me.txtCustom.TabIndex = 2
        '
        'rbCustom
        '
        Me.rbCustom.AutoSize = True
        Me.rbCustom.Location = New System.Drawing.Point(21, 60)
        Me.rbCustom.Name = "rbCustom"
        Me.rbCustom.Size = New System.Drawing.Size(60, 17)
        Me.rbCustom.TabIndex = 1
        Me.rbCustom.TabStop = True
        Me.rbCustom.Text = "Custom"
        Me.rbCustom.UseVisualStyleBackColor = True
        '
        'rbTimeOfDay
        '
        Me.rbTimeOfDay.AutoSize = True
        Me.rbTimeOfDay.Location = New System.Drawing.Point(21, 28)
        Me.rbTimeOfDay.Name = "rbTimeOfDay"
        Me.rbTimeOfDay.Size = New System.Drawing.Size(121, 17)
        Me.rbTimeOfDay.TabIndex = 0
        Me.rbTimeOfDay.TabStop = True
        Me.rbTimeOfDay.Text = "Time of day greeting"
        Me.rbTimeOfDay.UseVisualStyleBackColor = True
        '
        'gbPermission
        '
        Me.gbPermission.Controls.Add(Me.chkDisableRewind)
        Me.gbPermission.Controls.Add(Me.chkDisableMenu)
        Me.gbPermission.Controls.Add(Me.chkDisableErase)
        Me.gbPermission.Location = New System.Drawing.Point(220, 76)
        Me.gbPermission.Name = "gbPermission"
        Me.gbPermission.Size = New System.Drawing.Size(180, 98)
        Me.gbPermission.TabIndex = 6
        Me.gbPermission.TabStop = False
        Me.gbPermission.Text = "Accessibility"
        '
        'chkDisableRewind
        '
        Me.chkDisableRewind.AutoSize = True
        Me.chkDisableRewind.Location = New System.Drawing.Point(20, 70)
        Me.chkDisableRewind.Name = "chkDisableRewind"
        Me.chkDisableRewind.Size = New System.Drawing.Size(133, 17)
        Me.chkDisableRewind.TabIndex = 3
        Me.chkDisableRewind.Text = "Disable Rewind button"
        Me.chkDisableRewind.UseVisualStyleBackColor = True
        '
        'chkDisableMenu
        '
        Me.chkDisableMenu.AutoSize = True
        Me.chkDisableMenu.Location = New System.Drawing.Point(20, 46)
        Me.chkDisableMenu.Name = "chkDisableMenu"
        Me.chkDisableMenu.Size = New System.Drawing.Size(124, 17)
        Me.chkDisableMenu.TabIndex = 2
        Me.chkDisableMenu.Text = "Disable Menu button"
        Me.chkDisableMenu.UseVisualStyleBackColor = True
        '
        'chkDisableErase
        '
        Me.chkDisableErase.AutoSize = True
        Me.chkDisableErase.Location = New System.Drawing.Point(20, 23)
        Me.chkDisableErase.Name = "chkDisableErase"
        Me.chkDisableErase.Size = New System.Drawing.Size(124, 17)
        Me.chkDisableErase.TabIndex = 1
        Me.chkDisableErase.Text = "Disable Erase button"
        Me.chkDisableErase.UseVisualStyleBackColor = True
        '
        'gbAlarm
        '
        Me.gbAlarm.Controls.Add(Me.chkAlarmRecording)
        Me.gbAlarm.Controls.Add(Me.chkAlarmButton)
        Me.gbAlarm.Controls.Add(Me.chkAlarmPreEnd)
        Me.gbAlarm.Controls.Add(Me.chkAlarmNotification)
        Me.gbAlarm.Controls.Add(Me.chkAlarmError)
        Me.gbAlarm.Location = New System.Drawing.Point(220, 256)
        Me.gbAlarm.Name = "gbAlarm"
        Me.gbAlarm.Size = New System.Drawing.Size(180, 151)
        Me.gbAlarm.TabIndex = 8
        Me.gbAlarm.TabStop = False
        Me.gbAlarm.Text = "Alarm"
        '
        'chkAlarmRecording
        '
        Me.chkAlarmRecording.AutoSize = True
        Me.chkAlarmRecording.Location = New System.Drawing.Point(26, 127)
        Me.chkAlarmRecording.Name = "chkAlarmRecording"
        Me.chkAlarmRecording.Size = New System.Drawing.Size(127, 17)
        Me.chkAlarmRecording.TabIndex = 4
        Me.chkAlarmRecording.Text = "Recording Start/Stop"
        Me.chkAlarmRecording.UseVisualStyleBackColor = True
        '
        'chkAlarmButton
        '
        Me.chkAlarmButton.AutoSize = True
        Me.chkAlarmButton.Location = New System.Drawing.Point(26, 73)
        Me.chkAlarmButton.Name = "chkAlarmButton"
        Me.chkAlarmButton.Size = New System.Drawing.Size(106, 17)
        Me.chkAlarmButton.TabIndex = 2
        Me.chkAlarmButton.Text = "Button Operation"
        Me.chkAlarmButton.UseVisualStyleBackColor = True
        '
        'chkAlarmPreEnd
        '
        Me.chkAlarmPreEnd.AutoSize = True
        Me.chkAlarmPreEnd.Location = New System.Drawing.Point(26, 46)
        Me.chkAlarmPreEnd.Name = "chkAlarmPreEnd"
        Me.chkAlarmPreEnd.Size = New System.Drawing.Size(63, 17)
        Me.chkAlarmPreEnd.TabIndex = 1
        Me.chkAlarmPreEnd.Text = "Pre-end"
        Me.chkAlarmPreEnd.UseVisualStyleBackColor = True
        '
        'chkAlarmNotification
        '
        Me.chkAlarmNotification.AutoSize = True
        Me.chkAlarmNotification.Location = New System.Drawing.Point(26, 100)
        Me.chkAlarmNotification.Name = "chkAlarmNotification"
        Me.chkAlarmNotification.Size = New System.Drawing.Size(79, 17)
        Me.chkAlarmNotification.TabIndex = 3
        Me.chkAlarmNotification.Text = "Notification"
        Me.chkAlarmNotification.UseVisualStyleBackColor = True
        '
        'chkAlarmError
        '
        Me.chkAlarmError.AutoSize = True
        Me.chkAlarmError.Location = New System.Drawing.Point(26, 19)
        Me.chkAlarmError.Name = "chkAlarmError"
        Me.chkAlarmError.Size = New System.Drawing.Size(48, 17)
        Me.chkAlarmError.TabIndex = 0
        Me.chkAlarmError.Text = "Error"
        Me.chkAlarmError.UseVisualStyleBackColor = True
        '
        'gbSlideSwitchGuide
        '
        Me.gbSlideSwitchGuide.Controls.Add(Me.rbSlideSwitchGuideOn)
        Me.gbSlideSwitchGuide.Controls.Add(Me.rbSlideSwitchGuideOff)
        Me.gbSlideSwitchGuide.Location = New System.Drawing.Point(220, 20)
        Me.gbSlideSwitchGuide.Name = "gbSlideSwitchGuide"
        Me.gbSlideSwitchGuide.Size = New System.Drawing.Size(180, 50)
        Me.gbSlideSwitchGuide.TabIndex = 5
        Me.gbSlideSwitchGuide.TabStop = False
        Me.gbSlideSwitchGuide.Text = "Slide Switch Guide"
        '
        'rbSlideSwitchGuideOn
        '
        Me.rbSlideSwitchGuideOn.AutoSize = True
        Me.rbSlideSwitchGuideOn.Location = New System.Drawing.Point(96, 20)
        Me.rbSlideSwitchGuideOn.Name = "rbSlideSwitchGuideOn"
        Me.rbSlideSwitchGuideOn.Size = New System.Drawing.Size(41, 17)
        Me.rbSlideSwitchGuideOn.TabIndex = 2
        Me.rbSlideSwitchGuideOn.TabStop = True
        Me.rbSlideSwitchGuideOn.Text = "ON"
        Me.rbSlideSwitchGuideOn.UseVisualStyleBackColor = True
        '
        'rbSlideSwitchGuideOff
        '
        Me.rbSlideSwitchGuideOff.AutoSize = True
        Me.rbSlideSwitchGuideOff.Location = New System.Drawing.Point(13, 20)
        Me.rbSlideSwitchGuideOff.Name = "rbSlideSwitchGuideOff"
        Me.rbSlideSwitchGuideOff.Size = New System.Drawing.Size(45, 17)
        Me.rbSlideSwitchGuideOff.TabIndex = 1
        Me.rbSlideSwitchGuideOff.TabStop = True
        Me.rbSlideSwitchGuideOff.Text = "OFF"
        Me.rbSlideSwitchGuideOff.UseVisualStyleBackColor = True
        '
        'gbCardSelect
        '
        Me.gbCardSelect.Controls.Add(Me.chkDisableSD)
        Me.gbCardSelect.Controls.Add(Me.rbSD)
        Me.gbCardSelect.Controls.Add(Me.rbMicroSD)
        Me.gbCardSelect.Location = New System.Drawing.Point(220, 180)
        Me.gbCardSelect.Name = "gbCardSelect"
        Me.gbCardSelect.Size = New System.Drawing.Size(180, 70)
        Me.gbCardSelect.TabIndex = 7
        Me.gbCardSelect.TabStop = False
        Me.gbCardSelect.Text = "Card Select"
        '
        'chkDisableSD
        '
        Me.chkDisableSD.AutoSize = True
        Me.chkDisableSD.Location = New System.Drawing.Point(20, 44)
        Me.chkDisableSD.Name = "chkDisableSD"
        Me.chkDisableSD.Size = New System.Drawing.Size(122, 17)
        Me.chkDisableSD.TabIndex = 2
        Me.chkDisableSD.Text = "Disable SD card slot"
        Me.chkDisableSD.UseVisualStyleBackColor = True
        '
        'rbSD
        '
        Me.rbSD.AutoSize = True
        Me.rbSD.Location = New System.Drawing.Point(96, 21)
        Me.rbSD.Name = "rbSD"
        Me.rbSD.Size = New System.Drawing.Size(40, 17)
        Me.rbSD.TabIndex = 1
        Me.rbSD.TabStop = True
        Me.rbSD.Text = "SD"
        Me.rbSD.UseVisualStyleBackColor = True
        '
        'rbMicroSD
        '
        Me.rbMicroSD.AutoSize = True
        Me.rbMicroSD.Location = New System.Drawing.Point(13, 21)
        Me.rbMicroSD.Name = "rbMicroSD"
        Me.rbMicroSD.Size = New System.Drawing.Size(66, 17)
        Me.rbMicroSD.TabIndex = 0
        Me.rbMicroSD.TabStop = True
        Me.rbMicroSD.Text = "MicroSD"
        Me.rbMicroSD.UseVisualStyleBackColor = True
        '
        'gbBeep
        '
        Me.gbBeep.Controls.Add(Me.rbBeepOn)
        Me.gbBeep.Controls.Add(Me.rbBeepOff)
        Me.gbBeep.Location = New System.Drawing.Point(24, 20)
        Me.gbBeep.Name = "gbBeep"
        Me.gbBeep.Size = New System.Drawing.Size(180, 50)
        Me.gbBeep.TabIndex = 0
        Me.gbBeep.TabStop = False
        Me.gbBeep.Text = "Beep Sound"
        '
        'rbBeepOn
        '
        Me.rbBeepOn.AutoSize = True
        Me.rbBeepOn.Location = New System.Drawing.Point(96, 21)
        Me.rbBeepOn.Name = "rbBeepOn"
        Me.rbBeepOn.Size = New System.Drawing.Size(41, 17)
        Me.rbBeepOn.TabIndex = 1
        Me.rbBeepOn.TabStop = True
        Me.rbBeepOn.Text = "ON"
        Me.rbBeepOn.UseVisualStyleBackColor = True
        '
        'rbBeepOff
        '
        Me.rbBeepOff.AutoSize = True
        Me.rbBeepOff.Location = New System.Drawing.Point(13, 21)
        Me.rbBeepOff.Name = "rbBeepOff"
        Me.rbBeepOff.Size = New System.Drawing.Size(45, 17)
        Me.rbBeepOff.TabIndex = 0
        Me.rbBeepOff.TabStop = True
        Me.rbBeepOff.Text = "OFF"
        Me.rbBeepOff.UseVisualStyleBackColor = True
        '
        'gbPowerSave
        '
        Me.gbPowerSave.Controls.Add(Me.rbPowerSave60)
        Me.gbPowerSave.Controls.Add(Me.rbPowerSave30)
        Me.gbPowerSave.Controls.Add(Me.rbPowerSave10)
        Me.gbPowerSave.Controls.Add(Me.rbPowerSave5)
        Me.gbPowerSave.Controls.Add(Me.rbPowerSaveOff)
        Me.gbPowerSave.Location = New System.Drawing.Point(24, 76)
        Me.gbPowerSave.Name = "gbPowerSave"
        Me.gbPowerSave.Size = New System.Drawing.Size(180, 98)
        Me.gbPowerSave.TabIndex = 1
        Me.gbPowerSave.TabStop = False
        Me.gbPowerSave.Text = "Power Save"
        '
        'rbPowerSave60
        '
        Me.rbPowerSave60.AutoSize = True
        Me.rbPowerSave60.Location = New System.Drawing.Point(22, 72)
        Me.rbPowerSave60.Name = "rbPowerSave60"
        Me.rbPowerSave60.Size = New System.Drawing.Size(37, 17)
        Me.rbPowerSave60.TabIndex = 5
        Me.rbPowerSave60.TabStop = True
        Me.rbPowerSave60.Text = "1h"
        Me.rbPowerSave60.UseVisualStyleBackColor = True
        '
        'rbPowerSave30
        '
        Me.rbPowerSave30.AutoSize = True
        Me.rbPowerSave30.Location = New System.Drawing.Point(102, 48)
        Me.rbPowerSave30.Name = "rbPowerSave30"
        Me.rbPowerSave30.Size = New System.Drawing.Size(53, 17)
        Me.rbPowerSave30.TabIndex = 4
        Me.rbPowerSave30.TabStop = True
        Me.rbPowerSave30.Text = "30min"
        Me.rbPowerSave30.UseVisualStyleBackColor = True
        '
        'rbPowerSave10
        '
        Me.rbPowerSave10.AutoSize = True
        Me.rbPowerSave10.Location = New System.Drawing.Point(22, 48)
        Me.rbPowerSave10.Name = "rbPowerSave10"
        Me.rbPowerSave10.Size = New System.Drawing.Size(53, 17)
        Me.rbPowerSave10.TabIndex = 3
        Me.rbPowerSave10.TabStop = True
        Me.rbPowerSave10.Text = "10min"
        Me.rbPowerSave10.UseVisualStyleBackColor = True
        '
        'rbPowerSave5
        '
        Me.rbPowerSave5.AutoSize = True
        Me.rbPowerSave5.Location = New System.Drawing.Point(102, 24)
        Me.rbPowerSave5.Name = "rbPowerSave5"
        Me.rbPowerSave5.Size = New System.Drawing.Size(47, 17)
        Me.rbPowerSave5.TabIndex = 2
        Me.rbPowerSave5.TabStop = True
        Me.rbPowerSave5.Text = "5min"
        Me.rbPowerSave5.UseVisualStyleBackColor = True
        '
        'rbPowerSaveOff
        '
        Me.rbPowerSaveOff.AutoSize = True
        Me.rbPowerSaveOff.Location = New System.Drawing.Point(22, 24)
        Me.rbPowerSaveOff.Name = "rbPowerSaveOff"
        Me.rbPowerSaveOff.Size = New System.Drawing.Size(45, 17)
        Me.rbPowerSaveOff.TabIndex = 1
        Me.rbPowerSaveOff.TabStop = True
        Me.rbPowerSaveOff.Text = "OFF"
        Me.rbPowerSaveOff.UseVisualStyleBackColor = True
        '
        'gbUSB
        '
        Me.gbUSB.Controls.Add(Me.rbComposite)
        Me.gbUSB.Controls.Add(Me.rbStorage)
        Me.gbUSB.Location = New System.Drawing.Point(24, 180)
        Me.gbUSB.Name = "gbUSB"
        Me.gbUSB.Size = New System.Drawing.Size(180, 70)
        Me.gbUSB.TabIndex = 2
        Me.gbUSB.TabStop = False
        Me.gbUSB.Text = "USB Class"
        '
        'rbComposite
        '
        Me.rbComposite.AutoSize = True
        Me.rbComposite.Location = New System.Drawing.Point(96, 29)
        Me.rbComposite.Name = "rbComposite"
        Me.rbComposite.Size = New System.Drawing.Size(74, 17)
        Me.rbComposite.TabIndex = 3
        Me.rbComposite.TabStop = True
        Me.rbComposite.Text = "Composite"
        Me.rbComposite.UseVisualStyleBackColor = True
        '
        'rbStorage
        '
        Me.rbStorage.AutoSize = True
        Me.rbStorage.Location = New System.Drawing.Point(13, 29)
        Me.rbStorage.Name = "rbStorage"
        Me.rbStorage.Size = New System.Drawing.Size(62, 17)
        Me.rbStorage.TabIndex = 1
        Me.rbStorage.TabStop = True
        Me.rbStorage.Text = "Storage"
        Me.rbStorage.UseVisualStyleBackColor = True
        '
        'tpPlaybackRecording
        '
        Me.tpPlaybackRecording.Controls.Add(Me.gbPlayback)
        Me.tpPlaybackRecording.Controls.Add(Me.gbRecording)
        Me.tpPlaybackRecording.Location = New System.Drawing.Point(4, 40)
        Me.tpPlaybackRecording.Name = "tpPlaybackRecording"
        Me.tpPlaybackRecording.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPlaybackRecording.Size = New System.Drawing.Size(428, 449)
        Me.tpPlaybackRecording.TabIndex = 1
        Me.tpPlaybackRecording.Tag = "playbackrecording"
        Me.tpPlaybackRecording.Text = "Playback/Recording"
        Me.tpPlaybackRecording.UseVisualStyleBackColor = True
        '
        'gbPlayback
        '
        Me.gbPlayback.Controls.Add(Me.gbCueReview)
        Me.gbPlayback.Location = New System.Drawing.Point(6, 6)
        Me.gbPlayback.Name = "gbPlayback"
        Me.gbPlayback.Size = New System.Drawing.Size(416, 195)
        Me.gbPlayback.TabIndex = 0
        Me.gbPlayback.TabStop = False
        Me.gbPlayback.Text = "Playback"
        '
        'gbCueReview
        '
        Me.gbCueReview.Controls.Add(Me.grpCueReviewSpeed)
        Me.gbCueReview.Controls.Add(Me.grpCueReviewSound)
        Me.gbCueReview.Location = New System.Drawing.Point(91, 19)
        Me.gbCueReview.Name = "gbCueReview"
        Me.gbCueReview.Size = New System.Drawing.Size(234, 163)
        Me.gbCueReview.TabIndex = 0
        Me.gbCueReview.TabStop = False
        Me.gbCueReview.Text = "Cue/Review Setting"
        '
        'grpCueReviewSpeed
        '
        Me.grpCueReviewSpeed.Controls.Add(Me.label2)
        Me.grpCueReviewSpeed.Controls.Add(Me.label1)
        Me.grpCueReviewSpeed.Controls.Add(Me.trckSpeed)
        Me.grpCueReviewSpeed.Location = New System.Drawing.Point(16, 69)
        Me.grpCueReviewSpeed.Name = "grpCueReviewSpeed"
        Me.grpCueReviewSpeed.Size = New System.Drawing.Size(197, 76)
        Me.grpCueReviewSpeed.TabIndex = 1
        Me.grpCueReviewSpeed.TabStop = False
        Me.grpCueReviewSpeed.Text = "Speed"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(155, 52)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(27, 13)
        Me.label2.TabIndex = 2
        Me.label2.Text = "Fast"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(19, 51)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(30, 13)
        Me.label1.TabIndex = 1
        Me.label1.Text = "Slow"
        '
        'trckSpeed
        '
        Me.trckSpeed.AutoSize = False
        Me.trckSpeed.Location = New System.Drawing.Point(15, 17)
        Me.trckSpeed.Maximum = 5
        Me.trckSpeed.Minimum = 1
        Me.trckSpeed.Name = "trckSpeed"
        Me.trckSpeed.Size = New System.Drawing.Size(171, 35)
        Me.trckSpeed.TabIndex = 0
        Me.trckSpeed.Value = 3
        '
        'grpCueReviewSound
        '
        Me.grpCueReviewSound.Controls.Add(Me.rbCueSoundOn)
        Me.grpCueReviewSound.Controls.Add(Me.rbCueSoundOff)
        Me.grpCueReviewSound.Location = New System.Drawing.Point(16, 20)
        Me.grpCueReviewSound.Name = "grpCueReviewSound"
        Me.grpCueReviewSound.Size = New System.Drawing.Size(197, 42)
        Me.grpCueReviewSound.TabIndex = 0
        Me.grpCueReviewSound.TabStop = False
        Me.grpCueReviewSound.Text = "Sound"
        '
        'rbCueSoundOn
        '
        Me.rbCueSoundOn.AutoSize = True
        Me.rbCueSoundOn.Location = New System.Drawing.Point(119, 17)
        Me.rbCueSoundOn.Name = "rbCueSoundOn"
        Me.rbCueSoundOn.Size = New System.Drawing.Size(41, 17)
        Me.rbCueSoundOn.TabIndex = 1
        Me.rbCueSoundOn.TabStop = True
        Me.rbCueSoundOn.Text = "ON"
        Me.rbCueSoundOn.UseVisualStyleBackColor = True
        '
        'rbCueSoundOff
        '
        Me.rbCueSoundOff.AutoSize = True
        Me.rbCueSoundOff.Location = New System.Drawing.Point(23, 17)
        Me.rbCueSoundOff.Name = "rbCueSoundOff"
        Me.rbCueSoundOff.Size = New System.Drawing.Size(45, 17)
        Me.rbCueSoundOff.TabIndex = 0
        Me.rbCueSoundOff.TabStop = True
        Me.rbCueSoundOff.Text = "OFF"
        Me.rbCueSoundOff.UseVisualStyleBackColor = True
        '
        'gbRecording
        '
        Me.gbRecording.Controls.Add(Me.gbDownloadFiles)
        Me.gbRecording.Controls.Add(Me.gbRecMode)
        Me.gbRecording.Controls.Add(Me.gbDSSMode)
        Me.gbRecording.Controls.Add(Me.gbRecFormat)
        Me.gbRecording.Controls.Add(Me.gbMicSensitivity)
        Me.gbRecording.Controls.Add(Me.gbVCVAmode)
        Me.gbRecording.Location = New System.Drawing.Point(6, 217)
        Me.gbRecording.Name = "gbRecording"
        Me.gbRecording.Size = New System.Drawing.Size(416, 211)
        Me.gbRecording.TabIndex = 1
        Me.gbRecording.TabStop = False
        Me.gbRecording.Text = "Recording"
        '
        'gbDownloadFiles
        '
        Me.gbDownloadFiles.Controls.Add(Me.rbDownloadEOL)
        Me.gbDownloadFiles.Controls.Add(Me.rbDownloadAll)
        Me.gbDownloadFiles.Location = New System.Drawing.Point(213, 142)
        Me.gbDownloadFiles.Name = "gbDownloadFiles"
        Me.gbDownloadFiles.Size = New System.Drawing.Size(190, 50)
        Me.gbDownloadFiles.TabIndex = 5
        Me.gbDownloadFiles.TabStop = False
        Me.gbDownloadFiles.Text = "File Download"
        '
        'rbDownloadEOL
        '
        Me.rbDownloadEOL.AutoSize = True
        Me.rbDownloadEOL.Location = New System.Drawing.Point(96, 19)
        Me.rbDownloadEOL.Name = "rbDownloadEOL"
        Me.rbDownloadEOL.Size = New System.Drawing.Size(85, 17)
        Me.rbDownloadEOL.TabIndex = 2
        Me.rbDownloadEOL.TabStop = True
        Me.rbDownloadEOL.Text = "Finished files"
        Me.rbDownloadEOL.UseVisualStyleBackColor = True
        '
        'rbDownloadAll
        '
        Me.rbDownloadAll.AutoSize = True
        Me.rbDownloadAll.Location = New System.Drawing.Point(10, 19)
        Me.rbDownloadAll.Name = "rbDownloadAll"
        Me.rbDownloadAll.Size = New System.Drawing.Size(57, 17)
        Me.rbDownloadAll.TabIndex = 1
        Me.rbDownloadAll.TabStop = True
        Me.rbDownloadAll.Text = "All files"
        Me.rbDownloadAll.UseVisualStyleBackColor = True
        '
        'gbRecMode
        '
        Me.gbRecMode.Controls.Add(Me.cmbRecFunction)
        Me.gbRecMode.Location = New System.Drawing.Point(213, 86)
        Me.gbRecMode.Name = "gbRecMode"
        Me.gbRecMode.Size = New System.Drawing.Size(190, 50)
        Me.gbRecMode.TabIndex = 4
        Me.gbRecMode.TabStop = False
        Me.gbRecMode.Text = "Recording Function"
        '
        'cmbRecFunction
        '
        Me.cmbRecFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecFunction.FormattingEnabled = True
        Me.cmbRecFunction.Items.AddRange(New Object() {"Overwrite", "Append", "Insert"})
        Me.cmbRecFunction.Location = New System.Drawing.Point(11, 19)
        Me.cmbRecFunction.Name = "cmbRecFunction"
        Me.cmbRecFunction.Size = New System.Drawing.Size(154, 21)
        Me.cmbRecFunction.TabIndex = 4
        '
        'gbDSSMode
        '
        Me.gbDSSMode.Controls.Add(Me.rbDSSPro)
        Me.gbDSSMode.Controls.Add(Me.rbClassicDSS)
        Me.gbDSSMode.Location = New System.Drawing.Point(213, 30)
        Me.gbDSSMode.Name = "gbDSSMode"
        Me.gbDSSMode.Size = New System.Drawing.Size(190, 50)
        Me.gbDSSMode.TabIndex = 3
        Me.gbDSSMode.TabStop = False
        Me.gbDSSMode.Text = "DSS Format"
        '
        'rbDSSPro
        '
        Me.rbDSSPro.AutoSize = True
        Me.rbDSSPro.Location = New System.Drawing.Point(96, 19)
        Me.rbDSSPro.Name = "rbDSSPro"
        Me.rbDSSPro.Size = New System.Drawing.Size(66, 17)
        Me.rbDSSPro.TabIndex = 2
        Me.rbDSSPro.TabStop = True
        Me.rbDSSPro.Text = "DSS Pro"
        Me.rbDSSPro.UseVisualStyleBackColor = True
        '
        'rbClassicDSS
        '
        Me.rbClassicDSS.AutoSize = True
        Me.rbClassicDSS.Location = New System.Drawing.Point(10, 19)
        Me.rbClassicDSS.Name = "rbClassicDSS"
        Me.rbClassicDSS.Size = New System.Drawing.Size(83, 17)
        Me.rbClassicDSS.TabIndex = 1
        Me.rbClassicDSS.TabStop = True
        Me.rbClassicDSS.Text = "DSS Classic"
        Me.rbClassicDSS.UseVisualStyleBackColor = True
        '
        'gbRecFormat
        '
        Me.gbRecFormat.Controls.Add(Me.rbRecFormatSP)
        Me.gbRecFormat.Controls.Add(Me.rbRecFormatQP)
        Me.gbRecFormat.Location = New System.Drawing.Point(13, 29)
        Me.gbRecFormat.Name = "gbRecFormat"
        Me.gbRecFormat.Size = New System.Drawing.Size(190, 50)
        Me.gbRecFormat.TabIndex = 0
        Me.gbRecFormat.TabStop = False
        Me.gbRecFormat.Text = "Recording Format"
        '
        'rbRecFormatSP
        '
        Me.rbRecFormatSP.AutoSize = True
        Me.rbRecFormatSP.Location = New System.Drawing.Point(10, 19)
        Me.rbRecFormatSP.Name = "rbRecFormatSP"
        Me.rbRecFormatSP.Size = New System.Drawing.Size(39, 17)
        Me.rbRecFormatSP.TabIndex = 0
        Me.rbRecFormatSP.TabStop = True
        Me.rbRecFormatSP.Text = "SP"
        Me.rbRecFormatSP.UseVisualStyleBackColor = True
        '
        'rbRecFormatQP
        '
        Me.rbRecFormatQP.AutoSize = True
        Me.rbRecFormatQP.Location = New System.Drawing.Point(92, 19)
        Me.rbRecFormatQP.Name = "rbRecFormatQP"
        Me.rbRecFormatQP.Size = New System.Drawing.Size(40, 17)
        Me.rbRecFormatQP.TabIndex = 1
        Me.rbRecFormatQP.TabStop = True
        Me.rbRecFormatQP.Text = "QP"
        Me.rbRecFormatQP.UseVisualStyleBackColor = True
        '
        'gbMicSensitivity
        '
        Me.gbMicSensitivity.Controls.Add(Me.rbConference)
        Me.gbMicSensitivity.Controls.Add(Me.rbDictation)
        Me.gbMicSensitivity.Location = New System.Drawing.Point(13, 85)
        Me.gbMicSensitivity.Name = "gbMicSensitivity"
        Me.gbMicSensitivity.Size = New System.Drawing.Size(190, 50)
        Me.gbMicSensitivity.TabIndex = 1
        Me.gbMicSensitivity.TabStop = False
        Me.gbMicSensitivity.Text = "Microphone Sensitivity"
        '
        'rbConference
        '
        Me.rbConference.AutoSize = True
        Me.rbConference.Location = New System.Drawing.Point(92, 19)
        Me.rbConference.Name = "rbConference"
        Me.rbConference.Size = New System.Drawing.Size(80, 17)
        Me.rbConference.TabIndex = 1
        Me.rbConference.TabStop = True
        Me.rbConference.Text = "Conference"
        Me.rbConference.UseVisualStyleBackColor = True
        '
        'rbDictation
        '
        Me.rbDictation.AutoSize = True
        Me.rbDictation.Location = New System.Drawing.Point(10, 19)
        Me.rbDictation.Name = "rbDictation"
        Me.rbDictation.Size = New System.Drawing.Size(67, 17)
        Me.rbDictation.TabIndex = 0
        Me.rbDictation.TabStop = True
        Me.rbDictation.Text = "Dictation"
        Me.rbDictation.UseVisualStyleBackColor = True
        '
        'gbVCVAmode
        '
        Me.gbVCVAmode.Controls.Add(Me.rbVCVAOn)
        Me.gbVCVAmode.Controls.Add(Me.rbVCVAOff)
        Me.gbVCVAmode.Location = New System.Drawing.Point(13, 141)
        Me.gbVCVAmode.Name = "gbVCVAmode"
        Me.gbVCVAmode.Size = New System.Drawing.Size(190, 50)
        Me.gbVCVAmode.TabIndex = 2
        Me.gbVCVAmode.TabStop = False
        Me.gbVCVAmode.Text = "VCVA Mode"
        '
        'rbVCVAOn
        '
        Me.rbVCVAOn.AutoSize = True
        Me.rbVCVAOn.Location = New System.Drawing.Point(92, 19)
        Me.rbVCVAOn.Name = "rbVCVAOn"
        Me.rbVCVAOn.Size = New System.Drawing.Size(41, 17)
        Me.rbVCVAOn.TabIndex = 1
        Me.rbVCVAOn.TabStop = True
        Me.rbVCVAOn.Text = "ON"
        Me.rbVCVAOn.UseVisualStyleBackColor = True
        '
        'rbVCVAOff
        '
        Me.rbVCVAOff.AutoSize = True
        Me.rbVCVAOff.Location = New System.Drawing.Point(10, 19)
        Me.rbVCVAOff.Name = "rbVCVAOff"
        Me.rbVCVAOff.Size = New System.Drawing.Size(45, 17)
        Me.rbVCVAOff.TabIndex = 0
        Me.rbVCVAOff.TabStop = True
        Me.rbVCVAOff.Text = "OFF"
        Me.rbVCVAOff.UseVisualStyleBackColor = True
        '
        'tpDisplay
        '
        Me.tpDisplay.Controls.Add(Me.UcDisplay5000)
        Me.tpDisplay.Controls.Add(Me.UcDisplay7000)
        Me.tpDisplay.Location = New System.Drawing.Point(4, 40)
        Me.tpDisplay.Name = "tpDisplay"
        Me.tpDisplay.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDisplay.Size = New System.Drawing.Size(428, 449)
        Me.tpDisplay.TabIndex = 2
        Me.tpDisplay.Tag = "display"
        Me.tpDisplay.Text = "Display"
        Me.tpDisplay.UseVisualStyleBackColor = True
        '
        'UcDisplay5000
        '
        Me.UcDisplay5000.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UcDisplay5000.Location = New System.Drawing.Point(3, 3)
        Me.UcDisplay5000.MinimumSize = New System.Drawing.Size(422, 440)
        Me.UcDisplay5000.Name = "UcDisplay5000"
        Me.UcDisplay5000.Size = New System.Drawing.Size(422, 440)
        Me.UcDisplay5000.TabIndex = 1
        Me.UcDisplay5000.Tag = ""
        Me.UcDisplay5000.Visible = False
        '
        'UcDisplay7000
        '
        Me.UcDisplay7000.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UcDisplay7000.Location = New System.Drawing.Point(3, 3)
        Me.UcDisplay7000.MinimumSize = New System.Drawing.Size(422, 440)
        Me.UcDisplay7000.Name = "UcDisplay7000"
        Me.UcDisplay7000.Size = New System.Drawing.Size(422, 440)
        Me.UcDisplay7000.TabIndex = 0
        Me.UcDisplay7000.Visible = False
        '
        'tpSecurity
        '
        Me.tpSecurity.Controls.Add(Me.gbDeviceLock)
        Me.tpSecurity.Controls.Add(Me.gbPINCode)
        Me.tpSecurity.Location = New System.Drawing.Point(4, 40)
        Me.tpSecurity.Name = "tpSecurity"
        Me.tpSecurity.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSecurity.Size = New System.Drawing.Size(428, 449)
        Me.tpSecurity.TabIndex = 3
        Me.tpSecurity.Tag = "devicesecurity"
        Me.tpSecurity.Text = "Device Security"
        Me.tpSecurity.UseVisualStyleBackColor = True
        '
        'gbDeviceLock
        '
        Me.gbDeviceLock.Controls.Add(Me.numMaxAttempts)
        Me.gbDeviceLock.Controls.Add(Me.lblMaximumAttempts)
        Me.gbDeviceLock.Controls.Add(Me.rbPowerSave)
        Me.gbDeviceLock.Controls.Add(Me.rbPowerOn)
        Me.gbDeviceLock.Controls.Add(Me.lblPromptForDevice)
        Me.gbDeviceLock.Controls.Add(Me.chkDeviceLock)
        Me.gbDeviceLock.Location = New System.Drawing.Point(9, 124)
        Me.gbDeviceLock.Margin = New System.Windows.Forms.Padding(0)
        Me.gbDeviceLock.Name = "gbDeviceLock"
        Me.gbDeviceLock.Padding = New System.Windows.Forms.Padding(0)
        Me.gbDeviceLock.Size = New System.Drawing.Size(410, 167)
        Me.gbDeviceLock.TabIndex = 3
        Me.gbDeviceLock.TabStop = False
        Me.gbDeviceLock.Text = "Device Lock"
        '
        'numMaxAttempts
        '
        Me.numMaxAttempts.Location = New System.Drawing.Point(215, 128)
        Me.numMaxAttempts.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numMaxAttempts.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numMaxAttempts.Name = "numMaxAttempts"
        Me.numMaxAttempts.Size = New System.Drawing.Size(47, 20)
        Me.numMaxAttempts.TabIndex = 8
        Me.numMaxAttempts.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMaximumAttempts
        '
        Me.lblMaximumAttempts.Location = New System.Drawing.Point(25, 123)
        Me.lblMaximumAttempts.Name = "lblMaximumAttempts"
        Me.lblMaximumAttempts.Size = New System.Drawing.Size(189, 34)
        Me.lblMaximumAttempts.TabIndex = 5
        Me.lblMaximumAttempts.Text = "Limit the maximun number of device access attempts to"
        '
        'rbPowerSave
        '
        Me.rbPowerSave.AutoSize = True
        Me.rbPowerSave.Location = New System.Drawing.Point(43, 91)
        Me.rbPowerSave.Name = "rbPowerSave"
        Me.rbPowerSave.Size = New System.Drawing.Size(210, 17)
        Me.rbPowerSave.TabIndex = 4
        Me.rbPowerSave.TabStop = True
        Me.rbPowerSave.Text = "At power-on and wake-up from standby"
        Me.rbPowerSave.UseVisualStyleBackColor = True
        '
        'rbPowerOn
        '
        Me.rbPowerOn.AutoSize = True
        Me.rbPowerOn.Location = New System.Drawing.Point(43, 67)
        Me.rbPowerOn.Name = "rbPowerOn"
        Me.rbPowerOn.Size = New System.Drawing.Size(82, 17)
        Me.rbPowerOn.TabIndex = 3
        Me.rbPowerOn.TabStop = True
        Me.rbPowerOn.Text = "At power-on"
        Me.rbPowerOn.UseVisualStyleBackColor = True
        '
        'lblPromptForDevice
        '
        Me.lblPromptForDevice.Location = New System.Drawing.Point(25, 50)
        Me.lblPromptForDevice.Name = "lblPromptForDevice"
        Me.lblPromptForDevice.Size = New System.Drawing.Size(288, 17)
        Me.lblPromptForDevice.TabIndex = 2
        Me.lblPromptForDevice.Text = "Prompt for device PIN code to authenticate user."
        '
        'chkDeviceLock
        '
        Me.chkDeviceLock.AutoSize = True
        Me.chkDeviceLock.Checked = True
        Me.chkDeviceLock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDeviceLock.Location = New System.Drawing.Point(14, 23)
        Me.chkDeviceLock.Margin = New System.Windows.Forms.Padding(0)
        Me.chkDeviceLock.Name = "chkDeviceLock"
        Me.chkDeviceLock.Size = New System.Drawing.Size(381, 17)
        Me.chkDeviceLock.TabIndex = 1
        Me.chkDeviceLock.Text = "Enable Device Lock function to prevent unauthorized access to the device"
        Me.chkDeviceLock.UseVisualStyleBackColor = True
        '
        'gbPINCode
        '
        Me.gbPINCode.Controls.Add(Me.btnPinCode)
        Me.gbPINCode.Controls.Add(Me.ExplainLabel)
        Me.gbPINCode.Location = New System.Drawing.Point(9, 22)
        Me.gbPINCode.Name = "gbPINCode"
        Me.gbPINCode.Size = New System.Drawing.Size(410, 86)
        Me.gbPINCode.TabIndex = 2
        Me.gbPINCode.TabStop = False
        Me.gbPINCode.Text = "PIN Code"
        '
        'btnPinCode
        '
        Me.btnPinCode.Location = New System.Drawing.Point(32, 53)
        Me.btnPinCode.Name = "btnPinCode"
        Me.btnPinCode.Size = New System.Drawing.Size(137, 23)
        Me.btnPinCode.TabIndex = 3
        Me.btnPinCode.Text = "PIN Code Change"
        Me.btnPinCode.UseVisualStyleBackColor = True
        '
        'ExplainLabel
        '
        Me.ExplainLabel.AutoSize = True
        Me.ExplainLabel.Location = New System.Drawing.Point(29, 22)
        Me.ExplainLabel.MaximumSize = New System.Drawing.Size(350, 0)
        Me.ExplainLabel.Name = "ExplainLabel"
        Me.ExplainLabel.Size = New System.Drawing.Size(341, 26)
        Me.ExplainLabel.TabIndex = 0
        Me.ExplainLabel.Text = "The 4-digit device Personal Identification Number is needed to support the Device " & _
    "Lock security function."
        '
        'tpAuthorList
        '
        Me.tpAuthorList.Controls.Add(Me.UcAuthorList)
        Me.tpAuthorList.Location = New System.Drawing.Point(4, 40)
        Me.tpAuthorList.Name = "tpAuthorList"
        Me.tpAuthorList.Size = New System.Drawing.Size(428, 449)
        Me.tpAuthorList.TabIndex = 4
        Me.tpAuthorList.Tag = "authorlist"
        Me.tpAuthorList.Text = "Author List"
        Me.tpAuthorList.UseVisualStyleBackColor = True
        '
        'UcAuthorList
        '
        Me.UcAuthorList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcAuthorList.Location = New System.Drawing.Point(0, 0)
        Me.UcAuthorList.Name = "UcAuthorList"
        Me.UcAuthorList.Size = New System.Drawing.Size(428, 449)
        Me.UcAuthorList.TabIndex = 0
        Me.UcAuthorList.Tag = ""
        '
        'tpWorkTypeList
        '
        Me.tpWorkTypeList.Controls.Add(Me.UcWorktypeList)
        Me.tpWorkTypeList.Location = New System.Drawing.Point(4, 40)
        Me.tpWorkTypeList.Name = "tpWorkTypeList"
        Me.tpWorkTypeList.Size = New System.Drawing.Size(428, 449)
        Me.tpWorkTypeList.TabIndex = 9
        Me.tpWorkTypeList.Tag = "worktypelist"
        Me.tpWorkTypeList.Text = "Worktype List"
        Me.tpWorkTypeList.UseVisualStyleBackColor = True
        '
        'UcWorktypeList
        '
        Me.UcWorktypeList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcWorktypeList.Location = New System.Drawing.Point(0, 0)
        Me.UcWorktypeList.Name = "UcWorktypeList"
        Me.UcWorktypeList.Size = New System.Drawing.Size(428, 449)
        Me.UcWorktypeList.TabIndex = 0
        Me.UcWorktypeList.Tag = ""
        '
        'tpFolders
        '
        Me.tpFolders.Controls.Add(Me.UcFolderPage)
        Me.tpFolders.Location = New System.Drawing.Point(4, 40)
        Me.tpFolders.Name = "tpFolders"
        Me.tpFolders.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFolders.Size = New System.Drawing.Size(428, 449)
        Me.tpFolders.TabIndex = 5
        Me.tpFolders.Tag = "devicefolders"
        Me.tpFolders.Text = "Device Folders"
        Me.tpFolders.UseVisualStyleBackColor = True
        '
        'UcFolderPage
        '
        Me.UcFolderPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcFolderPage.Location = New System.Drawing.Point(3, 3)
        Me.UcFolderPage.Name = "UcFolderPage"
        Me.UcFolderPage.Size = New System.Drawing.Size(422, 443)
        Me.UcFolderPage.TabIndex = 0
        Me.UcFolderPage.Tag = ""
        '
        'tpButtons
        '
        Me.tpButtons.Controls.Add(Me.UcButtons)
        Me.tpButtons.Location = New System.Drawing.Point(4, 40)
        Me.tpButtons.Name = "tpButtons"
        Me.tpButtons.Padding = New System.Windows.Forms.Padding(3)
        Me.tpButtons.Size = New System.Drawing.Size(428, 449)
        Me.tpButtons.TabIndex = 7
        Me.tpButtons.Tag = "programmablebuttons"
        Me.tpButtons.Text = "Programmable Buttons"
        Me.tpButtons.UseVisualStyleBackColor = True
        '
        'UcButtons
        '
        Me.UcButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcButtons.Location = New System.Drawing.Point(3, 3)
        Me.UcButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.UcButtons.Name = "UcButtons"
        Me.UcButtons.Size = New System.Drawing.Size(422, 443)
        Me.UcButtons.TabIndex = 0
        Me.UcButtons.Tag = ""
        '
        'tpHandsFree
        '
        Me.tpHandsFree.Controls.Add(Me.UcHandsFree)
        Me.tpHandsFree.Location = New System.Drawing.Point(4, 40)
        Me.tpHandsFree.Name = "tpHandsFree"
        Me.tpHandsFree.Padding = New System.Windows.Forms.Padding(8, 15, 8, 15)
        Me.tpHandsFree.Size = New System.Drawing.Size(428, 449)
        Me.tpHandsFree.TabIndex = 8
        Me.tpHandsFree.Tag = "handsfree"
        Me.tpHandsFree.Text = "Hands Free"
        Me.tpHandsFree.UseVisualStyleBackColor = True
        '
        'UcHandsFree
        '
        Me.UcHandsFree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcHandsFree.Location = New System.Drawing.Point(8, 15)
        Me.UcHandsFree.Margin = New System.Windows.Forms.Padding(0)
        Me.UcHandsFree.Name = "UcHandsFree"
        Me.UcHandsFree.Size = New System.Drawing.Size(412, 419)
        Me.UcHandsFree.TabIndex = 0
        '
        'tpDeviceInfo
        '
        Me.tpDeviceInfo.Controls.Add(Me.gbDevice)
        Me.tpDeviceInfo.Location = New System.Drawing.Point(4, 40)
        Me.tpDeviceInfo.Name = "tpDeviceInfo"
        Me.tpDeviceInfo.Size = New System.Drawing.Size(428, 449)
        Me.tpDeviceInfo.TabIndex = 10
        Me.tpDeviceInfo.Tag = "deviceinfo"
        Me.tpDeviceInfo.Text = "Device Info"
        Me.tpDeviceInfo.UseVisualStyleBackColor = True
        '
        'gbDevice
        '
        Me.gbDevice.Controls.Add(Me.txtMode)
        Me.gbDevice.Controls.Add(Me.gbButtonType)
        Me.gbDevice.Controls.Add(Me.txtDeviceType)
        Me.gbDevice.Controls.Add(Me.txtVersion)
        Me.gbDevice.Controls.Add(Me.txtSerialNo)
        Me.gbDevice.Controls.Add(Me.txtProductID)
        Me.gbDevice.Controls.Add(Me.txtVenderID)
        Me.gbDevice.Controls.Add(Me.txtProduct)
        Me.gbDevice.Controls.Add(Me.txtManufacture)
        Me.gbDevice.Controls.Add(Me.gbSupportMode)
        Me.gbDevice.Controls.Add(Me.DeviceTypeLabel)
        Me.gbDevice.Controls.Add(Me.ModeLabel)
        Me.gbDevice.Controls.Add(Me.VersionLabel)
        Me.gbDevice.Controls.Add(Me.SerialNoLabel)
        Me.gbDevice.Controls.Add(Me.ProductIDLabel)
        Me.gbDevice.Controls.Add(Me.VenderIDLabel)
        Me.gbDevice.Controls.Add(Me.ProductLabel)
        Me.gbDevice.Controls.Add(Me.ManufactureLabel)
        Me.gbDevice.Location = New System.Drawing.Point(47, 37)
        Me.gbDevice.Name = "gbDevice"
        Me.gbDevice.Size = New System.Drawing.Size(334, 348)
        Me.gbDevice.TabIndex = 2
        Me.gbDevice.TabStop = False
        Me.gbDevice.Text = "Device"
        '
        'txtMode
        '
        Me.txtMode.Location = New System.Drawing.Point(90, 181)
        Me.txtMode.Name = "txtMode"
        Me.txtMode.ReadOnly = True
        Me.txtMode.Size = New System.Drawing.Size(228, 20)
        Me.txtMode.TabIndex = 13
        '
        'gbButtonType
        '
        Me.gbButtonType.Controls.Add(Me.rbSlide)
        Me.gbButtonType.Controls.Add(Me.rbPush)
        Me.gbButtonType.Location = New System.Drawing.Point(66, 290)
        Me.gbButtonType.Name = "gbButtonType"
        Me.gbButtonType.Size = New System.Drawing.Size(204, 45)
        Me.gbButtonType.TabIndex = 17
        Me.gbButtonType.TabStop = False
        Me.gbButtonType.Text = "Button Type"
        '
        'rbSlide
        '
        Me.rbSlide.AutoSize = True
        Me.rbSlide.Enabled = False
        Me.rbSlide.Location = New System.Drawing.Point(110, 19)
        Me.rbSlide.Name = "rbSlide"
        Me.rbSlide.Size = New System.Drawing.Size(56, 17)
        Me.rbSlide.TabIndex = 1
        Me.rbSlide.TabStop = True
        Me.rbSlide.Text = "SLIDE"
        Me.rbSlide.UseVisualStyleBackColor = True
        '
        'rbPush
        '
        Me.rbPush.AutoSize = True
        Me.rbPush.Enabled = False
        Me.rbPush.Location = New System.Drawing.Point(39, 19)
        Me.rbPush.Name = "rbPush"
        Me.rbPush.Size = New System.Drawing.Size(55, 17)
        Me.rbPush.TabIndex = 0
        Me.rbPush.TabStop = True
        Me.rbPush.Text = "PUSH"
        Me.rbPush.UseVisualStyleBackColor = True
        '
        'txtDeviceType
        '
        Me.txtDeviceType.Location = New System.Drawing.Point(90, 209)
        Me.txtDeviceType.Name = "txtDeviceType"
        Me.txtDeviceType.ReadOnly = True
        Me.txtDeviceType.Size = New System.Drawing.Size(228, 20)
        Me.txtDeviceType.TabIndex = 15
        '
        'txtVersion
        '
        Me.txtVersion.Location = New System.Drawing.Point(90, 154)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.ReadOnly = True
        Me.txtVersion.Size = New System.Drawing.Size(228, 20)
        Me.txtVersion.TabIndex = 11
        '
        'txtSerialNo
        '
        Me.txtSerialNo.Location = New System.Drawing.Point(90, 127)
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.ReadOnly = True
        Me.txtSerialNo.Size = New System.Drawing.Size(228, 20)
        Me.txtSerialNo.TabIndex = 9
        '
        'txtProductID
        '
        Me.txtProductID.Location = New System.Drawing.Point(90, 100)
        Me.txtProductID.Name = "txtProductID"
        Me.txtProductID.ReadOnly = True
        Me.txtProductID.Size = New System.Drawing.Size(228, 20)
        Me.txtProductID.TabIndex = 7
        '
        'txtVenderID
        '
        Me.txtVenderID.Location = New System.Drawing.Point(90, 73)
        Me.txtVenderID.Name = "txtVenderID"
        Me.txtVenderID.ReadOnly = True
        Me.txtVenderID.Size = New System.Drawing.Size(228, 20)
        Me.txtVenderID.TabIndex = 5
        '
        'txtProduct
        '
        Me.txtProduct.Location = New System.Drawing.Point(90, 46)
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.ReadOnly = True
        Me.txtProduct.Size = New System.Drawing.Size(228, 20)
        Me.txtProduct.TabIndex = 3
        '
        'txtManufacture
        '
        Me.txtManufacture.Location = New System.Drawing.Point(90, 19)
        Me.txtManufacture.Name = "txtManufacture"
        Me.txtManufacture.ReadOnly = True
        Me.txtManufacture.Size = New System.Drawing.Size(228, 20)
        Me.txtManufacture.TabIndex = 1
        '
        'gbSupportMode
        '
        Me.gbSupportMode.Controls.Add(Me.chkHID)
        Me.gbSupportMode.Controls.Add(Me.chkAudio)
        Me.gbSupportMode.Controls.Add(Me.chkStorage)
        Me.gbSupportMode.Location = New System.Drawing.Point(65, 236)
        Me.gbSupportMode.Name = "gbSupportMode"
        Me.gbSupportMode.Size = New System.Drawing.Size(204, 47)
        Me.gbSupportMode.TabIndex = 16
        Me.gbSupportMode.TabStop = False
        Me.gbSupportMode.Text = "Support Mode"
        '
        'chkHID
        '
        Me.chkHID.AutoSize = True
        Me.chkHID.Enabled = False
        Me.chkHID.Location = New System.Drawing.Point(145, 19)
        Me.chkHID.Name = "chkHID"
        Me.chkHID.Size = New System.Drawing.Size(45, 17)
        Me.chkHID.TabIndex = 2
        Me.chkHID.Text = "HID"
        Me.chkHID.UseVisualStyleBackColor = True
        '
        'chkAudio
        '
        Me.chkAudio.AutoSize = True
        Me.chkAudio.Enabled = False
        Me.chkAudio.Location = New System.Drawing.Point(85, 19)
        Me.chkAudio.Name = "chkAudio"
        Me.chkAudio.Size = New System.Drawing.Size(53, 17)
        Me.chkAudio.TabIndex = 1
        Me.chkAudio.Text = "Audio"
        Me.chkAudio.UseVisualStyleBackColor = True
        '
        'chkStorage
        '
        Me.chkStorage.AutoSize = True
        Me.chkStorage.Enabled = False
        Me.chkStorage.Location = New System.Drawing.Point(15, 19)
        Me.chkStorage.Name = "chkStorage"
        Me.chkStorage.Size = New System.Drawing.Size(63, 17)
        Me.chkStorage.TabIndex = 0
        Me.chkStorage.Text = "Storage"
        Me.chkStorage.UseVisualStyleBackColor = True
        '
        'DeviceTypeLabel
        '
        Me.DeviceTypeLabel.AutoSize = True
        Me.DeviceTypeLabel.Location = New System.Drawing.Point(12, 212)
        Me.DeviceTypeLabel.Name = "DeviceTypeLabel"
        Me.DeviceTypeLabel.Size = New System.Drawing.Size(68, 13)
        Me.DeviceTypeLabel.TabIndex = 14
        Me.DeviceTypeLabel.Text = "Device Type"
        '
        'ModeLabel
        '
        Me.ModeLabel.AutoSize = True
        Me.ModeLabel.Location = New System.Drawing.Point(12, 184)
        Me.ModeLabel.Name = "ModeLabel"
        Me.ModeLabel.Size = New System.Drawing.Size(34, 13)
        Me.ModeLabel.TabIndex = 12
        Me.ModeLabel.Text = "Mode"
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.Location = New System.Drawing.Point(12, 157)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(42, 13)
        Me.VersionLabel.TabIndex = 10
        Me.VersionLabel.Text = "Version"
        '
        'SerialNoLabel
        '
        Me.SerialNoLabel.AutoSize = True
        Me.SerialNoLabel.Location = New System.Drawing.Point(10, 130)
        Me.SerialNoLabel.Name = "SerialNoLabel"
        Me.SerialNoLabel.Size = New System.Drawing.Size(50, 13)
        Me.SerialNoLabel.TabIndex = 8
        Me.SerialNoLabel.Text = "Serial No"
        '
        'ProductIDLabel
        '
        Me.ProductIDLabel.AutoSize = True
        Me.ProductIDLabel.Location = New System.Drawing.Point(10, 103)
        Me.ProductIDLabel.Name = "ProductIDLabel"
        Me.ProductIDLabel.Size = New System.Drawing.Size(58, 13)
        Me.ProductIDLabel.TabIndex = 6
        Me.ProductIDLabel.Text = "Product ID"
        '
        'VenderIDLabel
        '
        Me.VenderIDLabel.AutoSize = True
        Me.VenderIDLabel.Location = New System.Drawing.Point(10, 76)
        Me.VenderIDLabel.Name = "VenderIDLabel"
        Me.VenderIDLabel.Size = New System.Drawing.Size(55, 13)
        Me.VenderIDLabel.TabIndex = 4
        Me.VenderIDLabel.Text = "Vender ID"
        '
        'ProductLabel
        '
        Me.ProductLabel.AutoSize = True
        Me.ProductLabel.Location = New System.Drawing.Point(12, 49)
        Me.ProductLabel.Name = "ProductLabel"
        Me.ProductLabel.Size = New System.Drawing.Size(44, 13)
        Me.ProductLabel.TabIndex = 2
        Me.ProductLabel.Text = "Product"
        '
        'ManufactureLabel
        '
        Me.ManufactureLabel.AutoSize = True
        Me.ManufactureLabel.Location = New System.Drawing.Point(12, 22)
        Me.ManufactureLabel.Name = "ManufactureLabel"
        Me.ManufactureLabel.Size = New System.Drawing.Size(67, 13)
        Me.ManufactureLabel.TabIndex = 0
        Me.ManufactureLabel.Text = "Manufacture"
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.Location = New System.Drawing.Point(335, 505)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(105, 28)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(221, 505)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmMinozaConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(448, 541)
        Me.Controls.Add(Me.TableLayoutPanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMinozaConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Minoza Handheld Configuration"
        Me.TableLayoutPanelMain.ResumeLayout(False)
        Me.TabControlMain.ResumeLayout(False)
        Me.tpGeneral.ResumeLayout(False)
        Me.gbJobNumber.ResumeLayout(False)
        Me.gbJobNumber.PerformLayout()
        CType(Me.numJobNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSplashMessage.ResumeLayout(False)
        Me.gbSplashMessage.PerformLayout()
        Me.gbPermission.ResumeLayout(False)
        Me.gbPermission.PerformLayout()
        Me.gbAlarm.ResumeLayout(False)
        Me.gbAlarm.PerformLayout()
        Me.gbSlideSwitchGuide.ResumeLayout(False)
        Me.gbSlideSwitchGuide.PerformLayout()
        Me.gbCardSelect.ResumeLayout(False)
        Me.gbCardSelect.PerformLayout()
        Me.gbBeep.ResumeLayout(False)
        Me.gbBeep.PerformLayout()
        Me.gbPowerSave.ResumeLayout(False)
        Me.gbPowerSave.PerformLayout()
        Me.gbUSB.ResumeLayout(False)
        Me.gbUSB.PerformLayout()
        Me.tpPlaybackRecording.ResumeLayout(False)
        Me.gbPlayback.ResumeLayout(False)
        Me.gbCueReview.ResumeLayout(False)
        Me.grpCueReviewSpeed.ResumeLayout(False)
        Me.grpCueReviewSpeed.PerformLayout()
        CType(Me.trckSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCueReviewSound.ResumeLayout(False)
        Me.grpCueReviewSound.PerformLayout()
        Me.gbRecording.ResumeLayout(False)
        Me.gbDownloadFiles.ResumeLayout(False)
        Me.gbDownloadFiles.PerformLayout()
        Me.gbRecMode.ResumeLayout(False)
        Me.gbDSSMode.ResumeLayout(False)
        Me.gbDSSMode.PerformLayout()
        Me.gbRecFormat.ResumeLayout(False)
        Me.gbRecFormat.PerformLayout()
        Me.gbMicSensitivity.ResumeLayout(False)
        Me.gbMicSensitivity.PerformLayout()
        Me.gbVCVAmode.ResumeLayout(False)
        Me.gbVCVAmode.PerformLayout()
        Me.tpDisplay.ResumeLayout(False)
        Me.tpSecurity.ResumeLayout(False)
        Me.gbDeviceLock.ResumeLayout(False)
        Me.gbDeviceLock.PerformLayout()
        CType(Me.numMaxAttempts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPINCode.ResumeLayout(False)
        Me.gbPINCode.PerformLayout()
        Me.tpAuthorList.ResumeLayout(False)
        Me.tpWorkTypeList.ResumeLayout(False)
        Me.tpFolders.ResumeLayout(False)
        Me.tpButtons.ResumeLayout(False)
        Me.tpHandsFree.ResumeLayout(False)
        Me.tpDeviceInfo.ResumeLayout(False)
        Me.gbDevice.ResumeLayout(False)
        Me.gbDevice.PerformLayout()
        Me.gbButtonType.ResumeLayout(False)
        Me.gbButtonType.PerformLayout()
        Me.gbSupportMode.ResumeLayout(False)
        Me.gbSupportMode.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TabControlMain As System.Windows.Forms.TabControl
    Friend WithEvents tpGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tpPlaybackRecording As System.Windows.Forms.TabPage
    Friend WithEvents tpDisplay As System.Windows.Forms.TabPage
    Private WithEvents gbSplashMessage As System.Windows.Forms.GroupBox
    Private WithEvents gbPermission As System.Windows.Forms.GroupBox
    Private WithEvents gbAlarm As System.Windows.Forms.GroupBox
    Private WithEvents gbSlideSwitchGuide As System.Windows.Forms.GroupBox
    Private WithEvents gbCardSelect As System.Windows.Forms.GroupBox
    Private WithEvents gbBeep As System.Windows.Forms.GroupBox
    Private WithEvents gbPowerSave As System.Windows.Forms.GroupBox
    Private WithEvents gbUSB As System.Windows.Forms.GroupBox
    Friend WithEvents chkDisableSD As System.Windows.Forms.CheckBox
    Friend WithEvents rbCustom As System.Windows.Forms.RadioButton
    Friend WithEvents rbTimeOfDay As System.Windows.Forms.RadioButton
    Friend WithEvents chkDisableRewind As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableMenu As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableErase As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlarmRecording As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlarmButton As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlarmPreEnd As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlarmNotification As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlarmError As System.Windows.Forms.CheckBox
    Friend WithEvents rbSlideSwitchGuideOn As System.Windows.Forms.RadioButton
    Friend WithEvents rbSlideSwitchGuideOff As System.Windows.Forms.RadioButton
    Friend WithEvents rbSD As System.Windows.Forms.RadioButton
    Friend WithEvents rbMicroSD As System.Windows.Forms.RadioButton
    Friend WithEvents rbBeepOn As System.Windows.Forms.RadioButton
    Friend WithEvents rbBeepOff As System.Windows.Forms.RadioButton
    Friend WithEvents rbPowerSave60 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPowerSave30 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPowerSave10 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPowerSave5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPowerSaveOff As System.Windows.Forms.RadioButton
    Friend WithEvents rbComposite As System.Windows.Forms.RadioButton
    Friend WithEvents rbStorage As System.Windows.Forms.RadioButton
    Friend WithEvents txtCustom As System.Windows.Forms.TextBox
    Friend WithEvents gbPlayback As System.Windows.Forms.GroupBox
    Private WithEvents gbCueReview As System.Windows.Forms.GroupBox
    Private WithEvents grpCueReviewSpeed As System.Windows.Forms.GroupBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents trckSpeed As System.Windows.Forms.TrackBar
    Private WithEvents grpCueReviewSound As System.Windows.Forms.GroupBox
    Private WithEvents rbCueSoundOn As System.Windows.Forms.RadioButton
    Private WithEvents rbCueSoundOff As System.Windows.Forms.RadioButton
    Friend WithEvents gbRecording As System.Windows.Forms.GroupBox
    Private WithEvents gbRecFormat As System.Windows.Forms.GroupBox
    Private WithEvents rbRecFormatSP As System.Windows.Forms.RadioButton
    Private WithEvents rbRecFormatQP As System.Windows.Forms.RadioButton
    Private WithEvents gbMicSensitivity As System.Windows.Forms.GroupBox
    Private WithEvents rbConference As System.Windows.Forms.RadioButton
    Private WithEvents rbDictation As System.Windows.Forms.RadioButton
    Private WithEvents gbVCVAmode As System.Windows.Forms.GroupBox
    Private WithEvents rbVCVAOn As System.Windows.Forms.RadioButton
    Private WithEvents rbVCVAOff As System.Windows.Forms.RadioButton
    Friend WithEvents UcDisplay7000 As Velvavan.Libraries.Minoza.ucDisplay7000
    Friend WithEvents UcDisplay5000 As Velvavan.Libraries.Minoza.ucDisplay5000
    Friend WithEvents tpSecurity As System.Windows.Forms.TabPage
    Friend WithEvents tpAuthorList As System.Windows.Forms.TabPage
    Friend WithEvents tpFolders As System.Windows.Forms.TabPage
    Friend WithEvents tpButtons As System.Windows.Forms.TabPage
    Friend WithEvents tpHandsFree As System.Windows.Forms.TabPage
    Private WithEvents gbDeviceLock As System.Windows.Forms.GroupBox
    Friend WithEvents numMaxAttempts As System.Windows.Forms.NumericUpDown
    Private WithEvents lblMaximumAttempts As System.Windows.Forms.Label
    Private WithEvents rbPowerSave As System.Windows.Forms.RadioButton
    Private WithEvents rbPowerOn As System.Windows.Forms.RadioButton
    Private WithEvents lblPromptForDevice As System.Windows.Forms.Label
    Private WithEvents chkDeviceLock As System.Windows.Forms.CheckBox
    Private WithEvents gbPINCode As System.Windows.Forms.GroupBox
    Private WithEvents btnPinCode As System.Windows.Forms.Button
    Private WithEvents ExplainLabel As System.Windows.Forms.Label
    Private WithEvents gbDownloadFiles As System.Windows.Forms.GroupBox
    Private WithEvents rbDownloadEOL As System.Windows.Forms.RadioButton
    Private WithEvents rbDownloadAll As System.Windows.Forms.RadioButton
    Private WithEvents gbRecMode As System.Windows.Forms.GroupBox
    Private WithEvents gbDSSMode As System.Windows.Forms.GroupBox
    Private WithEvents rbDSSPro As System.Windows.Forms.RadioButton
    Private WithEvents rbClassicDSS As System.Windows.Forms.RadioButton
    Friend WithEvents cmbRecFunction As System.Windows.Forms.ComboBox
    Friend WithEvents UcHandsFree As Velvavan.Libraries.Minoza.ucHandsFree
    Friend WithEvents UcButtons As Velvavan.Libraries.Minoza.ucButtons
    Friend WithEvents UcFolderPage As Velvavan.Libraries.Minoza.ucFolderPage
    Friend WithEvents tpWorkTypeList As System.Windows.Forms.TabPage
    Friend WithEvents UcAuthorList As Velvavan.Libraries.Minoza.ucAuthorList
    Friend WithEvents UcWorktypeList As Velvavan.Libraries.Minoza.ucWorktypeList
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents gbJobNumber As System.Windows.Forms.GroupBox
    Friend WithEvents numJobNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblJobNumberRange As System.Windows.Forms.Label
    Friend WithEvents tpDeviceInfo As System.Windows.Forms.TabPage
    Private WithEvents gbButtonType As System.Windows.Forms.GroupBox
    Private WithEvents rbSlide As System.Windows.Forms.RadioButton
    Private WithEvents rbPush As System.Windows.Forms.RadioButton
    Private WithEvents gbDevice As System.Windows.Forms.GroupBox
    Private WithEvents txtDeviceType As System.Windows.Forms.TextBox
    Private WithEvents txtVersion As System.Windows.Forms.TextBox
    Private WithEvents txtSerialNo As System.Windows.Forms.TextBox
    Private WithEvents txtProductID As System.Windows.Forms.TextBox
    Private WithEvents txtVenderID As System.Windows.Forms.TextBox
    Private WithEvents txtProduct As System.Windows.Forms.TextBox
    Private WithEvents txtManufacture As System.Windows.Forms.TextBox
    Private WithEvents gbSupportMode As System.Windows.Forms.GroupBox
    Private WithEvents chkHID As System.Windows.Forms.CheckBox
    Private WithEvents chkAudio As System.Windows.Forms.CheckBox
    Private WithEvents chkStorage As System.Windows.Forms.CheckBox
    Private WithEvents DeviceTypeLabel As System.Windows.Forms.Label
    Private WithEvents ModeLabel As System.Windows.Forms.Label
    Private WithEvents VersionLabel As System.Windows.Forms.Label
    Private WithEvents SerialNoLabel As System.Windows.Forms.Label
    Private WithEvents ProductIDLabel As System.Windows.Forms.Label
    Private WithEvents VenderIDLabel As System.Windows.Forms.Label
    Private WithEvents ProductLabel As System.Windows.Forms.Label
    Private WithEvents ManufactureLabel As System.Windows.Forms.Label
    Private WithEvents txtMode As System.Windows.Forms.TextBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
End Class
