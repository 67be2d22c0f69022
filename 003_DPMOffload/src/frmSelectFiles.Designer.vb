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
        Me.Selected = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.dpmFileName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmAuthor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmDictationLength = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmFileType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmFileNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmPriority = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmRecordingStartDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmRecordingEndDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmInstructionFile = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmEOL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmCompressionMode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpmBarCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FullPath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnDownload = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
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
        Me.dgDPMFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Selected, Me.dpmFileName, Me.dpmAuthor, Me.dpmDictationLength, Me.dpmFileType, Me.dpmFileNumber, Me.dpmPriority, Me.dpmRecordingStartDate, Me.dpmRecordingEndDate, Me.dpmInstructionFile, Me.dpmEOL, Me.dpmCompressionMode, Me.dpmBarCode, Me.FullPath})
        Me.dgDPMFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDPMFiles.Location = New System.Drawing.Point(3, 27)
        Me.dgDPMFiles.Name = "dgDPMFiles"
        Me.dgDPMFiles.RowHeadersVisible = False
        Me.dgDPMFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDPMFiles.Size = New System.Drawing.Size(713, 255)
        Me.dgDPMFiles.TabIndex = 2
        '
        'Selected
        '
        Me.Selected.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Selected.HeaderText = ""
        Me.Selected.Name = "Selected"
        Me.Selected.Width = 5
        '
        'dpmFileName
        '
        Me.dpmFileName.DataPropertyName = "FileName"
        Me.dpmFileName.HeaderText = "File Name"
        Me.dpmFileName.Name = "dpmFileName"
        Me.dpmFileName.ReadOnly = True
        Me.dpmFileName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'dpmAuthor
        '
        Me.dpmAuthor.DataPropertyName = "Author"
        Me.dpmAuthor.HeaderText = "Author"
        Me.dpmAuthor.Name = "dpmAuthor"
        Me.dpmAuthor.ReadOnly = True
        '
        'dpmDictationLength
        '
        Me.dpmDictationLength.DataPropertyName = "DictationLength"
        Me.dpmDictationLength.HeaderText = "Length"
        Me.dpmDictationLength.Name = "dpmDictationLength"
        Me.dpmDictationLength.ReadOnly = True
        Me.dpmDictationLength.Width = 60
        '
        'dpmFileType
        '
        Me.dpmFileType.DataPropertyName = "FileType"
        Me.dpmFileType.HeaderText = "File Type"
        Me.dpmFileType.Name = "dpmFileType"
        Me.dpmFileType.ReadOnly = True
        Me.dpmFileType.Width = 90
        '
        'dpmFileNumber
        '
        Me.dpmFileNumber.DataPropertyName = "FileNumber"
        Me.dpmFileNumber.HeaderText = "File Number"
        Me.dpmFileNumber.Name = "dpmFileNumber"
        Me.dpmFileNumber.ReadOnly = True
        '
        'dpmPriority
        '
        Me.dpmPriority.DataPropertyName = "Priority"
        Me.dpmPriority.HeaderText = "Priority"
        Me.dpmPriority.Name = "dpmPriority"
        Me.dpmPriority.ReadOnly = True
        Me.dpmPriority.Width = 50
        '
        'dpmRecordingStartDate
        '
        Me.dpmRecordingStartDate.DataPropertyName = "RecordingStartDate"
        Me.dpmRecordingStartDate.HeaderText = "Recording Start Date"
        Me.dpmRecordingStartDate.Name = "dpmRecordingStartDate"
        Me.dpmRecordingStartDate.ReadOnly = True
        Me.dpmRecordingStartDate.Width = 134
        '
        'dpmRecordingEndDate
        '
        Me.dpmRecordingEndDate.DataPropertyName = "RecordingEndDate"
        Me.dpmRecordingEndDate.HeaderText = "Recording End Date"
        Me.dpmRecordingEndDate.Name = "dpmRecordingEndDate"
        Me.dpmRecordingEndDate.ReadOnly = True
        Me.dpmRecordingEndDate.Width = 134
        '
        'dpmInstructionFile
        '
        Me.dpmInstructionFile.DataPropertyName = "InstructionFile"
        Me.dpmInstructionFile.HeaderText = "Instruction"
        Me.dpmInstructionFile.Name = "dpmInstructionFile"
        Me.dpmInstructionFile.ReadOnly = True
        Me.dpmInstructionFile.Width = 70
        '
        'dpmEOL
        '
        Me.dpmEOL.DataPropertyName = "EOL"
        Me.dpmEOL.HeaderText = "EOL"
        Me.dpmEOL.Name = "dpmEOL"
        Me.dpmEOL.ReadOnly = True
        Me.dpmEOL.Width = 50
        '
        'dpmCompressionMode
        '
        Me.dpmCompressionMode.DataPropertyName = "CompressionMode"
        Me.dpmCompressionMode.HeaderText = "Compression Mode"
        Me.dpmCompressionMode.Name = "dpmCompressionMode"
        Me.dpmCompressionMode.ReadOnly = True
        Me.dpmCompressionMode.Width = 180
        '
        'dpmBarCode
        '
        Me.dpmBarCode.DataPropertyName = "BarCode"
        Me.dpmBarCode.HeaderText = "Bar Code"
        Me.dpmBarCode.Name = "dpmBarCode"
        Me.dpmBarCode.ReadOnly = True
        Me.dpmBarCode.Width = 140
        '
        'FullPath
        '
        Me.FullPath.DataPropertyName = "FullPath"
        Me.FullPath.HeaderText = "FullPath"
        Me.FullPath.Name = "FullPath"
        Me.FullPath.Visible = False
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
        Me.Text = "File Selection for Download"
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
    Friend WithEvents dpmDictationLength As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmFileType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmFileNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmPriority As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmRecordingStartDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmRecordingEndDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmInstructionFile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmEOL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmCompressionMode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpmBarCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FullPath As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
