<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAuthorList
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
        Me.gbSelectAuthor = New System.Windows.Forms.GroupBox()
        Me.chkPromptAuthor = New System.Windows.Forms.CheckBox()
        Me.gbAuthorData = New System.Windows.Forms.GroupBox()
        Me.btnSetActive = New System.Windows.Forms.Button()
        Me.btnMoveDown = New System.Windows.Forms.Button()
        Me.btnMoveUp = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lvAuthorList = New System.Windows.Forms.ListView()
        Me.AuthorID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Priority = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblRegister10Authors = New System.Windows.Forms.Label()
        Me.gbSelectAuthor.SuspendLayout()
        Me.gbAuthorData.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbSelectAuthor
        '
        Me.gbSelectAuthor.Controls.Add(Me.chkPromptAuthor)
        Me.gbSelectAuthor.Location = New System.Drawing.Point(15, 294)
        Me.gbSelectAuthor.Name = "gbSelectAuthor"
        Me.gbSelectAuthor.Size = New System.Drawing.Size(398, 59)
        Me.gbSelectAuthor.TabIndex = 1
        Me.gbSelectAuthor.TabStop = False
        Me.gbSelectAuthor.Text = "Select Author"
        '
        'chkPromptAuthor
        '
        Me.chkPromptAuthor.AutoSize = True
        Me.chkPromptAuthor.Location = New System.Drawing.Point(18, 24)
        Me.chkPromptAuthor.Name = "chkPromptAuthor"
        Me.chkPromptAuthor.Size = New System.Drawing.Size(260, 17)
        Me.chkPromptAuthor.TabIndex = 0
        Me.chkPromptAuthor.Text = "Display ""Author List"" when handheld is turned on."
        Me.chkPromptAuthor.UseVisualStyleBackColor = True
        '
        'gbAuthorData
        '
        Me.gbAuthorData.Controls.Add(Me.btnSetActive)
        Me.gbAuthorData.Controls.Add(Me.btnMoveDown)
        Me.gbAuthorData.Controls.Add(Me.btnMoveUp)
        Me.gbAuthorData.Controls.Add(Me.btnDelete)
        Me.gbAuthorData.Controls.Add(Me.btnModify)
        Me.gbAuthorData.Controls.Add(Me.btnAdd)
        Me.gbAuthorData.Controls.Add(Me.lvAuthorList)
        Me.gbAuthorData.Controls.Add(Me.lblRegister10Authors)
        Me.gbAuthorData.Location = New System.Drawing.Point(15, 15)
        Me.gbAuthorData.Name = "gbAuthorData"
        Me.gbAuthorData.Size = New System.Drawing.Size(398, 268)
        Me.gbAuthorData.TabIndex = 0
        Me.gbAuthorData.TabStop = False
        Me.gbAuthorData.Text = "Author List"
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
        'lvAuthorList
        '
        Me.lvAuthorList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AuthorID, Me.Priority})
        Me.lvAuthorList.FullRowSelect = True
        Me.lvAuthorList.GridLines = True
        Me.lvAuthorList.Location = New System.Drawing.Point(18, 50)
        Me.lvAuthorList.Name = "lvAuthorList"
        Me.lvAuthorList.Size = New System.Drawing.Size(284, 202)
        Me.lvAuthorList.TabIndex = 1
        Me.lvAuthorList.UseCompatibleStateImageBehavior = False
        Me.lvAuthorList.View = System.Windows.Forms.View.Details
        '
        'AuthorID
        '
        Me.AuthorID.Text = "Author ID"
        Me.AuthorID.Width = 190
        '
        'Priority
        '
        Me.Priority.Text = "Priority Level"
        Me.Priority.Width = 80
        '
        'lblRegister10Authors
        '
        Me.lblRegister10Authors.AutoSize = True
        Me.lblRegister10Authors.Location = New System.Drawing.Point(15, 25)
        Me.lblRegister10Authors.Name = "lblRegister10Authors"
        Me.lblRegister10Authors.Size = New System.Drawing.Size(209, 13)
        Me.lblRegister10Authors.TabIndex = 0
        Me.lblRegister10Authors.Text = "Register up to 10 Author IDs to the device."
        '
        'ucAuthorList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbSelectAuthor)
        Me.Controls.Add(Me.gbAuthorData)
        Me.Name = "ucAuthorList"
        Me.Size = New System.Drawing.Size(428, 370)
        Me.gbSelectAuthor.ResumeLayout(False)
        Me.gbSelectAuthor.PerformLayout()
        Me.gbAuthorData.ResumeLayout(False)
        Me.gbAuthorData.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbSelectAuthor As System.Windows.Forms.GroupBox
    Friend WithEvents chkPromptAuthor As System.Windows.Forms.CheckBox
    Friend WithEvents gbAuthorData As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lvAuthorList As System.Windows.Forms.ListView
    Friend WithEvents AuthorID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Priority As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblRegister10Authors As System.Windows.Forms.Label
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents btnSetActive As System.Windows.Forms.Button
End Class
