<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMinozaSecurityPin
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
        Me.lblOldPin = New System.Windows.Forms.Label
        Me.lblNewPin = New System.Windows.Forms.Label
        Me.txtOldPin = New System.Windows.Forms.TextBox
        Me.txtNewPin = New System.Windows.Forms.TextBox
        Me.lblConfirmPin = New System.Windows.Forms.Label
        Me.txtConfirmPin = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblOldPin
        '
        Me.lblOldPin.AutoSize = True
        Me.lblOldPin.Location = New System.Drawing.Point(31, 22)
        Me.lblOldPin.Name = "lblOldPin"
        Me.lblOldPin.Size = New System.Drawing.Size(53, 13)
        Me.lblOldPin.TabIndex = 0
        Me.lblOldPin.Text = "Old PIN"
        '
        'lblNewPin
        '
        Me.lblNewPin.AutoSize = True
        Me.lblNewPin.Location = New System.Drawing.Point(31, 47)
        Me.lblNewPin.Name = "lblNewPin"
        Me.lblNewPin.Size = New System.Drawing.Size(91, 13)
        Me.lblNewPin.TabIndex = 2
        Me.lblNewPin.Text = "New PIN"
        '
        'txtOldPin
        '
        Me.txtOldPin.Location = New System.Drawing.Point(144, 19)
        Me.txtOldPin.MaxLength = 8
        Me.txtOldPin.Name = "txtOldPin"
        Me.txtOldPin.PasswordChar = Global.Microsoft.VisualBasic.Strings.ChrW(42)
        Me.txtOldPin.Size = New System.Drawing.Size(198, 20)
        Me.txtOldPin.TabIndex = 1
        '
        'txtNewPin
        '
        Me.txtNewPin.Location = New System.Drawing.Point(144, 44)
        Me.txtNewPin.MaxLength = 8
        Me.txtNewPin.Name = "txtNewPin"
        Me.txtNewPin.PasswordChar = Global.Microsoft.VisualBasic.Strings.ChrW(42)
        Me.txtNewPin.Size = New System.Drawing.Size(198, 20)
        Me.txtNewPin.TabIndex = 3
        '
        'lblConfirmPin
        '
        Me.lblConfirmPin.AutoSize = True
        Me.lblConfirmPin.Location = New System.Drawing.Point(31, 72)
        Me.lblConfirmPin.Name = "lblConfirmPin"
        Me.lblConfirmPin.Size = New System.Drawing.Size(67, 13)
        Me.lblConfirmPin.TabIndex = 6
        Me.lblConfirmPin.Text = "Confirm PIN"
        '
        'txtConfirmPin
        '
        Me.txtConfirmPin.Location = New System.Drawing.Point(144, 69)
        Me.txtConfirmPin.MaxLength = 8
        Me.txtConfirmPin.Name = "txtConfirmPin"
        Me.txtConfirmPin.PasswordChar = Global.Microsoft.VisualBasic.Strings.ChrW(42)
        Me.txtConfirmPin.Size = New System.Drawing.Size(198, 20)
        Me.txtConfirmPin.TabIndex = 7
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(282, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(60, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
                Me.btnOK.Location = New System.Drawing.Point(216, 104)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(60, 24)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmMinozaSecurityPin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(354, 140)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtConfirmPin)
        Me.Controls.Add(Me.lblConfirmPin)
        Me.Controls.Add(Me.txtNewPin)
        Me.Controls.Add(Me.txtOldPin)
        Me.Controls.Add(Me.lblNewPin)
        Me.Controls.Add(Me.lblOldPin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMinozaSecurityPin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change PIN"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblOldPin As System.Windows.Forms.Label
    Friend WithEvents lblNewPin As System.Windows.Forms.Label
    Friend WithEvents txtOldPin As System.Windows.Forms.TextBox
    Friend WithEvents txtNewPin As System.Windows.Forms.TextBox
    Friend WithEvents lblConfirmPin As System.Windows.Forms.Label
    Friend WithEvents txtConfirmPin As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
