<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMinozaAddWorktype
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
        Me.lblWorktypeID = New System.Windows.Forms.Label
        Me.txtWorktypeID = New System.Windows.Forms.TextBox
        Me.lblBarcodeInputOption = New System.Windows.Forms.Label
        Me.rbBatchScanning = New System.Windows.Forms.RadioButton
        Me.rbIndividualScanning = New System.Windows.Forms.RadioButton
        Me.lblOptionItem = New System.Windows.Forms.Label
        Me.lvOptionItems = New System.Windows.Forms.ListView
        Me.wtLabel = New System.Windows.Forms.ColumnHeader
        Me.DefaultValue = New System.Windows.Forms.ColumnHeader
        Me.InitialValue = New System.Windows.Forms.ColumnHeader
        Me.BeginPosition = New System.Windows.Forms.ColumnHeader
        Me.EndPosition = New System.Windows.Forms.ColumnHeader
        Me.btnMoveDown = New System.Windows.Forms.Button
        Me.btnMoveUp = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblOptionItemNote = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblWorktypeID
        '
        Me.lblWorktypeID.AutoSize = True
        Me.lblWorktypeID.Location = New System.Drawing.Point(20, 20)
        Me.lblWorktypeID.Name = "lblWorktypeID"
        Me.lblWorktypeID.Size = New System.Drawing.Size(70, 13)
        Me.lblWorktypeID.TabIndex = 0
        Me.lblWorktypeID.Text = "Worktype ID:"
        '
        'txtWorktypeID
        '
        Me.txtWorktypeID.Location = New System.Drawing.Point(148, 17)
        Me.txtWorktypeID.MaxLength = 16
        Me.txtWorktypeID.Name = "txtWorktypeID"
        Me.txtWorktypeID.Size = New System.Drawing.Size(160, 20)
        Me.txtWorktypeID.TabIndex = 1
        '
        'lblBarcodeInputOption
        '
        Me.lblBarcodeInputOption.AutoSize = True
        Me.lblBarcodeInputOption.Location = New System.Drawing.Point(20, 53)
        Me.lblBarcodeInputOption.Name = "lblBarcodeInputOption"
        Me.lblBarcodeInputOption.Size = New System.Drawing.Size(111, 13)
        Me.lblBarcodeInputOption.TabIndex = 2
        Me.lblBarcodeInputOption.Text = "Bar code input option:"
        '
        'rbBatchScanning
        '
        Me.rbBatchScanning.AutoSize = True
        Me.rbBatchScanning.Location = New System.Drawing.Point(148, 51)
        Me.rbBatchScanning.Name = "rbBatchScanning"
        Me.rbBatchScanning.Size = New System.Drawing.Size(101, 17)
        Me.rbBatchScanning.TabIndex = 3
        Me.rbBatchScanning.TabStop = True
        Me.rbBatchScanning.Text = "Batch Scanning"
        Me.rbBatchScanning.UseVisualStyleBackColor = True
        '
        'rbIndividualScanning
        '
        Me.rbIndividualScanning.AutoSize = True
        Me.rbIndividualScanning.Location = New System.Drawing.Point(265, 51)
        Me.rbIndividualScanning.Name = "rbIndividualScanning"
        Me.rbIndividualScanning.Size = New System.Drawing.Size(118, 17)
        Me.rbIndividualScanning.TabIndex = 4
        Me.rbIndividualScanning.TabStop = True
        Me.rbIndividualScanning.Text = "Individual Scanning"
        Me.rbIndividualScanning.UseVisualStyleBackColor = True
        '
        'lblOptionItem
        '
        Me.lblOptionItem.AutoSize = True
        Me.lblOptionItem.Location = New System.Drawing.Point(20, 82)
        Me.lblOptionItem.Name = "lblOptionItem"
        Me.lblOptionItem.Size = New System.Drawing.Size(63, 13)
        Me.lblOptionItem.TabIndex = 5
        Me.lblOptionItem.Text = "Option item:"
        '
        'lvOptionItems
        '
        Me.lvOptionItems.CheckBoxes = True
        Me.lvOptionItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.wtLabel, Me.DefaultValue, Me.InitialValue, Me.BeginPosition, Me.EndPosition})
        Me.lvOptionItems.FullRowSelect = True
        Me.lvOptionItems.GridLines = True
        Me.lvOptionItems.Location = New System.Drawing.Point(23, 103)
        Me.lvOptionItems.Name = "lvOptionItems"
        Me.lvOptionItems.Size = New System.Drawing.Size(525, 225)
        Me.lvOptionItems.TabIndex = 6
        Me.lvOptionItems.UseCompatibleStateImageBehavior = False
        Me.lvOptionItems.View = System.Windows.Forms.View.Details
        '
        'wtLabel
        '
        Me.wtLabel.Text = "Label"
        Me.wtLabel.Width = 128
        '
        'DefaultValue
        '
        Me.DefaultValue.Text = "Default value"
        Me.DefaultValue.Width = 128
        '
        'InitialValue
        '
        Me.InitialValue.Text = "Initial Value"
        Me.InitialValue.Width = 100
        '
        'BeginPosition
        '
        Me.BeginPosition.Text = "Start Position"
        Me.BeginPosition.Width = 80
        '
        'EndPosition
        '
        Me.EndPosition.Text = "End Position"
        Me.EndPosition.Width = 80
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Location = New System.Drawing.Point(563, 193)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(120, 24)
        Me.btnMoveDown.TabIndex = 10
        Me.btnMoveDown.Text = "Move &Down"
        Me.btnMoveDown.UseVisualStyleBackColor = True
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Location = New System.Drawing.Point(563, 163)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(120, 24)
        Me.btnMoveUp.TabIndex = 9
        Me.btnMoveUp.Text = "Move &Up"
        Me.btnMoveUp.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(563, 223)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(120, 24)
        Me.btnDelete.TabIndex = 11
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(563, 133)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(120, 24)
        Me.btnModify.TabIndex = 8
        Me.btnModify.Text = "&Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(563, 103)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(120, 24)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(593, 359)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 22)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(497, 359)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 22)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblOptionItemNote
        '
        Me.lblOptionItemNote.AutoSize = True
        Me.lblOptionItemNote.Location = New System.Drawing.Point(20, 331)
        Me.lblOptionItemNote.Name = "lblOptionItemNote"
        Me.lblOptionItemNote.Size = New System.Drawing.Size(388, 39)
        Me.lblOptionItemNote.TabIndex = 12
        Me.lblOptionItemNote.Text = "Note:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Option items that are checked can be entered." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If the" & _
            "y are not checked, they cannot be entered and the default values are used."
        '
        'frmMinozaAddWorktype
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(698, 398)
        Me.Controls.Add(Me.lblOptionItemNote)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnMoveDown)
        Me.Controls.Add(Me.btnMoveUp)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lvOptionItems)
        Me.Controls.Add(Me.lblOptionItem)
        Me.Controls.Add(Me.rbIndividualScanning)
        Me.Controls.Add(Me.rbBatchScanning)
        Me.Controls.Add(Me.lblBarcodeInputOption)
        Me.Controls.Add(Me.txtWorktypeID)
        Me.Controls.Add(Me.lblWorktypeID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMinozaAddWorktype"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Enter Worktype Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblWorktypeID As System.Windows.Forms.Label
    Friend WithEvents txtWorktypeID As System.Windows.Forms.TextBox
    Friend WithEvents lblBarcodeInputOption As System.Windows.Forms.Label
    Friend WithEvents rbBatchScanning As System.Windows.Forms.RadioButton
    Friend WithEvents rbIndividualScanning As System.Windows.Forms.RadioButton
    Friend WithEvents lblOptionItem As System.Windows.Forms.Label
    Friend WithEvents lvOptionItems As System.Windows.Forms.ListView
    Friend WithEvents wtLabel As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents DefaultValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents InitialValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents BeginPosition As System.Windows.Forms.ColumnHeader
    Friend WithEvents EndPosition As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblOptionItemNote As System.Windows.Forms.Label
End Class
