''' <summary>
''' Asks for the password of an encrypted DS2 recording. DpmController.DecryptDS2 reads
''' txtPassword once ShowDialog returns OK (OK button or Enter); Cancel stops the decryption.
''' </summary>
Public Class frmPasswordEntry

End Class
