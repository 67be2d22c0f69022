''' <summary>
''' Custom message dialog. SetupForm fills the text, caption and icon, then sizes the form around
''' the label. ShowDialog then opens it modally, while ShowBottomRight shows it modeless in the
''' corner of the primary screen's working area. OK hides the form rather than closing it, so the
''' same instance can be shown again.
''' </summary>
Public Class frmMessageBox
    ''' <summary>
    ''' Exclamation shows the same icon as Warning, and Information falls to the default icon.
    ''' Critical and Info are the names the DPM callers use for Error and Information.
    ''' </summary>
    Public Enum messageType As Integer
        [Error] = 0
        [Information]
        [Question]
        [Warning]
        [Exclamation]
        ''' <summary>
        ''' Critical and Info reuse the values 0 and 1, so SetupForm treats them exactly as Error
        ''' and Information.
        ''' </summary>
        Critical = [Error]
        Info = [Information]
    End Enum

    Public Overloads Sub ShowDialog(ByVal message As String, _
                          ByVal caption As String, _
                          ByVal msgType As messageType)
        SetupForm(message, caption, msgType)
        ShowDialog()
    End Sub

    Public Sub ShowBottomRight(ByVal message As String, _
                          ByVal caption As String, _
                          ByVal msgType As messageType)
        SetupForm(message, caption, msgType)
        Me.StartPosition = Windows.Forms.FormStartPosition.Manual
        ' Half the gap between outer and client width gives one side border, e.g. Width 316 and
        ' ClientSize.Width 300 give 8, which is used as the margin from both working-area edges.
        Dim borderThickness As Integer = (Width - ClientSize.Width) / 2

        Dim xroom As Integer = Screen.PrimaryScreen.WorkingArea.Right - Width - borderThickness
        Dim yroom As Integer = Screen.PrimaryScreen.WorkingArea.Bottom - Height - borderThickness
        Me.Location = New Point(xroom, yroom)

        Me.Show()
    End Sub

    Private Sub SetupForm(ByVal message As String, _
                          ByVal caption As String, _
                          ByVal msgType As messageType)
        Me.lblMessage.Text = message
        Me.Text = caption

        Select Case msgType
            Case messageType.Error
                Me.pbIcon.BackgroundImage = My.Resources.Error_32x32
            Case messageType.Question
                Me.pbIcon.BackgroundImage = My.Resources.Question_32x32
            Case messageType.Warning, messageType.Exclamation
                Me.pbIcon.BackgroundImage = My.Resources.Warning_32x32
            Case Else
                Me.pbIcon.BackgroundImage = My.Resources.Information_32x32
        End Select

        Me.Width = Me.lblMessage.Left + Me.lblMessage.Width + 40
        If Me.lblMessage.Height > 15 Then Me.lblMessage.Top = Me.pbIcon.Top
        ' Resizes so the form grows or shrinks until the label bottom plus 25 matches Panel1's
        ' height, e.g. label top 12, height 45 and Panel1 height 60 give 22 extra pixels.
        Dim addHeight As Integer = Me.lblMessage.Top + Me.lblMessage.Height + 25 - Me.Panel1.Height
        Me.Height = Me.Height + addHeight
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Hide()
    End Sub
End Class
