Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace FusionCrypt
''' <summary>
''' Keeps its own TripleDES key and IV tables, shifted once per instance in the constructor as in
''' the service's header encoder, and decrypts to UTF-8 text only bytes produced under that same
''' derived key and IV.
''' </summary>
Public Class FusionAppTransform
    ' placeholder key and IV
    Private _key() As Byte = {&H21, &H22, &H23, &H24, &H25, &H26, &H27, &H28, &H29, &H2A, &H2B, &H2C, _
                            &H2D, &H2E, &H2F, &H30, &H31, &H32, &H33, &H34, &H35, &H36, &H37, &H38}
    Private _iv() As Byte = {&H21, &H22, &H23, &H24, &H25, &H26, &H27, &H28}

    Public Sub New()
        Salt()
    End Sub

    ''' <summary>
    ''' Decrypts in memory and copies the plaintext out before the CryptoStream closes the memory
    ''' stream. Input that is not whole 8-byte blocks with valid padding makes FlushFinalBlock
    ''' throw.
    ''' </summary>
    Public Function Decode2String(ByVal inputInBytes() As Byte) As String
        Dim DES As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Using cryptoTransform As ICryptoTransform = DES.CreateDecryptor(_key, _iv)
            Using memoryStream As New MemoryStream()
                Using cryptoStream As New CryptoStream(memoryStream, cryptoTransform, CryptoStreamMode.Write)
                    cryptoStream.Write(inputInBytes, 0, inputInBytes.Length)
                    cryptoStream.FlushFinalBlock()
                    memoryStream.Position = 0
                    Dim buffer(memoryStream.Length - 1) As Byte
                    memoryStream.Read(buffer, 0, memoryStream.Length)
                    cryptoStream.Close()
                    Return (New UTF8Encoding().GetString(buffer))
                End Using
            End Using
        End Using
    End Function

    Private Sub Salt()
        For i As Integer = 0 To _key.Length - 1
            _key(i) <<= 2I
        Next

        For i As Integer = 0 To _iv.Length - 1
            _iv(i) <<= 3I
        Next
    End Sub
End Class

''' <summary>
''' Each instance wraps one AdvCryptServices, so header and hash state carries from call to call.
''' Read the key ID from a stream before decoding that stream, and validate through the same
''' instance that decoded.
''' </summary>
Public Class FusionAsymmetric
    Private _sym As New AdvCryptServices()

    Public Function GetAymmetricKeyID(ByVal fc As System.IO.FileStream) As String
        Return (_sym.GetAsymmetricKeyID(fc))
    End Function
    Public Function AsymmetricEncodeImage(ByVal name As String, ByVal keyid As String, ByVal key As String, ByVal deleteOriginal As Boolean) As Boolean
        Return (_sym.AsymmetricEncodeImage(name, keyid, key, deleteOriginal))
    End Function
    Public Function AsymmetricDecodeImage(ByVal fc As System.IO.FileStream, ByVal key As String, ByVal deleteOriginal As Boolean) As Boolean
        Return _sym.AsymmetricDecodeImage(fc, key, deleteOriginal)
    End Function
    Public Function ValidateDecodeImage(ByVal name As String) As Boolean
        Return _sym.ValidateDecodeHash(name)
    End Function
End Class

''' <summary>
''' Thin wrapper in which decoding recovers the key from the file header. ValidateDecodeImage
''' compares against the hash from this instance's last encode or decode.
''' </summary>
Public Class FusionSymmetric
    Private _sym As New AdvCryptServices()

    Public Function SymmetricEncodeImage(ByVal name As String, ByVal key As String, ByVal deleteOriginal As Boolean) As Boolean
        Return _sym.SymmetricEncodeImage(name, key, deleteOriginal)
    End Function

    Public Function SymmetricDecodeImage(ByVal name As String, ByVal deleteSourceFile As Boolean) As Boolean
        Return (_sym.SymmetricDecodeImage(name, deleteSourceFile))
    End Function

    Public Function ValidateDecodeImage(ByVal name As String) As Boolean
        Return _sym.ValidateDecodeHash(name)
    End Function
End Class

End Namespace
