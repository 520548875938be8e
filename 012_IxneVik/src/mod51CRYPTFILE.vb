' Encrypts and decrypts journal strings with one shared Rijndael instance whose key and IV are
' derived from a password with PBKDF2. GenerateKeyFromPassword must run before EncryptString or
' DecryptString; otherwise the instance uses its own random key and files written in other runs
' cannot be read.
Option Strict Off
Imports System.Math
Imports System.Security.Cryptography
Imports System.Text

Module mod51CRYPTFILE

    Public rijndael As New RijndaelManaged
    Public JNLPSWD As String = "<JOURNAL_PASSWORD>"
    Public JNLKEY() As Byte
    Public JNLIV() As Byte
    Public JNLRECNO As Integer
    ''' <summary>
    ''' Encodes the text as UTF-8, encrypts it with the default CBC mode and PKCS7 padding, and
    ''' returns Base64, so the result contains no line breaks.
    ''' </summary>
    Public Function EncryptString(ByVal sourceString As String) As String
        ' 文字列をbyte型配列に変換する
        Dim strBytes As Byte() = Encoding.UTF8.GetBytes(sourceString)
        Dim encryptor As ICryptoTransform = rijndael.CreateEncryptor()
        Dim encBytes As Byte() = encryptor.TransformFinalBlock(strBytes, 0, strBytes.Length)
        encryptor.Dispose()

        Return Convert.ToBase64String(encBytes)

    End Function
    Public Function DecryptString(ByVal sourceString As String) As String
        ' 暗号文をbyte型配列に変換する
        Dim strBytes As Byte() = Convert.FromBase64String(sourceString)
        Dim decryptor As ICryptoTransform = rijndael.CreateDecryptor()
        Dim decBytes As Byte() = decryptor.TransformFinalBlock(strBytes, 0, strBytes.Length)
        decryptor.Dispose()

        Return Encoding.UTF8.GetString(decBytes)

    End Function
    ''' <summary>
    ''' A fixed salt with 1000 iterations gives the same bytes for the same password on every run.
    ''' The key takes the first KeySize/8 bytes (32 at the default) and the IV the next BlockSize/8
    ''' (16).
    ''' </summary>
    Public Sub GenerateKeyFromPassword()

        Dim salt As Byte() = Encoding.UTF8.GetBytes("saltは必ず8バイト以上")

        Dim deriveBytes As New Rfc2898DeriveBytes(JNLPSWD, salt)
        deriveBytes.IterationCount = 1000

        rijndael.Key = deriveBytes.GetBytes(rijndael.KeySize \ 8)
        rijndael.IV = deriveBytes.GetBytes(rijndael.BlockSize \ 8)

    End Sub
End Module
