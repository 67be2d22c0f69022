Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Class AdvCryptServices
    ''' <summary>
    ''' Read chunk size for TransfomFile.
    ''' </summary>
    Private Const cBuffersize As Integer = 32768

    ''' <summary>
    ''' Marker bytes written first in every header; ReadHeader rejects any input whose first bytes
    ''' differ from them.
    ''' </summary>
    Private _signature As Byte() = {&H3, &H1F, &H40, &HB, &H2, &H42, &H8, &H1B}
    ''' <summary>
    ''' Starts as the same array as _signature. ReadHeader ReDims it to a fresh array before reading
    ''' into it, so the signature itself is never overwritten.
    ''' </summary>
    Private _marker As Byte() = _signature
    ''' <summary>
    ''' MD5 of the plaintext, 16 bytes. The encode methods set it before WriteHeader stores it, and
    ''' ReadHeader loads it from a file's header; ValidateDecodeHash then compares against it, so
    ''' validation depends on an earlier call on this same instance.
    ''' </summary>
    Private _hash As Byte()
    Private _key As Byte()

#Region " Symmetric encryption "
    ''' <summary>
    ''' TripleDES helper used only for the key or key ID text stored in file headers. Each instance
    ''' starts from its own copy of the tables below and shifts them once in the constructor, so
    ''' every instance derives the same key and IV, and one instance can decode what another
    ''' encoded.
    ''' </summary>
    Private Class TextEncoding
        ' placeholder key and IV
        Private _key() As Byte = {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8, &H9, &HA, &HB, &HC, _
                                &HD, &HE, &HF, &H10, &H11, &H12, &H13, &H14, &H15, &H16, &H17, &H18}
        Private _iv() As Byte = {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8}

        Public Sub New()
            ' Must run exactly once per instance; a second call would shift the already shifted
            ' bytes again, and the key would no longer match the one other instances derive.
            Salt()
        End Sub

        ''' <summary>
        ''' Decrypts a header's key bytes back to text. The input must be whole 8-byte TripleDES
        ''' blocks ending in valid padding, or FlushFinalBlock throws a CryptographicException.
        ''' </summary>
        Friend Function Decode2String(ByVal inputInBytes() As Byte) As String
            Dim DES As New System.Security.Cryptography.TripleDESCryptoServiceProvider
            Using cryptoTransform As ICryptoTransform = DES.CreateDecryptor(_key, _iv)
                Using memoryStream As New MemoryStream()
                    Using cryptoStream As New CryptoStream(memoryStream, cryptoTransform, CryptoStreamMode.Write)
                        cryptoStream.Write(inputInBytes, 0, inputInBytes.Length)
                        cryptoStream.FlushFinalBlock()
                        ' After FlushFinalBlock the whole plaintext is in the memory stream, so it
                        ' is rewound and copied out before the CryptoStream is closed, because
                        ' closing it also closes the memory stream.
                        memoryStream.Position = 0
                        Dim buffer(memoryStream.Length - 1) As Byte
                        memoryStream.Read(buffer, 0, memoryStream.Length)
                        cryptoStream.Close()
                        Return (New UTF8Encoding().GetString(buffer))
                    End Using
                End Using
            End Using
        End Function

        Friend Function Decode2Array(ByVal inputInBytes() As Byte) As Byte()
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
                        Return (buffer)
                    End Using
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Encrypts UTF-8 text. With the default PKCS7 padding, the output is the input rounded up
        ''' to the next multiple of 8, plus a full extra block when already aligned: 10 bytes become
        ''' 16 and 16 become 24.
        ''' </summary>
        Friend Function Encode(ByVal plainText As String) As Byte()
            Dim plainTextBytes As Byte()

            plainTextBytes = (New UTF8Encoding).GetBytes(plainText)

            Dim DES As New System.Security.Cryptography.TripleDESCryptoServiceProvider

            Using cryptoTransform As ICryptoTransform = DES.CreateEncryptor(_key, _iv)
                Using memoryStream As New MemoryStream()
                    Using cryptoStream As New CryptoStream(memoryStream, cryptoTransform, CryptoStreamMode.Write)
                        cryptoStream.Write(plainTextBytes, 0, plainTextBytes.Length)
                        cryptoStream.FlushFinalBlock()
                        memoryStream.Position = 0
                        Dim cipherTextBytes(memoryStream.Length - 1) As Byte
                        memoryStream.Read(cipherTextBytes, 0, memoryStream.Length)
                        cryptoStream.Close()
                        Return (cipherTextBytes)
                    End Using
                End Using
            End Using
        End Function

        Friend Function Encode(ByVal values() As Byte) As Byte()
            Dim DES As New System.Security.Cryptography.TripleDESCryptoServiceProvider

            Using cryptoTransform As ICryptoTransform = DES.CreateEncryptor(_key, _iv)
                Using memoryStream As New MemoryStream()
                    Dim cryptoStream As New CryptoStream(memoryStream, cryptoTransform, CryptoStreamMode.Write)
                    cryptoStream.Write(values, 0, values.Length)
                    cryptoStream.FlushFinalBlock()
                    memoryStream.Position = 0
                    Dim cipherTextBytes(memoryStream.Length - 1) As Byte
                    memoryStream.Read(cipherTextBytes, 0, memoryStream.Length)
                    cryptoStream.Close()
                    Return (cipherTextBytes)
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Shifts every key byte left by 2 and every IV byte left by 3; bits pushed past the top of
        ''' a Byte are discarded rather than raising an overflow.
        ''' </summary>
        Private Sub Salt()
            For i As Integer = 0 To _key.Length - 1
                _key(i) <<= 2I
            Next

            For i As Integer = 0 To _iv.Length - 1
                _iv(i) <<= 3I
            Next
        End Sub
    End Class

#End Region

    Private Class HashEncoding
        ''' <summary>
        ''' Hashes from the stream's current position to its end and leaves the position at the end,
        ''' which is why the encode methods rewind before encrypting.
        ''' </summary>
        Public Shared Function GetStreamHash(ByVal fs As System.IO.FileStream) As Byte()
            Try
                Dim hashServ As New MD5CryptoServiceProvider
                Return (hashServ.ComputeHash(fs))
            Catch ex As Exception
                Throw ex
            End Try
        End Function
    End Class
    Private Enum TransformAction
        Encode = 1I
        Decode = 2I
    End Enum

#Region " Asymmetric crypt "
    ''' <summary>
    ''' Returns the key ID stored in the header. It leaves fc positioned just past the header and
    ''' loads _hash, and AsymmetricDecodeImage and ValidateDecodeHash rely on both.
    ''' </summary>
    Friend Function GetAsymmetricKeyID(ByVal fc As System.IO.FileStream) As String
        Return ReadHeader(fc)
    End Function

    ''' <summary>
    ''' Decrypts fc from its current position with the caller's key, so GetAsymmetricKeyID must
    ''' already have moved fc past the header, otherwise the header bytes reach the decryptor.
    ''' Output replaces any file named like fc without ".aef".
    ''' </summary>
    Friend Function AsymmetricDecodeImage(ByVal fc As System.IO.FileStream, ByVal key As String, ByVal deleteSourceFile As Boolean) As Boolean
        Dim fileName As String = fc.Name.Replace(".aef", "")
        CheckHeaderParams(key)

        Using fw As New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.None)

            TransfomFile(fc, fw, CreateKey(key), CreateIV(key), TransformAction.Decode)

            ' Closes the caller's stream in every case, which releases the handle so File.Delete
            ' can remove the source.
            fc.Close()

            If deleteSourceFile Then
                IO.File.Delete(fc.Name)
            End If
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Writes name plus ".aef": a header holding the plaintext hash and the encrypted key ID, then
    ''' the data encrypted under a key derived from key. The key itself is not stored, so decoding
    ''' needs it supplied again.
    ''' </summary>
    Friend Function AsymmetricEncodeImage(ByVal name As String, ByVal keyID As String, ByVal key As String, ByVal deleteOriginal As Boolean) As Boolean
        If Not IsImageInUse(name) Then
            Dim fileName As String = name & ".aef"
            CheckHeaderParams(key)
            CheckHeaderParams(keyID)
            CheckHeaderLength(keyID)
            Using fr As New IO.FileStream(name, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                _hash = HashEncoding.GetStreamHash(fr)
                ' Hashing left fr at its end; rewinding makes the whole file get encrypted.
                fr.Position = 0
                Using fw As New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.None)
                    WriteHeader(fw, keyID)
                    TransfomFile(fr, fw, CreateKey(key), CreateIV(key), TransformAction.Encode)
                    If deleteOriginal Then
                        fr.Close()
                        IO.File.Delete(name)
                    End If
                End Using
            End Using
        Else
            ' IsImageInUse also reports True for a missing file, so a nonexistent name ends up
            ' here too.
            Throw New UnauthorizedAccessException(String.Format("unable to access file {0}", name))
        End If
        Return True
    End Function

#End Region

#Region " Symmetric crypt "
    ''' <summary>
    ''' Same as the asymmetric encode, except the header stores the key itself, so
    ''' SymmetricDecodeImage recovers it from the file without being given one.
    ''' </summary>
    Friend Function SymmetricEncodeImage(ByVal name As String, ByVal key As String, ByVal deleteOriginal As Boolean) As Boolean
        If Not IsImageInUse(name) Then
            Dim fileName As String = name & ".aef"
            CheckHeaderParams(key)
            CheckHeaderLength(key)
            Using fr As New IO.FileStream(name, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                _hash = HashEncoding.GetStreamHash(fr)
                fr.Position = 0
                Using fw As New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.None)
                    WriteHeader(fw, key)
                    TransfomFile(fr, fw, CreateKey(key), CreateIV(key), TransformAction.Encode)
                    If deleteOriginal Then
                        fr.Close()
                        IO.File.Delete(name)
                    End If
                End Using
            End Using
        Else
            Throw New UnauthorizedAccessException(String.Format("unable to access file {0}", name))
        End If
        Return True
    End Function

    ''' <summary>
    ''' ReadHeader recovers the key and hash and leaves fr just past the header. The rest is then
    ''' decrypted with the key and IV derived from that text exactly as at encode time.
    ''' </summary>
    Friend Function SymmetricDecodeImage(ByVal name As String, ByVal deleteSourceFile As Boolean) As Boolean
        If Not IsImageInUse(name) Then
            Dim fileName As String = name.Replace(".aef", "")
            Dim key As String = String.Empty
            Using fr As New IO.FileStream(name, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                key = ReadHeader(fr)
                Using fw As New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.None)
                    TransfomFile(fr, fw, CreateKey(key), CreateIV(key), TransformAction.Decode)
                    If deleteSourceFile Then
                        fr.Close()
                        IO.File.Delete(name)
                    End If
                End Using
            End Using
        Else
            Throw New UnauthorizedAccessException(String.Format("unable to access file {0}", name))
        End If
        Return True
    End Function
#End Region

    ''' <summary>
    ''' Returns True only when the file's MD5 equals _hash, the value from the last header this
    ''' instance wrote or read, so it must follow an encode or decode on the same instance.
    ''' </summary>
    Friend Function ValidateDecodeHash(ByVal name As String) As Boolean
        If Not IsImageInUse(name) Then
            Using fs As New IO.FileStream(name, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                Dim hash() As Byte = HashEncoding.GetStreamHash(fs)
                fs.Close()
                Return (CompareByteArrays(_hash, hash))
            End Using
        Else
            Throw New UnauthorizedAccessException(String.Format("unable to access file {0}", name))
        End If
    End Function

    ''' <summary>
    ''' Header layout: the signature bytes, a length byte and that many hash bytes, then a length
    ''' byte and that many encrypted key bytes. A 10-character ASCII key gives 8 + 1 + 16 + 1 + 16 =
    ''' 42 bytes before the encrypted data.
    ''' </summary>
    Private Function ReadHeader(ByVal fr As IO.FileStream) As String
        Dim cntr As Integer
        Dim encode As New TextEncoding
        ReDim _marker(_signature.Length - 1)
        fr.Read(_marker, 0, _signature.Length)

        If Not IsLegalMarker() Then
            Throw New Exception("invalid file marker for operation.")
        End If

        cntr = fr.ReadByte()
        ReDim _hash(cntr - 1)
        fr.Read(_hash, 0L, cntr)

        cntr = fr.ReadByte()
        ReDim _key(cntr - 1)
        fr.Read(_key, 0L, cntr)

        ' The stored text is the key for symmetric files and the key ID for asymmetric ones.
        Return (encode.Decode2String(_key))
    End Function

    ''' <summary>
    ''' Writes the layout ReadHeader expects, so _hash must already be set. Convert.ToByte throws
    ''' OverflowException for a length over 255, which CheckHeaderLength guards against for the key
    ''' text.
    ''' </summary>
    Private Function WriteHeader(ByVal fw As IO.FileStream, ByVal key As String) As Boolean
        Dim encode As New TextEncoding
        fw.Write(_signature, 0L, _signature.Length)
        fw.WriteByte(Convert.ToByte(_hash.Length))
        fw.Write(_hash, 0L, _hash.Length)
        _key = encode.Encode(key)
        fw.WriteByte(Convert.ToByte(_key.Length))
        fw.Write(_key, 0L, _key.Length)
        fw.Flush()
        Return True
    End Function

    Private Function CompareByteArrays(ByVal external() As Byte, ByVal internal() As Byte) As Boolean
        If external.Length <> internal.Length Then Return False

        For i As Integer = 0 To internal.Length - 1
            If internal(i) <> external(i) Then Return False
        Next

        Return True
    End Function

    Private Function IsLegalMarker() As Boolean
        Return CompareByteArrays(_marker, _signature)
    End Function

    ''' <summary>
    ''' Rejects empty strings and strings longer than 110 characters.
    ''' </summary>
    Private Sub CheckHeaderParams(ByVal value As String)
        If value.Length > 110 Or value.Length = 0 Then
            Throw New InvalidOperationException("key length or key ID must be greater than 0 and less than 100 charectors")
        End If
    End Sub

    ''' <summary>
    ''' Encrypts the value as WriteHeader will and rejects it if the result exceeds 255 bytes, the
    ''' most the single length byte can record.
    ''' </summary>
    Private Sub CheckHeaderLength(ByVal value As String)
        If New TextEncoding().Encode(value).Length > Byte.MaxValue Then
            Throw New InvalidOperationException("key or key ID is too long for the file header")
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when the file exists and can be opened for exclusive read/write access; a
    ''' missing file or any exception while opening returns True.
    ''' </summary>
    Private Function IsImageInUse(ByVal name As String) As Boolean
        Try
            If IO.File.Exists(name) Then
                Using fileStream As New System.IO.FileStream(name, System.IO.FileMode.Open, System.IO.FileAccess.ReadWrite, System.IO.FileShare.None)
                    fileStream.Close()
                    Return False
                End Using
            End If
        Catch
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Uses the first 32 bytes of the SHA-512 hash of the UTF-8 text as a 256-bit Rijndael key, so
    ''' the same string always yields the same key.
    ''' </summary>
    Private Function CreateKey(ByVal value As String) As Byte()
        Dim secretKey(31) As Byte
        Dim byteSource() As Byte = System.Text.Encoding.UTF8.GetBytes(value)
        Dim sha512 As New SHA512Managed()
        Dim byteHash() As Byte = sha512.ComputeHash(byteSource)

        For i As Integer = 0 To 31
            secretKey(i) = byteHash(i)
        Next
        Return secretKey
    End Function

    ''' <summary>
    ''' Takes bytes 32 to 47 of the same SHA-512 hash, which do not overlap the key bytes, as a
    ''' 16-byte IV matching Rijndael's default 128-bit block.
    ''' </summary>
    Private Function CreateIV(ByVal value As String) As Byte()
        Dim iv(15) As Byte
        Dim bytesource() As Byte = System.Text.Encoding.UTF8.GetBytes(value)
        Dim sha512 As New SHA512Managed()
        Dim byteHash() As Byte = sha512.ComputeHash(bytesource)

        For i As Integer = 32 To 47
            iv(i - 32) = byteHash(i)
        Next

        Return iv
    End Function

