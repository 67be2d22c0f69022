<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFolderPage
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbFolderDesign = New System.Windows.Forms.GroupBox()
        Me.gbFolderSecurity = New System.Windows.Forms.GroupBox()
        Me.cmbEncryption = New System.Windows.Forms.ComboBox()
        Me.btnNewPassword = New System.Windows.Forms.Button()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.rbAutoLockON = New System.Windows.Forms.RadioButton()
        Me.rbAutoLockOFF = New System.Windows.Forms.RadioButton()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.EncryptionLabel = New System.Windows.Forms.Label()
        Me.AutoLockLabel = New System.Windows.Forms.Label()
        Me.gbFolderGeneral = New System.Windows.Forms.GroupBox()
        Me.cmbWorkType = New System.Windows.Forms.ComboBox()
        Me.WorkTypeLabel = New System.Windows.Forms.Label()
        Me.txtFolderName = New System.Windows.Forms.TextBox()
        Me.FolderNameLabel = New System.Windows.Forms.Label()
        Me.rbDisabled = New System.Windows.Forms.RadioButton()
        Me.rbEnabled = New System.Windows.Forms.RadioButton()
        Me.EnableLabel = New System.Windows.Forms.Label()
        Me.cmbFolder = New System.Windows.Forms.ComboBox()
        Me.FolderLabel = New System.Windows.Forms.Label()
        Me.gbFolderDesign.SuspendLayout()
        Me.gbFolderSecurity.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.gbFolderGeneral.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbFolderDesign
        '
        Me.gbFolderDesign.Controls.Add(Me.gbFolderSecurity)
        Me.gbFolderDesign.Controls.Add(Me.gbFolderGeneral)
        Me.gbFolderDesign.Controls.Add(Me.cmbFolder)
        Me.gbFolderDesign.Controls.Add(Me.FolderLabel)
        Me.gbFolderDesign.Location = New System.Drawing.Point(10, 10)
        Me.gbFolderDesign.Name = "gbFolderDesign"
        Me.gbFolderDesign.Size = New System.Drawing.Size(400, 305)
        Me.gbFolderDesign.TabIndex = 0
        Me.gbFolderDesign.TabStop = False
        Me.gbFolderDesign.Text = "Folder Design"
        '
        'gbFolderSecurity
        '
        Me.gbFolderSecurity.Controls.Add(Me.cmbEncryption)
        Me.gbFolderSecurity.Controls.Add(Me.btnNewPassword)
        Me.gbFolderSecurity.Controls.Add(Me.panel1)
        Me.gbFolderSecurity.Controls.Add(Me.PasswordLabel)
        Me.gbFolderSecurity.Controls.Add(Me.EncryptionLabel)
        Me.gbFolderSecurity.Controls.Add(Me.AutoLockLabel)
        Me.gbFolderSecurity.Location = New System.Drawing.Point(6, 188)
        Me.gbFolderSecurity.Name = "gbFolderSecurity"
        Me.gbFolderSecurity.Size = New System.Drawing.Size(388, 105)
        Me.gbFolderSecurity.TabIndex = 3
        Me.gbFolderSecurity.TabStop = False
        Me.gbFolderSecurity.Text = "Security"
        '
        'cmbEncryption
        '
        Me.cmbEncryption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEncryption.FormattingEnabled = True
        Me.cmbEncryption.Location = New System.Drawing.Point(124, 42)
        Me.cmbEncryption.Name = "cmbEncryption"
        Me.cmbEncryption.Size = New System.Drawing.Size(192, 21)
        Me.cmbEncryption.TabIndex = 3
        '
        'btnNewPassword
        '
        Me.btnNewPassword.Location = New System.Drawing.Point(124, 72)
        Me.btnNewPassword.Name = "btnNewPassword"
        Me.btnNewPassword.Size = New System.Drawing.Size(192, 23)
        Me.btnNewPassword.TabIndex = 5
        Me.btnNewPassword.Text = "New Password Setting"
        Me.btnNewPassword.UseVisualStyleBackColor = True
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.rbAutoLockON)
        Me.panel1.Controls.Add(Me.rbAutoLockOFF)
        Me.panel1.Location = New System.Drawing.Point(124, 10)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(130, 22)
        Me.panel1.TabIndex = 1
        '
        'rbAutoLockON
        '
        Me.rbAutoLockON.AutoSize = True
        Me.rbAutoLockON.Location = New System.Drawing.Point(78, 3)
        Me.rbAutoLockON.Name = "rbAutoLockON"
        Me.rbAutoLockON.Size = New System.Drawing.Size(41, 17)
        Me.rbAutoLockON.TabIndex = 1
        Me.rbAutoLockON.TabStop = True
        Me.rbAutoLockON.Text = "ON"
        Me.rbAutoLockON.UseVisualStyleBackColor = True
        '
        'rbAutoLockOFF
        '
        Me.rbAutoLockOFF.AutoSize = True
        Me.rbAutoLockOFF.Location = New System.Drawing.Point(9, 3)
        Me.rbAutoLockOFF.Name = "rbAutoLockOFF"
        Me.rbAutoLockOFF.Size = New System.Drawing.Size(45, 17)
        Me.rbAutoLockOFF.TabIndex = 0
        Me.rbAutoLockOFF.TabStop = True
        Me.rbAutoLockOFF.Text = "OFF"
        Me.rbAutoLockOFF.UseVisualStyleBackColor = True
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Location = New System.Drawing.Point(59, 76)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(53, 13)
        Me.PasswordLabel.TabIndex = 4
        Me.PasswordLabel.Text = "Password"
        '
        'EncryptionLabel
        '
        Me.EncryptionLabel.AutoSize = True
        Me.EncryptionLabel.Location = New System.Drawing.Point(60, 46)
        Me.EncryptionLabel.Name = "EncryptionLabel"
        Me.EncryptionLabel.Size = New System.Drawing.Size(57, 13)
        Me.EncryptionLabel.TabIndex = 2
        Me.EncryptionLabel.Text = "Encryption"
        '
        'AutoLockLabel
        '
        Me.AutoLockLabel.AutoSize = True
        Me.AutoLockLabel.Location = New System.Drawing.Point(62, 16)
        Me.AutoLockLabel.Name = "AutoLockLabel"
        Me.AutoLockLabel.Size = New System.Drawing.Size(56, 13)
        Me.AutoLockLabel.TabIndex = 0
        Me.AutoLockLabel.Text = "Auto Lock"
        '
        'gbFolderGeneral
        '
        Me.gbFolderGeneral.Controls.Add(Me.cmbWorkType)
        Me.gbFolderGeneral.Controls.Add(Me.WorkTypeLabel)
        Me.gbFolderGeneral.Controls.Add(Me.txtFolderName)
        Me.gbFolderGeneral.Controls.Add(Me.FolderNameLabel)
        Me.gbFolderGeneral.Controls.Add(Me.rbDisabled)
        Me.gbFolderGeneral.Controls.Add(Me.rbEnabled)
        Me.gbFolderGeneral.Controls.Add(Me.EnableLabel)
        Me.gbFolderGeneral.Location = New System.Drawing.Point(6, 77)
        Me.gbFolderGeneral.Name = "gbFolderGeneral"
        Me.gbFolderGeneral.Size = New System.Drawing.Size(388, 105)
        Me.gbFolderGeneral.TabIndex = 2
        Me.gbFolderGeneral.TabStop = False
        Me.gbFolderGeneral.Text = "General"
        '
        'cmbWorkType
        '
        Me.cmbWorkType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWorkType.FormattingEnabled = True
        Me.cmbWorkType.Location = New System.Drawing.Point(124, 73)
        Me.cmbWorkType.Name = "cmbWorkType"
        Me.cmbWorkType.Size = New System.Drawing.Size(192, 21)
        Me.cmbWorkType.TabIndex = 6
        '
        'WorkTypeLabel
        '
        Me.WorkTypeLabel.AutoSize = True
        Me.WorkTypeLabel.Location = New System.Drawing.Point(59, 76)
        Me.WorkTypeLabel.Name = "WorkTypeLabel"
        Me.WorkTypeLabel.Size = New System.Drawing.Size(60, 13)
        Me.WorkTypeLabel.TabIndex = 5
        Me.WorkTypeLabel.Text = "Work Type"
        '
        'txtFolderName
        '
        Me.txtFolderName.Location = New System.Drawing.Point(124, 43)
        Me.txtFolderName.MaxLength = 16
        Me.txtFolderName.Name = "txtFolderName"
        Me.txtFolderName.Size = New System.Drawing.Size(192, 20)
        Me.txtFolderName.TabIndex = 4
        '
        'FolderNameLabel
        '
        Me.FolderNameLabel.AutoSize = True
        Me.FolderNameLabel.Location = New System.Drawing.Point(51, 46)
        Me.FolderNameLabel.Name = "FolderNameLabel"
        Me.FolderNameLabel.Size = New System.Drawing.Size(67, 13)
        Me.FolderNameLabel.TabIndex = 3
        Me.FolderNameLabel.Text = "Folder Name"
        '
        'rbDisabled
        '
        Me.rbDisabled.AutoSize = True
        Me.rbDisabled.Location = New System.Drawing.Point(202, 14)
        Me.rbDisabled.Name = "rbDisabled"
        Me.rbDisabled.Size = New System.Drawing.Size(66, 17)
        Me.rbDisabled.TabIndex = 2
        Me.rbDisabled.TabStop = True
        Me.rbDisabled.Text = "Disabled"
        Me.rbDisabled.UseVisualStyleBackColor = True
        '
        'rbEnabled
        '
        Me.rbEnabled.AutoSize = True
        Me.rbEnabled.Location = New System.Drawing.Point(133, 14)
        Me.rbEnabled.Name = "rbEnabled"
        Me.rbEnabled.Size = New System.Drawing.Size(64, 17)
        Me.rbEnabled.TabIndex = 1
        Me.rbEnabled.TabStop = True
        Me.rbEnabled.Text = "Enabled"
        Me.rbEnabled.UseVisualStyleBackColor = True
        '
        'EnableLabel
        '
        Me.EnableLabel.AutoSize = True
        Me.EnableLabel.Location = New System.Drawing.Point(79, 16)
        Me.EnableLabel.Name = "EnableLabel"
        Me.EnableLabel.Size = New System.Drawing.Size(40, 13)
        Me.EnableLabel.TabIndex = 0
        Me.EnableLabel.Text = "Enable"
        '
        'cmbFolder
        '
        Me.cmbFolder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFolder.FormattingEnabled = True
        Me.cmbFolder.Location = New System.Drawing.Point(130, 37)
        Me.cmbFolder.Name = "cmbFolder"
        Me.cmbFolder.Size = New System.Drawing.Size(192, 21)
        Me.cmbFolder.TabIndex = 1
        '
        'FolderLabel
        '
        Me.FolderLabel.AutoSize = True
        Me.FolderLabel.Location = New System.Drawing.Point(87, 40)
        Me.FolderLabel.Name = "FolderLabel"
        Me.FolderLabel.Size = New System.Drawing.Size(36, 13)
        Me.FolderLabel.TabIndex = 0
        Me.FolderLabel.Text = "Folder"
        '
        'ucFolderPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbFolderDesign)
        Me.Name = "ucFolderPage"
        Me.Size = New System.Drawing.Size(420, 325)
        Me.gbFolderDesign.ResumeLayout(False)
        Me.gbFolderDesign.PerformLayout()
        Me.gbFolderSecurity.ResumeLayout(False)
        Me.gbFolderSecurity.PerformLayout()
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.gbFolderGeneral.ResumeLayout(False)
        Me.gbFolderGeneral.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbFolderDesign As System.Windows.Forms.GroupBox
    Friend WithEvents gbFolderSecurity As System.Windows.Forms.GroupBox
    Friend WithEvents cmbEncryption As System.Windows.Forms.ComboBox
    Friend WithEvents btnNewPassword As System.Windows.Forms.Button
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbAutoLockON As System.Windows.Forms.RadioButton
    Friend WithEvents rbAutoLockOFF As System.Windows.Forms.RadioButton
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents EncryptionLabel As System.Windows.Forms.Label
    Friend WithEvents AutoLockLabel As System.Windows.Forms.Label
    Friend WithEvents gbFolderGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents cmbWorkType As System.Windows.Forms.ComboBox
    Friend WithEvents WorkTypeLabel As System.Windows.Forms.Label
    Friend WithEvents txtFolderName As System.Windows.Forms.TextBox
    Friend WithEvents FolderNameLabel As System.Windows.Forms.Label
    Friend WithEvents rbDisabled As System.Windows.Forms.RadioButton
    Friend WithEvents rbEnabled As System.Windows.Forms.RadioButton
    Friend WithEvents EnableLabel As System.Windows.Forms.Label
    Friend WithEvents cmbFolder As System.Windows.Forms.ComboBox
    Friend WithEvents FolderLabel As System.Windows.Forms.Label

End Class
