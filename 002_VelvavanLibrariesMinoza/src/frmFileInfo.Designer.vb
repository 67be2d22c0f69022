<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFileInfo))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.txtFileType = New System.Windows.Forms.TextBox()
        Me.txtCompressionMode = New System.Windows.Forms.TextBox()
        Me.txtRecordingStartDate = New System.Windows.Forms.TextBox()
        Me.txtRecordingEndDate = New System.Windows.Forms.TextBox()
        Me.txtAudioLength = New System.Windows.Forms.TextBox()
        Me.txtJobNumber = New System.Windows.Forms.TextBox()
        Me.txtAuthor = New System.Windows.Forms.TextBox()
        Me.txtFieldLabel1 = New System.Windows.Forms.TextBox()
        Me.txtFieldLabel2 = New System.Windows.Forms.TextBox()
        Me.txtFieldLabel3 = New System.Windows.Forms.TextBox()
        Me.txtFieldLabel4 = New System.Windows.Forms.TextBox()
        Me.txtFieldLabel5 = New System.Windows.Forms.TextBox()
        Me.txtFieldValue5 = New System.Windows.Forms.TextBox()
        Me.txtFieldValue4 = New System.Windows.Forms.TextBox()
        Me.txtFieldValue3 = New System.Windows.Forms.TextBox()
        Me.txtFieldValue2 = New System.Windows.Forms.TextBox()
        Me.txtFieldValue1 = New System.Windows.Forms.TextBox()
        Me.lblFilename = New System.Windows.Forms.Label()
        Me.lblFileType = New System.Windows.Forms.Label()
        Me.lblCompressionMode = New System.Windows.Forms.Label()
        Me.lblRecordingStartDate = New System.Windows.Forms.Label()
        Me.lblRecordingEndDate = New System.Windows.Forms.Label()
        Me.lblAudioLength = New System.Windows.Forms.Label()
        Me.lblUsageStrings = New System.Windows.Forms.Label()
        Me.lblContentStrings = New System.Windows.Forms.Label()
        Me.lblJobNumber = New System.Windows.Forms.Label()
        Me.lblAuthor = New System.Windows.Forms.Label()
        Me.pbQuestion = New System.Windows.Forms.PictureBox()
        Me.txtFieldValue6 = New System.Windows.Forms.TextBox()
        Me.txtFieldLabel6 = New System.Windows.Forms.TextBox()
        Me.txtFieldValue7 = New System.Windows.Forms.TextBox()
        Me.txtFieldLabel7 = New System.Windows.Forms.TextBox()
        Me.txtFieldValue8 = New System.Windows.Forms.TextBox()
        Me.txtFieldLabel8 = New System.Windows.Forms.TextBox()
        Me.txtFieldValue9 = New System.Windows.Forms.TextBox()
        Me.txtFieldLabel9 = New System.Windows.Forms.TextBox()
        Me.txtFieldValue10 = New System.Windows.Forms.TextBox()
        Me.txtFieldLabel10 = New System.Windows.Forms.TextBox()
        Me.txtLastModifiedDate = New System.Windows.Forms.TextBox()
        Me.lblLastModifiedDate = New System.Windows.Forms.Label()
        Me.chkPriority = New System.Windows.Forms.CheckBox()
        Me.chkIsFinished = New System.Windows.Forms.CheckBox()
        CType(Me.pbQuestion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(517, 471)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(603, 471)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 16
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtFileName
        '
        Me.txtFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileName.Location = New System.Drawing.Point(184, 7)
        Me.txtFileName.MaxLength = 255
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(260, 21)
        Me.txtFileName.TabIndex = 0
        '
        'txtFileType
        '
        Me.txtFileType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileType.Location = New System.Drawing.Point(184, 34)
        Me.txtFileType.Name = "txtFileType"
        Me.txtFileType.ReadOnly = True
        Me.txtFileType.Size = New System.Drawing.Size(260, 21)
        Me.txtFileType.TabIndex = 9
        Me.txtFileType.TabStop = False
        '
        'txtCompressionMode
        '
        Me.txtCompressionMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompressionMode.Location = New System.Drawing.Point(184, 61)
        Me.txtCompressionMode.Name = "txtCompressionMode"
        Me.txtCompressionMode.ReadOnly = True
        Me.txtCompressionMode.Size = New System.Drawing.Size(260, 21)
        Me.txtCompressionMode.TabIndex = 10
        Me.txtCompressionMode.TabStop = False
        '
        'txtRecordingStartDate
        '
        Me.txtRecordingStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecordingStartDate.Location = New System.Drawing.Point(184, 115)
        Me.txtRecordingStartDate.Name = "txtRecordingStartDate"
        Me.txtRecordingStartDate.ReadOnly = True
        Me.txtRecordingStartDate.Size = New System.Drawing.Size(260, 21)
        Me.txtRecordingStartDate.TabIndex = 13
        Me.txtRecordingStartDate.TabStop = False
        '
        'txtRecordingEndDate
        '
        Me.txtRecordingEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecordingEndDate.Location = New System.Drawing.Point(184, 142)
        Me.txtRecordingEndDate.Name = "txtRecordingEndDate"
        Me.txtRecordingEndDate.ReadOnly = True
        Me.txtRecordingEndDate.Size = New System.Drawing.Size(260, 21)
        Me.txtRecordingEndDate.TabIndex = 14
        Me.txtRecordingEndDate.TabStop = False
        '
        'txtAudioLength
        '
        Me.txtAudioLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAudioLength.Location = New System.Drawing.Point(583, 61)
        Me.txtAudioLength.Name = "txtAudioLength"
        Me.txtAudioLength.ReadOnly = True
        Me.txtAudioLength.Size = New System.Drawing.Size(97, 21)
        Me.txtAudioLength.TabIndex = 16
        Me.txtAudioLength.TabStop = False
        '
        'txtJobNumber
        '
        Me.txtJobNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobNumber.ForeColor = System.Drawing.Color.Red
        Me.txtJobNumber.Location = New System.Drawing.Point(583, 34)
        Me.txtJobNumber.Name = "txtJobNumber"
        Me.txtJobNumber.ReadOnly = True
        Me.txtJobNumber.Size = New System.Drawing.Size(97, 21)
        Me.txtJobNumber.TabIndex = 1
        Me.txtJobNumber.TabStop = False
        '
        'txtAuthor
        '
        Me.txtAuthor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuthor.Location = New System.Drawing.Point(514, 5)
        Me.txtAuthor.MaxLength = 15
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(166, 21)
        Me.txtAuthor.TabIndex = 2
        '
        'txtFieldLabel1
        '
        Me.txtFieldLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldLabel1.Location = New System.Drawing.Point(12, 194)
        Me.txtFieldLabel1.MaxLength = 16
        Me.txtFieldLabel1.Name = "txtFieldLabel1"
        Me.txtFieldLabel1.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldLabel1.TabIndex = 6
        '
        'txtFieldLabel2
        '
        Me.txtFieldLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldLabel2.Location = New System.Drawing.Point(12, 222)
        Me.txtFieldLabel2.MaxLength = 16
        Me.txtFieldLabel2.Name = "txtFieldLabel2"
        Me.txtFieldLabel2.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldLabel2.TabIndex = 8
        '
        'txtFieldLabel3
        '
        Me.txtFieldLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldLabel3.Location = New System.Drawing.Point(12, 250)
        Me.txtFieldLabel3.MaxLength = 16
        Me.txtFieldLabel3.Name = "txtFieldLabel3"
        Me.txtFieldLabel3.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldLabel3.TabIndex = 10
        '
        'txtFieldLabel4
        '
        Me.txtFieldLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldLabel4.Location = New System.Drawing.Point(12, 278)
        Me.txtFieldLabel4.MaxLength = 16
        Me.txtFieldLabel4.Name = "txtFieldLabel4"
        Me.txtFieldLabel4.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldLabel4.TabIndex = 12
        '
        'txtFieldLabel5
        '
        Me.txtFieldLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldLabel5.Location = New System.Drawing.Point(12, 306)
        Me.txtFieldLabel5.MaxLength = 16
        Me.txtFieldLabel5.Name = "txtFieldLabel5"
        Me.txtFieldLabel5.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldLabel5.TabIndex = 14
        '
        'txtFieldValue5
        '
        Me.txtFieldValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldValue5.Location = New System.Drawing.Point(363, 306)
        Me.txtFieldValue5.MaxLength = 20
        Me.txtFieldValue5.Name = "txtFieldValue5"
        Me.txtFieldValue5.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldValue5.TabIndex = 15
        '
        'txtFieldValue4
        '
        Me.txtFieldValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldValue4.Location = New System.Drawing.Point(363, 278)
        Me.txtFieldValue4.MaxLength = 20
        Me.txtFieldValue4.Name = "txtFieldValue4"
        Me.txtFieldValue4.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldValue4.TabIndex = 13
        '
        'txtFieldValue3
        '
        Me.txtFieldValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldValue3.Location = New System.Drawing.Point(363, 250)
        Me.txtFieldValue3.MaxLength = 20
        Me.txtFieldValue3.Name = "txtFieldValue3"
        Me.txtFieldValue3.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldValue3.TabIndex = 11
        '
        'txtFieldValue2
        '
        Me.txtFieldValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldValue2.Location = New System.Drawing.Point(363, 222)
        Me.txtFieldValue2.MaxLength = 20
        Me.txtFieldValue2.Name = "txtFieldValue2"
        Me.txtFieldValue2.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldValue2.TabIndex = 9
        '
        'txtFieldValue1
        '
        Me.txtFieldValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldValue1.Location = New System.Drawing.Point(363, 194)
        Me.txtFieldValue1.MaxLength = 20
        Me.txtFieldValue1.Name = "txtFieldValue1"
        Me.txtFieldValue1.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldValue1.TabIndex = 7
        '
        'lblFilename
        '
        Me.lblFilename.AutoSize = True
        Me.lblFilename.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilename.Location = New System.Drawing.Point(61, 8)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(64, 15)
        Me.lblFilename.TabIndex = 38
        Me.lblFilename.Text = "File Name"
        '
        'lblFileType
        '
        Me.lblFileType.AutoSize = True
        Me.lblFileType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileType.Location = New System.Drawing.Point(61, 35)
        Me.lblFileType.Name = "lblFileType"
        Me.lblFileType.Size = New System.Drawing.Size(56, 15)
        Me.lblFileType.TabIndex = 39
        Me.lblFileType.Text = "File Type"
        '
        'lblCompressionMode
        '
        Me.lblCompressionMode.AutoSize = True
        Me.lblCompressionMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressionMode.Location = New System.Drawing.Point(61, 62)
        Me.lblCompressionMode.Name = "lblCompressionMode"
        Me.lblCompressionMode.Size = New System.Drawing.Size(115, 15)
        Me.lblCompressionMode.TabIndex = 40
        Me.lblCompressionMode.Text = "Compression Mode"
        '
        'lblRecordingStartDate
        '
        Me.lblRecordingStartDate.AutoSize = True
        Me.lblRecordingStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecordingStartDate.Location = New System.Drawing.Point(61, 116)
        Me.lblRecordingStartDate.Name = "lblRecordingStartDate"
        Me.lblRecordingStartDate.Size = New System.Drawing.Size(121, 15)
        Me.lblRecordingStartDate.TabIndex = 43
        Me.lblRecordingStartDate.Text = "Recording Start Date"
        '
        'lblRecordingEndDate
        '
        Me.lblRecordingEndDate.AutoSize = True
        Me.lblRecordingEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecordingEndDate.Location = New System.Drawing.Point(61, 143)
        Me.lblRecordingEndDate.Name = "lblRecordingEndDate"
        Me.lblRecordingEndDate.Size = New System.Drawing.Size(118, 15)
        Me.lblRecordingEndDate.TabIndex = 44
        Me.lblRecordingEndDate.Text = "Recording End Date"
        '
        'lblAudioLength
        '
        Me.lblAudioLength.AutoSize = True
        Me.lblAudioLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAudioLength.Location = New System.Drawing.Point(450, 62)
        Me.lblAudioLength.Name = "lblAudioLength"
        Me.lblAudioLength.Size = New System.Drawing.Size(79, 15)
        Me.lblAudioLength.TabIndex = 46
        Me.lblAudioLength.Text = "Audio Length"
        '
        'lblUsageStrings
        '
        Me.lblUsageStrings.AutoSize = True
        Me.lblUsageStrings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsageStrings.Location = New System.Drawing.Point(9, 176)
        Me.lblUsageStrings.Name = "lblUsageStrings"
        Me.lblUsageStrings.Size = New System.Drawing.Size(77, 15)
        Me.lblUsageStrings.TabIndex = 48
        Me.lblUsageStrings.Text = "Field Labels:"
        '
        'lblContentStrings
        '
        Me.lblContentStrings.AutoSize = True
        Me.lblContentStrings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContentStrings.Location = New System.Drawing.Point(361, 176)
        Me.lblContentStrings.Name = "lblContentStrings"
        Me.lblContentStrings.Size = New System.Drawing.Size(77, 15)
        Me.lblContentStrings.TabIndex = 49
        Me.lblContentStrings.Text = "Field Values:"
        '
        'lblJobNumber
        '
        Me.lblJobNumber.AutoSize = True
        Me.lblJobNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobNumber.Location = New System.Drawing.Point(450, 35)
        Me.lblJobNumber.Name = "lblJobNumber"
        Me.lblJobNumber.Size = New System.Drawing.Size(75, 15)
        Me.lblJobNumber.TabIndex = 51
        Me.lblJobNumber.Text = "Job Number"
        '
        'lblAuthor
        '
        Me.lblAuthor.AutoSize = True
        Me.lblAuthor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthor.Location = New System.Drawing.Point(450, 6)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(45, 15)
        Me.lblAuthor.TabIndex = 56
        Me.lblAuthor.Text = "Author:"
        '
        'pbQuestion
        '
        Me.pbQuestion.Image = Global.Velvavan.Libraries.Minoza.My.Resources.Resources.DocumentQuestionMark
        Me.pbQuestion.Location = New System.Drawing.Point(10, 9)
        Me.pbQuestion.Name = "pbQuestion"
        Me.pbQuestion.Size = New System.Drawing.Size(49, 50)
        Me.pbQuestion.TabIndex = 7
        Me.pbQuestion.TabStop = False
        '
        'txtFieldValue6
        '
        Me.txtFieldValue6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldValue6.Location = New System.Drawing.Point(363, 333)
        Me.txtFieldValue6.MaxLength = 20
        Me.txtFieldValue6.Name = "txtFieldValue6"
        Me.txtFieldValue6.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldValue6.TabIndex = 59
        '
        'txtFieldLabel6
        '
        Me.txtFieldLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldLabel6.Location = New System.Drawing.Point(12, 333)
        Me.txtFieldLabel6.MaxLength = 16
        Me.txtFieldLabel6.Name = "txtFieldLabel6"
        Me.txtFieldLabel6.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldLabel6.TabIndex = 58
        '
        'txtFieldValue7
        '
        Me.txtFieldValue7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldValue7.Location = New System.Drawing.Point(363, 360)
        Me.txtFieldValue7.MaxLength = 20
        Me.txtFieldValue7.Name = "txtFieldValue7"
        Me.txtFieldValue7.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldValue7.TabIndex = 61
        '
        'txtFieldLabel7
        '
        Me.txtFieldLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldLabel7.Location = New System.Drawing.Point(12, 360)
        Me.txtFieldLabel7.MaxLength = 16
        Me.txtFieldLabel7.Name = "txtFieldLabel7"
        Me.txtFieldLabel7.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldLabel7.TabIndex = 60
        '
        'txtFieldValue8
        '
        Me.txtFieldValue8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldValue8.Location = New System.Drawing.Point(363, 387)
        Me.txtFieldValue8.MaxLength = 20
        Me.txtFieldValue8.Name = "txtFieldValue8"
        Me.txtFieldValue8.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldValue8.TabIndex = 63
        '
        'txtFieldLabel8
        '
        Me.txtFieldLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldLabel8.Location = New System.Drawing.Point(12, 387)
        Me.txtFieldLabel8.MaxLength = 16
        Me.txtFieldLabel8.Name = "txtFieldLabel8"
        Me.txtFieldLabel8.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldLabel8.TabIndex = 62
        '
        'txtFieldValue9
        '
        Me.txtFieldValue9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldValue9.Location = New System.Drawing.Point(363, 414)
        Me.txtFieldValue9.MaxLength = 20
        Me.txtFieldValue9.Name = "txtFieldValue9"
        Me.txtFieldValue9.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldValue9.TabIndex = 65
        '
        'txtFieldLabel9
        '
        Me.txtFieldLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldLabel9.Location = New System.Drawing.Point(12, 414)
        Me.txtFieldLabel9.MaxLength = 16
        Me.txtFieldLabel9.Name = "txtFieldLabel9"
        Me.txtFieldLabel9.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldLabel9.TabIndex = 64
        '
        'txtFieldValue10
        '
        Me.txtFieldValue10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldValue10.Location = New System.Drawing.Point(363, 441)
        Me.txtFieldValue10.MaxLength = 20
        Me.txtFieldValue10.Name = "txtFieldValue10"
        Me.txtFieldValue10.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldValue10.TabIndex = 67
        '
        'txtFieldLabel10
        '
        Me.txtFieldLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldLabel10.Location = New System.Drawing.Point(12, 441)
        Me.txtFieldLabel10.MaxLength = 16
        Me.txtFieldLabel10.Name = "txtFieldLabel10"
        Me.txtFieldLabel10.Size = New System.Drawing.Size(320, 21)
        Me.txtFieldLabel10.TabIndex = 66
        '
        'txtLastModifiedDate
        '
        Me.txtLastModifiedDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastModifiedDate.Location = New System.Drawing.Point(184, 88)
        Me.txtLastModifiedDate.Name = "txtLastModifiedDate"
        Me.txtLastModifiedDate.ReadOnly = True
        Me.txtLastModifiedDate.Size = New System.Drawing.Size(260, 21)
        Me.txtLastModifiedDate.TabIndex = 12
        Me.txtLastModifiedDate.TabStop = False
        '
        'lblLastModifiedDate
        '
        Me.lblLastModifiedDate.AutoSize = True
        Me.lblLastModifiedDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastModifiedDate.Location = New System.Drawing.Point(61, 89)
        Me.lblLastModifiedDate.Name = "lblLastModifiedDate"
        Me.lblLastModifiedDate.Size = New System.Drawing.Size(110, 15)
        Me.lblLastModifiedDate.TabIndex = 42
        Me.lblLastModifiedDate.Text = "Last Modified Date"
        '
        'chkPriority
        '
        Me.chkPriority.AutoSize = True
        Me.chkPriority.Location = New System.Drawing.Point(453, 92)
        Me.chkPriority.Name = "chkPriority"
        Me.chkPriority.Size = New System.Drawing.Size(57, 17)
        Me.chkPriority.TabIndex = 68
        Me.chkPriority.Text = "Priority"
        Me.chkPriority.UseVisualStyleBackColor = True
        '
        'chkIsFinished
        '
        Me.chkIsFinished.AutoSize = True
        Me.chkIsFinished.Enabled = False
        Me.chkIsFinished.Location = New System.Drawing.Point(453, 117)
        Me.chkIsFinished.Name = "chkIsFinished"
        Me.chkIsFinished.Size = New System.Drawing.Size(76, 17)
        Me.chkIsFinished.TabIndex = 69
        Me.chkIsFinished.Text = "Is Finished"
        Me.chkIsFinished.UseVisualStyleBackColor = True
        '
        'frmFileInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(692, 505)
        Me.Controls.Add(Me.chkIsFinished)
        Me.Controls.Add(Me.chkPriority)
        Me.Controls.Add(Me.txtFieldValue10)
        Me.Controls.Add(Me.txtFieldLabel10)
        Me.Controls.Add(Me.txtFieldValue9)
        Me.Controls.Add(Me.txtFieldLabel9)
        Me.Controls.Add(Me.txtFieldValue8)
        Me.Controls.Add(Me.txtFieldLabel8)
        Me.Controls.Add(Me.txtFieldValue7)
        Me.Controls.Add(Me.txtFieldLabel7)
        Me.Controls.Add(Me.txtFieldValue6)
        Me.Controls.Add(Me.txtFieldLabel6)
        Me.Controls.Add(Me.lblAuthor)
        Me.Controls.Add(Me.lblJobNumber)
        Me.Controls.Add(Me.lblContentStrings)
        Me.Controls.Add(Me.lblUsageStrings)
        Me.Controls.Add(Me.lblAudioLength)
        Me.Controls.Add(Me.lblRecordingEndDate)
        Me.Controls.Add(Me.lblRecordingStartDate)
        Me.Controls.Add(Me.lblLastModifiedDate)
        Me.Controls.Add(Me.lblCompressionMode)
        Me.Controls.Add(Me.lblFileType)
        Me.Controls.Add(Me.lblFilename)
        Me.Controls.Add(Me.txtFieldValue5)
        Me.Controls.Add(Me.txtFieldValue4)
        Me.Controls.Add(Me.txtFieldValue3)
        Me.Controls.Add(Me.txtFieldValue2)
        Me.Controls.Add(Me.txtFieldValue1)
        Me.Controls.Add(Me.txtFieldLabel5)
        Me.Controls.Add(Me.txtFieldLabel4)
        Me.Controls.Add(Me.txtFieldLabel3)
        Me.Controls.Add(Me.txtFieldLabel2)
        Me.Controls.Add(Me.txtFieldLabel1)
        Me.Controls.Add(Me.txtAuthor)
        Me.Controls.Add(Me.txtJobNumber)
        Me.Controls.Add(Me.txtAudioLength)
        Me.Controls.Add(Me.txtRecordingEndDate)
        Me.Controls.Add(Me.txtRecordingStartDate)
        Me.Controls.Add(Me.txtLastModifiedDate)
        Me.Controls.Add(Me.txtCompressionMode)
        Me.Controls.Add(Me.txtFileType)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.pbQuestion)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmFileInfo"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "File Information"
        CType(Me.pbQuestion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents pbQuestion As System.Windows.Forms.PictureBox
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents txtFileType As System.Windows.Forms.TextBox
    Friend WithEvents txtCompressionMode As System.Windows.Forms.TextBox
    Friend WithEvents txtRecordingStartDate As System.Windows.Forms.TextBox
    Friend WithEvents txtRecordingEndDate As System.Windows.Forms.TextBox
    Friend WithEvents txtAudioLength As System.Windows.Forms.TextBox
    Friend WithEvents txtJobNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldLabel1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldLabel2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldLabel3 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldLabel4 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldLabel5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldValue5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldValue4 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldValue3 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldValue2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldValue1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFilename As System.Windows.Forms.Label
    Friend WithEvents lblFileType As System.Windows.Forms.Label
    Friend WithEvents lblCompressionMode As System.Windows.Forms.Label
    Friend WithEvents lblRecordingStartDate As System.Windows.Forms.Label
    Friend WithEvents lblRecordingEndDate As System.Windows.Forms.Label
    Friend WithEvents lblAudioLength As System.Windows.Forms.Label
    Friend WithEvents lblUsageStrings As System.Windows.Forms.Label
    Friend WithEvents lblContentStrings As System.Windows.Forms.Label
    Friend WithEvents lblJobNumber As System.Windows.Forms.Label
    Friend WithEvents lblAuthor As System.Windows.Forms.Label
    Friend WithEvents txtFieldValue6 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldLabel6 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldValue7 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldLabel7 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldValue8 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldLabel8 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldValue9 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldLabel9 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldValue10 As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldLabel10 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastModifiedDate As System.Windows.Forms.TextBox
    Friend WithEvents lblLastModifiedDate As System.Windows.Forms.Label
    Friend WithEvents chkPriority As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsFinished As System.Windows.Forms.CheckBox
End Class
