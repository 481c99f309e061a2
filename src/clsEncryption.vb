Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' AES encryption of the saved password (Data) and of the listed files (File). Encrypted bytes
''' start with a marker, then the random IV, then the cipher text.
''' </summary>
Public Class clsEncryption

    Enum oFileStatus
        EncryptFile
        DecryptFile
    End Enum

    ' The program's own key is derived from these, so that what it encrypts can be decrypted again
    ' on any start.
    Private Const strKEY As String = "fsLock file and password protection"
    Private Shared ReadOnly bytSALT() As Byte = System.Text.Encoding.ASCII.GetBytes("fsLock-salt")
    Private Shared ReadOnly bytMARKER() As Byte = System.Text.Encoding.ASCII.GetBytes("FSLE")

    Private strData As String = ""

    Public Property Data() As String
        Get
            Return strData
        End Get
        Set(ByVal value As String)
            strData = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Data encrypted, as Base64 text. bRecoverable: True uses the program's key, so Decrypt
    ''' gives Data back; False uses a random key that is thrown away.
    ''' </summary>
    Public Function Encrypt(ByVal bRecoverable As Boolean) As String
        Return Convert.ToBase64String(EncryptBytes(System.Text.Encoding.UTF8.GetBytes(strData), bRecoverable))
    End Function

    ''' <summary>
    ''' Returns the text that Encrypt(True) turned into Data.
    ''' </summary>
    Public Function Decrypt() As String
        Return System.Text.Encoding.UTF8.GetString(DecryptBytes(Convert.FromBase64String(strData)))
    End Function

    ''' <summary>
    ''' Encrypts or decrypts the file in place. bRecoverable: the program's key is used, so that
    ''' DecryptFile gives back the first bytes (the Secure Files engine); False: a random key that is
    ''' thrown away (Encrypt &amp; Delete). bWriteThrough: the bytes are written through to the disk
    ''' before returning, so the file is really overwritten before it is deleted. Returns False,
    ''' leaving the file as it was, when DecryptFile finds a file that is not encrypted.
    ''' </summary>
    Public Function File(ByVal strFilename As String, ByVal eStatus As oFileStatus, ByVal bRecoverable As Boolean, ByVal bWriteThrough As Boolean) As Boolean
        Dim bytData() As Byte = System.IO.File.ReadAllBytes(strFilename)
        Dim eOptions As FileOptions = FileOptions.None

        If eStatus = oFileStatus.EncryptFile Then
            bytData = EncryptBytes(bytData, bRecoverable)
        Else
            If Not bRecoverable OrElse Not isEncrypted(bytData) Then Return False
            bytData = DecryptBytes(bytData)
        End If

        If bWriteThrough Then eOptions = FileOptions.WriteThrough
        Using oStream As New FileStream(strFilename, FileMode.Open, FileAccess.Write, FileShare.None, 4096, eOptions)
            oStream.Write(bytData, 0, bytData.Length)
            oStream.SetLength(bytData.Length)
            oStream.Flush(True)
        End Using

        Return True
    End Function

    Private Function CreateAes(ByVal bRecoverable As Boolean) As Aes
        Dim oAes As Aes = Aes.Create()

        If bRecoverable Then
            Using oKey As New Rfc2898DeriveBytes(strKEY, bytSALT, 1000)
                oAes.Key = oKey.GetBytes(32)
            End Using
        End If

        Return oAes
    End Function

    Private Function EncryptBytes(ByVal bytPlain() As Byte, ByVal bRecoverable As Boolean) As Byte()
        Using oAes As Aes = CreateAes(bRecoverable), oOutput As New MemoryStream
            oAes.GenerateIV()
            oOutput.Write(bytMARKER, 0, bytMARKER.Length)
            oOutput.Write(oAes.IV, 0, oAes.IV.Length)
            Using oCrypto As New CryptoStream(oOutput, oAes.CreateEncryptor(), CryptoStreamMode.Write)
                oCrypto.Write(bytPlain, 0, bytPlain.Length)
            End Using
            Return oOutput.ToArray()
        End Using
    End Function

    Private Function DecryptBytes(ByVal bytCipher() As Byte) As Byte()
        Dim intStart As Integer = bytMARKER.Length + 16

        If Not isEncrypted(bytCipher) Then Throw New CryptographicException("The data is not encrypted.")

        Using oAes As Aes = CreateAes(True)
            oAes.IV = bytCipher.Skip(bytMARKER.Length).Take(16).ToArray()
            Using oDecryptor As ICryptoTransform = oAes.CreateDecryptor()
                Return oDecryptor.TransformFinalBlock(bytCipher, intStart, bytCipher.Length - intStart)
            End Using
        End Using
    End Function

    Private Function isEncrypted(ByVal bytData() As Byte) As Boolean
        Return bytData.Length >= bytMARKER.Length + 16 AndAlso bytData.Take(bytMARKER.Length).SequenceEqual(bytMARKER)
    End Function

End Class
