''' <summary>
''' Asks for one masked value, such as the PUK code or the old encryption password that
''' DPMConfig needs before it changes the PIN or the encryption password. OK returns
''' DialogResult.OK with the value in txtPassword.
''' </summary>
Public Class frmInputBox

    Private ReadOnly _digitsOnly As Boolean

    ''' <param name="maxLength">The most characters the box takes; 0 for no limit.</param>
    ''' <param name="digitsOnly">Whether only digits may be typed.</param>
    Public Sub New(ByVal caption As String, ByVal prompt As String, ByVal maxLength As Integer, ByVal digitsOnly As Boolean)
        InitializeComponent()
        Me.Text = caption
        lblPrompt.Text = prompt
        If maxLength > 0 Then txtPassword.MaxLength = maxLength
        _digitsOnly = digitsOnly
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPassword.KeyPress
        If _digitsOnly AndAlso Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> Convert.ToChar(Keys.Back) Then e.Handled = True
    End Sub
End Class
