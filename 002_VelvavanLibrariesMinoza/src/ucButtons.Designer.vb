Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucButtons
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
        Me.gbRecordingMode = New System.Windows.Forms.GroupBox()
        Me.chkRecModeContinuous = New System.Windows.Forms.CheckBox()
        Me.gbProgrammableButtons = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanelButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.cmbPlayModeF3 = New System.Windows.Forms.ComboBox()
        Me.cmbPlayModeF2 = New System.Windows.Forms.ComboBox()
        Me.cmbPlayModeF1 = New System.Windows.Forms.ComboBox()
        Me.cmbRecModeF3 = New System.Windows.Forms.ComboBox()
        Me.cmbRecModeF2 = New System.Windows.Forms.ComboBox()
        Me.cmbRecModeF1 = New System.Windows.Forms.ComboBox()
        Me.cmbStopModeF3 = New System.Windows.Forms.ComboBox()
        Me.cmbStopModeF2 = New System.Windows.Forms.ComboBox()
        Me.cmbStopModeF1 = New System.Windows.Forms.ComboBox()
        Me.cmbNewModeF3 = New System.Windows.Forms.ComboBox()
        Me.cmbNewModeF2 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbNewModeF1 = New System.Windows.Forms.ComboBox()
        Me.gbSlideButton = New System.Windows.Forms.GroupBox()
        Me.lblTypeCNew = New System.Windows.Forms.Label()
        Me.lblTypeBNew = New System.Windows.Forms.Label()
        Me.lblTypeANew = New System.Windows.Forms.Label()
        Me.FlowLayoutPanelTypeA = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblTypeA1 = New System.Windows.Forms.Label()
        Me.lblTypeA2 = New System.Windows.Forms.Label()
        Me.lblTypeA3 = New System.Windows.Forms.Label()
        Me.lblTypeA4 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanelTypeC = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblTypeC1 = New System.Windows.Forms.Label()
        Me.lblTypeC2 = New System.Windows.Forms.Label()
        Me.lblTypeC3 = New System.Windows.Forms.Label()
        Me.lblTypeC4 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanelTypeB = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblTypeB1 = New System.Windows.Forms.Label()
        Me.lblTypeB2 = New System.Windows.Forms.Label()
        Me.lblTypeB3 = New System.Windows.Forms.Label()
        Me.lblTypeB4 = New System.Windows.Forms.Label()
        Me.rbTypeC = New System.Windows.Forms.RadioButton()
        Me.rbTypeB = New System.Windows.Forms.RadioButton()
        Me.rbTypeA = New System.Windows.Forms.RadioButton()
        Me.gbRecordingMode.SuspendLayout()
        Me.gbProgrammableButtons.SuspendLayout()
        Me.TableLayoutPanelButtons.SuspendLayout()
        Me.gbSlideButton.SuspendLayout()
        Me.FlowLayoutPanelTypeA.SuspendLayout()
        Me.FlowLayoutPanelTypeC.SuspendLayout()
        Me.FlowLayoutPanelTypeB.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbRecordingMode
        '
        Me.gbRecordingMode.Controls.Add(Me.chkRecModeContinuous)
        Me.gbRecordingMode.Location = New System.Drawing.Point(10, 362)
        Me.gbRecordingMode.Name = "gbRecordingMode"
        Me.gbRecordingMode.Size = New System.Drawing.Size(400, 58)
        Me.gbRecordingMode.TabIndex = 2
        Me.gbRecordingMode.TabStop = False
        Me.gbRecordingMode.Text = "Rec Mode"
        '
        'chkRecModeContinuous
        '
        Me.chkRecModeContinuous.AutoSize = True
        Me.chkRecModeContinuous.Location = New System.Drawing.Point(21, 26)
        Me.chkRecModeContinuous.Name = "chkRecModeContinuous"
        Me.chkRecModeContinuous.Size = New System.Drawing.Size(272, 17)
        Me.chkRecModeContinuous.TabIndex = 0
        Me.chkRecModeContinuous.Text = "Recording while REC button is continuously pressed"
        Me.chkRecModeContinuous.UseVisualStyleBackColor = True
        '
        'gbProgrammableButtons
        '
        Me.gbProgrammableButtons.Controls.Add(Me.TableLayoutPanelButtons)
        Me.gbProgrammableButtons.Location = New System.Drawing.Point(10, 196)
        Me.gbProgrammableButtons.Name = "gbProgrammableButtons"
        Me.gbProgrammableButtons.Padding = New System.Windows.Forms.Padding(10)
        Me.gbProgrammableButtons.Size = New System.Drawing.Size(400, 152)
        Me.gbProgrammableButtons.TabIndex = 1
        Me.gbProgrammableButtons.TabStop = False
        Me.gbProgrammableButtons.Text = "Programmable Buttons"
        '
        'TableLayoutPanelButtons
        '
        Me.TableLayoutPanelButtons.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanelButtons.ColumnCount = 4
        Me.TableLayoutPanelButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanelButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelButtons.Controls.Add(Me.cmbPlayModeF3, 3, 4)
        Me.TableLayoutPanelButtons.Controls.Add(Me.cmbPlayModeF2, 2, 4)
        Me.TableLayoutPanelButtons.Controls.Add(Me.cmbPlayModeF1, 1, 4)
        Me.TableLayoutPanelButtons.Controls.Add(Me.cmbRecModeF3, 3, 3)
        Me.TableLayoutPanelButtons.Controls.Add(Me.cmbRecModeF2, 2, 3)
        Me.TableLayoutPanelButtons.Controls.Add(Me.cmbRecModeF1, 1, 3)
        Me.TableLayoutPanelButtons.Controls.Add(Me.cmbStopModeF3, 3, 2)
        Me.TableLayoutPanelButtons.Controls.Add(Me.cmbStopModeF2, 2, 2)
        Me.TableLayoutPanelButtons.Controls.Add(Me.cmbStopModeF1, 1, 2)
        Me.TableLayoutPanelButtons.Controls.Add(Me.cmbNewModeF3, 3, 1)
        Me.TableLayoutPanelButtons.Controls.Add(Me.cmbNewModeF2, 2, 1)
        Me.TableLayoutPanelButtons.Controls.Add(Me.Label21, 0, 4)
        Me.TableLayoutPanelButtons.Controls.Add(Me.Label17, 0, 0)
        Me.TableLayoutPanelButtons.Controls.Add(Me.Label19, 1, 0)
        Me.TableLayoutPanelButtons.Controls.Add(Me.Label22, 2, 0)
        Me.TableLayoutPanelButtons.Controls.Add(Me.Label23, 3, 0)
        Me.TableLayoutPanelButtons.Controls.Add(Me.Label18, 0, 1)
        Me.TableLayoutPanelButtons.Controls.Add(Me.Label20, 0, 2)
        Me.TableLayoutPanelButtons.Controls.Add(Me.Label24, 0, 3)
        Me.TableLayoutPanelButtons.Controls.Add(Me.cmbNewModeF1, 1, 1)
        Me.TableLayoutPanelButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelButtons.Location = New System.Drawing.Point(10, 23)
        Me.TableLayoutPanelButtons.Name = "TableLayoutPanelButtons"
        Me.TableLayoutPanelButtons.RowCount = 5
        Me.TableLayoutPanelButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelButtons.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelButtons.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelButtons.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelButtons.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelButtons.Size = New System.Drawing.Size(380, 119)
        Me.TableLayoutPanelButtons.TabIndex = 0
        '
        'cmbPlayModeF3
        '
        Me.cmbPlayModeF3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPlayModeF3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayModeF3.FormattingEnabled = True
        Me.cmbPlayModeF3.Location = New System.Drawing.Point(274, 97)
        Me.cmbPlayModeF3.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPlayModeF3.Name = "cmbPlayModeF3"
        Me.cmbPlayModeF3.Size = New System.Drawing.Size(105, 21)
        Me.cmbPlayModeF3.TabIndex = 19
        '
        'cmbPlayModeF2
        '
        Me.cmbPlayModeF2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPlayModeF2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayModeF2.FormattingEnabled = True
        Me.cmbPlayModeF2.Location = New System.Drawing.Point(168, 97)
        Me.cmbPlayModeF2.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPlayModeF2.Name = "cmbPlayModeF2"
        Me.cmbPlayModeF2.Size = New System.Drawing.Size(105, 21)
        Me.cmbPlayModeF2.TabIndex = 18
        '
        'cmbPlayModeF1
        '
        Me.cmbPlayModeF1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPlayModeF1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayModeF1.FormattingEnabled = True
        Me.cmbPlayModeF1.Location = New System.Drawing.Point(62, 97)
        Me.cmbPlayModeF1.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPlayModeF1.Name = "cmbPlayModeF1"
        Me.cmbPlayModeF1.Size = New System.Drawing.Size(105, 21)
        Me.cmbPlayModeF1.TabIndex = 17
        '
        'cmbRecModeF3
        '
        Me.cmbRecModeF3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbRecModeF3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecModeF3.FormattingEnabled = True
        Me.cmbRecModeF3.Location = New System.Drawing.Point(274, 75)
        Me.cmbRecModeF3.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbRecModeF3.Name = "cmbRecModeF3"
        Me.cmbRecModeF3.Size = New System.Drawing.Size(105, 21)
        Me.cmbRecModeF3.TabIndex = 15
        '
        'cmbRecModeF2
        '
        Me.cmbRecModeF2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbRecModeF2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecModeF2.FormattingEnabled = True
        Me.cmbRecModeF2.Location = New System.Drawing.Point(168, 75)
        Me.cmbRecModeF2.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbRecModeF2.Name = "cmbRecModeF2"
        Me.cmbRecModeF2.Size = New System.Drawing.Size(105, 21)
        Me.cmbRecModeF2.TabIndex = 14
        '
        'cmbRecModeF1
        '
        Me.cmbRecModeF1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbRecModeF1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecModeF1.FormattingEnabled = True
        Me.cmbRecModeF1.Location = New System.Drawing.Point(62, 75)
        Me.cmbRecModeF1.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbRecModeF1.Name = "cmbRecModeF1"
        Me.cmbRecModeF1.Size = New System.Drawing.Size(105, 21)
        Me.cmbRecModeF1.TabIndex = 13
        '
        'cmbStopModeF3
        '
        Me.cmbStopModeF3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbStopModeF3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopModeF3.FormattingEnabled = True
        Me.cmbStopModeF3.Location = New System.Drawing.Point(274, 53)
        Me.cmbStopModeF3.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbStopModeF3.Name = "cmbStopModeF3"
        Me.cmbStopModeF3.Size = New System.Drawing.Size(105, 21)
        Me.cmbStopModeF3.TabIndex = 11
        '
        'cmbStopModeF2
        '
        Me.cmbStopModeF2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbStopModeF2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopModeF2.FormattingEnabled = True
        Me.cmbStopModeF2.Location = New System.Drawing.Point(168, 53)
        Me.cmbStopModeF2.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbStopModeF2.Name = "cmbStopModeF2"
        Me.cmbStopModeF2.Size = New System.Drawing.Size(105, 21)
        Me.cmbStopModeF2.TabIndex = 10
        '
        'cmbStopModeF1
        '
        Me.cmbStopModeF1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbStopModeF1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopModeF1.FormattingEnabled = True
        Me.cmbStopModeF1.Location = New System.Drawing.Point(62, 53)
        Me.cmbStopModeF1.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbStopModeF1.Name = "cmbStopModeF1"
        Me.cmbStopModeF1.Size = New System.Drawing.Size(105, 21)
        Me.cmbStopModeF1.TabIndex = 9
        '
        'cmbNewModeF3
        '
        Me.cmbNewModeF3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbNewModeF3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNewModeF3.FormattingEnabled = True
        Me.cmbNewModeF3.Location = New System.Drawing.Point(274, 31)
        Me.cmbNewModeF3.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbNewModeF3.Name = "cmbNewModeF3"
        Me.cmbNewModeF3.Size = New System.Drawing.Size(105, 21)
        Me.cmbNewModeF3.TabIndex = 7
        '
        'cmbNewModeF2
        '
        Me.cmbNewModeF2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbNewModeF2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNewModeF2.FormattingEnabled = True
        Me.cmbNewModeF2.Location = New System.Drawing.Point(168, 31)
        Me.cmbNewModeF2.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbNewModeF2.Name = "cmbNewModeF2"
        Me.cmbNewModeF2.Size = New System.Drawing.Size(105, 21)
        Me.cmbNewModeF2.TabIndex = 6
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(4, 100)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(36, 15)
        Me.Label21.TabIndex = 16
        Me.Label21.Text = "PLAY"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(4, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Mode"
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(65, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(21, 15)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "F1"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(171, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 15)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "F2"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(277, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 15)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "F3"
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(4, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 15)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "NEW"
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(4, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(39, 15)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "STOP"
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(4, 78)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 15)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "REC"
        '
        'cmbNewModeF1
        '
        Me.cmbNewModeF1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbNewModeF1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNewModeF1.FormattingEnabled = True
        Me.cmbNewModeF1.Location = New System.Drawing.Point(62, 31)
        Me.cmbNewModeF1.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbNewModeF1.Name = "cmbNewModeF1"
        Me.cmbNewModeF1.Size = New System.Drawing.Size(105, 21)
        Me.cmbNewModeF1.TabIndex = 5
        '
        'gbSlideButton
        '
        Me.gbSlideButton.Controls.Add(Me.lblTypeCNew)
        Me.gbSlideButton.Controls.Add(Me.lblTypeBNew)
        Me.gbSlideButton.Controls.Add(Me.lblTypeANew)
        Me.gbSlideButton.Controls.Add(Me.FlowLayoutPanelTypeA)
        Me.gbSlideButton.Controls.Add(Me.FlowLayoutPanelTypeC)
        Me.gbSlideButton.Controls.Add(Me.FlowLayoutPanelTypeB)
        Me.gbSlideButton.Controls.Add(Me.rbTypeC)
        Me.gbSlideButton.Controls.Add(Me.rbTypeB)
        Me.gbSlideButton.Controls.Add(Me.rbTypeA)
        Me.gbSlideButton.Location = New System.Drawing.Point(10, 10)
        Me.gbSlideButton.Name = "gbSlideButton"
        Me.gbSlideButton.Size = New System.Drawing.Size(400, 172)
        Me.gbSlideButton.TabIndex = 0
        Me.gbSlideButton.TabStop = False
        Me.gbSlideButton.Text = "New and Slide Switch functions"
        '
        'lblTypeCNew
        '
        Me.lblTypeCNew.AutoSize = True
        Me.lblTypeCNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeCNew.ForeColor = System.Drawing.Color.Red
        Me.lblTypeCNew.Location = New System.Drawing.Point(297, 53)
        Me.lblTypeCNew.Name = "lblTypeCNew"
        Me.lblTypeCNew.Size = New System.Drawing.Size(32, 15)
        Me.lblTypeCNew.TabIndex = 5
        Me.lblTypeCNew.Text = "REC"
        '
        'lblTypeBNew
        '
        Me.lblTypeBNew.AutoSize = True
        Me.lblTypeBNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeBNew.ForeColor = System.Drawing.Color.Red
        Me.lblTypeBNew.Location = New System.Drawing.Point(175, 53)
        Me.lblTypeBNew.Name = "lblTypeBNew"
        Me.lblTypeBNew.Size = New System.Drawing.Size(32, 15)
        Me.lblTypeBNew.TabIndex = 4
        Me.lblTypeBNew.Text = "REC"
        '
        'lblTypeANew
        '
        Me.lblTypeANew.AutoSize = True
        Me.lblTypeANew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeANew.ForeColor = System.Drawing.Color.Black
        Me.lblTypeANew.Location = New System.Drawing.Point(51, 53)
        Me.lblTypeANew.Name = "lblTypeANew"
        Me.lblTypeANew.Size = New System.Drawing.Size(35, 15)
        Me.lblTypeANew.TabIndex = 3
        Me.lblTypeANew.Text = "NEW"
        '
        'FlowLayoutPanelTypeA
        '
        Me.FlowLayoutPanelTypeA.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanelTypeA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanelTypeA.Controls.Add(Me.lblTypeA1)
        Me.FlowLayoutPanelTypeA.Controls.Add(Me.lblTypeA2)
        Me.FlowLayoutPanelTypeA.Controls.Add(Me.lblTypeA3)
        Me.FlowLayoutPanelTypeA.Controls.Add(Me.lblTypeA4)
        Me.FlowLayoutPanelTypeA.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelTypeA.Location = New System.Drawing.Point(47, 73)
        Me.FlowLayoutPanelTypeA.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanelTypeA.Name = "FlowLayoutPanelTypeA"
        Me.FlowLayoutPanelTypeA.Size = New System.Drawing.Size(62, 80)
        Me.FlowLayoutPanelTypeA.TabIndex = 6
        '
        'lblTypeA1
        '
        Me.lblTypeA1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTypeA1.AutoSize = True
        Me.lblTypeA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeA1.ForeColor = System.Drawing.Color.Red
        Me.lblTypeA1.Location = New System.Drawing.Point(3, 0)
        Me.lblTypeA1.Name = "lblTypeA1"
        Me.lblTypeA1.Size = New System.Drawing.Size(32, 15)
        Me.lblTypeA1.TabIndex = 0
        Me.lblTypeA1.Text = "REC"
        '
        'lblTypeA2
        '
        Me.lblTypeA2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTypeA2.AutoSize = True
        Me.lblTypeA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeA2.ForeColor = System.Drawing.Color.Black
        Me.lblTypeA2.Location = New System.Drawing.Point(3, 15)
        Me.lblTypeA2.Name = "lblTypeA2"
        Me.lblTypeA2.Size = New System.Drawing.Size(39, 15)
        Me.lblTypeA2.TabIndex = 1
        Me.lblTypeA2.Text = "STOP"
        '
        'lblTypeA3
        '
        Me.lblTypeA3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTypeA3.AutoSize = True
        Me.lblTypeA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeA3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTypeA3.Location = New System.Drawing.Point(3, 30)
        Me.lblTypeA3.Name = "lblTypeA3"
        Me.lblTypeA3.Size = New System.Drawing.Size(36, 15)
        Me.lblTypeA3.TabIndex = 2
        Me.lblTypeA3.Text = "PLAY"
        '
        'lblTypeA4
        '
        Me.lblTypeA4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTypeA4.AutoSize = True
        Me.lblTypeA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeA4.ForeColor = System.Drawing.Color.Black
        Me.lblTypeA4.Location = New System.Drawing.Point(3, 45)
        Me.lblTypeA4.Name = "lblTypeA4"
        Me.lblTypeA4.Size = New System.Drawing.Size(35, 15)
        Me.lblTypeA4.TabIndex = 3
        Me.lblTypeA4.Text = "REW"
        '
        'FlowLayoutPanelTypeC
        '
        Me.FlowLayoutPanelTypeC.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanelTypeC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanelTypeC.Controls.Add(Me.lblTypeC1)
        Me.FlowLayoutPanelTypeC.Controls.Add(Me.lblTypeC2)
        Me.FlowLayoutPanelTypeC.Controls.Add(Me.lblTypeC3)
        Me.FlowLayoutPanelTypeC.Controls.Add(Me.lblTypeC4)
        Me.FlowLayoutPanelTypeC.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelTypeC.Location = New System.Drawing.Point(293, 74)
        Me.FlowLayoutPanelTypeC.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanelTypeC.Name = "FlowLayoutPanelTypeC"
        Me.FlowLayoutPanelTypeC.Size = New System.Drawing.Size(62, 80)
        Me.FlowLayoutPanelTypeC.TabIndex = 8
        '
        'lblTypeC1
        '
        Me.lblTypeC1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTypeC1.AutoSize = True
        Me.lblTypeC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeC1.ForeColor = System.Drawing.Color.Black
        Me.lblTypeC1.Location = New System.Drawing.Point(3, 0)
        Me.lblTypeC1.Name = "lblTypeC1"
        Me.lblTypeC1.Size = New System.Drawing.Size(21, 15)
        Me.lblTypeC1.TabIndex = 0
        Me.lblTypeC1.Text = "FF"
        '
        'lblTypeC2
        '
        Me.lblTypeC2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTypeC2.AutoSize = True
        Me.lblTypeC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeC2.ForeColor = System.Drawing.Color.Black
        Me.lblTypeC2.Location = New System.Drawing.Point(3, 15)
        Me.lblTypeC2.Name = "lblTypeC2"
        Me.lblTypeC2.Size = New System.Drawing.Size(39, 15)
        Me.lblTypeC2.TabIndex = 1
        Me.lblTypeC2.Text = "STOP"
        '
        'lblTypeC3
        '
        Me.lblTypeC3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTypeC3.AutoSize = True
        Me.lblTypeC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeC3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTypeC3.Location = New System.Drawing.Point(3, 30)
        Me.lblTypeC3.Name = "lblTypeC3"
        Me.lblTypeC3.Size = New System.Drawing.Size(36, 15)
        Me.lblTypeC3.TabIndex = 2
        Me.lblTypeC3.Text = "PLAY"
        '
        'lblTypeC4
        '
        Me.lblTypeC4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTypeC4.AutoSize = True
        Me.lblTypeC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeC4.ForeColor = System.Drawing.Color.Black
        Me.lblTypeC4.Location = New System.Drawing.Point(3, 45)
        Me.lblTypeC4.Name = "lblTypeC4"
        Me.lblTypeC4.Size = New System.Drawing.Size(35, 15)
        Me.lblTypeC4.TabIndex = 3
        Me.lblTypeC4.Text = "REW"
        '
        'FlowLayoutPanelTypeB
        '
        Me.FlowLayoutPanelTypeB.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanelTypeB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanelTypeB.Controls.Add(Me.lblTypeB1)
        Me.FlowLayoutPanelTypeB.Controls.Add(Me.lblTypeB2)
        Me.FlowLayoutPanelTypeB.Controls.Add(Me.lblTypeB3)
        Me.FlowLayoutPanelTypeB.Controls.Add(Me.lblTypeB4)
        Me.FlowLayoutPanelTypeB.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelTypeB.Location = New System.Drawing.Point(171, 73)
        Me.FlowLayoutPanelTypeB.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanelTypeB.Name = "FlowLayoutPanelTypeB"
        Me.FlowLayoutPanelTypeB.Size = New System.Drawing.Size(62, 80)
        Me.FlowLayoutPanelTypeB.TabIndex = 7
        '
        'lblTypeB1
        '
        Me.lblTypeB1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTypeB1.AutoSize = True
        Me.lblTypeB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeB1.ForeColor = System.Drawing.Color.Black
        Me.lblTypeB1.Location = New System.Drawing.Point(3, 0)
        Me.lblTypeB1.Name = "lblTypeB1"
        Me.lblTypeB1.Size = New System.Drawing.Size(21, 15)
        Me.lblTypeB1.TabIndex = 0
        Me.lblTypeB1.Text = "FF"
        '
        'lblTypeB2
        '
        Me.lblTypeB2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTypeB2.AutoSize = True
        Me.lblTypeB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeB2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTypeB2.Location = New System.Drawing.Point(3, 15)
        Me.lblTypeB2.Name = "lblTypeB2"
        Me.lblTypeB2.Size = New System.Drawing.Size(36, 15)
        Me.lblTypeB2.TabIndex = 1
        Me.lblTypeB2.Text = "PLAY"
        '
        'lblTypeB3
        '
        Me.lblTypeB3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTypeB3.AutoSize = True
        Me.lblTypeB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeB3.ForeColor = System.Drawing.Color.Black
        Me.lblTypeB3.Location = New System.Drawing.Point(3, 30)
        Me.lblTypeB3.Name = "lblTypeB3"
        Me.lblTypeB3.Size = New System.Drawing.Size(39, 15)
        Me.lblTypeB3.TabIndex = 2
        Me.lblTypeB3.Text = "STOP"
        '
        'lblTypeB4
        '
        Me.lblTypeB4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTypeB4.AutoSize = True
        Me.lblTypeB4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeB4.ForeColor = System.Drawing.Color.Black
        Me.lblTypeB4.Location = New System.Drawing.Point(3, 45)
        Me.lblTypeB4.Name = "lblTypeB4"
        Me.lblTypeB4.Size = New System.Drawing.Size(35, 15)
        Me.lblTypeB4.TabIndex = 3
        Me.lblTypeB4.Text = "REW"
        '
        'rbTypeC
        '
        Me.rbTypeC.AutoSize = True
        Me.rbTypeC.Location = New System.Drawing.Point(280, 30)
        Me.rbTypeC.Name = "rbTypeC"
        Me.rbTypeC.Size = New System.Drawing.Size(59, 17)
        Me.rbTypeC.TabIndex = 2
        Me.rbTypeC.TabStop = True
        Me.rbTypeC.Text = "Type C"
        Me.rbTypeC.UseVisualStyleBackColor = True
        '
        'rbTypeB
        '
        Me.rbTypeB.AutoSize = True
        Me.rbTypeB.Location = New System.Drawing.Point(157, 30)
        Me.rbTypeB.Name = "rbTypeB"
        Me.rbTypeB.Size = New System.Drawing.Size(59, 17)
        Me.rbTypeB.TabIndex = 1
        Me.rbTypeB.TabStop = True
        Me.rbTypeB.Text = "Type B"
        Me.rbTypeB.UseVisualStyleBackColor = True
        '
        'rbTypeA
        '
        Me.rbTypeA.AutoSize = True
        Me.rbTypeA.Location = New System.Drawing.Point(34, 30)
        Me.rbTypeA.Name = "rbTypeA"
        Me.rbTypeA.Size = New System.Drawing.Size(59, 17)
        Me.rbTypeA.TabIndex = 0
        Me.rbTypeA.TabStop = True
        Me.rbTypeA.Text = "Type A"
        Me.rbTypeA.UseVisualStyleBackColor = True
        '
        'ucButtons
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.gbRecordingMode)
        Me.Controls.Add(Me.gbProgrammableButtons)
        Me.Controls.Add(Me.gbSlideButton)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ucButtons"
        Me.Size = New System.Drawing.Size(420, 433)
        Me.gbRecordingMode.ResumeLayout(False)
        Me.gbRecordingMode.PerformLayout()
        Me.gbProgrammableButtons.ResumeLayout(False)
        Me.TableLayoutPanelButtons.ResumeLayout(False)
        Me.TableLayoutPanelButtons.PerformLayout()
        Me.gbSlideButton.ResumeLayout(False)
        Me.gbSlideButton.PerformLayout()
        Me.FlowLayoutPanelTypeA.ResumeLayout(False)
        Me.FlowLayoutPanelTypeA.PerformLayout()
        Me.FlowLayoutPanelTypeC.ResumeLayout(False)
        Me.FlowLayoutPanelTypeC.PerformLayout()
        Me.FlowLayoutPanelTypeB.ResumeLayout(False)
        Me.FlowLayoutPanelTypeB.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbProgrammableButtons As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanelButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmbPlayModeF3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPlayModeF2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPlayModeF1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRecModeF3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRecModeF2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRecModeF1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStopModeF3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStopModeF2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStopModeF1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNewModeF3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNewModeF2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbNewModeF1 As System.Windows.Forms.ComboBox
    Private WithEvents gbSlideButton As System.Windows.Forms.GroupBox
    Friend WithEvents lblTypeCNew As System.Windows.Forms.Label
    Friend WithEvents lblTypeBNew As System.Windows.Forms.Label
    Friend WithEvents lblTypeANew As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanelTypeA As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblTypeA1 As System.Windows.Forms.Label
    Friend WithEvents lblTypeA2 As System.Windows.Forms.Label
    Friend WithEvents lblTypeA3 As System.Windows.Forms.Label
    Friend WithEvents lblTypeA4 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanelTypeC As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblTypeC1 As System.Windows.Forms.Label
    Friend WithEvents lblTypeC2 As System.Windows.Forms.Label
    Friend WithEvents lblTypeC3 As System.Windows.Forms.Label
    Friend WithEvents lblTypeC4 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanelTypeB As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblTypeB1 As System.Windows.Forms.Label
    Friend WithEvents lblTypeB2 As System.Windows.Forms.Label
    Friend WithEvents lblTypeB3 As System.Windows.Forms.Label
    Friend WithEvents lblTypeB4 As System.Windows.Forms.Label
    Friend WithEvents chkRecModeContinuous As System.Windows.Forms.CheckBox
    Friend WithEvents rbTypeC As System.Windows.Forms.RadioButton
    Friend WithEvents rbTypeB As System.Windows.Forms.RadioButton
    Friend WithEvents rbTypeA As System.Windows.Forms.RadioButton
    Friend WithEvents gbRecordingMode As System.Windows.Forms.GroupBox

End Class
