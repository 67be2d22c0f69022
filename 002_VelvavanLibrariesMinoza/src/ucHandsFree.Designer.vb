<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucHandsFree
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
        Me.HandsFreeGroup = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FootPedalGroup = New System.Windows.Forms.GroupBox()
        Me.cmbPedalOperation = New System.Windows.Forms.ComboBox()
        Me.lblPedalOp = New System.Windows.Forms.Label()
        Me.cmbTopPedal = New System.Windows.Forms.ComboBox()
        Me.lblTopPedal = New System.Windows.Forms.Label()
        Me.cmbFootPedalModel = New System.Windows.Forms.ComboBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.cmbFFPedal = New System.Windows.Forms.ComboBox()
        Me.cmbListenPedal = New System.Windows.Forms.ComboBox()
        Me.cmbRewPedal = New System.Windows.Forms.ComboBox()
        Me.lblFFPedal = New System.Windows.Forms.Label()
        Me.lblListenPedal = New System.Windows.Forms.Label()
        Me.lblRewPedal = New System.Windows.Forms.Label()
        Me.gbOperation = New System.Windows.Forms.GroupBox()
        Me.rbHandsFreeTranscription = New System.Windows.Forms.RadioButton()
        Me.rbHandsFreeDictation = New System.Windows.Forms.RadioButton()
        Me.OperationLabel = New System.Windows.Forms.Label()
        Me.HandsFreeGroup.SuspendLayout()
        Me.FootPedalGroup.SuspendLayout()
        Me.gbOperation.SuspendLayout()
        Me.SuspendLayout()
        '
        'HandsFreeGroup
        '
        Me.HandsFreeGroup.Controls.Add(Me.Label3)
        Me.HandsFreeGroup.Controls.Add(Me.FootPedalGroup)
        Me.HandsFreeGroup.Controls.Add(Me.gbOperation)
        Me.HandsFreeGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HandsFreeGroup.Location = New System.Drawing.Point(0, 0)
        Me.HandsFreeGroup.Name = "HandsFreeGroup"
        Me.HandsFreeGroup.Size = New System.Drawing.Size(416, 382)
        Me.HandsFreeGroup.TabIndex = 0
        Me.HandsFreeGroup.TabStop = False
        Me.HandsFreeGroup.Text = "Hands Free Setting"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(27, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(372, 35)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Select the Hands-Free operation for dictation or transcription when " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "using t" & _
            "he foot pedal and the cradle."
        '
        'FootPedalGroup
        '
        Me.FootPedalGroup.Controls.Add(Me.cmbPedalOperation)
        Me.FootPedalGroup.Controls.Add(Me.lblPedalOp)
        Me.FootPedalGroup.Controls.Add(Me.cmbTopPedal)
        Me.FootPedalGroup.Controls.Add(Me.lblTopPedal)
        Me.FootPedalGroup.Controls.Add(Me.cmbFootPedalModel)
        Me.FootPedalGroup.Controls.Add(Me.lblModel)
        Me.FootPedalGroup.Controls.Add(Me.cmbFFPedal)
        Me.FootPedalGroup.Controls.Add(Me.cmbListenPedal)
        Me.FootPedalGroup.Controls.Add(Me.cmbRewPedal)
        Me.FootPedalGroup.Controls.Add(Me.lblFFPedal)
        Me.FootPedalGroup.Controls.Add(Me.lblListenPedal)
        Me.FootPedalGroup.Controls.Add(Me.lblRewPedal)
        Me.FootPedalGroup.Location = New System.Drawing.Point(14, 143)
        Me.FootPedalGroup.Name = "FootPedalGroup"
        Me.FootPedalGroup.Size = New System.Drawing.Size(385, 222)
        Me.FootPedalGroup.TabIndex = 2
        Me.FootPedalGroup.TabStop = False
        Me.FootPedalGroup.Text = "Foot Pedal Setting"
        '
        'cmbPedalOperation
        '
        Me.cmbPedalOperation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPedalOperation.FormattingEnabled = True
        Me.cmbPedalOperation.Items.AddRange(New Object() {"Continuous Press", "Short Press"})
        Me.cmbPedalOperation.Location = New System.Drawing.Point(117, 51)
        Me.cmbPedalOperation.Name = "cmbPedalOperation"
        Me.cmbPedalOperation.Size = New System.Drawing.Size(121, 21)
        Me.cmbPedalOperation.TabIndex = 3
        '
        'lblPedalOp
        '
        Me.lblPedalOp.AutoSize = True
        Me.lblPedalOp.Location = New System.Drawing.Point(25, 54)
        Me.lblPedalOp.Name = "lblPedalOp"
        Me.lblPedalOp.Size = New System.Drawing.Size(86, 13)
        Me.lblPedalOp.TabIndex = 2
        Me.lblPedalOp.Text = "Pedal Operation:"
        '
        'cmbTopPedal
        '
        Me.cmbTopPedal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTopPedal.FormattingEnabled = True
        Me.cmbTopPedal.Location = New System.Drawing.Point(137, 120)
        Me.cmbTopPedal.Name = "cmbTopPedal"
        Me.cmbTopPedal.Size = New System.Drawing.Size(110, 21)
        Me.cmbTopPedal.TabIndex = 5
        '
        'lblTopPedal
        '
        Me.lblTopPedal.AutoSize = True
        Me.lblTopPedal.Location = New System.Drawing.Point(140, 102)
        Me.lblTopPedal.Name = "lblTopPedal"
        Me.lblTopPedal.Size = New System.Drawing.Size(59, 13)
        Me.lblTopPedal.TabIndex = 4
        Me.lblTopPedal.Text = "TOP Pedal"
        '
        'cmbFootPedalModel
        '
        Me.cmbFootPedalModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFootPedalModel.FormattingEnabled = True
        Me.cmbFootPedalModel.Items.AddRange(New Object() {"RS-31", "RS-28", "RS-27"})
        Me.cmbFootPedalModel.Location = New System.Drawing.Point(117, 24)
        Me.cmbFootPedalModel.Name = "cmbFootPedalModel"
        Me.cmbFootPedalModel.Size = New System.Drawing.Size(121, 21)
        Me.cmbFootPedalModel.TabIndex = 1
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(25, 27)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(45, 13)
        Me.lblModel.TabIndex = 0
        Me.lblModel.Text = "Model : "
        '
        'cmbFFPedal
        '
        Me.cmbFFPedal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFFPedal.FormattingEnabled = True
        Me.cmbFFPedal.Location = New System.Drawing.Point(15, 147)
        Me.cmbFFPedal.Name = "cmbFFPedal"
        Me.cmbFFPedal.Size = New System.Drawing.Size(110, 21)
        Me.cmbFFPedal.TabIndex = 7
        '
        'cmbListenPedal
        '
        Me.cmbListenPedal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListenPedal.FormattingEnabled = True
        Me.cmbListenPedal.Location = New System.Drawing.Point(137, 172)
        Me.cmbListenPedal.Name = "cmbListenPedal"
        Me.cmbListenPedal.Size = New System.Drawing.Size(110, 21)
        Me.cmbListenPedal.TabIndex = 11
        '
        'cmbRewPedal
        '
        Me.cmbRewPedal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRewPedal.FormattingEnabled = True
        Me.cmbRewPedal.Location = New System.Drawing.Point(259, 147)
        Me.cmbRewPedal.Name = "cmbRewPedal"
        Me.cmbRewPedal.Size = New System.Drawing.Size(110, 21)
        Me.cmbRewPedal.TabIndex = 9
        '
        'lblFFPedal
        '
        Me.lblFFPedal.AutoSize = True
        Me.lblFFPedal.Location = New System.Drawing.Point(18, 130)
        Me.lblFFPedal.Name = "lblFFPedal"
        Me.lblFFPedal.Size = New System.Drawing.Size(49, 13)
        Me.lblFFPedal.TabIndex = 6
        Me.lblFFPedal.Text = "FF Pedal"
        '
        'lblListenPedal
        '
        Me.lblListenPedal.AutoSize = True
        Me.lblListenPedal.Location = New System.Drawing.Point(140, 155)
        Me.lblListenPedal.Name = "lblListenPedal"
        Me.lblListenPedal.Size = New System.Drawing.Size(75, 13)
        Me.lblListenPedal.TabIndex = 10
        Me.lblListenPedal.Text = "LISTEN Pedal"
        '
        'lblRewPedal
        '
        Me.lblRewPedal.AutoSize = True
        Me.lblRewPedal.Location = New System.Drawing.Point(262, 130)
        Me.lblRewPedal.Name = "lblRewPedal"
        Me.lblRewPedal.Size = New System.Drawing.Size(63, 13)
        Me.lblRewPedal.TabIndex = 8
        Me.lblRewPedal.Text = "REW Pedal"
        '
        'gbOperation
        '
        Me.gbOperation.Controls.Add(Me.rbHandsFreeTranscription)
        Me.gbOperation.Controls.Add(Me.rbHandsFreeDictation)
        Me.gbOperation.Controls.Add(Me.OperationLabel)
        Me.gbOperation.Location = New System.Drawing.Point(14, 63)
        Me.gbOperation.Name = "gbOperation"
        Me.gbOperation.Size = New System.Drawing.Size(385, 70)
        Me.gbOperation.TabIndex = 1
        Me.gbOperation.TabStop = False
        Me.gbOperation.Text = "Operation Settings"
        '
        'rbHandsFreeTranscription
        '
        Me.rbHandsFreeTranscription.AutoSize = True
        Me.rbHandsFreeTranscription.Location = New System.Drawing.Point(140, 42)
        Me.rbHandsFreeTranscription.Name = "rbHandsFreeTranscription"
        Me.rbHandsFreeTranscription.Size = New System.Drawing.Size(86, 17)
        Me.rbHandsFreeTranscription.TabIndex = 2
        Me.rbHandsFreeTranscription.TabStop = True
        Me.rbHandsFreeTranscription.Text = "Transcription"
        Me.rbHandsFreeTranscription.UseVisualStyleBackColor = True
        '
        'rbHandsFreeDictation
        '
        Me.rbHandsFreeDictation.AutoSize = True
        Me.rbHandsFreeDictation.Location = New System.Drawing.Point(24, 42)
        Me.rbHandsFreeDictation.Name = "rbHandsFreeDictation"
        Me.rbHandsFreeDictation.Size = New System.Drawing.Size(67, 17)
        Me.rbHandsFreeDictation.TabIndex = 1
        Me.rbHandsFreeDictation.TabStop = True
        Me.rbHandsFreeDictation.Text = "Dictation"
        Me.rbHandsFreeDictation.UseVisualStyleBackColor = True
        '
        'OperationLabel
        '
        Me.OperationLabel.AutoSize = True
        Me.OperationLabel.Location = New System.Drawing.Point(20, 22)
        Me.OperationLabel.Name = "OperationLabel"
        Me.OperationLabel.Size = New System.Drawing.Size(197, 13)
        Me.OperationLabel.TabIndex = 0
        Me.OperationLabel.Text = "Select the Hands-Free operation setting."
        '
        'ucHandsFree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.HandsFreeGroup)
        Me.Name = "ucHandsFree"
        Me.Size = New System.Drawing.Size(416, 382)
        Me.HandsFreeGroup.ResumeLayout(False)
        Me.FootPedalGroup.ResumeLayout(False)
        Me.FootPedalGroup.PerformLayout()
        Me.gbOperation.ResumeLayout(False)
        Me.gbOperation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents HandsFreeGroup As System.Windows.Forms.GroupBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents FootPedalGroup As System.Windows.Forms.GroupBox
    Private WithEvents lblPedalOp As System.Windows.Forms.Label
    Private WithEvents lblTopPedal As System.Windows.Forms.Label
    Private WithEvents lblModel As System.Windows.Forms.Label
    Private WithEvents lblFFPedal As System.Windows.Forms.Label
    Private WithEvents lblListenPedal As System.Windows.Forms.Label
    Private WithEvents lblRewPedal As System.Windows.Forms.Label
    Private WithEvents gbOperation As System.Windows.Forms.GroupBox
    Private WithEvents OperationLabel As System.Windows.Forms.Label
    Friend WithEvents cmbPedalOperation As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTopPedal As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFootPedalModel As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFFPedal As System.Windows.Forms.ComboBox
    Friend WithEvents cmbListenPedal As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRewPedal As System.Windows.Forms.ComboBox
    Friend WithEvents rbHandsFreeTranscription As System.Windows.Forms.RadioButton
    Friend WithEvents rbHandsFreeDictation As System.Windows.Forms.RadioButton

End Class
