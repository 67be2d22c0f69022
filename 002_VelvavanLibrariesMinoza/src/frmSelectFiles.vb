''' <summary>
''' Lets the user choose which rows of a caller-supplied ODI table to keep, then prunes that table
''' in place. The caller must set FileList before the form loads, because the grid binds to it
''' sorted by FileName. On download, unchecked rows are removed and DialogResult becomes OK, so the
''' caller reads the pruned FileList.
''' </summary>
Public Class frmSelectFiles
    Public FileList As MinozaDataSet.ODIDataTable

    Private Sub frmSelectFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dgDPMFiles.AutoGenerateColumns = False
        FileList.DefaultView.Sort = "FileName"
        dgDPMFiles.DataSource = FileList
        lblDeviceFiles.Text = String.Format("Files on Device ({0})", FileList.Rows.Count)
    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        Dim filesToRemove As List(Of MinozaDataSet.ODIRow)
        ' Each unchecked grid row is matched back to its table row by ObjectID, and the list is
        ' fully built before any removal so the table is not changed while it is being queried.
        filesToRemove = (From dr As DataGridViewRow In dgDPMFiles.Rows
                        Where dr.Cells("selected").Value = False
                        From o In FileList
                        Where o.ObjectID = CType(dr.Cells("ObjectID").Value, Guid)
                        Select o).ToList
        For Each fileToRemove As MinozaDataSet.ODIRow In filesToRemove
            FileList.Rows.Remove(fileToRemove)
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without touching FileList.
        Me.Close()
    End Sub

    Private Sub dgDPMFiles_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgDPMFiles.CellFormatting
        If dgDPMFiles.Columns(e.ColumnIndex).Name = "dpmDictationLength" Then
            e.Value = FormatLength(CInt(e.Value))
            e.FormattingApplied = True
        ElseIf dgDPMFiles.Columns(e.ColumnIndex).Name = "dpmCompressionMode" Then
            ' Only values that name a defined CompressionMode member are replaced; any other value
            ' keeps its default display.
            If System.Enum.IsDefined(GetType(CompressionMode), Convert.ToUInt32(e.Value)) Then
                e.Value = CType(Convert.ToUInt32(e.Value), CompressionMode).ToString()
                e.FormattingApplied = True
            End If
        End If
    End Sub

    Private Function FormatLength(ByVal Value As Integer) As String
        Try
            ' The value is read as milliseconds: 3723000 gives 01:02:03. Hours excludes whole
            ' days, so lengths of 24 hours or more wrap around.
            Dim t As TimeSpan = New TimeSpan(0, 0, 0, 0, Value)
            Return String.Format("{0}:{1}:{2}", t.Hours.ToString.PadLeft(2, "0"c), t.Minutes.ToString.PadLeft(2, "0"c), t.Seconds.ToString.PadLeft(2, "0"c))
        Catch ex As Exception
            Return Value.ToString
        End Try
    End Function
End Class
