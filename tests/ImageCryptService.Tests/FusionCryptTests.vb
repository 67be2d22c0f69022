Imports System.Security.Cryptography
Imports System.Text
Imports ImageCryptService.FusionCrypt

''' <summary>
''' xUnit makes a new instance for each test, so each test gets its own temporary folder, deleted
''' again by Dispose.
''' </summary>
Public Class FusionCryptTests
    Implements IDisposable

    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "crypttests_" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(_dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_dir, True)
    End Sub

    ' A file of the given size with bytes that do not repeat within a block.
    Private Function MakeFile(name As String, size As Integer) As String
        Dim path As String = IO.Path.Combine(_dir, name)
        Dim bytes(size - 1) As Byte
        For i As Integer = 0 To size - 1
            ' 31 is odd, so i*31 mod 256 hits every value once per 256 bytes; the i\256 term
            ' shifts each block, e.g. i = 1 gives 31 and i = 256 gives (7936 + 1) mod 256 = 1.
            bytes(i) = CByte((i * 31 + i \ 256) Mod 256)
        Next
        File.WriteAllBytes(path, bytes)
        Return path
    End Function

    <Fact>
    Public Sub SymmetricEncode_WritesAefAndDeletesOriginal()
        ' 70000 bytes exceeds the buffer the encoder works with, so several passes are needed.
        Dim name As String = MakeFile("image.tif", 70000)
        Dim plain() As Byte = File.ReadAllBytes(name)
        Assert.True(New FusionSymmetric().SymmetricEncodeImage(name, "secret key", True))
        Assert.False(File.Exists(name))
        Dim aef() As Byte = File.ReadAllBytes(name & ".aef")
        Assert.True(aef.Length > plain.Length)
        ' Bytes well past any header must differ, showing the content is transformed and not
        ' copied.
        Assert.NotEqual(plain.Skip(1000).Take(64), aef.Skip(1000).Take(64))
    End Sub

    <Fact>
    Public Sub SymmetricDecode_RestoresTheFileLargerThanTheBuffer()
        Dim name As String = MakeFile("image.tif", 70000)
        Dim plain() As Byte = File.ReadAllBytes(name)
        Dim crypt As New FusionSymmetric()
        crypt.SymmetricEncodeImage(name, "secret key", True)
        ' A fresh instance decodes with no key argument, so decoding relies on nothing kept by the
        ' encoding instance.
        Assert.True(New FusionSymmetric().SymmetricDecodeImage(name & ".aef", True))
        Assert.Equal(plain, File.ReadAllBytes(name))
        Assert.False(File.Exists(name & ".aef"))
    End Sub

    <Fact>
    Public Sub SymmetricValidate_ComparesWithTheHashInTheHeader()
        Dim name As String = MakeFile("note.txt", 1000)
        Dim crypt As New FusionSymmetric()
        crypt.SymmetricEncodeImage(name, "k", True)
        ' False keeps the .aef; ValidateDecodeImage then checks the restored file against the
        ' header's hash.
        crypt.SymmetricDecodeImage(name & ".aef", False)
        Assert.True(crypt.ValidateDecodeImage(name))
        Dim bytes() As Byte = File.ReadAllBytes(name)
        ' Flipping the lowest bit of one byte is enough to make validation fail.
        bytes(10) = bytes(10) Xor CByte(1)
        File.WriteAllBytes(name, bytes)
        Assert.False(crypt.ValidateDecodeImage(name))
    End Sub

    <Fact>
    Public Sub AsymmetricEncode_StoresTheKeyIdThatGetKeyIdReads()
        Dim name As String = MakeFile("scan.jpg", 3000)
        Assert.True(New FusionAsymmetric().AsymmetricEncodeImage(name, "KEY-42", "the key", False))
        Using fs As New FileStream(name & ".aef", FileMode.Open, FileAccess.Read)
            Assert.Equal("KEY-42", New FusionAsymmetric().GetAymmetricKeyID(fs))
        End Using
    End Sub

    <Fact>
    Public Sub AsymmetricDecode_WithTheKeyRestoresAndValidates()
        Dim name As String = MakeFile("scan.jpg", 3000)
        Dim plain() As Byte = File.ReadAllBytes(name)
        Call New FusionAsymmetric().AsymmetricEncodeImage(name, "KEY-42", "the key", True)
        Dim crypt As New FusionAsymmetric()
        Dim fs As New FileStream(name & ".aef", FileMode.Open, FileAccess.Read)
        ' The key id is read first from the same stream that decoding then continues from; the
        ' test keeps that order.
        crypt.GetAymmetricKeyID(fs)
        Assert.True(crypt.AsymmetricDecodeImage(fs, "the key", True))
        Assert.Equal(plain, File.ReadAllBytes(name))
        Assert.False(File.Exists(name & ".aef"))
        Assert.True(crypt.ValidateDecodeImage(name))
    End Sub

    <Fact>
    Public Sub AppTransform_DecodesBytesEncryptedWithItsTransform()
        ' Its key and IV are the constants in FusionCrypt_API.vb, shifted as its Salt does.
        Dim key(23) As Byte, iv(7) As Byte
        For i As Integer = 0 To 23
            ' i = 0 gives &H21 << 2 = &H84 and i = 23 gives &H38 << 2 = &HE0; for the IV, &H21 <<
            ' 3 = &H108 masks to &H08.
            key(i) = CByte(((&H21 + i) << 2) And &HFF)
        Next
        For i As Integer = 0 To 7
            iv(i) = CByte(((&H21 + i) << 3) And &HFF)
        Next
        Dim plain() As Byte = Encoding.UTF8.GetBytes("Dr. Müller, dictation 7")
        ' A 24-byte key selects three-key TripleDES with the provider's default CBC mode and PKCS7
        ' padding.
        Dim cipher() As Byte = New TripleDESCryptoServiceProvider().CreateEncryptor(key, iv).TransformFinalBlock(plain, 0, plain.Length)
        Assert.Equal("Dr. Müller, dictation 7", New FusionAppTransform().Decode2String(cipher))
    End Sub

    <Fact>
    Public Sub Refusals_EmptyOrLongKey_WrongMarker_FileInUse()
        Dim name As String = MakeFile("a.bin", 100)
        Dim crypt As New FusionSymmetric()
        Assert.Throws(Of InvalidOperationException)(Function() crypt.SymmetricEncodeImage(name, "", False))
        ' A key of 110 characters is accepted, 111 is refused, and so is an empty one.
        Assert.Throws(Of InvalidOperationException)(Function() crypt.SymmetricEncodeImage(name, New String("k"c, 111), False))
        Assert.True(crypt.SymmetricEncodeImage(name, New String("k"c, 110), False))

        Dim notAef As String = MakeFile("b.aef", 100)
        ' Assert.Throws needs the exact type, so the file is expected to raise a plain Exception.
        Dim ex As Exception = Assert.Throws(Of Exception)(Function() crypt.SymmetricDecodeImage(notAef, False))
        Assert.Contains("invalid file marker", ex.Message)

        ' The file still exists because the encode above used False; holding it with
        ' FileShare.None makes it in use.
        Using New FileStream(name, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Assert.Throws(Of UnauthorizedAccessException)(Function() crypt.SymmetricEncodeImage(name, "k", False))
        End Using
    End Sub
End Class
