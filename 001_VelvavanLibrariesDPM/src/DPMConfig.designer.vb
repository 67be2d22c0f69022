Partial Class DPMConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.TabControlMain = New System.Windows.Forms.TabControl()
        Me.tpGeneral = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelGeneral = New System.Windows.Forms.TableLayoutPanel()
        Me.gbEditMode = New System.Windows.Forms.GroupBox()
        Me.cmbEditMode = New System.Windows.Forms.ComboBox()
        Me.gbGeneral = New System.Windows.Forms.GroupBox()
        Me.chkRecordBeep = New System.Windows.Forms.CheckBox()
        Me.chkRecordOneFile = New System.Windows.Forms.CheckBox()
        Me.chkVoiceActivated = New System.Windows.Forms.CheckBox()
        Me.chkNoiseReduction = New System.Windows.Forms.CheckBox()
        Me.chkDeviceBeep = New System.Windows.Forms.CheckBox()
        Me.chkIndexSpokenInstructions = New System.Windows.Forms.CheckBox()
        Me.gbFileName = New System.Windows.Forms.GroupBox()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.rbPrefixUserDefined = New System.Windows.Forms.RadioButton()
        Me.rbPrefixAuthor = New System.Windows.Forms.RadioButton()
        Me.gbRecordingFormat = New System.Windows.Forms.GroupBox()
        Me.cmbRecFormat = New System.Windows.Forms.ComboBox()
        Me.gbDictationNumber = New System.Windows.Forms.GroupBox()
        Me.numNewSequence = New System.Windows.Forms.NumericUpDown()
        Me.rbStartNewSequence = New System.Windows.Forms.RadioButton()
        Me.rbContinueSequence = New System.Windows.Forms.RadioButton()
        Me.gbRecordingProfiles = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanelRecMode = New System.Windows.Forms.TableLayoutPanel()
        Me.lblActiveProfile = New System.Windows.Forms.Label()
        Me.cmbPersonalMicSens = New System.Windows.Forms.ComboBox()
        Me.cmbPersonalRecFormat = New System.Windows.Forms.ComboBox()
        Me.cmbPersonalMicDirDesk = New System.Windows.Forms.ComboBox()
        Me.cmbPersonalMicDirHand = New System.Windows.Forms.ComboBox()
        Me.cmbMeetingMicSens = New System.Windows.Forms.ComboBox()
        Me.cmbMeetingRecFormat = New System.Windows.Forms.ComboBox()
        Me.cmbMeetingMicDirDesk = New System.Windows.Forms.ComboBox()
        Me.cmbMeetingMicDirHand = New System.Windows.Forms.ComboBox()
        Me.cmbSRMicSens = New System.Windows.Forms.ComboBox()
        Me.cmbSRRecFormat = New System.Windows.Forms.ComboBox()
        Me.cmbSRMicDirDesk = New System.Windows.Forms.ComboBox()
        Me.cmbSRMicDirHand = New System.Windows.Forms.ComboBox()
        Me.cmbDictateMicSens = New System.Windows.Forms.ComboBox()
        Me.cmbDictateRecFormat = New System.Windows.Forms.ComboBox()
        Me.cmbDictateMicDirDesk = New System.Windows.Forms.ComboBox()
        Me.rbRecDictate = New System.Windows.Forms.RadioButton()
        Me.rbRecSpeechRecognition = New System.Windows.Forms.RadioButton()
        Me.rbRecMeeting = New System.Windows.Forms.RadioButton()
        Me.rbRecPersonal = New System.Windows.Forms.RadioButton()
        Me.lblRecMicDirectivityHand = New System.Windows.Forms.Label()
        Me.lblRecMicSensitivity = New System.Windows.Forms.Label()
        Me.lblRecQuality = New System.Windows.Forms.Label()
        Me.lblRecMicDirectivityDesk = New System.Windows.Forms.Label()
        Me.cmbDictateMicDirHand = New System.Windows.Forms.ComboBox()
        Me.gbDSSmode = New System.Windows.Forms.GroupBox()
        Me.rbDSSpro = New System.Windows.Forms.RadioButton()
        Me.rbClassicDSS = New System.Windows.Forms.RadioButton()
        Me.gbConfigFile = New System.Windows.Forms.GroupBox()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.gbMicrophoneSensitivity = New System.Windows.Forms.GroupBox()
        Me.rbMedium = New System.Windows.Forms.RadioButton()
        Me.rbHigh = New System.Windows.Forms.RadioButton()
        Me.rbLow = New System.Windows.Forms.RadioButton()
        Me.tpDisplayDownload = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.gbDownloadMode = New System.Windows.Forms.GroupBox()
        Me.rbAfterPressingDL = New System.Windows.Forms.RadioButton()
        Me.rbAfterConnecting = New System.Windows.Forms.RadioButton()
        Me.gbFileDeletion = New System.Windows.Forms.GroupBox()
        Me.chkDeleteFilesAfterDownload = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbFileSelection = New System.Windows.Forms.RadioButton()
        Me.rbEOLfiles = New System.Windows.Forms.RadioButton()
        Me.txtKeyword1Match = New System.Windows.Forms.TextBox()
        Me.rbFilesWithAuthorName = New System.Windows.Forms.RadioButton()
        Me.rbAllFiles = New System.Windows.Forms.RadioButton()
        Me.gbBacklight = New System.Windows.Forms.GroupBox()
        Me.cmbBacklight = New System.Windows.Forms.ComboBox()
        Me.chkTimeFormat = New System.Windows.Forms.CheckBox()
        Me.gbLowerArea = New System.Windows.Forms.GroupBox()
        Me.rbLowerAreaFile = New System.Windows.Forms.RadioButton()
        Me.rbLowerAreaAuthor = New System.Windows.Forms.RadioButton()
        Me.gbAppearance = New System.Windows.Forms.GroupBox()
        Me.rbAdvancedDisplay = New System.Windows.Forms.RadioButton()
        Me.rbStandardDisplay = New System.Windows.Forms.RadioButton()
        Me.gbRecordingTime = New System.Windows.Forms.GroupBox()
        Me.rbRemainingTime = New System.Windows.Forms.RadioButton()
        Me.rbUsedTime = New System.Windows.Forms.RadioButton()
        Me.gbDisplayInfo = New System.Windows.Forms.GroupBox()
        Me.cmbDisplayInfo4 = New System.Windows.Forms.ComboBox()
        Me.cmbDisplayInfo3 = New System.Windows.Forms.ComboBox()
        Me.cmbDisplayInfo2 = New System.Windows.Forms.ComboBox()
        Me.cmbDisplayInfo1 = New System.Windows.Forms.ComboBox()
        Me.pbLowerAreaToolTip = New System.Windows.Forms.PictureBox()
        Me.tpAdvanced = New System.Windows.Forms.TabPage()
        Me.gbJumpBack = New System.Windows.Forms.GroupBox()
        Me.lblJumpBack = New System.Windows.Forms.Label()
        Me.pbJumpBack = New System.Windows.Forms.PictureBox()
        Me.cmbJumpBack = New System.Windows.Forms.ComboBox()
        Me.gbAcousticFeedback = New System.Windows.Forms.GroupBox()
        Me.lblAcousticFeedback = New System.Windows.Forms.Label()
        Me.pbAcousticFeedback = New System.Windows.Forms.PictureBox()
        Me.chkAcousticFeedback = New System.Windows.Forms.CheckBox()
        Me.tpKeywords = New System.Windows.Forms.TabPage()
        Me.lblContent = New System.Windows.Forms.Label()
        Me.lblDisplayedName = New System.Windows.Forms.Label()
        Me.dgKeywords = New System.Windows.Forms.DataGridView()
        Me.tpKeywordOptions = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.gbKeywordOptions = New System.Windows.Forms.GroupBox()
        Me.lblKeywordOptions = New System.Windows.Forms.Label()
        Me.dgKeywordOptions = New System.Windows.Forms.DataGridView()
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAuthor = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colWorktype = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colComment = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colTypist = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colTitle = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblVoiceCommandType = New System.Windows.Forms.Label()
        Me.cmbVoiceCommandType = New System.Windows.Forms.ComboBox()
        Me.chkBarcodeIntoKeywords = New System.Windows.Forms.CheckBox()
        Me.chkLinkedKeywords = New System.Windows.Forms.CheckBox()
        Me.tpButtonsBarcode = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelBarcode = New System.Windows.Forms.TableLayoutPanel()
        Me.gbSlideStyle = New System.Windows.Forms.GroupBox()
        Me.cmbSwitchType = New System.Windows.Forms.ComboBox()
        Me.gbButtons = New System.Windows.Forms.GroupBox()
        Me.chkEnableDelete = New System.Windows.Forms.CheckBox()
        Me.chkEnableInsertOverwrite = New System.Windows.Forms.CheckBox()
        Me.chkEnableEOL = New System.Windows.Forms.CheckBox()
        Me.chkEnablePlus = New System.Windows.Forms.CheckBox()
        Me.chkEnableMinus = New System.Windows.Forms.CheckBox()
        Me.gbBarcodeSettings = New System.Windows.Forms.GroupBox()
        Me.gbScanButton = New System.Windows.Forms.GroupBox()
        Me.lblScanLabel = New System.Windows.Forms.Label()
        Me.cmbScanButton = New System.Windows.Forms.ComboBox()
        Me.gbScanMode = New System.Windows.Forms.GroupBox()
        Me.rbScanBarcodeEvent = New System.Windows.Forms.RadioButton()
        Me.rbScanKeyboardMode = New System.Windows.Forms.RadioButton()
        Me.gbAddFunctionKey = New System.Windows.Forms.GroupBox()
        Me.cmbFunKey = New System.Windows.Forms.ComboBox()
        Me.gbSmartButtons = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanelSmartButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.cmbSmart3Playback = New System.Windows.Forms.ComboBox()
        Me.cmbSmart2Playback = New System.Windows.Forms.ComboBox()
        Me.cmbSmart1Playback = New System.Windows.Forms.ComboBox()
        Me.cmbSmart3RecordStandby = New System.Windows.Forms.ComboBox()
        Me.cmbSmart2RecordStandby = New System.Windows.Forms.ComboBox()
        Me.cmbSmart1RecordStandby = New System.Windows.Forms.ComboBox()
        Me.cmbSmart3Record = New System.Windows.Forms.ComboBox()
        Me.cmbSmart2Record = New System.Windows.Forms.ComboBox()
        Me.cmbSmart1Record = New System.Windows.Forms.ComboBox()
        Me.cmbSmart3Stop = New System.Windows.Forms.ComboBox()
        Me.cmbSmart2Stop = New System.Windows.Forms.ComboBox()
        Me.cmbSmart1Stop = New System.Windows.Forms.ComboBox()
        Me.cmbSmart3StopEmpty = New System.Windows.Forms.ComboBox()
        Me.cmbSmart2StopEmpty = New System.Windows.Forms.ComboBox()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.lblSmartButton3 = New System.Windows.Forms.Label()
        Me.lblSmartButton2 = New System.Windows.Forms.Label()
        Me.lblSmartButton1 = New System.Windows.Forms.Label()
        Me.lblStopNew = New System.Windows.Forms.Label()
        Me.lblStop = New System.Windows.Forms.Label()
        Me.lblRecord = New System.Windows.Forms.Label()
        Me.lblRecordStandby = New System.Windows.Forms.Label()
        Me.lblPlayback = New System.Windows.Forms.Label()
        Me.cmbSmart1StopEmpty = New System.Windows.Forms.ComboBox()
        Me.tpProtectionSecurity = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelSecurity = New System.Windows.Forms.TableLayoutPanel()
        Me.gbProtection = New System.Windows.Forms.GroupBox()
        Me.chkLockConfiguration = New System.Windows.Forms.CheckBox()
        Me.gbSecuritySettings = New System.Windows.Forms.GroupBox()
        Me.pbAppendMode = New System.Windows.Forms.PictureBox()
        Me.pbRequirePinAt = New System.Windows.Forms.PictureBox()
        Me.numInactivityPeriod = New System.Windows.Forms.NumericUpDown()
        Me.lblInactivityPeriod = New System.Windows.Forms.Label()
        Me.lblRequirePin = New System.Windows.Forms.Label()
        Me.rbPinAfterInactivity = New System.Windows.Forms.RadioButton()
        Me.rbPinAtPowerOn = New System.Windows.Forms.RadioButton()
        Me.chkProhibitAlteration = New System.Windows.Forms.CheckBox()
        Me.chkAppendMode = New System.Windows.Forms.CheckBox()
        Me.gbDSSEncryption = New System.Windows.Forms.GroupBox()
        Me.chkClearEncryption = New System.Windows.Forms.CheckBox()
        Me.txtEncryptionPassword = New System.Windows.Forms.TextBox()
        Me.gbChangePin = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPIN = New System.Windows.Forms.Label()
        Me.txtPinConfirm = New System.Windows.Forms.TextBox()
        Me.ContextMenuBlank = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.chkClearPin = New System.Windows.Forms.CheckBox()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.tpDeviceStatus = New System.Windows.Forms.TabPage()
        Me.gbDeviceCapabilities = New System.Windows.Forms.GroupBox()
        Me.rtfDeviceCapabilities = New System.Windows.Forms.RichTextBox()
        Me.gbDeviceStats = New System.Windows.Forms.GroupBox()
        Me.txtFilesOnDPM = New System.Windows.Forms.TextBox()
        Me.lblFilesOnDPM = New System.Windows.Forms.Label()
        Me.txtLastButton = New System.Windows.Forms.TextBox()
        Me.lblLastButton = New System.Windows.Forms.Label()
        Me.txtFreeSpace = New System.Windows.Forms.TextBox()
        Me.lblFreeSpace = New System.Windows.Forms.Label()
        Me.txtDriveLetter = New System.Windows.Forms.TextBox()
        Me.lblDriveLetter = New System.Windows.Forms.Label()
        Me.txtMac = New System.Windows.Forms.TextBox()
        Me.lblMacAddress = New System.Windows.Forms.Label()
        Me.txtBuild = New System.Windows.Forms.TextBox()
        Me.lblBuild = New System.Windows.Forms.Label()
        Me.txtFirmware = New System.Windows.Forms.TextBox()
        Me.lblFirmware = New System.Windows.Forms.Label()
        Me.txtOemString = New System.Windows.Forms.TextBox()
        Me.lblOemString = New System.Windows.Forms.Label()
        Me.txtDeviceType = New System.Windows.Forms.TextBox()
        Me.lblDeviceType = New System.Windows.Forms.Label()
        Me.TableLayoutPanelMain = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanelButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.TimerReadyCheck = New System.Windows.Forms.Timer(Me.components)
        Me.TimerClose = New System.Windows.Forms.Timer(Me.components)
        Me.TabControlMain.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.TableLayoutPanelGeneral.SuspendLayout()
        Me.gbEditMode.SuspendLayout()
        Me.gbGeneral.SuspendLayout()
        Me.gbFileName.SuspendLayout()
        Me.gbRecordingFormat.SuspendLayout()
        Me.gbDictationNumber.SuspendLayout()
        CType(Me.numNewSequence, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbRecordingProfiles.SuspendLayout()
        Me.TableLayoutPanelRecMode.SuspendLayout()
        Me.gbDSSmode.SuspendLayout()
        Me.gbConfigFile.SuspendLayout()
        Me.gbMicrophoneSensitivity.SuspendLayout()
        Me.tpDisplayDownload.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.gbDownloadMode.SuspendLayout()
        Me.gbFileDeletion.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbBacklight.SuspendLayout()
        Me.gbLowerArea.SuspendLayout()
        Me.gbAppearance.SuspendLayout()
        Me.gbRecordingTime.SuspendLayout()
        Me.gbDisplayInfo.SuspendLayout()
        CType(Me.pbLowerAreaToolTip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpAdvanced.SuspendLayout()
        Me.gbJumpBack.SuspendLayout()
        CType(Me.pbJumpBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAcousticFeedback.SuspendLayout()
        CType(Me.pbAcousticFeedback, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpKeywords.SuspendLayout()
        CType(Me.dgKeywords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpKeywordOptions.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbKeywordOptions.SuspendLayout()
        CType(Me.dgKeywordOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpButtonsBarcode.SuspendLayout()
        Me.TableLayoutPanelBarcode.SuspendLayout()
        Me.gbSlideStyle.SuspendLayout()
        Me.gbButtons.SuspendLayout()
        Me.gbBarcodeSettings.SuspendLayout()
        Me.gbScanButton.SuspendLayout()
        Me.gbScanMode.SuspendLayout()
        Me.gbAddFunctionKey.SuspendLayout()
        Me.gbSmartButtons.SuspendLayout()
        Me.TableLayoutPanelSmartButtons.SuspendLayout()
        Me.tpProtectionSecurity.SuspendLayout()
        Me.TableLayoutPanelSecurity.SuspendLayout()
        Me.gbProtection.SuspendLayout()
        Me.gbSecuritySettings.SuspendLayout()
        CType(Me.pbAppendMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRequirePinAt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numInactivityPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDSSEncryption.SuspendLayout()
        Me.gbChangePin.SuspendLayout()
        Me.tpDeviceStatus.SuspendLayout()
        Me.gbDeviceCapabilities.SuspendLayout()
        Me.gbDeviceStats.SuspendLayout()
        Me.TableLayoutPanelMain.SuspendLayout()
        Me.TableLayoutPanelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.Location = New System.Drawing.Point(410, 5)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 24)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(297, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 24)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TabControlMain
        '
        Me.TabControlMain.Controls.Add(Me.tpGeneral)
        Me.TabControlMain.Controls.Add(Me.tpDisplayDownload)
        Me.TabControlMain.Controls.Add(Me.tpAdvanced)
        Me.TabControlMain.Controls.Add(Me.tpKeywords)
        Me.TabControlMain.Controls.Add(Me.tpKeywordOptions)
        Me.TabControlMain.Controls.Add(Me.tpButtonsBarcode)
        Me.TabControlMain.Controls.Add(Me.tpProtectionSecurity)
        Me.TabControlMain.Controls.Add(Me.tpDeviceStatus)
        Me.TabControlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlMain.Location = New System.Drawing.Point(3, 3)
        Me.TabControlMain.Multiline = True
        Me.TabControlMain.Name = "TabControlMain"
        Me.TabControlMain.SelectedIndex = 0
        Me.TabControlMain.Size = New System.Drawing.Size(514, 552)
        Me.TabControlMain.TabIndex = 2
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.TableLayoutPanelGeneral)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 40)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneral.Size = New System.Drawing.Size(506, 508)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Text = "General"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelGeneral
        '
        Me.TableLayoutPanelGeneral.ColumnCount = 3
        Me.TableLayoutPanelGeneral.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelGeneral.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelGeneral.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelGeneral.Controls.Add(Me.gbEditMode, 0, 4)
        Me.TableLayoutPanelGeneral.Controls.Add(Me.gbGeneral, 0, 0)
        Me.TableLayoutPanelGeneral.Controls.Add(Me.gbFileName, 0, 3)
        Me.TableLayoutPanelGeneral.Controls.Add(Me.gbRecordingFormat, 0, 2)
        Me.TableLayoutPanelGeneral.Controls.Add(Me.gbDictationNumber, 1, 3)
        Me.TableLayoutPanelGeneral.Controls.Add(Me.gbRecordingProfiles, 0, 1)
        Me.TableLayoutPanelGeneral.Controls.Add(Me.gbDSSmode, 2, 2)
        Me.TableLayoutPanelGeneral.Controls.Add(Me.gbConfigFile, 0, 5)
        Me.TableLayoutPanelGeneral.Controls.Add(Me.gbMicrophoneSensitivity, 1, 2)
        Me.TableLayoutPanelGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelGeneral.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelGeneral.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelGeneral.Name = "TableLayoutPanelGeneral"
        Me.TableLayoutPanelGeneral.RowCount = 6
        Me.TableLayoutPanelGeneral.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelGeneral.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelGeneral.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelGeneral.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelGeneral.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelGeneral.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelGeneral.Size = New System.Drawing.Size(500, 502)
        Me.TableLayoutPanelGeneral.TabIndex = 24
        '
        'gbEditMode
        '
        Me.gbEditMode.Controls.Add(Me.cmbEditMode)
        Me.gbEditMode.Location = New System.Drawing.Point(10, 437)
        Me.gbEditMode.Margin = New System.Windows.Forms.Padding(10, 5, 0, 0)
        Me.gbEditMode.MinimumSize = New System.Drawing.Size(0, 48)
        Me.gbEditMode.Name = "gbEditMode"
        Me.gbEditMode.Size = New System.Drawing.Size(208, 48)
        Me.gbEditMode.TabIndex = 22
        Me.gbEditMode.TabStop = False
        Me.gbEditMode.Text = "Edit Mode"
        '
        'cmbEditMode
        '
        Me.cmbEditMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEditMode.FormattingEnabled = True
        Me.cmbEditMode.Items.AddRange(New Object() {"Overwrite", "Insert", "Append"})
        Me.cmbEditMode.Location = New System.Drawing.Point(17, 19)
        Me.cmbEditMode.Name = "cmbEditMode"
        Me.cmbEditMode.Size = New System.Drawing.Size(144, 21)
        Me.cmbEditMode.TabIndex = 8
        '
        'gbGeneral
        '
        Me.TableLayoutPanelGeneral.SetColumnSpan(Me.gbGeneral, 3)
        Me.gbGeneral.Controls.Add(Me.chkRecordBeep)
        Me.gbGeneral.Controls.Add(Me.chkRecordOneFile)
        Me.gbGeneral.Controls.Add(Me.chkVoiceActivated)
        Me.gbGeneral.Controls.Add(Me.chkNoiseReduction)
        Me.gbGeneral.Controls.Add(Me.chkDeviceBeep)
        Me.gbGeneral.Controls.Add(Me.chkIndexSpokenInstructions)
        Me.gbGeneral.Location = New System.Drawing.Point(10, 5)
        Me.gbGeneral.Margin = New System.Windows.Forms.Padding(10, 5, 10, 0)
        Me.gbGeneral.Name = "gbGeneral"
        Me.gbGeneral.Size = New System.Drawing.Size(478, 83)
        Me.gbGeneral.TabIndex = 0
        Me.gbGeneral.TabStop = False
        Me.gbGeneral.Text = "General"
        '
        'chkRecordBeep
        '
        Me.chkRecordBeep.AutoSize = True
        Me.chkRecordBeep.Location = New System.Drawing.Point(326, 50)
        Me.chkRecordBeep.Name = "chkRecordBeep"
        Me.chkRecordBeep.Size = New System.Drawing.Size(142, 17)
        Me.chkRecordBeep.TabIndex = 5
        Me.chkRecordBeep.Text = "Record notification beep"
        Me.chkRecordBeep.UseVisualStyleBackColor = True
        '
        'chkRecordOneFile
        '
        Me.chkRecordOneFile.AutoSize = True
        Me.chkRecordOneFile.Location = New System.Drawing.Point(326, 27)
        Me.chkRecordOneFile.Name = "chkRecordOneFile"
        Me.chkRecordOneFile.Size = New System.Drawing.Size(140, 17)
        Me.chkRecordOneFile.TabIndex = 4
        Me.chkRecordOneFile.Text = "Record into one file only"
        Me.chkRecordOneFile.UseVisualStyleBackColor = True
        '
        'chkVoiceActivated
        '
        Me.chkVoiceActivated.AutoSize = True
        Me.chkVoiceActivated.Location = New System.Drawing.Point(169, 50)
        Me.chkVoiceActivated.Name = "chkVoiceActivated"
        Me.chkVoiceActivated.Size = New System.Drawing.Size(147, 17)
        Me.chkVoiceActivated.TabIndex = 3
        Me.chkVoiceActivated.Text = "Voice-activated recording"
        Me.chkVoiceActivated.UseVisualStyleBackColor = True
        '
        'chkNoiseReduction
        '
        Me.chkNoiseReduction.AutoSize = True
        Me.chkNoiseReduction.Location = New System.Drawing.Point(169, 27)
        Me.chkNoiseReduction.Name = "chkNoiseReduction"
        Me.chkNoiseReduction.Size = New System.Drawing.Size(134, 17)
        Me.chkNoiseReduction.TabIndex = 2
        Me.chkNoiseReduction.Text = "Enable noise reduction"
        Me.chkNoiseReduction.UseVisualStyleBackColor = True
        '
        'chkDeviceBeep
        '
        Me.chkDeviceBeep.AutoSize = True
        Me.chkDeviceBeep.Location = New System.Drawing.Point(12, 50)
        Me.chkDeviceBeep.Name = "chkDeviceBeep"
        Me.chkDeviceBeep.Size = New System.Drawing.Size(87, 17)
        Me.chkDeviceBeep.TabIndex = 1
        Me.chkDeviceBeep.Text = "Device beep"
        Me.chkDeviceBeep.UseVisualStyleBackColor = True
        '
        'chkIndexSpokenInstructions
        '
        Me.chkIndexSpokenInstructions.AutoSize = True
        Me.chkIndexSpokenInstructions.Location = New System.Drawing.Point(12, 27)
        Me.chkIndexSpokenInstructions.Name = "chkIndexSpokenInstructions"
        Me.chkIndexSpokenInstructions.Size = New System.Drawing.Size(150, 17)
        Me.chkIndexSpokenInstructions.TabIndex = 0
        Me.chkIndexSpokenInstructions.Text = "Index/Spoken instructions"
        Me.chkIndexSpokenInstructions.UseVisualStyleBackColor = True
        '
        'gbFileName
        '
        Me.gbFileName.Controls.Add(Me.txtPrefix)
        Me.gbFileName.Controls.Add(Me.rbPrefixUserDefined)
        Me.gbFileName.Controls.Add(Me.rbPrefixAuthor)
        Me.gbFileName.Location = New System.Drawing.Point(10, 351)
        Me.gbFileName.Margin = New System.Windows.Forms.Padding(10, 5, 0, 0)
        Me.gbFileName.MinimumSize = New System.Drawing.Size(0, 81)
        Me.gbFileName.Name = "gbFileName"
        Me.gbFileName.Size = New System.Drawing.Size(208, 81)
        Me.gbFileName.TabIndex = 15
        Me.gbFileName.TabStop = False
        Me.gbFileName.Text = "File name"
        '
        'txtPrefix
        '
        Me.txtPrefix.Enabled = False
        Me.txtPrefix.Location = New System.Drawing.Point(83, 44)
        Me.txtPrefix.MaxLength = 4
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(108, 20)
        Me.txtPrefix.TabIndex = 18
        '
        'rbPrefixUserDefined
        '
        Me.rbPrefixUserDefined.AutoSize = True
        Me.rbPrefixUserDefined.Location = New System.Drawing.Point(17, 47)
        Me.rbPrefixUserDefined.Name = "rbPrefixUserDefined"
        Me.rbPrefixUserDefined.Size = New System.Drawing.Size(51, 17)
        Me.rbPrefixUserDefined.TabIndex = 17
        Me.rbPrefixUserDefined.TabStop = True
        Me.rbPrefixUserDefined.Text = "Prefix"
        Me.rbPrefixUserDefined.UseVisualStyleBackColor = True
        '
        'rbPrefixAuthor
        '
        Me.rbPrefixAuthor.AutoSize = True
        Me.rbPrefixAuthor.Location = New System.Drawing.Point(17, 22)
        Me.rbPrefixAuthor.Name = "rbPrefixAuthor"
        Me.rbPrefixAuthor.Size = New System.Drawing.Size(56, 17)
        Me.rbPrefixAuthor.TabIndex = 16
        Me.rbPrefixAuthor.TabStop = True
        Me.rbPrefixAuthor.Text = "Author"
        Me.rbPrefixAuthor.UseVisualStyleBackColor = True
        '
        'gbRecordingFormat
        '
        Me.gbRecordingFormat.Controls.Add(Me.cmbRecFormat)
        Me.gbRecordingFormat.Location = New System.Drawing.Point(10, 248)
        Me.gbRecordingFormat.Margin = New System.Windows.Forms.Padding(10, 5, 0, 0)
        Me.gbRecordingFormat.Name = "gbRecordingFormat"
        Me.gbRecordingFormat.Size = New System.Drawing.Size(208, 98)
        Me.gbRecordingFormat.TabIndex = 6
        Me.gbRecordingFormat.TabStop = False
        Me.gbRecordingFormat.Text = "Recording format"
        '
        'cmbRecFormat
        '
        Me.cmbRecFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecFormat.FormattingEnabled = True
        Me.cmbRecFormat.Location = New System.Drawing.Point(17, 27)
        Me.cmbRecFormat.Name = "cmbRecFormat"
        Me.cmbRecFormat.Size = New System.Drawing.Size(144, 21)
        Me.cmbRecFormat.TabIndex = 7
        '
        'gbDictationNumber
        '
        Me.TableLayoutPanelGeneral.SetColumnSpan(Me.gbDictationNumber, 2)
        Me.gbDictationNumber.Controls.Add(Me.numNewSequence)
        Me.gbDictationNumber.Controls.Add(Me.rbStartNewSequence)
        Me.gbDictationNumber.Controls.Add(Me.rbContinueSequence)
        Me.gbDictationNumber.Location = New System.Drawing.Point(223, 351)
        Me.gbDictationNumber.Margin = New System.Windows.Forms.Padding(5, 5, 10, 0)
        Me.gbDictationNumber.MinimumSize = New System.Drawing.Size(0, 81)
        Me.gbDictationNumber.Name = "gbDictationNumber"
        Me.gbDictationNumber.Size = New System.Drawing.Size(264, 81)
        Me.gbDictationNumber.TabIndex = 19
        Me.gbDictationNumber.TabStop = False
        Me.gbDictationNumber.Text = "Dictation number"
        '
        'numNewSequence
        '
        Me.numNewSequence.Enabled = False
        Me.numNewSequence.Location = New System.Drawing.Point(157, 45)
        Me.numNewSequence.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numNewSequence.Name = "numNewSequence"
        Me.numNewSequence.Size = New System.Drawing.Size(83, 20)
        Me.numNewSequence.TabIndex = 22
        '
        'rbStartNewSequence
        '
        Me.rbStartNewSequence.AutoSize = True
        Me.rbStartNewSequence.Location = New System.Drawing.Point(17, 47)
        Me.rbStartNewSequence.Name = "rbStartNewSequence"
        Me.rbStartNewSequence.Size = New System.Drawing.Size(120, 17)
        Me.rbStartNewSequence.TabIndex = 21
        Me.rbStartNewSequence.TabStop = True
        Me.rbStartNewSequence.Text = "Start new sequence"
        Me.rbStartNewSequence.UseVisualStyleBackColor = True
        '
        'rbContinueSequence
        '
        Me.rbContinueSequence.AutoSize = True
        Me.rbContinueSequence.Checked = True
        Me.rbContinueSequence.Location = New System.Drawing.Point(17, 22)
        Me.rbContinueSequence.Name = "rbContinueSequence"
        Me.rbContinueSequence.Size = New System.Drawing.Size(155, 17)
        Me.rbContinueSequence.TabIndex = 20
        Me.rbContinueSequence.TabStop = True
        Me.rbContinueSequence.Text = "Continue existing sequence"
        Me.rbContinueSequence.UseVisualStyleBackColor = True
        '
        'gbRecordingProfiles
        '
        Me.TableLayoutPanelGeneral.SetColumnSpan(Me.gbRecordingProfiles, 3)
        Me.gbRecordingProfiles.Controls.Add(Me.TableLayoutPanelRecMode)
        Me.gbRecordingProfiles.Location = New System.Drawing.Point(10, 93)
        Me.gbRecordingProfiles.Margin = New System.Windows.Forms.Padding(10, 5, 10, 0)
        Me.gbRecordingProfiles.Name = "gbRecordingProfiles"
        Me.gbRecordingProfiles.Size = New System.Drawing.Size(477, 150)
        Me.gbRecordingProfiles.TabIndex = 6
        Me.gbRecordingProfiles.TabStop = False
        Me.gbRecordingProfiles.Text = "Recording profiles"
        Me.gbRecordingProfiles.Visible = False
        '
        'TableLayoutPanelRecMode
        '
        Me.TableLayoutPanelRecMode.ColumnCount = 5
        Me.TableLayoutPanelRecMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelRecMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelRecMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelRecMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelRecMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelRecMode.Controls.Add(Me.lblActiveProfile, 0, 0)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbPersonalMicSens, 4, 4)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbPersonalRecFormat, 3, 4)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbPersonalMicDirDesk, 2, 4)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbPersonalMicDirHand, 1, 4)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbMeetingMicSens, 4, 3)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbMeetingRecFormat, 3, 3)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbMeetingMicDirDesk, 2, 3)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbMeetingMicDirHand, 1, 3)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbSRMicSens, 4, 2)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbSRRecFormat, 3, 2)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbSRMicDirDesk, 2, 2)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbSRMicDirHand, 1, 2)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbDictateMicSens, 4, 1)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbDictateRecFormat, 3, 1)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbDictateMicDirDesk, 2, 1)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.rbRecDictate, 0, 1)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.rbRecSpeechRecognition, 0, 2)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.rbRecMeeting, 0, 3)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.rbRecPersonal, 0, 4)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.lblRecMicDirectivityHand, 1, 0)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.lblRecMicSensitivity, 4, 0)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.lblRecQuality, 3, 0)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.lblRecMicDirectivityDesk, 2, 0)
        Me.TableLayoutPanelRecMode.Controls.Add(Me.cmbDictateMicDirHand, 1, 1)
        Me.TableLayoutPanelRecMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelRecMode.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanelRecMode.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelRecMode.Name = "TableLayoutPanelRecMode"
        Me.TableLayoutPanelRecMode.RowCount = 5
        Me.TableLayoutPanelRecMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelRecMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelRecMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelRecMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelRecMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelRecMode.Size = New System.Drawing.Size(471, 131)
        Me.TableLayoutPanelRecMode.TabIndex = 0
        '
        'lblActiveProfile
        '
        Me.lblActiveProfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblActiveProfile.AutoSize = True
        Me.lblActiveProfile.Location = New System.Drawing.Point(3, 6)
        Me.lblActiveProfile.Name = "lblActiveProfile"
        Me.lblActiveProfile.Size = New System.Drawing.Size(88, 13)
        Me.lblActiveProfile.TabIndex = 27
        Me.lblActiveProfile.Text = "Active profile"
        Me.lblActiveProfile.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPersonalMicSens
        '
        Me.cmbPersonalMicSens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPersonalMicSens.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPersonalMicSens.FormattingEnabled = True
        Me.cmbPersonalMicSens.Items.AddRange(New Object() {"Low", "Standard", "High"})
        Me.cmbPersonalMicSens.Location = New System.Drawing.Point(379, 107)
        Me.cmbPersonalMicSens.Name = "cmbPersonalMicSens"
        Me.cmbPersonalMicSens.Size = New System.Drawing.Size(89, 21)
        Me.cmbPersonalMicSens.TabIndex = 26
        '
        'cmbPersonalRecFormat
        '
        Me.cmbPersonalRecFormat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPersonalRecFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPersonalRecFormat.FormattingEnabled = True
        Me.cmbPersonalRecFormat.Location = New System.Drawing.Point(285, 107)
        Me.cmbPersonalRecFormat.Name = "cmbPersonalRecFormat"
        Me.cmbPersonalRecFormat.Size = New System.Drawing.Size(88, 21)
        Me.cmbPersonalRecFormat.TabIndex = 25
        '
        'cmbPersonalMicDirDesk
        '
        Me.cmbPersonalMicDirDesk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPersonalMicDirDesk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPersonalMicDirDesk.FormattingEnabled = True
        Me.cmbPersonalMicDirDesk.Items.AddRange(New Object() {"Directional", "360° meeting"})
        Me.cmbPersonalMicDirDesk.Location = New System.Drawing.Point(191, 107)
        Me.cmbPersonalMicDirDesk.Name = "cmbPersonalMicDirDesk"
        Me.cmbPersonalMicDirDesk.Size = New System.Drawing.Size(88, 21)
        Me.cmbPersonalMicDirDesk.TabIndex = 24
        '
        'cmbPersonalMicDirHand
        '
        Me.cmbPersonalMicDirHand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPersonalMicDirHand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPersonalMicDirHand.FormattingEnabled = True
        Me.cmbPersonalMicDirHand.Items.AddRange(New Object() {"Directional", "360° meeting"})
        Me.cmbPersonalMicDirHand.Location = New System.Drawing.Point(97, 107)
        Me.cmbPersonalMicDirHand.Name = "cmbPersonalMicDirHand"
        Me.cmbPersonalMicDirHand.Size = New System.Drawing.Size(88, 21)
        Me.cmbPersonalMicDirHand.TabIndex = 23
        '
        'cmbMeetingMicSens
        '
        Me.cmbMeetingMicSens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbMeetingMicSens.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeetingMicSens.FormattingEnabled = True
        Me.cmbMeetingMicSens.Items.AddRange(New Object() {"Low", "Standard", "High"})
        Me.cmbMeetingMicSens.Location = New System.Drawing.Point(379, 81)
        Me.cmbMeetingMicSens.Name = "cmbMeetingMicSens"
        Me.cmbMeetingMicSens.Size = New System.Drawing.Size(89, 21)
        Me.cmbMeetingMicSens.TabIndex = 21
        '
        'cmbMeetingRecFormat
        '
        Me.cmbMeetingRecFormat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbMeetingRecFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeetingRecFormat.FormattingEnabled = True
        Me.cmbMeetingRecFormat.Location = New System.Drawing.Point(285, 81)
        Me.cmbMeetingRecFormat.Name = "cmbMeetingRecFormat"
        Me.cmbMeetingRecFormat.Size = New System.Drawing.Size(88, 21)
        Me.cmbMeetingRecFormat.TabIndex = 20
        '
        'cmbMeetingMicDirDesk
        '
        Me.cmbMeetingMicDirDesk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbMeetingMicDirDesk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeetingMicDirDesk.FormattingEnabled = True
        Me.cmbMeetingMicDirDesk.Items.AddRange(New Object() {"Directional", "360° meeting"})
        Me.cmbMeetingMicDirDesk.Location = New System.Drawing.Point(191, 81)
        Me.cmbMeetingMicDirDesk.Name = "cmbMeetingMicDirDesk"
        Me.cmbMeetingMicDirDesk.Size = New System.Drawing.Size(88, 21)
        Me.cmbMeetingMicDirDesk.TabIndex = 19
        '
        'cmbMeetingMicDirHand
        '
        Me.cmbMeetingMicDirHand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbMeetingMicDirHand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeetingMicDirHand.FormattingEnabled = True
        Me.cmbMeetingMicDirHand.Items.AddRange(New Object() {"Directional", "360° meeting"})
        Me.cmbMeetingMicDirHand.Location = New System.Drawing.Point(97, 81)
        Me.cmbMeetingMicDirHand.Name = "cmbMeetingMicDirHand"
        Me.cmbMeetingMicDirHand.Size = New System.Drawing.Size(88, 21)
        Me.cmbMeetingMicDirHand.TabIndex = 18
        '
        'cmbSRMicSens
        '
        Me.cmbSRMicSens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSRMicSens.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSRMicSens.FormattingEnabled = True
        Me.cmbSRMicSens.Items.AddRange(New Object() {"Low", "Standard", "High"})
        Me.cmbSRMicSens.Location = New System.Drawing.Point(379, 55)
        Me.cmbSRMicSens.Name = "cmbSRMicSens"
        Me.cmbSRMicSens.Size = New System.Drawing.Size(89, 21)
        Me.cmbSRMicSens.TabIndex = 16
        '
        'cmbSRRecFormat
        '
        Me.cmbSRRecFormat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSRRecFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSRRecFormat.FormattingEnabled = True
        Me.cmbSRRecFormat.Location = New System.Drawing.Point(285, 55)
        Me.cmbSRRecFormat.Name = "cmbSRRecFormat"
        Me.cmbSRRecFormat.Size = New System.Drawing.Size(88, 21)
        Me.cmbSRRecFormat.TabIndex = 15
        '
        'cmbSRMicDirDesk
        '
        Me.cmbSRMicDirDesk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSRMicDirDesk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSRMicDirDesk.FormattingEnabled = True
        Me.cmbSRMicDirDesk.Items.AddRange(New Object() {"Directional", "360° meeting"})
        Me.cmbSRMicDirDesk.Location = New System.Drawing.Point(191, 55)
        Me.cmbSRMicDirDesk.Name = "cmbSRMicDirDesk"
        Me.cmbSRMicDirDesk.Size = New System.Drawing.Size(88, 21)
        Me.cmbSRMicDirDesk.TabIndex = 14
        '
        'cmbSRMicDirHand
        '
        Me.cmbSRMicDirHand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSRMicDirHand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSRMicDirHand.FormattingEnabled = True
        Me.cmbSRMicDirHand.Items.AddRange(New Object() {"Directional", "360° meeting"})
        Me.cmbSRMicDirHand.Location = New System.Drawing.Point(97, 55)
        Me.cmbSRMicDirHand.Name = "cmbSRMicDirHand"
        Me.cmbSRMicDirHand.Size = New System.Drawing.Size(88, 21)
        Me.cmbSRMicDirHand.TabIndex = 13
        '
        'cmbDictateMicSens
        '
        Me.cmbDictateMicSens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbDictateMicSens.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDictateMicSens.FormattingEnabled = True
        Me.cmbDictateMicSens.Items.AddRange(New Object() {"Low", "Standard", "High"})
        Me.cmbDictateMicSens.Location = New System.Drawing.Point(379, 29)
        Me.cmbDictateMicSens.Name = "cmbDictateMicSens"
        Me.cmbDictateMicSens.Size = New System.Drawing.Size(89, 21)
        Me.cmbDictateMicSens.TabIndex = 11
        '
        'cmbDictateRecFormat
        '
        Me.cmbDictateRecFormat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbDictateRecFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDictateRecFormat.FormattingEnabled = True
        Me.cmbDictateRecFormat.Location = New System.Drawing.Point(285, 29)
        Me.cmbDictateRecFormat.Name = "cmbDictateRecFormat"
        Me.cmbDictateRecFormat.Size = New System.Drawing.Size(88, 21)
        Me.cmbDictateRecFormat.TabIndex = 10
        '
        'cmbDictateMicDirDesk
        '
        Me.cmbDictateMicDirDesk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbDictateMicDirDesk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDictateMicDirDesk.FormattingEnabled = True
        Me.cmbDictateMicDirDesk.Items.AddRange(New Object() {"Directional", "360° meeting"})
        Me.cmbDictateMicDirDesk.Location = New System.Drawing.Point(191, 29)
        Me.cmbDictateMicDirDesk.Name = "cmbDictateMicDirDesk"
        Me.cmbDictateMicDirDesk.Size = New System.Drawing.Size(88, 21)
        Me.cmbDictateMicDirDesk.TabIndex = 9
        '
        'rbRecDictate
        '
        Me.rbRecDictate.AutoSize = True
        Me.rbRecDictate.Location = New System.Drawing.Point(3, 29)
        Me.rbRecDictate.Name = "rbRecDictate"
        Me.rbRecDictate.Size = New System.Drawing.Size(59, 17)
        Me.rbRecDictate.TabIndex = 7
        Me.rbRecDictate.TabStop = True
        Me.rbRecDictate.Text = "Dictate"
        Me.rbRecDictate.UseVisualStyleBackColor = True
        '
        'rbRecSpeechRecognition
        '
        Me.rbRecSpeechRecognition.AutoSize = True
        Me.rbRecSpeechRecognition.Location = New System.Drawing.Point(3, 55)
        Me.rbRecSpeechRecognition.Name = "rbRecSpeechRecognition"
        Me.rbRecSpeechRecognition.Size = New System.Drawing.Size(88, 17)
        Me.rbRecSpeechRecognition.TabIndex = 12
        Me.rbRecSpeechRecognition.TabStop = True
        Me.rbRecSpeechRecognition.Text = "Speech Rec."
        Me.rbRecSpeechRecognition.UseVisualStyleBackColor = True
        '
        'rbRecMeeting
        '
        Me.rbRecMeeting.AutoSize = True
        Me.rbRecMeeting.Location = New System.Drawing.Point(3, 81)
        Me.rbRecMeeting.Name = "rbRecMeeting"
        Me.rbRecMeeting.Size = New System.Drawing.Size(63, 17)
        Me.rbRecMeeting.TabIndex = 17
        Me.rbRecMeeting.TabStop = True
        Me.rbRecMeeting.Text = "Meeting"
        Me.rbRecMeeting.UseVisualStyleBackColor = True
        '
        'rbRecPersonal
        '
        Me.rbRecPersonal.AutoSize = True
        Me.rbRecPersonal.Location = New System.Drawing.Point(3, 107)
        Me.rbRecPersonal.Name = "rbRecPersonal"
        Me.rbRecPersonal.Size = New System.Drawing.Size(66, 17)
        Me.rbRecPersonal.TabIndex = 22
        Me.rbRecPersonal.TabStop = True
        Me.rbRecPersonal.Text = "Personal"
        Me.rbRecPersonal.UseVisualStyleBackColor = True
        '
        'lblRecMicDirectivityHand
        '
        Me.lblRecMicDirectivityHand.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecMicDirectivityHand.AutoSize = True
        Me.lblRecMicDirectivityHand.Location = New System.Drawing.Point(97, 0)
        Me.lblRecMicDirectivityHand.Name = "lblRecMicDirectivityHand"
        Me.lblRecMicDirectivityHand.Size = New System.Drawing.Size(88, 26)
        Me.lblRecMicDirectivityHand.TabIndex = 4
        Me.lblRecMicDirectivityHand.Text = "Mic directivity " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in hand"
        Me.lblRecMicDirectivityHand.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRecMicSensitivity
        '
        Me.lblRecMicSensitivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecMicSensitivity.AutoSize = True
        Me.lblRecMicSensitivity.Location = New System.Drawing.Point(379, 6)
        Me.lblRecMicSensitivity.Name = "lblRecMicSensitivity"
        Me.lblRecMicSensitivity.Size = New System.Drawing.Size(89, 13)
        Me.lblRecMicSensitivity.TabIndex = 7
        Me.lblRecMicSensitivity.Text = "Mic sensitivity"
        Me.lblRecMicSensitivity.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRecQuality
        '
        Me.lblRecQuality.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecQuality.AutoSize = True
        Me.lblRecQuality.Location = New System.Drawing.Point(285, 0)
        Me.lblRecQuality.Name = "lblRecQuality"
        Me.lblRecQuality.Size = New System.Drawing.Size(88, 26)
        Me.lblRecQuality.TabIndex = 6
        Me.lblRecQuality.Text = "Recording quality"
        Me.lblRecQuality.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRecMicDirectivityDesk
        '
        Me.lblRecMicDirectivityDesk.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecMicDirectivityDesk.AutoSize = True
        Me.lblRecMicDirectivityDesk.Location = New System.Drawing.Point(191, 0)
        Me.lblRecMicDirectivityDesk.Name = "lblRecMicDirectivityDesk"
        Me.lblRecMicDirectivityDesk.Size = New System.Drawing.Size(88, 26)
        Me.lblRecMicDirectivityDesk.TabIndex = 5
        Me.lblRecMicDirectivityDesk.Text = "Mic directivity " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on desk"
        Me.lblRecMicDirectivityDesk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbDictateMicDirHand
        '
        Me.cmbDictateMicDirHand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbDictateMicDirHand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDictateMicDirHand.FormattingEnabled = True
        Me.cmbDictateMicDirHand.Items.AddRange(New Object() {"Directional", "360° meeting"})
        Me.cmbDictateMicDirHand.Location = New System.Drawing.Point(97, 29)
        Me.cmbDictateMicDirHand.Name = "cmbDictateMicDirHand"
        Me.cmbDictateMicDirHand.Size = New System.Drawing.Size(88, 21)
        Me.cmbDictateMicDirHand.TabIndex = 8
        '
        'gbDSSmode
        '
        Me.gbDSSmode.Controls.Add(Me.rbDSSpro)
        Me.gbDSSmode.Controls.Add(Me.rbClassicDSS)
        Me.gbDSSmode.Location = New System.Drawing.Point(369, 248)
        Me.gbDSSmode.Margin = New System.Windows.Forms.Padding(5, 5, 10, 0)
        Me.gbDSSmode.Name = "gbDSSmode"
        Me.gbDSSmode.Size = New System.Drawing.Size(117, 98)
        Me.gbDSSmode.TabIndex = 12
        Me.gbDSSmode.TabStop = False
        Me.gbDSSmode.Text = "DSS mode"
        '
        'rbDSSpro
        '
        Me.rbDSSpro.AutoSize = True
        Me.rbDSSpro.Location = New System.Drawing.Point(17, 46)
        Me.rbDSSpro.Name = "rbDSSpro"
        Me.rbDSSpro.Size = New System.Drawing.Size(66, 17)
        Me.rbDSSpro.TabIndex = 14
        Me.rbDSSpro.TabStop = True
        Me.rbDSSpro.Text = "DSS Pro"
        Me.rbDSSpro.UseVisualStyleBackColor = True
        '
        'rbClassicDSS
        '
        Me.rbClassicDSS.AutoSize = True
        Me.rbClassicDSS.Location = New System.Drawing.Point(17, 21)
        Me.rbClassicDSS.Name = "rbClassicDSS"
        Me.rbClassicDSS.Size = New System.Drawing.Size(83, 17)
        Me.rbClassicDSS.TabIndex = 13
        Me.rbClassicDSS.TabStop = True
        Me.rbClassicDSS.Text = "Classic DSS"
        Me.rbClassicDSS.UseVisualStyleBackColor = True
        '
        'gbConfigFile
        '
        Me.TableLayoutPanelGeneral.SetColumnSpan(Me.gbConfigFile, 3)
        Me.gbConfigFile.Controls.Add(Me.btnReset)
        Me.gbConfigFile.Controls.Add(Me.btnExport)
        Me.gbConfigFile.Controls.Add(Me.btnImport)
        Me.gbConfigFile.Location = New System.Drawing.Point(10, 447)
        Me.gbConfigFile.Margin = New System.Windows.Forms.Padding(10)
        Me.gbConfigFile.Name = "gbConfigFile"
        Me.gbConfigFile.Size = New System.Drawing.Size(488, 45)
        Me.gbConfigFile.TabIndex = 23
        Me.gbConfigFile.TabStop = False
        Me.gbConfigFile.Text = "Configuration"
        '
        'btnReset
        '
        Me.btnReset.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnReset.Location = New System.Drawing.Point(6, 16)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(144, 24)
        Me.btnReset.TabIndex = 24
        Me.btnReset.Text = "&Reset to factory defaults"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnExport.Location = New System.Drawing.Point(382, 16)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(100, 24)
        Me.btnExport.TabIndex = 26
        Me.btnExport.Text = "&Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnImport.Location = New System.Drawing.Point(276, 16)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(100, 24)
        Me.btnImport.TabIndex = 25
        Me.btnImport.Text = "&Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'gbMicrophoneSensitivity
        '
        Me.gbMicrophoneSensitivity.Controls.Add(Me.rbMedium)
        Me.gbMicrophoneSensitivity.Controls.Add(Me.rbHigh)
        Me.gbMicrophoneSensitivity.Controls.Add(Me.rbLow)
        Me.gbMicrophoneSensitivity.Location = New System.Drawing.Point(223, 248)
        Me.gbMicrophoneSensitivity.Margin = New System.Windows.Forms.Padding(5, 5, 0, 0)
        Me.gbMicrophoneSensitivity.Name = "gbMicrophoneSensitivity"
        Me.gbMicrophoneSensitivity.Size = New System.Drawing.Size(141, 98)
        Me.gbMicrophoneSensitivity.TabIndex = 8
        Me.gbMicrophoneSensitivity.TabStop = False
        Me.gbMicrophoneSensitivity.Text = "Microphone sensitivity"
        '
        'rbMedium
        '
        Me.rbMedium.AutoSize = True
        Me.rbMedium.Location = New System.Drawing.Point(17, 46)
        Me.rbMedium.Name = "rbMedium"
        Me.rbMedium.Size = New System.Drawing.Size(105, 17)
        Me.rbMedium.TabIndex = 10
        Me.rbMedium.TabStop = True
        Me.rbMedium.Text = "Medium (Dictate)"
        Me.rbMedium.UseVisualStyleBackColor = True
        '
        'rbHigh
        '
        Me.rbHigh.AutoSize = True
        Me.rbHigh.Location = New System.Drawing.Point(17, 71)
        Me.rbHigh.Name = "rbHigh"
        Me.rbHigh.Size = New System.Drawing.Size(111, 17)
        Me.rbHigh.TabIndex = 11
        Me.rbHigh.TabStop = True
        Me.rbHigh.Text = "High (Conference)"
        Me.rbHigh.UseVisualStyleBackColor = True
        '
        'rbLow
        '
        Me.rbLow.AutoSize = True
        Me.rbLow.Location = New System.Drawing.Point(17, 21)
        Me.rbLow.Name = "rbLow"
        Me.rbLow.Size = New System.Drawing.Size(87, 17)
        Me.rbLow.TabIndex = 9
        Me.rbLow.TabStop = True
        Me.rbLow.Text = "Low (Private)"
        Me.rbLow.UseVisualStyleBackColor = True
        '
        'tpDisplayDownload
        '
        Me.tpDisplayDownload.Controls.Add(Me.TableLayoutPanel2)
        Me.tpDisplayDownload.Controls.Add(Me.chkTimeFormat)
        Me.tpDisplayDownload.Controls.Add(Me.gbLowerArea)
        Me.tpDisplayDownload.Controls.Add(Me.gbAppearance)
        Me.tpDisplayDownload.Controls.Add(Me.gbRecordingTime)
        Me.tpDisplayDownload.Controls.Add(Me.gbDisplayInfo)
        Me.tpDisplayDownload.Controls.Add(Me.pbLowerAreaToolTip)
        Me.tpDisplayDownload.Location = New System.Drawing.Point(4, 40)
        Me.tpDisplayDownload.Name = "tpDisplayDownload"
        Me.tpDisplayDownload.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDisplayDownload.Size = New System.Drawing.Size(506, 508)
        Me.tpDisplayDownload.TabIndex = 1
        Me.tpDisplayDownload.Text = "Display / Download"
        Me.tpDisplayDownload.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.gbDownloadMode, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.gbFileDeletion, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.gbBacklight, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 155)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(506, 329)
        Me.TableLayoutPanel2.TabIndex = 17
        '
        'gbDownloadMode
        '
        Me.gbDownloadMode.Controls.Add(Me.rbAfterPressingDL)
        Me.gbDownloadMode.Controls.Add(Me.rbAfterConnecting)
        Me.gbDownloadMode.Enabled = False
        Me.gbDownloadMode.Location = New System.Drawing.Point(10, 72)
        Me.gbDownloadMode.Margin = New System.Windows.Forms.Padding(10, 10, 0, 0)
        Me.gbDownloadMode.Name = "gbDownloadMode"
        Me.gbDownloadMode.Size = New System.Drawing.Size(200, 78)
        Me.gbDownloadMode.TabIndex = 10
        Me.gbDownloadMode.TabStop = False
        Me.gbDownloadMode.Text = "Download mode"
        '
        'rbAfterPressingDL
        '
        Me.rbAfterPressingDL.AutoSize = True
        Me.rbAfterPressingDL.Location = New System.Drawing.Point(17, 46)
        Me.rbAfterPressingDL.Name = "rbAfterPressingDL"
        Me.rbAfterPressingDL.Size = New System.Drawing.Size(158, 17)
        Me.rbAfterPressingDL.TabIndex = 12
        Me.rbAfterPressingDL.TabStop = True
        Me.rbAfterPressingDL.Text = "After pressing DL/VC button"
        Me.rbAfterPressingDL.UseVisualStyleBackColor = True
        '
        'rbAfterConnecting
        '
        Me.rbAfterConnecting.AutoSize = True
        Me.rbAfterConnecting.Location = New System.Drawing.Point(17, 21)
        Me.rbAfterConnecting.Name = "rbAfterConnecting"
        Me.rbAfterConnecting.Size = New System.Drawing.Size(103, 17)
        Me.rbAfterConnecting.TabIndex = 11
        Me.rbAfterConnecting.TabStop = True
        Me.rbAfterConnecting.Text = "After connecting"
        Me.rbAfterConnecting.UseVisualStyleBackColor = True
        '
        'gbFileDeletion
        '
        Me.gbFileDeletion.Controls.Add(Me.chkDeleteFilesAfterDownload)
        Me.gbFileDeletion.Location = New System.Drawing.Point(10, 155)
        Me.gbFileDeletion.Margin = New System.Windows.Forms.Padding(10, 5, 0, 0)
        Me.gbFileDeletion.Name = "gbFileDeletion"
        Me.gbFileDeletion.Size = New System.Drawing.Size(200, 55)
        Me.gbFileDeletion.TabIndex = 13
        Me.gbFileDeletion.TabStop = False
        Me.gbFileDeletion.Text = "File Deletion"
        '
        'chkDeleteFilesAfterDownload
        '
        Me.chkDeleteFilesAfterDownload.AutoSize = True
        Me.chkDeleteFilesAfterDownload.Location = New System.Drawing.Point(17, 23)
        Me.chkDeleteFilesAfterDownload.Name = "chkDeleteFilesAfterDownload"
        Me.chkDeleteFilesAfterDownload.Size = New System.Drawing.Size(151, 17)
        Me.chkDeleteFilesAfterDownload.TabIndex = 14
        Me.chkDeleteFilesAfterDownload.Text = "Delete files after download"
        Me.chkDeleteFilesAfterDownload.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbFileSelection)
        Me.GroupBox1.Controls.Add(Me.rbEOLfiles)
        Me.GroupBox1.Controls.Add(Me.txtKeyword1Match)
        Me.GroupBox1.Controls.Add(Me.rbFilesWithAuthorName)
        Me.GroupBox1.Controls.Add(Me.rbAllFiles)
        Me.GroupBox1.Location = New System.Drawing.Point(215, 72)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5, 10, 0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.TableLayoutPanel2.SetRowSpan(Me.GroupBox1, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(281, 138)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Download file type"
        '
        'rbFileSelection
        '
        Me.rbFileSelection.AutoSize = True
        Me.rbFileSelection.Location = New System.Drawing.Point(17, 68)
        Me.rbFileSelection.Name = "rbFileSelection"
        Me.rbFileSelection.Size = New System.Drawing.Size(86, 17)
        Me.rbFileSelection.TabIndex = 18
        Me.rbFileSelection.TabStop = True
        Me.rbFileSelection.Text = "File selection"
        Me.rbFileSelection.UseVisualStyleBackColor = True
        '
        'rbEOLfiles
        '
        Me.rbEOLfiles.AutoSize = True
        Me.rbEOLfiles.Location = New System.Drawing.Point(17, 45)
        Me.rbEOLfiles.Name = "rbEOLfiles"
        Me.rbEOLfiles.Size = New System.Drawing.Size(67, 17)
        Me.rbEOLfiles.TabIndex = 17
        Me.rbEOLfiles.TabStop = True
        Me.rbEOLfiles.Text = "EOL files"
        Me.rbEOLfiles.UseVisualStyleBackColor = True
        '
        'txtKeyword1Match
        '
        Me.txtKeyword1Match.Enabled = False
        Me.txtKeyword1Match.Location = New System.Drawing.Point(157, 90)
        Me.txtKeyword1Match.Name = "txtKeyword1Match"
        Me.txtKeyword1Match.Size = New System.Drawing.Size(108, 20)
        Me.txtKeyword1Match.TabIndex = 20
        '
        'rbFilesWithAuthorName
        '
        Me.rbFilesWithAuthorName.AutoSize = True
        Me.rbFilesWithAuthorName.Location = New System.Drawing.Point(17, 91)
        Me.rbFilesWithAuthorName.Name = "rbFilesWithAuthorName"
        Me.rbFilesWithAuthorName.Size = New System.Drawing.Size(134, 17)
        Me.rbFilesWithAuthorName.TabIndex = 19
        Me.rbFilesWithAuthorName.TabStop = True
        Me.rbFilesWithAuthorName.Text = "Files with Author name:"
        Me.rbFilesWithAuthorName.UseVisualStyleBackColor = True
        '
        'rbAllFiles
        '
        Me.rbAllFiles.AutoSize = True
        Me.rbAllFiles.Location = New System.Drawing.Point(17, 22)
        Me.rbAllFiles.Name = "rbAllFiles"
        Me.rbAllFiles.Size = New System.Drawing.Size(60, 17)
        Me.rbAllFiles.TabIndex = 16
        Me.rbAllFiles.TabStop = True
        Me.rbAllFiles.Text = "All Files"
        Me.rbAllFiles.UseVisualStyleBackColor = True
        '
        'gbBacklight
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.gbBacklight, 2)
        Me.gbBacklight.Controls.Add(Me.cmbBacklight)
        Me.gbBacklight.Location = New System.Drawing.Point(10, 10)
        Me.gbBacklight.Margin = New System.Windows.Forms.Padding(10, 10, 10, 0)
        Me.gbBacklight.Name = "gbBacklight"
        Me.gbBacklight.Padding = New System.Windows.Forms.Padding(0)
        Me.gbBacklight.Size = New System.Drawing.Size(486, 52)
        Me.gbBacklight.TabIndex = 9
        Me.gbBacklight.TabStop = False
        Me.gbBacklight.Text = "Display Backlight"
        '
        'cmbBacklight
        '
        Me.cmbBacklight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBacklight.FormattingEnabled = True
        Me.cmbBacklight.Items.AddRange(New Object() {"Automatic", "8 seconds", "20 seconds", "Always on"})
        Me.cmbBacklight.Location = New System.Drawing.Point(10, 21)
        Me.cmbBacklight.Name = "cmbBacklight"
        Me.cmbBacklight.Size = New System.Drawing.Size(181, 21)
        Me.cmbBacklight.TabIndex = 0
        '
        'chkTimeFormat
        '
        Me.chkTimeFormat.AutoSize = True
        Me.chkTimeFormat.Location = New System.Drawing.Point(27, 123)
        Me.chkTimeFormat.Name = "chkTimeFormat"
        Me.chkTimeFormat.Size = New System.Drawing.Size(117, 17)
        Me.chkTimeFormat.TabIndex = 9
        Me.chkTimeFormat.Text = "AM/PM time format"
        Me.chkTimeFormat.UseVisualStyleBackColor = True
        '
        'gbLowerArea
        '
        Me.gbLowerArea.Controls.Add(Me.rbLowerAreaFile)
        Me.gbLowerArea.Controls.Add(Me.rbLowerAreaAuthor)
        Me.gbLowerArea.Location = New System.Drawing.Point(270, 20)
        Me.gbLowerArea.Name = "gbLowerArea"
        Me.gbLowerArea.Size = New System.Drawing.Size(226, 78)
        Me.gbLowerArea.TabIndex = 3
        Me.gbLowerArea.TabStop = False
        Me.gbLowerArea.Text = "Lower area"
        '
        'rbLowerAreaFile
        '
        Me.rbLowerAreaFile.AutoSize = True
        Me.rbLowerAreaFile.Location = New System.Drawing.Point(17, 46)
        Me.rbLowerAreaFile.Name = "rbLowerAreaFile"
        Me.rbLowerAreaFile.Size = New System.Drawing.Size(72, 17)
        Me.rbLowerAreaFile.TabIndex = 5
        Me.rbLowerAreaFile.TabStop = True
        Me.rbLowerAreaFile.Text = "File Name"
        Me.rbLowerAreaFile.UseVisualStyleBackColor = True
        '
        'rbLowerAreaAuthor
        '
        Me.rbLowerAreaAuthor.AutoSize = True
        Me.rbLowerAreaAuthor.Location = New System.Drawing.Point(17, 21)
        Me.rbLowerAreaAuthor.Name = "rbLowerAreaAuthor"
        Me.rbLowerAreaAuthor.Size = New System.Drawing.Size(87, 17)
        Me.rbLowerAreaAuthor.TabIndex = 4
        Me.rbLowerAreaAuthor.TabStop = True
        Me.rbLowerAreaAuthor.Text = "Author Name"
        Me.rbLowerAreaAuthor.UseVisualStyleBackColor = True
        '
        'gbAppearance
        '
        Me.gbAppearance.Controls.Add(Me.rbAdvancedDisplay)
        Me.gbAppearance.Controls.Add(Me.rbStandardDisplay)
        Me.gbAppearance.Location = New System.Drawing.Point(10, 20)
        Me.gbAppearance.Name = "gbAppearance"
        Me.gbAppearance.Size = New System.Drawing.Size(232, 78)
        Me.gbAppearance.TabIndex = 0
        Me.gbAppearance.TabStop = False
        Me.gbAppearance.Text = "Appearance"
        '
        'rbAdvancedDisplay
        '
        Me.rbAdvancedDisplay.AutoSize = True
        Me.rbAdvancedDisplay.Location = New System.Drawing.Point(17, 46)
        Me.rbAdvancedDisplay.Name = "rbAdvancedDisplay"
        Me.rbAdvancedDisplay.Size = New System.Drawing.Size(109, 17)
        Me.rbAdvancedDisplay.TabIndex = 2
        Me.rbAdvancedDisplay.Text = "Advanced display"
        Me.rbAdvancedDisplay.UseVisualStyleBackColor = True
        '
        'rbStandardDisplay
        '
        Me.rbStandardDisplay.AutoSize = True
        Me.rbStandardDisplay.Checked = True
        Me.rbStandardDisplay.Location = New System.Drawing.Point(17, 21)
        Me.rbStandardDisplay.Name = "rbStandardDisplay"
        Me.rbStandardDisplay.Size = New System.Drawing.Size(103, 17)
        Me.rbStandardDisplay.TabIndex = 1
        Me.rbStandardDisplay.TabStop = True
        Me.rbStandardDisplay.Text = "Standard display"
        Me.rbStandardDisplay.UseVisualStyleBackColor = True
        '
        'gbRecordingTime
        '
        Me.gbRecordingTime.Controls.Add(Me.rbRemainingTime)
        Me.gbRecordingTime.Controls.Add(Me.rbUsedTime)
        Me.gbRecordingTime.Enabled = False
        Me.gbRecordingTime.Location = New System.Drawing.Point(270, 20)
        Me.gbRecordingTime.Name = "gbRecordingTime"
        Me.gbRecordingTime.Size = New System.Drawing.Size(226, 78)
        Me.gbRecordingTime.TabIndex = 6
        Me.gbRecordingTime.TabStop = False
        Me.gbRecordingTime.Text = "Recording time"
        Me.gbRecordingTime.Visible = False
        '
        'rbRemainingTime
        '
        Me.rbRemainingTime.AutoSize = True
        Me.rbRemainingTime.Location = New System.Drawing.Point(17, 46)
        Me.rbRemainingTime.Name = "rbRemainingTime"
        Me.rbRemainingTime.Size = New System.Drawing.Size(97, 17)
        Me.rbRemainingTime.TabIndex = 8
        Me.rbRemainingTime.TabStop = True
        Me.rbRemainingTime.Text = "Remaining time"
        Me.rbRemainingTime.UseVisualStyleBackColor = True
        '
        'rbUsedTime
        '
        Me.rbUsedTime.AutoSize = True
        Me.rbUsedTime.Location = New System.Drawing.Point(17, 21)
        Me.rbUsedTime.Name = "rbUsedTime"
        Me.rbUsedTime.Size = New System.Drawing.Size(76, 17)
        Me.rbUsedTime.TabIndex = 7
        Me.rbUsedTime.TabStop = True
        Me.rbUsedTime.Text = "Used Time"
        Me.rbUsedTime.UseVisualStyleBackColor = True
        '
        'gbDisplayInfo
        '
        Me.gbDisplayInfo.Controls.Add(Me.cmbDisplayInfo4)
        Me.gbDisplayInfo.Controls.Add(Me.cmbDisplayInfo3)
        Me.gbDisplayInfo.Controls.Add(Me.cmbDisplayInfo2)
        Me.gbDisplayInfo.Controls.Add(Me.cmbDisplayInfo1)
        Me.gbDisplayInfo.Location = New System.Drawing.Point(270, 20)
        Me.gbDisplayInfo.Name = "gbDisplayInfo"
        Me.gbDisplayInfo.Size = New System.Drawing.Size(226, 131)
        Me.gbDisplayInfo.TabIndex = 16
        Me.gbDisplayInfo.TabStop = False
        Me.gbDisplayInfo.Text = "Select Information to display"
        Me.gbDisplayInfo.Visible = False
        '
        'cmbDisplayInfo4
        '
        Me.cmbDisplayInfo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplayInfo4.FormattingEnabled = True
        Me.cmbDisplayInfo4.Location = New System.Drawing.Point(10, 100)
        Me.cmbDisplayInfo4.Name = "cmbDisplayInfo4"
        Me.cmbDisplayInfo4.Size = New System.Drawing.Size(204, 21)
        Me.cmbDisplayInfo4.TabIndex = 3
        '
        'cmbDisplayInfo3
        '
        Me.cmbDisplayInfo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplayInfo3.FormattingEnabled = True
        Me.cmbDisplayInfo3.Location = New System.Drawing.Point(10, 73)
        Me.cmbDisplayInfo3.Name = "cmbDisplayInfo3"
        Me.cmbDisplayInfo3.Size = New System.Drawing.Size(204, 21)
        Me.cmbDisplayInfo3.TabIndex = 2
        '
        'cmbDisplayInfo2
        '
        Me.cmbDisplayInfo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplayInfo2.FormattingEnabled = True
        Me.cmbDisplayInfo2.Location = New System.Drawing.Point(10, 46)
        Me.cmbDisplayInfo2.Name = "cmbDisplayInfo2"
        Me.cmbDisplayInfo2.Size = New System.Drawing.Size(204, 21)
        Me.cmbDisplayInfo2.TabIndex = 1
        '
        'cmbDisplayInfo1
        '
        Me.cmbDisplayInfo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplayInfo1.FormattingEnabled = True
        Me.cmbDisplayInfo1.Location = New System.Drawing.Point(10, 19)
        Me.cmbDisplayInfo1.Name = "cmbDisplayInfo1"
        Me.cmbDisplayInfo1.Size = New System.Drawing.Size(204, 21)
        Me.cmbDisplayInfo1.TabIndex = 0
        '
        'pbLowerAreaToolTip
        '
        Me.pbLowerAreaToolTip.Image = My.Resources.Resources._109_AllAnnotations_Warning_16x16_72
        Me.pbLowerAreaToolTip.Location = New System.Drawing.Point(248, 20)
        Me.pbLowerAreaToolTip.Name = "pbLowerAreaToolTip"
        Me.pbLowerAreaToolTip.Size = New System.Drawing.Size(16, 16)
        Me.pbLowerAreaToolTip.TabIndex = 9
        Me.pbLowerAreaToolTip.TabStop = False
        '
        'tpAdvanced
        '
        Me.tpAdvanced.Controls.Add(Me.gbJumpBack)
        Me.tpAdvanced.Controls.Add(Me.gbAcousticFeedback)
        Me.tpAdvanced.Location = New System.Drawing.Point(4, 40)
        Me.tpAdvanced.Name = "tpAdvanced"
        Me.tpAdvanced.Size = New System.Drawing.Size(506, 508)
        Me.tpAdvanced.TabIndex = 7
        Me.tpAdvanced.Text = "Advanced"
        Me.tpAdvanced.UseVisualStyleBackColor = True
        '
        'gbJumpBack
        '
        Me.gbJumpBack.Controls.Add(Me.lblJumpBack)
        Me.gbJumpBack.Controls.Add(Me.pbJumpBack)
        Me.gbJumpBack.Controls.Add(Me.cmbJumpBack)
        Me.gbJumpBack.Location = New System.Drawing.Point(20, 144)
        Me.gbJumpBack.Name = "gbJumpBack"
        Me.gbJumpBack.Size = New System.Drawing.Size(466, 104)
        Me.gbJumpBack.TabIndex = 2
        Me.gbJumpBack.TabStop = False
        Me.gbJumpBack.Text = "Jump Back"
        '
        'lblJumpBack
        '
        Me.lblJumpBack.AutoSize = True
        Me.lblJumpBack.Location = New System.Drawing.Point(34, 26)
        Me.lblJumpBack.MaximumSize = New System.Drawing.Size(320, 0)
        Me.lblJumpBack.Name = "lblJumpBack"
        Me.lblJumpBack.Size = New System.Drawing.Size(319, 26)
        Me.lblJumpBack.TabIndex = 14
        Me.lblJumpBack.Text = "Specifies the number of seconds to rewind a file when moving the slider to the FRW" & _
            "D position."
        '
        'pbJumpBack
        '
        Me.pbJumpBack.Image = My.Resources.Resources._109_AllAnnotations_Warning_16x16_72
        Me.pbJumpBack.Location = New System.Drawing.Point(12, 26)
        Me.pbJumpBack.Name = "pbJumpBack"
        Me.pbJumpBack.Size = New System.Drawing.Size(16, 16)
        Me.pbJumpBack.TabIndex = 13
        Me.pbJumpBack.TabStop = False
        '
        'cmbJumpBack
        '
        Me.cmbJumpBack.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJumpBack.FormattingEnabled = True
        Me.cmbJumpBack.Items.AddRange(New Object() {"Off", "1 second", "2 seconds", "3 seconds", "4 seconds"})
        Me.cmbJumpBack.Location = New System.Drawing.Point(37, 66)
        Me.cmbJumpBack.Name = "cmbJumpBack"
        Me.cmbJumpBack.Size = New System.Drawing.Size(138, 21)
        Me.cmbJumpBack.TabIndex = 3
        '
        'gbAcousticFeedback
        '
        Me.gbAcousticFeedback.Controls.Add(Me.lblAcousticFeedback)
        Me.gbAcousticFeedback.Controls.Add(Me.pbAcousticFeedback)
        Me.gbAcousticFeedback.Controls.Add(Me.chkAcousticFeedback)
        Me.gbAcousticFeedback.Location = New System.Drawing.Point(20, 20)
        Me.gbAcousticFeedback.Name = "gbAcousticFeedback"
        Me.gbAcousticFeedback.Size = New System.Drawing.Size(466, 106)
        Me.gbAcousticFeedback.TabIndex = 0
        Me.gbAcousticFeedback.TabStop = False
        Me.gbAcousticFeedback.Text = "Acoustic feedback"
        '
        'lblAcousticFeedback
        '
        Me.lblAcousticFeedback.AutoSize = True
        Me.lblAcousticFeedback.Location = New System.Drawing.Point(34, 26)
        Me.lblAcousticFeedback.Name = "lblAcousticFeedback"
        Me.lblAcousticFeedback.Size = New System.Drawing.Size(367, 39)
        Me.lblAcousticFeedback.TabIndex = 12
        Me.lblAcousticFeedback.Text = "Activate this option to listen to the dictation file while forwarding or rewindin" & _
            "g " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a recording on the Digital Pocket Memo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Note: When this option is activated the wind" & _
            "ing speed is slower."
        '
        'pbAcousticFeedback
        '
        Me.pbAcousticFeedback.Image = My.Resources.Resources._109_AllAnnotations_Warning_16x16_72
        Me.pbAcousticFeedback.Location = New System.Drawing.Point(12, 26)
        Me.pbAcousticFeedback.Name = "pbAcousticFeedback"
        Me.pbAcousticFeedback.Size = New System.Drawing.Size(16, 16)
        Me.pbAcousticFeedback.TabIndex = 11
        Me.pbAcousticFeedback.TabStop = False
        '
        'chkAcousticFeedback
        '
        Me.chkAcousticFeedback.AutoSize = True
        Me.chkAcousticFeedback.Location = New System.Drawing.Point(37, 75)
        Me.chkAcousticFeedback.Name = "chkAcousticFeedback"
        Me.chkAcousticFeedback.Size = New System.Drawing.Size(150, 17)
        Me.chkAcousticFeedback.TabIndex = 1
        Me.chkAcousticFeedback.Text = "Enable acoustic feedback"
        Me.chkAcousticFeedback.UseVisualStyleBackColor = True
        '
        'tpKeywords
        '
        Me.tpKeywords.Controls.Add(Me.lblContent)
        Me.tpKeywords.Controls.Add(Me.lblDisplayedName)
        Me.tpKeywords.Controls.Add(Me.dgKeywords)
        Me.tpKeywords.Location = New System.Drawing.Point(4, 40)
        Me.tpKeywords.Name = "tpKeywords"
        Me.tpKeywords.Size = New System.Drawing.Size(506, 508)
        Me.tpKeywords.TabIndex = 2
        Me.tpKeywords.Text = "Keywords"
        Me.tpKeywords.UseVisualStyleBackColor = True
        '
        'lblContent
        '
        Me.lblContent.AutoSize = True
        Me.lblContent.Location = New System.Drawing.Point(7, 58)
        Me.lblContent.Name = "lblContent"
        Me.lblContent.Size = New System.Drawing.Size(47, 13)
        Me.lblContent.TabIndex = 2
        Me.lblContent.Text = "Content:"
        '
        'lblDisplayedName
        '
        Me.lblDisplayedName.AutoSize = True
        Me.lblDisplayedName.Location = New System.Drawing.Point(7, 36)
        Me.lblDisplayedName.Name = "lblDisplayedName"
        Me.lblDisplayedName.Size = New System.Drawing.Size(85, 13)
        Me.lblDisplayedName.TabIndex = 1
        Me.lblDisplayedName.Text = "Displayed name:"
        '
        'dgKeywords
        '
        Me.dgKeywords.AllowUserToAddRows = False
        Me.dgKeywords.AllowUserToDeleteRows = False
        Me.dgKeywords.AllowUserToResizeRows = False
        Me.dgKeywords.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgKeywords.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgKeywords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgKeywords.Location = New System.Drawing.Point(97, 13)
        Me.dgKeywords.Name = "dgKeywords"
        Me.dgKeywords.RowHeadersVisible = False
        Me.dgKeywords.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgKeywords.Size = New System.Drawing.Size(400, 482)
        Me.dgKeywords.TabIndex = 0
        '
        'tpKeywordOptions
        '
        Me.tpKeywordOptions.Controls.Add(Me.TableLayoutPanel1)
        Me.tpKeywordOptions.Location = New System.Drawing.Point(4, 40)
        Me.tpKeywordOptions.Name = "tpKeywordOptions"
        Me.tpKeywordOptions.Size = New System.Drawing.Size(506, 508)
        Me.tpKeywordOptions.TabIndex = 6
        Me.tpKeywordOptions.Text = "Keyword Options"
        Me.tpKeywordOptions.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.gbKeywordOptions, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkBarcodeIntoKeywords, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.chkLinkedKeywords, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(506, 508)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'gbKeywordOptions
        '
        Me.gbKeywordOptions.Controls.Add(Me.lblKeywordOptions)
        Me.gbKeywordOptions.Controls.Add(Me.dgKeywordOptions)
        Me.gbKeywordOptions.Controls.Add(Me.lblVoiceCommandType)
        Me.gbKeywordOptions.Controls.Add(Me.cmbVoiceCommandType)
        Me.gbKeywordOptions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gbKeywordOptions.Location = New System.Drawing.Point(15, 15)
        Me.gbKeywordOptions.Margin = New System.Windows.Forms.Padding(15, 15, 15, 0)
        Me.gbKeywordOptions.Name = "gbKeywordOptions"
        Me.gbKeywordOptions.Size = New System.Drawing.Size(476, 175)
        Me.gbKeywordOptions.TabIndex = 0
        Me.gbKeywordOptions.TabStop = False
        '
        'lblKeywordOptions
        '
        Me.lblKeywordOptions.AutoSize = True
        Me.lblKeywordOptions.Location = New System.Drawing.Point(8, 16)
        Me.lblKeywordOptions.Name = "lblKeywordOptions"
        Me.lblKeywordOptions.Size = New System.Drawing.Size(261, 13)
        Me.lblKeywordOptions.TabIndex = 2
        Me.lblKeywordOptions.Text = "Select the Keywords for the input options listed below."
        '
        'dgKeywordOptions
        '
        Me.dgKeywordOptions.AllowUserToAddRows = False
        Me.dgKeywordOptions.AllowUserToDeleteRows = False
        Me.dgKeywordOptions.AllowUserToResizeRows = False
        Me.dgKeywordOptions.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgKeywordOptions.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgKeywordOptions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgKeywordOptions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDescription, Me.colAuthor, Me.colWorktype, Me.colComment, Me.colTypist, Me.colTitle})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.NullValue = "False"
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgKeywordOptions.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgKeywordOptions.Location = New System.Drawing.Point(10, 42)
        Me.dgKeywordOptions.Name = "dgKeywordOptions"
        Me.dgKeywordOptions.RowHeadersVisible = False
        Me.dgKeywordOptions.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgKeywordOptions.Size = New System.Drawing.Size(456, 86)
        Me.dgKeywordOptions.TabIndex = 1
        '
        'colDescription
        '
        Me.colDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colDescription.DataPropertyName = "Description"
        Me.colDescription.HeaderText = ""
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Width = 90
        '
        'colAuthor
        '
        Me.colAuthor.DataPropertyName = "Author"
        Me.colAuthor.HeaderText = "Author"
        Me.colAuthor.Name = "colAuthor"
        Me.colAuthor.Visible = False
        '
        'colWorktype
        '
        Me.colWorktype.DataPropertyName = "Worktype"
        Me.colWorktype.HeaderText = "Work type"
        Me.colWorktype.Name = "colWorktype"
        Me.colWorktype.Visible = False
        '
        'colComment
        '
        Me.colComment.DataPropertyName = "Comment"
        Me.colComment.HeaderText = "Comment"
        Me.colComment.Name = "colComment"
        Me.colComment.Visible = False
        '
        'colTypist
        '
        Me.colTypist.DataPropertyName = "Typist"
        Me.colTypist.HeaderText = "Typist"
        Me.colTypist.Name = "colTypist"
        Me.colTypist.Visible = False
        '
        'colTitle
        '
        Me.colTitle.DataPropertyName = "Title"
        Me.colTitle.HeaderText = "Title"
        Me.colTitle.Name = "colTitle"
        Me.colTitle.Visible = False
        '
        'lblVoiceCommandType
        '
        Me.lblVoiceCommandType.AutoSize = True
        Me.lblVoiceCommandType.Location = New System.Drawing.Point(8, 141)
        Me.lblVoiceCommandType.Name = "lblVoiceCommandType"
        Me.lblVoiceCommandType.Size = New System.Drawing.Size(124, 13)
        Me.lblVoiceCommandType.TabIndex = 3
        Me.lblVoiceCommandType.Text = "Type of voice command:"
        '
        'cmbVoiceCommandType
        '
        Me.cmbVoiceCommandType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVoiceCommandType.FormattingEnabled = True
        Me.cmbVoiceCommandType.Items.AddRange(New Object() {"Alphanumeric", "Keyword"})
        Me.cmbVoiceCommandType.Location = New System.Drawing.Point(246, 138)
        Me.cmbVoiceCommandType.Name = "cmbVoiceCommandType"
        Me.cmbVoiceCommandType.Size = New System.Drawing.Size(220, 21)
        Me.cmbVoiceCommandType.TabIndex = 4
        '
        'chkBarcodeIntoKeywords
        '
        Me.chkBarcodeIntoKeywords.AutoSize = True
        Me.chkBarcodeIntoKeywords.Location = New System.Drawing.Point(15, 205)
        Me.chkBarcodeIntoKeywords.Margin = New System.Windows.Forms.Padding(15, 15, 15, 0)
        Me.chkBarcodeIntoKeywords.Name = "chkBarcodeIntoKeywords"
        Me.chkBarcodeIntoKeywords.Size = New System.Drawing.Size(129, 17)
        Me.chkBarcodeIntoKeywords.TabIndex = 5
        Me.chkBarcodeIntoKeywords.Text = "Barcode into keyword"
        Me.chkBarcodeIntoKeywords.UseVisualStyleBackColor = True
        Me.chkBarcodeIntoKeywords.Visible = False
        '
        'chkLinkedKeywords
        '
        Me.chkLinkedKeywords.AutoSize = True
        Me.chkLinkedKeywords.Location = New System.Drawing.Point(15, 232)
        Me.chkLinkedKeywords.Margin = New System.Windows.Forms.Padding(15, 10, 15, 0)
        Me.chkLinkedKeywords.Name = "chkLinkedKeywords"
        Me.chkLinkedKeywords.Size = New System.Drawing.Size(107, 17)
        Me.chkLinkedKeywords.TabIndex = 6
        Me.chkLinkedKeywords.Text = "Linked Keywords"
        Me.chkLinkedKeywords.UseVisualStyleBackColor = True
        '
        'tpButtonsBarcode
        '
        Me.tpButtonsBarcode.Controls.Add(Me.TableLayoutPanelBarcode)
        Me.tpButtonsBarcode.Location = New System.Drawing.Point(4, 40)
        Me.tpButtonsBarcode.Name = "tpButtonsBarcode"
        Me.tpButtonsBarcode.Size = New System.Drawing.Size(506, 508)
        Me.tpButtonsBarcode.TabIndex = 3
        Me.tpButtonsBarcode.Text = "Buttons / Barcode"
        Me.tpButtonsBarcode.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelBarcode
        '
        Me.TableLayoutPanelBarcode.ColumnCount = 2
        Me.TableLayoutPanelBarcode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelBarcode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelBarcode.Controls.Add(Me.gbSlideStyle, 1, 2)
        Me.TableLayoutPanelBarcode.Controls.Add(Me.gbButtons, 0, 0)
        Me.TableLayoutPanelBarcode.Controls.Add(Me.gbBarcodeSettings, 0, 1)
        Me.TableLayoutPanelBarcode.Controls.Add(Me.gbAddFunctionKey, 0, 2)
        Me.TableLayoutPanelBarcode.Controls.Add(Me.gbSmartButtons, 0, 3)
        Me.TableLayoutPanelBarcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelBarcode.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelBarcode.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelBarcode.Name = "TableLayoutPanelBarcode"
        Me.TableLayoutPanelBarcode.RowCount = 4
        Me.TableLayoutPanelBarcode.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelBarcode.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelBarcode.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelBarcode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelBarcode.Size = New System.Drawing.Size(506, 508)
        Me.TableLayoutPanelBarcode.TabIndex = 4
        '
        'gbSlideStyle
        '
        Me.gbSlideStyle.Controls.Add(Me.cmbSwitchType)
        Me.gbSlideStyle.Location = New System.Drawing.Point(259, 257)
        Me.gbSlideStyle.Margin = New System.Windows.Forms.Padding(10, 10, 0, 0)
        Me.gbSlideStyle.Name = "gbSlideStyle"
        Me.gbSlideStyle.Size = New System.Drawing.Size(227, 54)
        Me.gbSlideStyle.TabIndex = 4
        Me.gbSlideStyle.TabStop = False
        Me.gbSlideStyle.Text = "4-position style"
        Me.gbSlideStyle.Visible = False
        '
        'cmbSwitchType
        '
        Me.cmbSwitchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSwitchType.FormattingEnabled = True
        Me.cmbSwitchType.Items.AddRange(New Object() {"Philips", "International", "Grundig", "Philips Classic"})
        Me.cmbSwitchType.Location = New System.Drawing.Point(10, 19)
        Me.cmbSwitchType.Name = "cmbSwitchType"
        Me.cmbSwitchType.Size = New System.Drawing.Size(202, 21)
        Me.cmbSwitchType.TabIndex = 1
        '
        'gbButtons
        '
        Me.TableLayoutPanelBarcode.SetColumnSpan(Me.gbButtons, 2)
        Me.gbButtons.Controls.Add(Me.chkEnableDelete)
        Me.gbButtons.Controls.Add(Me.chkEnableInsertOverwrite)
        Me.gbButtons.Controls.Add(Me.chkEnableEOL)
        Me.gbButtons.Controls.Add(Me.chkEnablePlus)
        Me.gbButtons.Controls.Add(Me.chkEnableMinus)
        Me.gbButtons.Location = New System.Drawing.Point(10, 10)
        Me.gbButtons.Margin = New System.Windows.Forms.Padding(10, 10, 0, 0)
        Me.gbButtons.Name = "gbButtons"
        Me.gbButtons.Size = New System.Drawing.Size(476, 117)
        Me.gbButtons.TabIndex = 0
        Me.gbButtons.TabStop = False
        Me.gbButtons.Text = "Optionally Enabled Buttons"
        '
        'chkEnableDelete
        '
        Me.chkEnableDelete.AutoSize = True
        Me.chkEnableDelete.Enabled = False
        Me.chkEnableDelete.Location = New System.Drawing.Point(31, 85)
        Me.chkEnableDelete.Name = "chkEnableDelete"
        Me.chkEnableDelete.Size = New System.Drawing.Size(123, 17)
        Me.chkEnableDelete.TabIndex = 2
        Me.chkEnableDelete.Text = "Enable DEL:  Delete"
        Me.chkEnableDelete.UseVisualStyleBackColor = True
        '
        'chkEnableInsertOverwrite
        '
        Me.chkEnableInsertOverwrite.AutoSize = True
        Me.chkEnableInsertOverwrite.Enabled = False
        Me.chkEnableInsertOverwrite.Location = New System.Drawing.Point(31, 54)
        Me.chkEnableInsertOverwrite.Name = "chkEnableInsertOverwrite"
        Me.chkEnableInsertOverwrite.Size = New System.Drawing.Size(212, 17)
        Me.chkEnableInsertOverwrite.TabIndex = 1
        Me.chkEnableInsertOverwrite.Text = "Enable INS/OVR:  Insert and Overwrite"
        Me.chkEnableInsertOverwrite.UseVisualStyleBackColor = True
        '
        'chkEnableEOL
        '
        Me.chkEnableEOL.AutoSize = True
        Me.chkEnableEOL.Location = New System.Drawing.Point(31, 23)
        Me.chkEnableEOL.Name = "chkEnableEOL"
        Me.chkEnableEOL.Size = New System.Drawing.Size(153, 17)
        Me.chkEnableEOL.TabIndex = 0
        Me.chkEnableEOL.Text = "Enable EOL:  End-of-Letter"
        Me.chkEnableEOL.UseVisualStyleBackColor = True
        '
        'chkEnablePlus
        '
        Me.chkEnablePlus.AutoSize = True
        Me.chkEnablePlus.Location = New System.Drawing.Point(31, 54)
        Me.chkEnablePlus.Name = "chkEnablePlus"
        Me.chkEnablePlus.Size = New System.Drawing.Size(82, 17)
        Me.chkEnablePlus.TabIndex = 3
        Me.chkEnablePlus.Text = "Enable Plus"
        Me.chkEnablePlus.UseVisualStyleBackColor = True
        Me.chkEnablePlus.Visible = False
        '
        'chkEnableMinus
        '
        Me.chkEnableMinus.AutoSize = True
        Me.chkEnableMinus.Location = New System.Drawing.Point(31, 85)
        Me.chkEnableMinus.Name = "chkEnableMinus"
        Me.chkEnableMinus.Size = New System.Drawing.Size(90, 17)
        Me.chkEnableMinus.TabIndex = 4
        Me.chkEnableMinus.Text = "Enable Minus"
        Me.chkEnableMinus.UseVisualStyleBackColor = True
        Me.chkEnableMinus.Visible = False
        '
        'gbBarcodeSettings
        '
        Me.TableLayoutPanelBarcode.SetColumnSpan(Me.gbBarcodeSettings, 2)
        Me.gbBarcodeSettings.Controls.Add(Me.gbScanButton)
        Me.gbBarcodeSettings.Controls.Add(Me.gbScanMode)
        Me.gbBarcodeSettings.Location = New System.Drawing.Point(10, 137)
        Me.gbBarcodeSettings.Margin = New System.Windows.Forms.Padding(10, 10, 0, 0)
        Me.gbBarcodeSettings.Name = "gbBarcodeSettings"
        Me.gbBarcodeSettings.Size = New System.Drawing.Size(476, 110)
        Me.gbBarcodeSettings.TabIndex = 2
        Me.gbBarcodeSettings.TabStop = False
        Me.gbBarcodeSettings.Text = "Barcode settings"
        '
        'gbScanButton
        '
        Me.gbScanButton.Controls.Add(Me.lblScanLabel)
        Me.gbScanButton.Controls.Add(Me.cmbScanButton)
        Me.gbScanButton.Location = New System.Drawing.Point(245, 19)
        Me.gbScanButton.Name = "gbScanButton"
        Me.gbScanButton.Size = New System.Drawing.Size(212, 80)
        Me.gbScanButton.TabIndex = 1
        Me.gbScanButton.TabStop = False
        Me.gbScanButton.Text = "Scan button"
        '
        'lblScanLabel
        '
        Me.lblScanLabel.AutoSize = True
        Me.lblScanLabel.Location = New System.Drawing.Point(10, 54)
        Me.lblScanLabel.Name = "lblScanLabel"
        Me.lblScanLabel.Size = New System.Drawing.Size(138, 13)
        Me.lblScanLabel.TabIndex = 2
        Me.lblScanLabel.Text = "(if DPM is connected to PC)"
        '
        'cmbScanButton
        '
        Me.cmbScanButton.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbScanButton.FormattingEnabled = True
        Me.cmbScanButton.Items.AddRange(New Object() {"None", "Insert", "End-of-Letter", "Record", "DL/S", "Delete", "Jog-dial Up", "Jog-dial Down", "Jog-dial Press", "Smart 1", "Smart 2", "Programmable function key", "Smart 3"})
        Me.cmbScanButton.Location = New System.Drawing.Point(10, 24)
        Me.cmbScanButton.Name = "cmbScanButton"
        Me.cmbScanButton.Size = New System.Drawing.Size(190, 21)
        Me.cmbScanButton.TabIndex = 1
        '
        'gbScanMode
        '
        Me.gbScanMode.Controls.Add(Me.rbScanBarcodeEvent)
        Me.gbScanMode.Controls.Add(Me.rbScanKeyboardMode)
        Me.gbScanMode.Location = New System.Drawing.Point(15, 19)
        Me.gbScanMode.Name = "gbScanMode"
        Me.gbScanMode.Size = New System.Drawing.Size(224, 80)
        Me.gbScanMode.TabIndex = 0
        Me.gbScanMode.TabStop = False
        Me.gbScanMode.Text = "Scan mode"
        '
        'rbScanBarcodeEvent
        '
        Me.rbScanBarcodeEvent.AutoSize = True
        Me.rbScanBarcodeEvent.Location = New System.Drawing.Point(16, 54)
        Me.rbScanBarcodeEvent.Name = "rbScanBarcodeEvent"
        Me.rbScanBarcodeEvent.Size = New System.Drawing.Size(124, 17)
        Me.rbScanBarcodeEvent.TabIndex = 1
        Me.rbScanBarcodeEvent.TabStop = True
        Me.rbScanBarcodeEvent.Text = "Barcode event mode"
        Me.rbScanBarcodeEvent.UseVisualStyleBackColor = True
        '
        'rbScanKeyboardMode
        '
        Me.rbScanKeyboardMode.AutoSize = True
        Me.rbScanKeyboardMode.Location = New System.Drawing.Point(16, 18)
        Me.rbScanKeyboardMode.Name = "rbScanKeyboardMode"
        Me.rbScanKeyboardMode.Size = New System.Drawing.Size(145, 30)
        Me.rbScanKeyboardMode.TabIndex = 0
        Me.rbScanKeyboardMode.TabStop = True
        Me.rbScanKeyboardMode.Text = "Scan to application focus" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(keyboard mode)"
        Me.rbScanKeyboardMode.UseVisualStyleBackColor = True
        '
        'gbAddFunctionKey
        '
        Me.gbAddFunctionKey.Controls.Add(Me.cmbFunKey)
        Me.gbAddFunctionKey.Location = New System.Drawing.Point(10, 257)
        Me.gbAddFunctionKey.Margin = New System.Windows.Forms.Padding(10, 10, 0, 0)
        Me.gbAddFunctionKey.Name = "gbAddFunctionKey"
        Me.gbAddFunctionKey.Size = New System.Drawing.Size(239, 54)
        Me.gbAddFunctionKey.TabIndex = 3
        Me.gbAddFunctionKey.TabStop = False
        Me.gbAddFunctionKey.Text = "Additional function key"
        '
        'cmbFunKey
        '
        Me.cmbFunKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFunKey.FormattingEnabled = True
        Me.cmbFunKey.Items.AddRange(New Object() {"None", "Insert Overwrite", "Call up Keyword 1", "Call up Keyword 2", "Call up Keyword 3", "Call up Keyword 4", "Set/Delete Index", "Delete this recording", "Set/Clear Priority", "Set/Clear EOL", "Set/Clear VA mode", "Toggle sound feedback", "Mute Speaker output", "Toggle sensitivity", "Voice command trigger", "Barcode trigger"})
        Me.cmbFunKey.Location = New System.Drawing.Point(15, 19)
        Me.cmbFunKey.Name = "cmbFunKey"
        Me.cmbFunKey.Size = New System.Drawing.Size(208, 21)
        Me.cmbFunKey.TabIndex = 0
        '
        'gbSmartButtons
        '
        Me.TableLayoutPanelBarcode.SetColumnSpan(Me.gbSmartButtons, 2)
        Me.gbSmartButtons.Controls.Add(Me.TableLayoutPanelSmartButtons)
        Me.gbSmartButtons.Location = New System.Drawing.Point(10, 321)
        Me.gbSmartButtons.Margin = New System.Windows.Forms.Padding(10, 10, 0, 0)
        Me.gbSmartButtons.Name = "gbSmartButtons"
        Me.gbSmartButtons.Size = New System.Drawing.Size(476, 175)
        Me.gbSmartButtons.TabIndex = 5
        Me.gbSmartButtons.TabStop = False
        Me.gbSmartButtons.Text = "Programmable smart buttons"
        '
        'TableLayoutPanelSmartButtons
        '
        Me.TableLayoutPanelSmartButtons.ColumnCount = 4
        Me.TableLayoutPanelSmartButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelSmartButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelSmartButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelSmartButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart3Playback, 3, 5)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart2Playback, 2, 5)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart1Playback, 1, 5)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart3RecordStandby, 3, 4)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart2RecordStandby, 2, 4)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart1RecordStandby, 1, 4)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart3Record, 3, 3)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart2Record, 2, 3)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart1Record, 1, 3)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart3Stop, 3, 2)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart2Stop, 2, 2)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart1Stop, 1, 2)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart3StopEmpty, 3, 1)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart2StopEmpty, 2, 1)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.lblMode, 0, 0)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.lblSmartButton3, 3, 0)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.lblSmartButton2, 2, 0)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.lblSmartButton1, 1, 0)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.lblStopNew, 0, 1)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.lblStop, 0, 2)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.lblRecord, 0, 3)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.lblRecordStandby, 0, 4)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.lblPlayback, 0, 5)
        Me.TableLayoutPanelSmartButtons.Controls.Add(Me.cmbSmart1StopEmpty, 1, 1)
        Me.TableLayoutPanelSmartButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelSmartButtons.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanelSmartButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelSmartButtons.Name = "TableLayoutPanelSmartButtons"
        Me.TableLayoutPanelSmartButtons.RowCount = 6
        Me.TableLayoutPanelSmartButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelSmartButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelSmartButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelSmartButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelSmartButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelSmartButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelSmartButtons.Size = New System.Drawing.Size(470, 156)
        Me.TableLayoutPanelSmartButtons.TabIndex = 0
        '
        'cmbSmart3Playback
        '
        Me.cmbSmart3Playback.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart3Playback.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart3Playback.FormattingEnabled = True
        Me.cmbSmart3Playback.Location = New System.Drawing.Point(354, 130)
        Me.cmbSmart3Playback.Name = "cmbSmart3Playback"
        Me.cmbSmart3Playback.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart3Playback.TabIndex = 14
        '
        'cmbSmart2Playback
        '
        Me.cmbSmart2Playback.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart2Playback.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart2Playback.FormattingEnabled = True
        Me.cmbSmart2Playback.Location = New System.Drawing.Point(235, 130)
        Me.cmbSmart2Playback.Name = "cmbSmart2Playback"
        Me.cmbSmart2Playback.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart2Playback.TabIndex = 13
        '
        'cmbSmart1Playback
        '
        Me.cmbSmart1Playback.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart1Playback.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart1Playback.FormattingEnabled = True
        Me.cmbSmart1Playback.Location = New System.Drawing.Point(116, 130)
        Me.cmbSmart1Playback.Name = "cmbSmart1Playback"
        Me.cmbSmart1Playback.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart1Playback.TabIndex = 12
        '
        'cmbSmart3RecordStandby
        '
        Me.cmbSmart3RecordStandby.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart3RecordStandby.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart3RecordStandby.FormattingEnabled = True
        Me.cmbSmart3RecordStandby.Location = New System.Drawing.Point(354, 103)
        Me.cmbSmart3RecordStandby.Name = "cmbSmart3RecordStandby"
        Me.cmbSmart3RecordStandby.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart3RecordStandby.TabIndex = 11
        '
        'cmbSmart2RecordStandby
        '
        Me.cmbSmart2RecordStandby.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart2RecordStandby.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart2RecordStandby.FormattingEnabled = True
        Me.cmbSmart2RecordStandby.Location = New System.Drawing.Point(235, 103)
        Me.cmbSmart2RecordStandby.Name = "cmbSmart2RecordStandby"
        Me.cmbSmart2RecordStandby.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart2RecordStandby.TabIndex = 10
        '
        'cmbSmart1RecordStandby
        '
        Me.cmbSmart1RecordStandby.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart1RecordStandby.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart1RecordStandby.FormattingEnabled = True
        Me.cmbSmart1RecordStandby.Location = New System.Drawing.Point(116, 103)
        Me.cmbSmart1RecordStandby.Name = "cmbSmart1RecordStandby"
        Me.cmbSmart1RecordStandby.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart1RecordStandby.TabIndex = 9
        '
        'cmbSmart3Record
        '
        Me.cmbSmart3Record.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart3Record.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart3Record.FormattingEnabled = True
        Me.cmbSmart3Record.Location = New System.Drawing.Point(354, 78)
        Me.cmbSmart3Record.Name = "cmbSmart3Record"
        Me.cmbSmart3Record.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart3Record.TabIndex = 8
        '
        'cmbSmart2Record
        '
        Me.cmbSmart2Record.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart2Record.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart2Record.FormattingEnabled = True
        Me.cmbSmart2Record.Location = New System.Drawing.Point(235, 78)
        Me.cmbSmart2Record.Name = "cmbSmart2Record"
        Me.cmbSmart2Record.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart2Record.TabIndex = 7
        '
        'cmbSmart1Record
        '
        Me.cmbSmart1Record.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart1Record.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart1Record.FormattingEnabled = True
        Me.cmbSmart1Record.Location = New System.Drawing.Point(116, 78)
        Me.cmbSmart1Record.Name = "cmbSmart1Record"
        Me.cmbSmart1Record.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart1Record.TabIndex = 6
        '
        'cmbSmart3Stop
        '
        Me.cmbSmart3Stop.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart3Stop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart3Stop.FormattingEnabled = True
        Me.cmbSmart3Stop.Location = New System.Drawing.Point(354, 53)
        Me.cmbSmart3Stop.Name = "cmbSmart3Stop"
        Me.cmbSmart3Stop.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart3Stop.TabIndex = 5
        '
        'cmbSmart2Stop
        '
        Me.cmbSmart2Stop.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart2Stop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart2Stop.FormattingEnabled = True
        Me.cmbSmart2Stop.Location = New System.Drawing.Point(235, 53)
        Me.cmbSmart2Stop.Name = "cmbSmart2Stop"
        Me.cmbSmart2Stop.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart2Stop.TabIndex = 4
        '
        'cmbSmart1Stop
        '
        Me.cmbSmart1Stop.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart1Stop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart1Stop.FormattingEnabled = True
        Me.cmbSmart1Stop.Location = New System.Drawing.Point(116, 53)
        Me.cmbSmart1Stop.Name = "cmbSmart1Stop"
        Me.cmbSmart1Stop.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart1Stop.TabIndex = 3
        '
        'cmbSmart3StopEmpty
        '
        Me.cmbSmart3StopEmpty.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart3StopEmpty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart3StopEmpty.FormattingEnabled = True
        Me.cmbSmart3StopEmpty.Location = New System.Drawing.Point(354, 28)
        Me.cmbSmart3StopEmpty.Name = "cmbSmart3StopEmpty"
        Me.cmbSmart3StopEmpty.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart3StopEmpty.TabIndex = 2
        '
        'cmbSmart2StopEmpty
        '
        Me.cmbSmart2StopEmpty.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart2StopEmpty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart2StopEmpty.FormattingEnabled = True
        Me.cmbSmart2StopEmpty.Location = New System.Drawing.Point(235, 28)
        Me.cmbSmart2StopEmpty.Name = "cmbSmart2StopEmpty"
        Me.cmbSmart2StopEmpty.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart2StopEmpty.TabIndex = 1
        '
        'lblMode
        '
        Me.lblMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMode.AutoSize = True
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.Location = New System.Drawing.Point(3, 6)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(107, 13)
        Me.lblMode.TabIndex = 9
        Me.lblMode.Text = "Mode"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSmartButton3
        '
        Me.lblSmartButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSmartButton3.AutoSize = True
        Me.lblSmartButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmartButton3.Location = New System.Drawing.Point(354, 6)
        Me.lblSmartButton3.Name = "lblSmartButton3"
        Me.lblSmartButton3.Size = New System.Drawing.Size(113, 13)
        Me.lblSmartButton3.TabIndex = 5
        Me.lblSmartButton3.Text = "Smart button 3"
        Me.lblSmartButton3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSmartButton2
        '
        Me.lblSmartButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSmartButton2.AutoSize = True
        Me.lblSmartButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmartButton2.Location = New System.Drawing.Point(235, 6)
        Me.lblSmartButton2.Name = "lblSmartButton2"
        Me.lblSmartButton2.Size = New System.Drawing.Size(113, 13)
        Me.lblSmartButton2.TabIndex = 4
        Me.lblSmartButton2.Text = "Smart button 2"
        Me.lblSmartButton2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSmartButton1
        '
        Me.lblSmartButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSmartButton1.AutoSize = True
        Me.lblSmartButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmartButton1.Location = New System.Drawing.Point(116, 6)
        Me.lblSmartButton1.Name = "lblSmartButton1"
        Me.lblSmartButton1.Size = New System.Drawing.Size(113, 13)
        Me.lblSmartButton1.TabIndex = 3
        Me.lblSmartButton1.Text = "Smart button 1"
        Me.lblSmartButton1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblStopNew
        '
        Me.lblStopNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStopNew.AutoSize = True
        Me.lblStopNew.Location = New System.Drawing.Point(3, 31)
        Me.lblStopNew.Name = "lblStopNew"
        Me.lblStopNew.Size = New System.Drawing.Size(107, 13)
        Me.lblStopNew.TabIndex = 1
        Me.lblStopNew.Text = "Stop New - empty file"
        Me.lblStopNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStop
        '
        Me.lblStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStop.AutoSize = True
        Me.lblStop.Location = New System.Drawing.Point(3, 56)
        Me.lblStop.Name = "lblStop"
        Me.lblStop.Size = New System.Drawing.Size(107, 13)
        Me.lblStop.TabIndex = 6
        Me.lblStop.Text = "Stop"
        Me.lblStop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecord
        '
        Me.lblRecord.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecord.AutoSize = True
        Me.lblRecord.Location = New System.Drawing.Point(3, 81)
        Me.lblRecord.Name = "lblRecord"
        Me.lblRecord.Size = New System.Drawing.Size(107, 13)
        Me.lblRecord.TabIndex = 2
        Me.lblRecord.Text = "Record"
        Me.lblRecord.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecordStandby
        '
        Me.lblRecordStandby.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecordStandby.AutoSize = True
        Me.lblRecordStandby.Location = New System.Drawing.Point(3, 106)
        Me.lblRecordStandby.Name = "lblRecordStandby"
        Me.lblRecordStandby.Size = New System.Drawing.Size(107, 13)
        Me.lblRecordStandby.TabIndex = 7
        Me.lblRecordStandby.Text = "Record Standby"
        Me.lblRecordStandby.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPlayback
        '
        Me.lblPlayback.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlayback.AutoSize = True
        Me.lblPlayback.Location = New System.Drawing.Point(3, 134)
        Me.lblPlayback.Name = "lblPlayback"
        Me.lblPlayback.Size = New System.Drawing.Size(107, 13)
        Me.lblPlayback.TabIndex = 8
        Me.lblPlayback.Text = "Playback"
        Me.lblPlayback.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSmart1StopEmpty
        '
        Me.cmbSmart1StopEmpty.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSmart1StopEmpty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmart1StopEmpty.FormattingEnabled = True
        Me.cmbSmart1StopEmpty.Items.AddRange(New Object() {"Show 'Author' values", "Show 'Work type' values", "Show 'Comment' values", "Show 'Delivery' values", "Toggle priority", "File Information", "Recording profile", "Scan Barcode", "<Disabled>"})
        Me.cmbSmart1StopEmpty.Location = New System.Drawing.Point(116, 28)
        Me.cmbSmart1StopEmpty.Name = "cmbSmart1StopEmpty"
        Me.cmbSmart1StopEmpty.Size = New System.Drawing.Size(113, 21)
        Me.cmbSmart1StopEmpty.TabIndex = 0
        '
        'tpProtectionSecurity
        '
        Me.tpProtectionSecurity.Controls.Add(Me.TableLayoutPanelSecurity)
        Me.tpProtectionSecurity.Location = New System.Drawing.Point(4, 40)
        Me.tpProtectionSecurity.Name = "tpProtectionSecurity"
        Me.tpProtectionSecurity.Size = New System.Drawing.Size(506, 508)
        Me.tpProtectionSecurity.TabIndex = 4
        Me.tpProtectionSecurity.Text = "Protection / Security"
        Me.tpProtectionSecurity.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelSecurity
        '
        Me.TableLayoutPanelSecurity.ColumnCount = 2
        Me.TableLayoutPanelSecurity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelSecurity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelSecurity.Controls.Add(Me.gbProtection, 0, 0)
        Me.TableLayoutPanelSecurity.Controls.Add(Me.gbSecuritySettings, 0, 2)
        Me.TableLayoutPanelSecurity.Controls.Add(Me.gbDSSEncryption, 1, 1)
        Me.TableLayoutPanelSecurity.Controls.Add(Me.gbChangePin, 0, 1)
        Me.TableLayoutPanelSecurity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelSecurity.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelSecurity.Name = "TableLayoutPanelSecurity"
        Me.TableLayoutPanelSecurity.RowCount = 3
        Me.TableLayoutPanelSecurity.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelSecurity.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelSecurity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelSecurity.Size = New System.Drawing.Size(506, 508)
        Me.TableLayoutPanelSecurity.TabIndex = 10
        '
        'gbProtection
        '
        Me.TableLayoutPanelSecurity.SetColumnSpan(Me.gbProtection, 2)
        Me.gbProtection.Controls.Add(Me.chkLockConfiguration)
        Me.gbProtection.Location = New System.Drawing.Point(15, 15)
        Me.gbProtection.Margin = New System.Windows.Forms.Padding(15, 15, 15, 3)
        Me.gbProtection.Name = "gbProtection"
        Me.gbProtection.Size = New System.Drawing.Size(472, 52)
        Me.gbProtection.TabIndex = 0
        Me.gbProtection.TabStop = False
        Me.gbProtection.Text = "Configuration Protection"
        '
        'chkLockConfiguration
        '
        Me.chkLockConfiguration.AutoSize = True
        Me.chkLockConfiguration.Location = New System.Drawing.Point(19, 23)
        Me.chkLockConfiguration.Name = "chkLockConfiguration"
        Me.chkLockConfiguration.Size = New System.Drawing.Size(149, 17)
        Me.chkLockConfiguration.TabIndex = 1
        Me.chkLockConfiguration.Text = "Lock device configuration"
        Me.chkLockConfiguration.UseVisualStyleBackColor = True
        '
        'gbSecuritySettings
        '
        Me.TableLayoutPanelSecurity.SetColumnSpan(Me.gbSecuritySettings, 2)
        Me.gbSecuritySettings.Controls.Add(Me.pbAppendMode)
        Me.gbSecuritySettings.Controls.Add(Me.pbRequirePinAt)
        Me.gbSecuritySettings.Controls.Add(Me.numInactivityPeriod)
        Me.gbSecuritySettings.Controls.Add(Me.lblInactivityPeriod)
        Me.gbSecuritySettings.Controls.Add(Me.lblRequirePin)
        Me.gbSecuritySettings.Controls.Add(Me.rbPinAfterInactivity)
        Me.gbSecuritySettings.Controls.Add(Me.rbPinAtPowerOn)
        Me.gbSecuritySettings.Controls.Add(Me.chkProhibitAlteration)
        Me.gbSecuritySettings.Controls.Add(Me.chkAppendMode)
        Me.gbSecuritySettings.Location = New System.Drawing.Point(15, 202)
        Me.gbSecuritySettings.Margin = New System.Windows.Forms.Padding(15, 15, 15, 3)
        Me.gbSecuritySettings.Name = "gbSecuritySettings"
        Me.gbSecuritySettings.Size = New System.Drawing.Size(472, 189)
        Me.gbSecuritySettings.TabIndex = 9
        Me.gbSecuritySettings.TabStop = False
        Me.gbSecuritySettings.Text = "Device Security settings"
        '
        'pbAppendMode
        '
        Me.pbAppendMode.Image = My.Resources.Resources._109_AllAnnotations_Warning_16x16_72
        Me.pbAppendMode.Location = New System.Drawing.Point(19, 131)
        Me.pbAppendMode.Name = "pbAppendMode"
        Me.pbAppendMode.Size = New System.Drawing.Size(16, 16)
        Me.pbAppendMode.TabIndex = 10
        Me.pbAppendMode.TabStop = False
        '
        'pbRequirePinAt
        '
        Me.pbRequirePinAt.Image = My.Resources.Resources._109_AllAnnotations_Warning_16x16_72
        Me.pbRequirePinAt.Location = New System.Drawing.Point(19, 27)
        Me.pbRequirePinAt.Name = "pbRequirePinAt"
        Me.pbRequirePinAt.Size = New System.Drawing.Size(16, 16)
        Me.pbRequirePinAt.TabIndex = 10
        Me.pbRequirePinAt.TabStop = False
        '
        'numInactivityPeriod
        '
        Me.numInactivityPeriod.Enabled = False
        Me.numInactivityPeriod.Location = New System.Drawing.Point(188, 98)
        Me.numInactivityPeriod.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numInactivityPeriod.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numInactivityPeriod.Name = "numInactivityPeriod"
        Me.numInactivityPeriod.Size = New System.Drawing.Size(66, 20)
        Me.numInactivityPeriod.TabIndex = 12
        Me.numInactivityPeriod.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'lblInactivityPeriod
        '
        Me.lblInactivityPeriod.AutoSize = True
        Me.lblInactivityPeriod.Location = New System.Drawing.Point(74, 100)
        Me.lblInactivityPeriod.Name = "lblInactivityPeriod"
        Me.lblInactivityPeriod.Size = New System.Drawing.Size(84, 13)
        Me.lblInactivityPeriod.TabIndex = 5
        Me.lblInactivityPeriod.Text = "Inactivity period:"
        '
        'lblRequirePin
        '
        Me.lblRequirePin.AutoSize = True
        Me.lblRequirePin.Location = New System.Drawing.Point(41, 30)
        Me.lblRequirePin.Name = "lblRequirePin"
        Me.lblRequirePin.Size = New System.Drawing.Size(121, 13)
        Me.lblRequirePin.TabIndex = 4
        Me.lblRequirePin.Text = "Require PIN code input:"
        '
        'rbPinAfterInactivity
        '
        Me.rbPinAfterInactivity.AutoSize = True
        Me.rbPinAfterInactivity.Location = New System.Drawing.Point(44, 75)
        Me.rbPinAfterInactivity.Name = "rbPinAfterInactivity"
        Me.rbPinAfterInactivity.Size = New System.Drawing.Size(352, 17)
        Me.rbPinAfterInactivity.TabIndex = 11
        Me.rbPinAfterInactivity.Text = "At power-on and after inactivity period has elapsed (if PIN code is set)"
        Me.rbPinAfterInactivity.UseVisualStyleBackColor = True
        '
        'rbPinAtPowerOn
        '
        Me.rbPinAtPowerOn.AutoSize = True
        Me.rbPinAtPowerOn.Checked = True
        Me.rbPinAtPowerOn.Location = New System.Drawing.Point(44, 52)
        Me.rbPinAtPowerOn.Name = "rbPinAtPowerOn"
        Me.rbPinAtPowerOn.Size = New System.Drawing.Size(172, 17)
        Me.rbPinAtPowerOn.TabIndex = 10
        Me.rbPinAtPowerOn.TabStop = True
        Me.rbPinAtPowerOn.Text = "At Power-on (if PIN code is set)"
        Me.rbPinAtPowerOn.UseVisualStyleBackColor = True
        '
        'chkProhibitAlteration
        '
        Me.chkProhibitAlteration.AutoSize = True
        Me.chkProhibitAlteration.Location = New System.Drawing.Point(44, 154)
        Me.chkProhibitAlteration.Name = "chkProhibitAlteration"
        Me.chkProhibitAlteration.Size = New System.Drawing.Size(340, 17)
        Me.chkProhibitAlteration.TabIndex = 14
        Me.chkProhibitAlteration.Text = "Prohibit file alteration (finished files cannot be edited on the device)"
        Me.chkProhibitAlteration.UseVisualStyleBackColor = True
        '
        'chkAppendMode
        '
        Me.chkAppendMode.AutoSize = True
        Me.chkAppendMode.Location = New System.Drawing.Point(44, 131)
        Me.chkAppendMode.Name = "chkAppendMode"
        Me.chkAppendMode.Size = New System.Drawing.Size(396, 17)
        Me.chkAppendMode.TabIndex = 13
        Me.chkAppendMode.Text = "Enable Append mode to prevent unintentional overwriting of the existing sound"
        Me.chkAppendMode.UseVisualStyleBackColor = True
        '
        'gbDSSEncryption
        '
        Me.gbDSSEncryption.Controls.Add(Me.chkClearEncryption)
        Me.gbDSSEncryption.Controls.Add(Me.txtEncryptionPassword)
        Me.gbDSSEncryption.Location = New System.Drawing.Point(256, 85)
        Me.gbDSSEncryption.Margin = New System.Windows.Forms.Padding(3, 15, 15, 3)
        Me.gbDSSEncryption.Name = "gbDSSEncryption"
        Me.gbDSSEncryption.Size = New System.Drawing.Size(235, 99)
        Me.gbDSSEncryption.TabIndex = 6
        Me.gbDSSEncryption.TabStop = False
        Me.gbDSSEncryption.Text = "Change DSS Pro Encryption Password"
        '
        'chkClearEncryption
        '
        Me.chkClearEncryption.AutoSize = True
        Me.chkClearEncryption.Location = New System.Drawing.Point(20, 48)
        Me.chkClearEncryption.Name = "chkClearEncryption"
        Me.chkClearEncryption.Size = New System.Drawing.Size(152, 17)
        Me.chkClearEncryption.TabIndex = 8
        Me.chkClearEncryption.Text = "Clear encryption on device"
        Me.chkClearEncryption.UseVisualStyleBackColor = True
        '
        'txtEncryptionPassword
        '
        Me.txtEncryptionPassword.Location = New System.Drawing.Point(20, 19)
        Me.txtEncryptionPassword.Name = "txtEncryptionPassword"
        Me.txtEncryptionPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtEncryptionPassword.Size = New System.Drawing.Size(205, 20)
        Me.txtEncryptionPassword.TabIndex = 7
        '
        'gbChangePin
        '
        Me.gbChangePin.Controls.Add(Me.Label1)
        Me.gbChangePin.Controls.Add(Me.lblPIN)
        Me.gbChangePin.Controls.Add(Me.txtPinConfirm)
        Me.gbChangePin.Controls.Add(Me.chkClearPin)
        Me.gbChangePin.Controls.Add(Me.txtPIN)
        Me.gbChangePin.Location = New System.Drawing.Point(15, 85)
        Me.gbChangePin.Margin = New System.Windows.Forms.Padding(15, 15, 3, 3)
        Me.gbChangePin.Name = "gbChangePin"
        Me.gbChangePin.Size = New System.Drawing.Size(219, 99)
        Me.gbChangePin.TabIndex = 2
        Me.gbChangePin.TabStop = False
        Me.gbChangePin.Text = "Change PIN"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "(Confirm)"
        '
        'lblPIN
        '
        Me.lblPIN.AutoSize = True
        Me.lblPIN.Location = New System.Drawing.Point(11, 22)
        Me.lblPIN.Name = "lblPIN"
        Me.lblPIN.Size = New System.Drawing.Size(53, 13)
        Me.lblPIN.TabIndex = 6
        Me.lblPIN.Text = "PIN Code"
        '
        'txtPinConfirm
        '
        Me.txtPinConfirm.ContextMenuStrip = Me.ContextMenuBlank
        Me.txtPinConfirm.Location = New System.Drawing.Point(70, 45)
        Me.txtPinConfirm.MaxLength = 4
        Me.txtPinConfirm.Name = "txtPinConfirm"
        Me.txtPinConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPinConfirm.Size = New System.Drawing.Size(130, 20)
        Me.txtPinConfirm.TabIndex = 4
        '
        'ContextMenuBlank
        '
        Me.ContextMenuBlank.Name = "ContextMenuBlank"
        Me.ContextMenuBlank.Size = New System.Drawing.Size(61, 4)
        '
        'chkClearPin
        '
        Me.chkClearPin.AutoSize = True
        Me.chkClearPin.Location = New System.Drawing.Point(14, 71)
        Me.chkClearPin.Name = "chkClearPin"
        Me.chkClearPin.Size = New System.Drawing.Size(121, 17)
        Me.chkClearPin.TabIndex = 5
        Me.chkClearPin.Text = "Clear PIN on device"
        Me.chkClearPin.UseVisualStyleBackColor = True
        '
        'txtPIN
        '
        Me.txtPIN.ContextMenuStrip = Me.ContextMenuBlank
        Me.txtPIN.Location = New System.Drawing.Point(70, 19)
        Me.txtPIN.MaxLength = 4
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPIN.Size = New System.Drawing.Size(130, 20)
        Me.txtPIN.TabIndex = 3
        '
        'tpDeviceStatus
        '
        Me.tpDeviceStatus.Controls.Add(Me.gbDeviceCapabilities)
        Me.tpDeviceStatus.Controls.Add(Me.gbDeviceStats)
        Me.tpDeviceStatus.Location = New System.Drawing.Point(4, 40)
        Me.tpDeviceStatus.Name = "tpDeviceStatus"
        Me.tpDeviceStatus.Size = New System.Drawing.Size(506, 508)
        Me.tpDeviceStatus.TabIndex = 5
        Me.tpDeviceStatus.Text = "Device Status"
        Me.tpDeviceStatus.UseVisualStyleBackColor = True
        '
        'gbDeviceCapabilities
        '
        Me.gbDeviceCapabilities.Controls.Add(Me.rtfDeviceCapabilities)
        Me.gbDeviceCapabilities.Location = New System.Drawing.Point(10, 187)
        Me.gbDeviceCapabilities.Name = "gbDeviceCapabilities"
        Me.gbDeviceCapabilities.Size = New System.Drawing.Size(486, 305)
        Me.gbDeviceCapabilities.TabIndex = 1
        Me.gbDeviceCapabilities.TabStop = False
        Me.gbDeviceCapabilities.Text = "Device Capabilities"
        '
        'rtfDeviceCapabilities
        '
        Me.rtfDeviceCapabilities.Location = New System.Drawing.Point(10, 20)
        Me.rtfDeviceCapabilities.Name = "rtfDeviceCapabilities"
        Me.rtfDeviceCapabilities.ReadOnly = True
        Me.rtfDeviceCapabilities.Size = New System.Drawing.Size(466, 275)
        Me.rtfDeviceCapabilities.TabIndex = 0
        Me.rtfDeviceCapabilities.Text = ""
        '
        'gbDeviceStats
        '
        Me.gbDeviceStats.Controls.Add(Me.txtFilesOnDPM)
        Me.gbDeviceStats.Controls.Add(Me.lblFilesOnDPM)
        Me.gbDeviceStats.Controls.Add(Me.txtLastButton)
        Me.gbDeviceStats.Controls.Add(Me.lblLastButton)
        Me.gbDeviceStats.Controls.Add(Me.txtFreeSpace)
        Me.gbDeviceStats.Controls.Add(Me.lblFreeSpace)
        Me.gbDeviceStats.Controls.Add(Me.txtDriveLetter)
        Me.gbDeviceStats.Controls.Add(Me.lblDriveLetter)
        Me.gbDeviceStats.Controls.Add(Me.txtMac)
        Me.gbDeviceStats.Controls.Add(Me.lblMacAddress)
        Me.gbDeviceStats.Controls.Add(Me.txtBuild)
        Me.gbDeviceStats.Controls.Add(Me.lblBuild)
        Me.gbDeviceStats.Controls.Add(Me.txtFirmware)
        Me.gbDeviceStats.Controls.Add(Me.lblFirmware)
        Me.gbDeviceStats.Controls.Add(Me.txtOemString)
        Me.gbDeviceStats.Controls.Add(Me.lblOemString)
        Me.gbDeviceStats.Controls.Add(Me.txtDeviceType)
        Me.gbDeviceStats.Controls.Add(Me.lblDeviceType)
        Me.gbDeviceStats.Location = New System.Drawing.Point(10, 10)
        Me.gbDeviceStats.Name = "gbDeviceStats"
        Me.gbDeviceStats.Size = New System.Drawing.Size(486, 171)
        Me.gbDeviceStats.TabIndex = 0
        Me.gbDeviceStats.TabStop = False
        Me.gbDeviceStats.Text = "Device Statistics"
        '
        'txtFilesOnDPM
        '
        Me.txtFilesOnDPM.Location = New System.Drawing.Point(355, 106)
        Me.txtFilesOnDPM.Name = "txtFilesOnDPM"
        Me.txtFilesOnDPM.ReadOnly = True
        Me.txtFilesOnDPM.Size = New System.Drawing.Size(100, 20)
        Me.txtFilesOnDPM.TabIndex = 17
        '
        'lblFilesOnDPM
        '
        Me.lblFilesOnDPM.AutoSize = True
        Me.lblFilesOnDPM.Location = New System.Drawing.Point(281, 109)
        Me.lblFilesOnDPM.Name = "lblFilesOnDPM"
        Me.lblFilesOnDPM.Size = New System.Drawing.Size(70, 13)
        Me.lblFilesOnDPM.TabIndex = 16
        Me.lblFilesOnDPM.Text = "Files on DPM"
        '
        'txtLastButton
        '
        Me.txtLastButton.Location = New System.Drawing.Point(355, 80)
        Me.txtLastButton.Name = "txtLastButton"
        Me.txtLastButton.ReadOnly = True
        Me.txtLastButton.Size = New System.Drawing.Size(100, 20)
        Me.txtLastButton.TabIndex = 15
        '
        'lblLastButton
        '
        Me.lblLastButton.AutoSize = True
        Me.lblLastButton.Location = New System.Drawing.Point(281, 83)
        Me.lblLastButton.Name = "lblLastButton"
        Me.lblLastButton.Size = New System.Drawing.Size(60, 13)
        Me.lblLastButton.TabIndex = 14
        Me.lblLastButton.Text = "Last button"
        '
        'txtFreeSpace
        '
        Me.txtFreeSpace.Location = New System.Drawing.Point(355, 54)
        Me.txtFreeSpace.Name = "txtFreeSpace"
        Me.txtFreeSpace.ReadOnly = True
        Me.txtFreeSpace.Size = New System.Drawing.Size(100, 20)
        Me.txtFreeSpace.TabIndex = 13
        '
        'lblFreeSpace
        '
        Me.lblFreeSpace.AutoSize = True
        Me.lblFreeSpace.Location = New System.Drawing.Point(281, 57)
        Me.lblFreeSpace.Name = "lblFreeSpace"
        Me.lblFreeSpace.Size = New System.Drawing.Size(60, 13)
        Me.lblFreeSpace.TabIndex = 12
        Me.lblFreeSpace.Text = "Free space"
        '
        'txtDriveLetter
        '
        Me.txtDriveLetter.Location = New System.Drawing.Point(355, 28)
        Me.txtDriveLetter.Name = "txtDriveLetter"
        Me.txtDriveLetter.ReadOnly = True
        Me.txtDriveLetter.Size = New System.Drawing.Size(100, 20)
        Me.txtDriveLetter.TabIndex = 11
        '
        'lblDriveLetter
        '
        Me.lblDriveLetter.AutoSize = True
        Me.lblDriveLetter.Location = New System.Drawing.Point(281, 31)
        Me.lblDriveLetter.Name = "lblDriveLetter"
        Me.lblDriveLetter.Size = New System.Drawing.Size(58, 13)
        Me.lblDriveLetter.TabIndex = 10
        Me.lblDriveLetter.Text = "Drive letter"
        '
        'txtMac
        '
        Me.txtMac.Location = New System.Drawing.Point(117, 132)
        Me.txtMac.Name = "txtMac"
        Me.txtMac.ReadOnly = True
        Me.txtMac.Size = New System.Drawing.Size(100, 20)
        Me.txtMac.TabIndex = 9
        '
        'lblMacAddress
        '
        Me.lblMacAddress.AutoSize = True
        Me.lblMacAddress.Location = New System.Drawing.Point(25, 135)
        Me.lblMacAddress.Name = "lblMacAddress"
        Me.lblMacAddress.Size = New System.Drawing.Size(68, 13)
        Me.lblMacAddress.TabIndex = 8
        Me.lblMacAddress.Text = "Mac address"
        '
        'txtBuild
        '
        Me.txtBuild.Location = New System.Drawing.Point(117, 106)
        Me.txtBuild.Name = "txtBuild"
        Me.txtBuild.ReadOnly = True
        Me.txtBuild.Size = New System.Drawing.Size(100, 20)
        Me.txtBuild.TabIndex = 7
        '
        'lblBuild
        '
        Me.lblBuild.AutoSize = True
        Me.lblBuild.Location = New System.Drawing.Point(25, 109)
        Me.lblBuild.Name = "lblBuild"
        Me.lblBuild.Size = New System.Drawing.Size(30, 13)
        Me.lblBuild.TabIndex = 6
        Me.lblBuild.Text = "Build"
        '
        'txtFirmware
        '
        Me.txtFirmware.Location = New System.Drawing.Point(117, 80)
        Me.txtFirmware.Name = "txtFirmware"
        Me.txtFirmware.ReadOnly = True
        Me.txtFirmware.Size = New System.Drawing.Size(100, 20)
        Me.txtFirmware.TabIndex = 5
        '
        'lblFirmware
        '
        Me.lblFirmware.AutoSize = True
        Me.lblFirmware.Location = New System.Drawing.Point(25, 83)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Size = New System.Drawing.Size(86, 13)
        Me.lblFirmware.TabIndex = 4
        Me.lblFirmware.Text = "Firmware version"
        '
        'txtOemString
        '
        Me.txtOemString.Location = New System.Drawing.Point(117, 54)
        Me.txtOemString.Name = "txtOemString"
        Me.txtOemString.ReadOnly = True
        Me.txtOemString.Size = New System.Drawing.Size(100, 20)
        Me.txtOemString.TabIndex = 3
        '
        'lblOemString
        '
        Me.lblOemString.AutoSize = True
        Me.lblOemString.Location = New System.Drawing.Point(25, 57)
        Me.lblOemString.Name = "lblOemString"
        Me.lblOemString.Size = New System.Drawing.Size(59, 13)
        Me.lblOemString.TabIndex = 2
        Me.lblOemString.Text = "OEM string"
        '
        'txtDeviceType
        '
        Me.txtDeviceType.Location = New System.Drawing.Point(117, 28)
        Me.txtDeviceType.Name = "txtDeviceType"
        Me.txtDeviceType.ReadOnly = True
        Me.txtDeviceType.Size = New System.Drawing.Size(100, 20)
        Me.txtDeviceType.TabIndex = 1
        '
        'lblDeviceType
        '
        Me.lblDeviceType.AutoSize = True
        Me.lblDeviceType.Location = New System.Drawing.Point(25, 31)
        Me.lblDeviceType.Name = "lblDeviceType"
        Me.lblDeviceType.Size = New System.Drawing.Size(64, 13)
        Me.lblDeviceType.TabIndex = 0
        Me.lblDeviceType.Text = "Device type"
        '
        'TableLayoutPanelMain
        '
        Me.TableLayoutPanelMain.ColumnCount = 1
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelMain.Controls.Add(Me.TabControlMain, 0, 0)
        Me.TableLayoutPanelMain.Controls.Add(Me.TableLayoutPanelButtons, 0, 1)
        Me.TableLayoutPanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelMain.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelMain.Name = "TableLayoutPanelMain"
        Me.TableLayoutPanelMain.RowCount = 2
        Me.TableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelMain.Size = New System.Drawing.Size(520, 592)
        Me.TableLayoutPanelMain.TabIndex = 3
        '
        'TableLayoutPanelButtons
        '
        Me.TableLayoutPanelButtons.ColumnCount = 2
        Me.TableLayoutPanelButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanelButtons.Controls.Add(Me.btnOK, 1, 0)
        Me.TableLayoutPanelButtons.Controls.Add(Me.btnCancel, 0, 0)
        Me.TableLayoutPanelButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelButtons.Location = New System.Drawing.Point(0, 558)
        Me.TableLayoutPanelButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelButtons.Name = "TableLayoutPanelButtons"
        Me.TableLayoutPanelButtons.RowCount = 1
        Me.TableLayoutPanelButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelButtons.Size = New System.Drawing.Size(520, 34)
        Me.TableLayoutPanelButtons.TabIndex = 3
        '
        'TimerReadyCheck
        '
        Me.TimerReadyCheck.Interval = 500
        '
        'TimerClose
        '
        Me.TimerClose.Interval = 250
        '
        'DPMConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(520, 592)
        Me.Controls.Add(Me.TableLayoutPanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DPMConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DPM Configuration"
        Me.TabControlMain.ResumeLayout(False)
        Me.tpGeneral.ResumeLayout(False)
        Me.TableLayoutPanelGeneral.ResumeLayout(False)
        Me.gbEditMode.ResumeLayout(False)
        Me.gbGeneral.ResumeLayout(False)
        Me.gbGeneral.PerformLayout()
        Me.gbFileName.ResumeLayout(False)
        Me.gbFileName.PerformLayout()
        Me.gbRecordingFormat.ResumeLayout(False)
        Me.gbDictationNumber.ResumeLayout(False)
        Me.gbDictationNumber.PerformLayout()
        CType(Me.numNewSequence, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbRecordingProfiles.ResumeLayout(False)
        Me.TableLayoutPanelRecMode.ResumeLayout(False)
        Me.TableLayoutPanelRecMode.PerformLayout()
        Me.gbDSSmode.ResumeLayout(False)
        Me.gbDSSmode.PerformLayout()
        Me.gbConfigFile.ResumeLayout(False)
        Me.gbMicrophoneSensitivity.ResumeLayout(False)
        Me.gbMicrophoneSensitivity.PerformLayout()
        Me.tpDisplayDownload.ResumeLayout(False)
        Me.tpDisplayDownload.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.gbDownloadMode.ResumeLayout(False)
        Me.gbDownloadMode.PerformLayout()
        Me.gbFileDeletion.ResumeLayout(False)
        Me.gbFileDeletion.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbBacklight.ResumeLayout(False)
        Me.gbLowerArea.ResumeLayout(False)
        Me.gbLowerArea.PerformLayout()
        Me.gbAppearance.ResumeLayout(False)
        Me.gbAppearance.PerformLayout()
        Me.gbRecordingTime.ResumeLayout(False)
        Me.gbRecordingTime.PerformLayout()
        Me.gbDisplayInfo.ResumeLayout(False)
        CType(Me.pbLowerAreaToolTip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpAdvanced.ResumeLayout(False)
        Me.gbJumpBack.ResumeLayout(False)
        Me.gbJumpBack.PerformLayout()
        CType(Me.pbJumpBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAcousticFeedback.ResumeLayout(False)
        Me.gbAcousticFeedback.PerformLayout()
        CType(Me.pbAcousticFeedback, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpKeywords.ResumeLayout(False)
        Me.tpKeywords.PerformLayout()
        CType(Me.dgKeywords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpKeywordOptions.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.gbKeywordOptions.ResumeLayout(False)
        Me.gbKeywordOptions.PerformLayout()
        CType(Me.dgKeywordOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpButtonsBarcode.ResumeLayout(False)
        Me.TableLayoutPanelBarcode.ResumeLayout(False)
        Me.gbSlideStyle.ResumeLayout(False)
        Me.gbButtons.ResumeLayout(False)
        Me.gbButtons.PerformLayout()
        Me.gbBarcodeSettings.ResumeLayout(False)
        Me.gbScanButton.ResumeLayout(False)
        Me.gbScanButton.PerformLayout()
        Me.gbScanMode.ResumeLayout(False)
        Me.gbScanMode.PerformLayout()
        Me.gbAddFunctionKey.ResumeLayout(False)
        Me.gbSmartButtons.ResumeLayout(False)
        Me.TableLayoutPanelSmartButtons.ResumeLayout(False)
        Me.TableLayoutPanelSmartButtons.PerformLayout()
        Me.tpProtectionSecurity.ResumeLayout(False)
        Me.TableLayoutPanelSecurity.ResumeLayout(False)
        Me.gbProtection.ResumeLayout(False)
        Me.gbProtection.PerformLayout()
        Me.gbSecuritySettings.ResumeLayout(False)
        Me.gbSecuritySettings.PerformLayout()
        CType(Me.pbAppendMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRequirePinAt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numInactivityPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDSSEncryption.ResumeLayout(False)
        Me.gbDSSEncryption.PerformLayout()
        Me.gbChangePin.ResumeLayout(False)
        Me.gbChangePin.PerformLayout()
        Me.tpDeviceStatus.ResumeLayout(False)
        Me.gbDeviceCapabilities.ResumeLayout(False)
        Me.gbDeviceStats.ResumeLayout(False)
        Me.gbDeviceStats.PerformLayout()
        Me.TableLayoutPanelMain.ResumeLayout(False)
        Me.TableLayoutPanelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
