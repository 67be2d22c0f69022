''' <summary>
''' Collects a password twice and returns DialogResult.OK only when both entries match exactly. One
''' TextChanged handler serves both boxes, enabling OK only when each holds at least four
''' characters. A mismatch shows a warning and leaves the dialog open for re-entry.
''' </summary>
Public Class frmMinozaEncryptionPassword
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Globals.AppIcon IsNot Nothing Then Me.Icon = Globals.AppIcon
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged, txtConfirmPass.TextChanged
        btnOK.Enabled = Not txtPassword.TextLength < 4 AndAlso txtConfirmPass.TextLength >= 4
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtPassword.Text <> txtConfirmPass.Text Then
            MessageBox.Show(Me, "Password and Confirmation password do not match.  Please re-enter the password.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
