' A modal dialog that shows a work list in a grid and returns the full paths of the ticked rows.
' The caller fills DpmWorkList before showing the form. On Download, FileList is replaced and the
' result is OK; Cancel closes the form and leaves FileList untouched.
#Region " Imports "

Imports Velvavan.Libraries.Dpm
Imports DPMOffload.dsWorkList
Imports System.Linq

#End Region

Public Class frmSelectFiles

#Region " Properties "

    Public FileList As New List(Of String)
    Public DpmWorkList As New dtWorkListDataTable

#End Region

#Region " Private Methods "

    Private Sub frmSelectFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' With auto-generation off, only the designer's columns appear, and they must include the
        ' "selected" and "FullPath" cells read below.
        dgDPMFiles.AutoGenerateColumns = False
        dgDPMFiles.DataSource = DpmWorkList

    End Sub

#End Region

#Region " Private Functions "

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        ' A row whose "selected" value is Nothing converts to False and is skipped.
        FileList = (From dr As DataGridViewRow In dgDPMFiles.Rows _
                       Where Convert.ToBoolean(dr.Cells("selected").Value) _
                       Select Convert.ToString(dr.Cells("FullPath").Value)).ToList

        Me.DialogResult = Windows.Forms.DialogResult.OK

        ' Tell the system to close this form, ending the Modal loop.
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing a modal form without setting DialogResult returns Cancel to the caller.
        Me.Close()


    End Sub

#End Region

End Class
