' Dialog for entering a new author ID. Each edit strips everything but letters, digits and
' underscores and uppercases the rest. OK is enabled only for non-empty text, and it returns
' DialogResult.OK only when the ID is not already in the public currentAuthorList.
Imports System.Text.RegularExpressions

Public Class frmMinozaAddAuthor
    Public currentAuthorList As List(Of String) = New List(Of String)

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Globals.AppIcon IsNot Nothing Then
            Me.Icon = Globals.AppIcon
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The match is case-sensitive against the uppercased text, so list entries must be
        ' uppercase to be caught.
        If currentAuthorList.Contains(txtAuthorID.Text.ToUpper) Then
            MessageBox.Show(Me, "Author ID specified has already been registered.", "Author Property", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub txtAuthorID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuthorID.TextChanged
        Dim regex As Regex = New Regex("[^0-9A-Za-z_]")

        Dim startLength As Integer = Me.txtAuthorID.TextLength
        Dim cursor As Integer = Me.txtAuthorID.SelectionStart
        txtAuthorID.Text = regex.Replace(txtAuthorID.Text, "").ToUpper
        ' The caret moves left by the number of characters removed, e.g. "a-" with caret 2 becomes
        ' "A" with caret 1.
        cursor -= startLength - Me.txtAuthorID.TextLength
        Me.txtAuthorID.SelectionStart = If(cursor < 0, 0, cursor)

        btnOK.Enabled = Me.txtAuthorID.TextLength > 0
    End Sub
End Class
