' Stands in for the maker's encryption helper EncodingByteArray (namespace EncodingByteArrayASCII) that
' the licence code calls: Encrypt turns ASCII text into a Base64 string with the key the caller holds
' (Module1.EncKey), and Decrypt gives the ASCII bytes back, which the callers read with
' Encoding.ASCII.GetString. The key is used as given; a value made with another key does not decrypt.
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.EncodingByteArrayASCII

    Public Class EncodingByteArray

        ''' <summary>
        ''' Encrypts the ASCII bytes of the text with the key and returns them as Base64.
        ''' </summary>
        Public Function Encrypt(ByVal PlainText As String, ByVal Key As String) As String
            If String.IsNullOrEmpty(PlainText) Then Return ""
            Dim plainBytes() As Byte = Encoding.ASCII.GetBytes(PlainText)
            Using tdes As TripleDESCryptoServiceProvider = CreateProvider(Key)
                Dim encBytes() As Byte = tdes.CreateEncryptor().TransformFinalBlock(plainBytes, 0, plainBytes.Length)
                Return Convert.ToBase64String(encBytes)
            End Using
        End Function

        ''' <summary>
        ''' Returns the ASCII bytes that Encrypt took with the same key. A blank value gives no bytes,
        ''' so a missing registry value reads as "". A value that is not Base64 or was made with
        ''' another key throws.
        ''' </summary>
        Public Function Decrypt(ByVal EncryptedText As String, ByVal Key As String) As Byte()
            If String.IsNullOrWhiteSpace(EncryptedText) Then Return New Byte() {}
            Dim encBytes() As Byte = Convert.FromBase64String(EncryptedText)
            Using tdes As TripleDESCryptoServiceProvider = CreateProvider(Key)
                Return tdes.CreateDecryptor().TransformFinalBlock(encBytes, 0, encBytes.Length)
            End Using
        End Function

        ' The 16-byte MD5 hash of the key's ASCII bytes is the triple-DES key.
        Private Function CreateProvider(ByVal Key As String) As TripleDESCryptoServiceProvider
            Dim tdes As New TripleDESCryptoServiceProvider
            Using md5 As New MD5CryptoServiceProvider
                tdes.Key = md5.ComputeHash(Encoding.ASCII.GetBytes(If(Key, "")))
            End Using
            tdes.Mode = CipherMode.ECB
            tdes.Padding = PaddingMode.PKCS7
            Return tdes
        End Function

    End Class

End Namespace
