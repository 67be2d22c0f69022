' Lets the user view and edit the details held in one MinozaDataSet.ODIRow, which the caller
' assigns to odi before the form loads. On load, LoadFileInfo copies row values and the file's
' last-write time into the controls. OK checks the renamed path for a clash with another file,
' then SaveFileInfo writes back only the name, author, priority and the ten label/value pairs; the
' other displayed fields are never written back. TextChanged handlers clean the label, value and
' author boxes as the user types.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class frmFileInfo
    Public odi As MinozaDataSet.ODIRow

    Private Sub frmFileInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFileInfo()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Keeps the original directory and extension and swaps only the base name, so a user
        ' entering "Report2" for C:\a\Report1.odi gets C:\a\Report2.odi.
        Dim newPath As String = Path.Combine(Path.GetDirectoryName(odi.FileName), txtFileName.Text & Path.GetExtension(odi.FileName))
        ' The case-insensitive comparison means a case-only rename never prompts. The prompt
        ' appears only when the path names a different existing file, and answering No returns
        ' without saving, leaving the dialog open.
        If odi.FileName.ToLower() <> newPath.ToLower() AndAlso File.Exists(newPath) AndAlso MessageBox.Show(String.Format("The file already exists at the specified destination: <{0}>. Do you want to overwrite it?", newPath), "File Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Return
        End If
        SaveFileInfo()
        ' Setting OK before closing lets the caller tell a saved edit from Cancel, which closes
        ' without touching odi.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub LoadFileInfo()
        txtFileName.Text = Path.GetFileNameWithoutExtension(odi.FileName)
        Dim fi As New FileInfo(odi.FileName)
        txtFileType.Text = odi.FileType
        txtLastModifiedDate.Text = CStr(fi.LastWriteTime)
        ' Enum.IsDefined guards the cast, so a stored compression number with no matching
        ' CompressionMode member shows "Unknown" instead of a bare number.
        txtCompressionMode.Text = If(System.Enum.IsDefined(GetType(CompressionMode), Convert.ToUInt32(odi.Compression)), CType(Convert.ToUInt32(odi.Compression), CompressionMode).ToString(), "Unknown")
        txtRecordingStartDate.Text = CStr(odi.RecordingStartDate)
        txtRecordingEndDate.Text = CStr(odi.RecordingEndDate)
        txtAuthor.Text = odi.AuthorID
        chkPriority.Checked = odi.Priority
        txtJobNumber.Text = CStr(odi.JobNumber)
        txtAudioLength.Text = CStr(odi.AudioLength)
        chkIsFinished.Checked = odi.IsFinished
        txtFieldLabel1.Text = odi.Field1Label
        txtFieldLabel2.Text = odi.Field2Label
        txtFieldLabel3.Text = odi.Field3Label
        txtFieldLabel4.Text = odi.Field4Label
        txtFieldLabel5.Text = odi.Field5Label
        txtFieldLabel6.Text = odi.Field6Label
        txtFieldLabel7.Text = odi.Field7Label
        txtFieldLabel8.Text = odi.Field8Label
        txtFieldLabel9.Text = odi.Field9Label
        txtFieldLabel10.Text = odi.Field10Label
        txtFieldValue1.Text = odi.Field1Value
        txtFieldValue2.Text = odi.Field2Value
        txtFieldValue3.Text = odi.Field3Value
        txtFieldValue4.Text = odi.Field4Value
        txtFieldValue5.Text = odi.Field5Value
        txtFieldValue6.Text = odi.Field6Value
        txtFieldValue7.Text = odi.Field7Value
        txtFieldValue8.Text = odi.Field8Value
        txtFieldValue9.Text = odi.Field9Value
        txtFieldValue10.Text = odi.Field10Value
    End Sub

    Private Sub SaveFileInfo()
        ' Only the row's FileName changes here; this form does not rename anything on disk.
        odi.FileName = Path.Combine(Path.GetDirectoryName(odi.FileName), txtFileName.Text & Path.GetExtension(odi.FileName))
        odi.AuthorID = txtAuthor.Text
        odi.Priority = chkPriority.Checked
        odi.Field1Label = txtFieldLabel1.Text
        odi.Field2Label = txtFieldLabel2.Text
        odi.Field3Label = txtFieldLabel3.Text
        odi.Field4Label = txtFieldLabel4.Text
        odi.Field5Label = txtFieldLabel5.Text
        odi.Field6Label = txtFieldLabel6.Text
        odi.Field7Label = txtFieldLabel7.Text
        odi.Field8Label = txtFieldLabel8.Text
        odi.Field9Label = txtFieldLabel9.Text
        odi.Field10Label = txtFieldLabel10.Text
        odi.Field1Value = txtFieldValue1.Text
        odi.Field2Value = txtFieldValue2.Text
        odi.Field3Value = txtFieldValue3.Text
        odi.Field4Value = txtFieldValue4.Text
        odi.Field5Value = txtFieldValue5.Text
        odi.Field6Value = txtFieldValue6.Text
        odi.Field7Value = txtFieldValue7.Text
        odi.Field8Value = txtFieldValue8.Text
        odi.Field9Value = txtFieldValue9.Text
        odi.Field10Value = txtFieldValue10.Text
    End Sub

    ''' <summary>
    ''' Removes backslash, slash, colon, asterisk, question mark, quote, angle brackets, pipe and
    ''' period, then uppercases, while keeping the caret where the user was typing.
    ''' </summary>
    Private Sub RemoveInvalidMinozaCharacters(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFieldValue1.TextChanged, txtFieldValue10.TextChanged, txtFieldValue2.TextChanged, txtFieldValue3.TextChanged, txtFieldValue4.TextChanged, txtFieldValue5.TextChanged, txtFieldValue6.TextChanged, txtFieldValue7.TextChanged, txtFieldValue8.TextChanged, txtFieldValue9.TextChanged, txtFieldLabel1.TextChanged, txtFieldLabel10.TextChanged, txtFieldLabel2.TextChanged, txtFieldLabel3.TextChanged, txtFieldLabel4.TextChanged, txtFieldLabel5.TextChanged, txtFieldLabel6.TextChanged, txtFieldLabel7.TextChanged, txtFieldLabel8.TextChanged, txtFieldLabel9.TextChanged
        Dim rxMinozaInvalidChars As New Regex("[\\/:*?""<>|.]") 'Regex for the invalid Minoza characters
        Dim SelectionStartPosition, LengthBeforeChange As Integer

        ' Assigning Text resets the caret and raises TextChanged again, so the position is saved
        ' first; the second pass finds nothing to remove and leaves the text unchanged.
        With CType(sender, TextBox)
            LengthBeforeChange = .TextLength
            SelectionStartPosition = .SelectionStart
            .Text = rxMinozaInvalidChars.Replace(.Text, "").ToUpper() 'Remove the invalid Minoza characters if any
            ' The caret moves back by the number of characters removed. Typing "." into "ABC"
            ' after B gives "AB.C" with caret 3; the cleaned "ABC" is one shorter, so the caret
            ' becomes 2, still after B. The clamp stops it going below 0.
            SelectionStartPosition -= (LengthBeforeChange - .TextLength)
            .SelectionStart = If(SelectionStartPosition < 0, 0, SelectionStartPosition)
        End With
    End Sub

    Private Sub txtAuthorID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuthor.TextChanged
        ' Author IDs keep only ASCII letters, digits and underscore, uppercased, so "ab-1" becomes
        ' "AB1"; the caret is adjusted the same way as in the label and value boxes.
        Dim rxInvalidIDChars As New Regex("[^0-9A-Za-z_]")
        Dim SelectionStartPosition, LengthBeforeChange As Integer
        LengthBeforeChange = txtAuthor.TextLength
        SelectionStartPosition = txtAuthor.SelectionStart
        txtAuthor.Text = rxInvalidIDChars.Replace(txtAuthor.Text, "").ToUpper() 'Remove the invalid Minoza characters if any
        SelectionStartPosition -= (LengthBeforeChange - txtAuthor.TextLength)
        txtAuthor.SelectionStart = If(SelectionStartPosition < 0, 0, SelectionStartPosition)
    End Sub
End Class
