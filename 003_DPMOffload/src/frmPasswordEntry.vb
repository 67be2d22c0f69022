''' <summary>
''' Asks for the password of an encrypted DS2 recording. DpmController.DecryptDS2 reads
''' txtPassword once ShowDialog returns OK (OK button or Enter); Cancel stops the decryption.
''' </summary>
Public Class frmPasswordEntry
    Inherits Velvavan.Libraries.DPM.frmInputBox

    Public Sub New()
        MyBase.New("DS2 Password", "Enter the password of the encrypted DS2 files:", 0, False)
        ' The tray program has no window to centre on or to stay behind.
        StartPosition = FormStartPosition.CenterScreen
        TopMost = True
    End Sub
End Class
