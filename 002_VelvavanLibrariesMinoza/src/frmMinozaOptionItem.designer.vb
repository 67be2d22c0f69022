<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMinozaOptionItem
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.cmbInitialValue = New System.Windows.Forms.ComboBox
        Me.txtLabel = New System.Windows.Forms.TextBox
        Me.lblDefaultValue = New System.Windows.Forms.Label
        Me.lblLabel = New System.Windows.Forms.Label
        Me.txtDefaultValue = New System.Windows.Forms.TextBox
        Me.lblInitialValue = New System.Windows.Forms.Label
        Me.numBeginPosition = New System.Windows.Forms.NumericUpDown
        Me.numEndPosition = New System.Windows.Forms.NumericUpDown
        Me.lblDash = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.numBeginPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEndPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(248, 142)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(167, 142)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cmbInitialValue
        '
        Me.cmbInitialValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInitialValue.FormattingEnabled = True
        Me.cmbInitialValue.Items.AddRange(New Object() {"Default", "Blank", "Last input value"})
        Me.cmbInitialValue.Location = New System.Drawing.Point(107, 67)
        Me.cmbInitialValue.Name = "cmbInitialValue"
        Me.cmbInitialValue.Size = New System.Drawing.Size(216, 21)
        Me.cmbInitialValue.TabIndex = 5
        '
        'txtLabel
        '
        Me.txtLabel.Location = New System.Drawing.Point(107, 15)
        Me.txtLabel.MaxLength = 16
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(216, 20)
        Me.txtLabel.TabIndex = 1
        '
        'lblDefaultValue
        '
        Me.lblDefaultValue.AutoSize = True
        Me.lblDefaultValue.Location = New System.Drawing.Point(17, 44)
        Me.lblDefaultValue.Name = "lblDefaultValue"
        Me.lblDefaultValue.Size = New System.Drawing.Size(73, 13)
        Me.lblDefaultValue.TabIndex = 2
        Me.lblDefaultValue.Text = "Default value:"
        '
        'lblLabel
        '
        Me.lblLabel.AutoSize = True
        Me.lblLabel.Location = New System.Drawing.Point(17, 18)
        Me.lblLabel.Name = "lblLabel"
        Me.lblLabel.Size = New System.Drawing.Size(36, 13)
        Me.lblLabel.TabIndex = 0
        Me.lblLabel.Text = "Label:"
        '
        'txtDefaultValue
        '
        Me.txtDefaultValue.Location = New System.Drawing.Point(107, 41)
        Me.txtDefaultValue.MaxLength = 20
        Me.txtDefaultValue.Name = "txtDefaultValue"
        Me.txtDefaultValue.Size = New System.Drawing.Size(216, 20)
        Me.txtDefaultValue.TabIndex = 3
        '
        'lblInitialValue
        '
        Me.lblInitialValue.AutoSize = True
        Me.lblInitialValue.Location = New System.Drawing.Point(17, 70)
        Me.lblInitialValue.Name = "lblInitialValue"
        Me.lblInitialValue.Size = New System.Drawing.Size(63, 13)
        Me.lblInitialValue.TabIndex = 4
        Me.lblInitialValue.Text = "Initial value:"
        '
        'numBeginPosition
        '
        Me.numBeginPosition.Location = New System.Drawing.Point(174, 102)
        Me.numBeginPosition.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numBeginPosition.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numBeginPosition.Name = "numBeginPosition"
        Me.numBeginPosition.Size = New System.Drawing.Size(57, 20)
        Me.numBeginPosition.TabIndex = 7
        Me.numBeginPosition.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numEndPosition
        '
        Me.numEndPosition.Location = New System.Drawing.Point(266, 102)
        Me.numEndPosition.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numEndPosition.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numEndPosition.Name = "numEndPosition"
        Me.numEndPosition.Size = New System.Drawing.Size(57, 20)
        Me.numEndPosition.TabIndex = 9
        Me.numEndPosition.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDash
        '
        Me.lblDash.AutoSize = True
        Me.lblDash.Location = New System.Drawing.Point(242, 104)
        Me.lblDash.Name = "lblDash"
        Me.lblDash.Size = New System.Drawing.Size(13, 13)
        Me.lblDash.TabIndex = 8
        Me.lblDash.Text = "--"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 26)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Starting/Ending position" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for barcode scanning"
        '
        'frmMinozaOptionItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(340, 177)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDash)
        Me.Controls.Add(Me.numEndPosition)
        Me.Controls.Add(Me.numBeginPosition)
        Me.Controls.Add(Me.lblInitialValue)
        Me.Controls.Add(Me.txtDefaultValue)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cmbInitialValue)
        Me.Controls.Add(Me.txtLabel)
        Me.Controls.Add(Me.lblDefaultValue)
        Me.Controls.Add(Me.lblLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMinozaOptionItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Option Item Property"
        CType(Me.numBeginPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEndPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cmbInitialValue As System.Windows.Forms.ComboBox
    Friend WithEvents txtLabel As System.Windows.Forms.TextBox
    Friend WithEvents lblDefaultValue As System.Windows.Forms.Label
    Friend WithEvents lblLabel As System.Windows.Forms.Label
    Friend WithEvents txtDefaultValue As System.Windows.Forms.TextBox
    Friend WithEvents lblInitialValue As System.Windows.Forms.Label
    Friend WithEvents numBeginPosition As System.Windows.Forms.NumericUpDown
    Friend WithEvents numEndPosition As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDash As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