#Region " Crypt Transform "

    ''' <summary>
    ''' Streams fsInput from its current position to its end through a Rijndael CryptoStream that
    ''' writes into fsOutPut. When decoding, the caller has already read past the header, so only
    ''' ciphertext passes through.
    ''' </summary>
    Private Sub TransfomFile( _
                        ByVal fsInput As System.IO.FileStream, _
                        ByVal fsOutPut As System.IO.FileStream, _
                        ByVal byteKey() As Byte, _
                        ByVal byteIV() As Byte, _
                        ByVal Direction As TransformAction _
                        )

        Try
            Dim bvread As Integer
            Dim byteBuffer(cBuffersize) As Byte
            Dim rj As New RijndaelManaged()

            Select Case Direction
                Case TransformAction.Encode
                    Using cryptoStream As New CryptoStream(fsOutPut, rj.CreateEncryptor(byteKey, byteIV), CryptoStreamMode.Write)
                        ' Each pass writes exactly the bytes just read, so a short last read
                        ' carries no stale buffer contents.
                        While fsInput.Position < fsInput.Length
                            bvread = fsInput.Read(byteBuffer, 0, cBuffersize)
                            cryptoStream.Write(byteBuffer, 0, bvread)
                        End While
                        cryptoStream.Flush()
                        ' FlushFinalBlock writes the padded last block when encoding, or checks
                        ' and strips the padding when decoding; a wrong key can fail here with a
                        ' CryptographicException.
                        cryptoStream.FlushFinalBlock()
                    End Using
                Case TransformAction.Decode
                    Using cryptoStream As New CryptoStream(fsOutPut, rj.CreateDecryptor(byteKey, byteIV), CryptoStreamMode.Write)
                        While fsInput.Position < fsInput.Length
                            bvread = fsInput.Read(byteBuffer, 0, cBuffersize)
                            cryptoStream.Write(byteBuffer, 0, bvread)
                        End While
                        cryptoStream.Flush()
                        cryptoStream.FlushFinalBlock()
                    End Using
            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

End Class
