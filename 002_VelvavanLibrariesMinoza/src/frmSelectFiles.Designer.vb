<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectFiles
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectFiles))
        Me.TableLayoutPanelFiles = New System.Windows.Forms.TableLayoutPanel
        Me.lblDeviceFiles = New System.Windows.Forms.Label
        Me.dgDPMFiles = New System.Windows.Forms.DataGridView
        Me.btnDownload = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Selected = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.dpmFileName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmAuthor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Worktype = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmDictationLength = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmFileNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmPriority = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Encrypted = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.dpmRecordingStartDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmRecordingEndDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmEOL = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.dpmCompressionMode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OptionItem1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OptionItem2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OptionItem3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OptionItem4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OptionItem5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OptionItem6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OptionItem7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OptionItem8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OptionItem9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OptionItem10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ObjectID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TableLayoutPanelFiles.SuspendLayout()
        CType(Me.dgDPMFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanelFiles
        '
        Me.TableLayoutPanelFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanelFiles.ColumnCount = 1
        Me.TableLayoutPanelFiles.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelFiles.Controls.Add(Me.lblDeviceFiles, 0, 0)
        Me.TableLayoutPanelFiles.Controls.Add(Me.dgDPMFiles, 0, 1)
        Me.TableLayoutPanelFiles.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelFiles.Name = "TableLayoutPanelFiles"
        Me.TableLayoutPanelFiles.RowCount = 2
        Me.TableLayoutPanelFiles.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanelFiles.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelFiles.Size = New System.Drawing.Size(719, 285)
        Me.TableLayoutPanelFiles.TabIndex = 1
        '
        'lblDeviceFiles
        '
        Me.lblDeviceFiles.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDeviceFiles.AutoSize = True
        Me.lblDeviceFiles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeviceFiles.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblDeviceFiles.Location = New System.Drawing.Point(3, 5)
        Me.lblDeviceFiles.Name = "lblDeviceFiles"
        Me.lblDeviceFiles.Size = New System.Drawing.Size(185, 13)
        Me.lblDeviceFiles.TabIndex = 0
        Me.lblDeviceFiles.Text = "Files on Device (Not Connected)"
        '
        'dgDPMFiles
        '
        Me.dgDPMFiles.AllowUserToAddRows = False
        Me.dgDPMFiles.AllowUserToDeleteRows = False
        Me.dgDPMFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDPMFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Selected, Me.dpmFileName, Me.dpmAuthor, Me.Worktype, Me.dpmDictationLength, Me.dpmFileNumber, Me.dpmPriority, Me.Encrypted, Me.dpmRecordingStartDate, Me.dpmRecordingEndDate, Me.dpmEOL, Me.dpmCompressionMode, Me.OptionItem1, Me.OptionItem2, Me.OptionItem3, Me.OptionItem4, Me.OptionItem5, Me.OptionItem6, Me.OptionItem7, Me.OptionItem8, Me.OptionItem9, Me.OptionItem10, Me.ObjectID})
        Me.dgDPMFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDPMFiles.Location = New System.Drawing.Point(3, 27)
        Me.dgDPMFiles.Name = "dgDPMFiles"
        Me.dgDPMFiles.RowHeadersVisible = False
        Me.dgDPMFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDPMFiles.Size = New System.Drawing.Size(713, 255)
        Me.dgDPMFiles.TabIndex = 2
        '
        'btnDownload
        '
        Me.btnDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownload.Location = New System.Drawing.Point(541, 292)
        Me.btnDownload.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(80, 26)
        Me.btnDownload.TabIndex = 22
        Me.btnDownload.Text = "Download"
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(630, 292)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 26)
        Me.btnCancel.TabIndex = 23
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Selected
        '
        Me.Selected.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Selected.DataPropertyName = "Selected"
        Me.Selected.HeaderText = ""
        Me.Selected.Name = "Selected"
        Me.Selected.Width = 5
        '
        'dpmFileName
        '
        Me.dpmFileName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dpmFileName.DataPropertyName = "FileName"
        Me.dpmFileName.HeaderText = "File Name"
        Me.dpmFileName.Name = "dpmFileName"
        Me.dpmFileName.ReadOnly = True
        Me.dpmFileName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dpmFileName.Width = 79
        '
        'dpmAuthor
        '
        Me.dpmAuthor.DataPropertyName = "AuthorID"
        Me.dpmAuthor.HeaderText = "Author"
        Me.dpmAuthor.Name = "dpmAuthor"
        Me.dpmAuthor.ReadOnly = True
        '
        'Worktype
        '
        Me.Worktype.DataPropertyName = "WorkType"
        Me.Worktype.HeaderText = "Worktype"
        Me.Worktype.Name = "Worktype"
        Me.Worktype.ReadOnly = True
        '
        'dpmDictationLength
        '
        Me.dpmDictationLength.DataPropertyName = "AudioLength"
        Me.dpmDictationLength.HeaderText = "Length"
        Me.dpmDictationLength.Name = "dpmDictationLength"
        Me.dpmDictationLength.ReadOnly = True
        Me.dpmDictationLength.Width = 60
        '
        'dpmFileNumber
        '
        Me.dpmFileNumber.DataPropertyName = "JobNumber"
        Me.dpmFileNumber.HeaderText = "File Number"
        Me.dpmFileNumber.Name = "dpmFileNumber"
        Me.dpmFileNumber.ReadOnly = True
        '
        'dpmPriority
        '
        Me.dpmPriority.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dpmPriority.DataPropertyName = "Priority"
        Me.dpmPriority.HeaderText = "Priority"
        Me.dpmPriority.Name = "dpmPriority"
        Me.dpmPriority.ReadOnly = True
        Me.dpmPriority.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dpmPriority.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dpmPriority.Width = 63
        '
        'Encrypted
        '
        Me.Encrypted.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Encrypted.DataPropertyName = "isEncrypted"
        Me.Encrypted.HeaderText = "Encrypted"
        Me.Encrypted.Name = "Encrypted"
        Me.Encrypted.ReadOnly = True
        Me.Encrypted.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Encrypted.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Encrypted.Width = 80
        '
        'dpmRecordingStartDate
        '
        Me.dpmRecordingStartDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dpmRecordingStartDate.DataPropertyName = "RecordingStartDate"
        Me.dpmRecordingStartDate.HeaderText = "Recording Start Date"
        Me.dpmRecordingStartDate.Name = "dpmRecordingStartDate"
        Me.dpmRecordingStartDate.ReadOnly = True
        '
        'dpmRecordingEndDate
        '
        Me.dpmRecordingEndDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dpmRecordingEndDate.DataPropertyName = "RecordingEndDate"
        Me.dpmRecordingEndDate.HeaderText = "Recording End Date"
        Me.dpmRecordingEndDate.Name = "dpmRecordingEndDate"
        Me.dpmRecordingEndDate.ReadOnly = True
        Me.dpmRecordingEndDate.Width = 97
        '
        'dpmEOL
        '
        Me.dpmEOL.DataPropertyName = "IsFinished"
        Me.dpmEOL.HeaderText = "EOL"
        Me.dpmEOL.Name = "dpmEOL"
        Me.dpmEOL.ReadOnly = True
        Me.dpmEOL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dpmEOL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dpmEOL.Width = 50
        '
        'dpmCompressionMode
        '
        Me.dpmCompressionMode.DataPropertyName = "Compression"
        Me.dpmCompressionMode.HeaderText = "Compression Mode"
        Me.dpmCompressionMode.Name = "dpmCompressionMode"
        Me.dpmCompressionMode.ReadOnly = True
        Me.dpmCompressionMode.Width = 180
        '
        'OptionItem1
        '
        Me.OptionItem1.DataPropertyName = "Field1Value"
        Me.OptionItem1.HeaderText = "OptionItem1"
        Me.OptionItem1.Name = "OptionItem1"
        Me.OptionItem1.ReadOnly = True
        '
        'OptionItem2
        '
        Me.OptionItem2.DataPropertyName = "Field2Value"
        Me.OptionItem2.HeaderText = "OptionItem2"
        Me.OptionItem2.Name = "OptionItem2"
        Me.OptionItem2.ReadOnly = True
        '
        'OptionItem3
        '
        Me.OptionItem3.DataPropertyName = "Field3Value"
        Me.OptionItem3.HeaderText = "OptionItem3"
        Me.OptionItem3.Name = "OptionItem3"
        Me.OptionItem3.ReadOnly = True
        '
        'OptionItem4
        '
        Me.OptionItem4.DataPropertyName = "Field4Value"
        Me.OptionItem4.HeaderText = "OptionItem4"
        Me.OptionItem4.Name = "OptionItem4"
        Me.OptionItem4.ReadOnly = True
        '
        'OptionItem5
        '
        Me.OptionItem5.DataPropertyName = "Field5Value"
        Me.OptionItem5.HeaderText = "OptionItem5"
        Me.OptionItem5.Name = "OptionItem5"
        Me.OptionItem5.ReadOnly = True
        '
        'OptionItem6
        '
        Me.OptionItem6.DataPropertyName = "Field6Value"
        Me.OptionItem6.HeaderText = "OptionItem6"
        Me.OptionItem6.Name = "OptionItem6"
        Me.OptionItem6.ReadOnly = True
        '
        'OptionItem7
        '
        Me.OptionItem7.DataPropertyName = "Field7Value"
        Me.OptionItem7.HeaderText = "OptionItem7"
        Me.OptionItem7.Name = "OptionItem7"
        Me.OptionItem7.ReadOnly = True
        '
        'OptionItem8
        '
        Me.OptionItem8.DataPropertyName = "Field8Value"
        Me.OptionItem8.HeaderText = "OptionItem8"
        Me.OptionItem8.Name = "OptionItem8"
        Me.OptionItem8.ReadOnly = True
        '
        'OptionItem9
        '
        Me.OptionItem9.DataPropertyName = "Field9Value"
        Me.OptionItem9.HeaderText = "OptionItem9"
        Me.OptionItem9.Name = "OptionItem9"
        Me.OptionItem9.ReadOnly = True
        '
        'OptionItem10
        '
        Me.OptionItem10.DataPropertyName = "Field10Value"
        Me.OptionItem10.HeaderText = "OptionItem10"
        Me.OptionItem10.Name = "OptionItem10"
        Me.OptionItem10.ReadOnly = True
        '
        'ObjectID
        '
        Me.ObjectID.DataPropertyName = "ObjectID"
        Me.ObjectID.HeaderText = "ObjectID"
        Me.ObjectID.Name = "ObjectID"
        Me.ObjectID.Visible = False
        '
        'frmSelectFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(719, 327)
        Me.Controls.Add(Me.btnDownload)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TableLayoutPanelFiles)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSelectFiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select files to Download"
        Me.TableLayoutPanelFiles.ResumeLayout(False)
        Me.TableLayoutPanelFiles.PerformLayout()
        CType(Me.dgDPMFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelFiles As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblDeviceFiles As System.Windows.Forms.Label
    Friend WithEvents dgDPMFiles As System.Windows.Forms.DataGridView
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Selected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dpmFileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmAuthor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Worktype As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmDictationLength As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmFileNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmPriority As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Encrypted As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dpmRecordingStartDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmRecordingEndDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmEOL As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dpmCompressionMode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OptionItem1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OptionItem2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OptionItem3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OptionItem4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OptionItem5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OptionItem6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OptionItem7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OptionItem8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OptionItem9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OptionItem10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjectID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
