<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWorktypeList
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
    Friend WithEvents gbSelectWorktype As System.Windows.Forms.GroupBox
    Friend WithEvents chkPromptWorktype As System.Windows.Forms.CheckBox
    Friend WithEvents gbWorktypeList As System.Windows.Forms.GroupBox
    Friend WithEvents btnSetActive As System.Windows.Forms.Button
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lvWorktypeList As System.Windows.Forms.ListView
    Friend WithEvents WorktypeID As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblRegisterWorktypes As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbSelectWorktype = New System.Windows.Forms.GroupBox
        Me.chkPromptWorktype = New System.Windows.Forms.CheckBox
        Me.gbWorktypeList = New System.Windows.Forms.GroupBox
        Me.btnSetActive = New System.Windows.Forms.Button
        Me.btnMoveDown = New System.Windows.Forms.Button
        Me.btnMoveUp = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lvWorktypeList = New System.Windows.Forms.ListView
        Me.WorktypeID = New System.Windows.Forms.ColumnHeader
        Me.lblRegisterWorktypes = New System.Windows.Forms.Label
        Me.gbSelectWorktype.SuspendLayout()
        Me.gbWorktypeList.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbSelectWorktype
        '
        Me.gbSelectWorktype.Controls.Add(Me.chkPromptWorktype)
        Me.gbSelectWorktype.Location = New System.Drawing.Point(15, 295)
        Me.gbSelectWorktype.Name = "gbSelectWorktype"
        Me.gbSelectWorktype.Size = New System.Drawing.Size(398, 59)
        Me.gbSelectWorktype.TabIndex = 1
        Me.gbSelectWorktype.TabStop = False
        Me.gbSelectWorktype.Text = "Select Worktype"
        '
        'chkPromptWorktype
        '
        Me.chkPromptWorktype.AutoSize = True
        Me.chkPromptWorktype.Location = New System.Drawing.Point(18, 24)
        Me.chkPromptWorktype.Name = "chkPromptWorktype"
        Me.chkPromptWorktype.Size = New System.Drawing.Size(230, 17)
        Me.chkPromptWorktype.TabIndex = 0
        Me.chkPromptWorktype.Text = "Prompt for Worktype ID on new recordings."
        Me.chkPromptWorktype.UseVisualStyleBackColor = True
        '
        'gbWorktypeList
        '
        Me.gbWorktypeList.Controls.Add(Me.btnSetActive)
        Me.gbWorktypeList.Controls.Add(Me.btnMoveDown)
        Me.gbWorktypeList.Controls.Add(Me.btnMoveUp)
        Me.gbWorktypeList.Controls.Add(Me.btnDelete)
        Me.gbWorktypeList.Controls.Add(Me.btnModify)
        Me.gbWorktypeList.Controls.Add(Me.btnAdd)
        Me.gbWorktypeList.Controls.Add(Me.lvWorktypeList)
        Me.gbWorktypeList.Controls.Add(Me.lblRegisterWorktypes)
        Me.gbWorktypeList.Location = New System.Drawing.Point(15, 16)
        Me.gbWorktypeList.Name = "gbWorktypeList"
        Me.gbWorktypeList.Size = New System.Drawing.Size(398, 268)
        Me.gbWorktypeList.TabIndex = 0
        Me.gbWorktypeList.TabStop = False
        Me.gbWorktypeList.Text = "Worktype List"
        '
        'btnSetActive
        '
        Me.btnSetActive.Location = New System.Drawing.Point(310, 110)
        Me.btnSetActive.Name = "btnSetActive"
        Me.btnSetActive.Size = New System.Drawing.Size(80, 24)
        Me.btnSetActive.TabIndex = 4
        Me.btnSetActive.Text = "&Set Active"
        Me.btnSetActive.UseVisualStyleBackColor = True
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Location = New System.Drawing.Point(310, 170)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(80, 24)
        Me.btnMoveDown.TabIndex = 6
        Me.btnMoveDown.Text = "Move &Down"
        Me.btnMoveDown.UseVisualStyleBackColor = True
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Location = New System.Drawing.Point(310, 140)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(80, 24)
        Me.btnMoveUp.TabIndex = 5
        Me.btnMoveUp.Text = "Move &Up"
        Me.btnMoveUp.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(310, 200)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 24)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(310, 80)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(80, 24)
        Me.btnModify.TabIndex = 3
        Me.btnModify.Text = "&Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(310, 50)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(80, 24)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lvWorktypeList
        '
        Me.lvWorktypeList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.WorktypeID})
        Me.lvWorktypeList.FullRowSelect = True
        Me.lvWorktypeList.GridLines = True
        Me.lvWorktypeList.Location = New System.Drawing.Point(18, 50)
        Me.lvWorktypeList.Name = "lvWorktypeList"
        Me.lvWorktypeList.Size = New System.Drawing.Size(284, 202)
        Me.lvWorktypeList.TabIndex = 1
        Me.lvWorktypeList.UseCompatibleStateImageBehavior = False
        Me.lvWorktypeList.View = System.Windows.Forms.View.Details
        '
        'WorktypeID
        '
        Me.WorktypeID.Text = "Worktype ID"
        Me.WorktypeID.Width = 250
        '
        'lblRegisterWorktypes
        '
        Me.lblRegisterWorktypes.AutoSize = True
        Me.lblRegisterWorktypes.Location = New System.Drawing.Point(15, 25)
        Me.lblRegisterWorktypes.Name = "lblRegisterWorktypes"
        Me.lblRegisterWorktypes.Size = New System.Drawing.Size(271, 13)
        Me.lblRegisterWorktypes.TabIndex = 0
        Me.lblRegisterWorktypes.Text = "Register up to 10 Worktype IDs to upload to the device."
        '
        'ucWorktypeList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbSelectWorktype)
        Me.Controls.Add(Me.gbWorktypeList)
        Me.Name = "ucWorktypeList"
        Me.Size = New System.Drawing.Size(428, 370)
        Me.gbSelectWorktype.ResumeLayout(False)
        Me.gbSelectWorktype.PerformLayout()
        Me.gbWorktypeList.ResumeLayout(False)
        Me.gbWorktypeList.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
