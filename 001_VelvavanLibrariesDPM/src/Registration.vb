''' <summary>
''' Treats a recorder as registered when a file named after its MAC exists under DataPath\License.
''' If the file is missing, it creates the folder, warns the user, runs the registration wizard
''' modally and, on OK, writes that file and confirms. ShowMessage centres its dialog on screen when
''' there is no parent form.
''' </summary>
Public Class Registration
    Public Shared Function RegisterRecorder(ByVal parentForm As System.Windows.Forms.Form, ByVal DataPath As String, ByVal mac As String) As Boolean
        ' An existing marker returns at once, so no dialog ever appears for a known device; the
        ' file's content is not read.
        If IO.File.Exists(IO.Path.Combine(DataPath, String.Format("License\{0}.dat", mac))) Then Return True
        If Not IO.Directory.Exists(IO.Path.Combine(DataPath, "License")) Then IO.Directory.CreateDirectory(IO.Path.Combine(DataPath, "License"))
        Call ShowMessage(parentForm Is Nothing, "The connected device has not been registered with this program. Please register the device before proceeding.", My.Application.Info.Title, frmMessageBox.messageType.Exclamation)
        Using frm As New frmDPMRegWizard With {.DPMSN = mac}
            Dim result As System.Windows.Forms.DialogResult
            If parentForm Is Nothing Then
                frm.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                result = frm.ShowDialog()
            Else
                result = frm.ShowDialog(parentForm)
            End If
            If result = System.Windows.Forms.DialogResult.OK Then
                ' The marker is written only on OK, so cancelling leaves no file and the next call
                ' prompts again.
                IO.File.WriteAllText(IO.Path.Combine(DataPath, String.Format("License\{0}.dat", mac)), mac)
                Call ShowMessage(parentForm Is Nothing, "Your Digital Pocket Memo unit has been successfully registered with this software. Please disconnect the unit now!", My.Application.Info.Title, frmMessageBox.messageType.Information)
                Return True
            End If
        End Using
        ' Reached for any wizard result other than OK.
        Return False
    End Function

    Private Shared Sub ShowMessage(ByVal CenterScreen As Boolean, ByVal message As String, ByVal msgTitle As String, ByVal msgType As frmMessageBox.messageType)
        Using frm As New frmMessageBox
            If CenterScreen Then frm.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            frm.ShowDialog(message, msgTitle, msgType)
        End Using
    End Sub
End Class
