Imports System.Configuration
Imports System.Security.Cryptography
Imports System.Text

Namespace Passwordstate

    Public Class Crypto

        ''' <summary>
        ''' Decodes a link's host ID: Text holds, for each character i of the ID, that character's
        ''' code XORed with the code of Key's character (i mod Key length), as two hex digits.
        ''' E.g. key "9119" and ID "3" give "0A". Text that is not such hex gives "".
        ''' </summary>
        Public Shared Function XORDecryption(Key As String, Text As String) As String
            If Text Is Nothing OrElse Text.Length Mod 2 <> 0 OrElse Not RegularExpressions.Regex.IsMatch(Text, "^[0-9A-Fa-f]*$") Then Return ""
            Dim result As New StringBuilder
            For i As Integer = 0 To Text.Length \ 2 - 1
                Dim code As Integer = Convert.ToInt32(Text.Substring(i * 2, 2), 16)
                result.Append(ChrW(code Xor AscW(Key(i Mod Key.Length))))
            Next
            Return result.ToString()
        End Function

        ''' <summary>
        ''' AES (CBC, PKCS7) with the SHA-256 of appSettings "AESKey" as the key; the random IV is
        ''' written in front of the ciphertext.
        ''' </summary>
        Public Shared Function AES_Encrypt(PlainText As String) As Byte()
            Using sha As SHA256 = SHA256.Create(), algorithm As Aes = Aes.Create()
                algorithm.Key = sha.ComputeHash(Encoding.UTF8.GetBytes(ConfigurationManager.AppSettings("AESKey")))
                algorithm.GenerateIV()
                Using encryptor As ICryptoTransform = algorithm.CreateEncryptor(), output As New IO.MemoryStream
                    output.Write(algorithm.IV, 0, algorithm.IV.Length)
                    Dim plain As Byte() = Encoding.UTF8.GetBytes(If(PlainText, ""))
                    Dim cipher As Byte() = encryptor.TransformFinalBlock(plain, 0, plain.Length)
                    output.Write(cipher, 0, cipher.Length)
                    Return output.ToArray()
                End Using
            End Using
        End Function

        ''' <summary>The bytes as lowercase hex, two digits each.</summary>
        Public Shared Function ToHexString(Bytes As Byte()) As String
            Dim result As New StringBuilder(Bytes.Length * 2)
            For Each b As Byte In Bytes
                result.Append(b.ToString("x2"))
            Next
            Return result.ToString()
        End Function

    End Class

End Namespace
