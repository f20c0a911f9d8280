Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Symmetric encryption of the credentials kept in My.Settings and sent to the web API. The
''' result is base64 of a random IV followed by the AES-256-CBC cipher text.
''' </summary>
Public Module Crypto
    Private ReadOnly Key As Byte() = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes("ElneVo.Me client credentials"))

    Public Function Encrypt(ByVal Value As String) As String
        Using Cipher As Aes = Aes.Create()
            Cipher.Key = Key
            Cipher.GenerateIV()
            Dim Plain As Byte() = Encoding.UTF8.GetBytes(If(Value, ""))
            Return Convert.ToBase64String(Cipher.IV.Concat(Cipher.CreateEncryptor().TransformFinalBlock(Plain, 0, Plain.Length)).ToArray())
        End Using
    End Function

    ''' <summary>
    ''' An empty or missing value (a fresh install) decrypts to an empty string.
    ''' </summary>
    Public Function Decrypt(ByVal Value As String) As String
        If String.IsNullOrEmpty(Value) Then
            Return ""
        End If
        Dim Data As Byte() = Convert.FromBase64String(Value)
        Using Cipher As Aes = Aes.Create()
            Cipher.Key = Key
            Cipher.IV = Data.Take(16).ToArray()
            Return Encoding.UTF8.GetString(Cipher.CreateDecryptor().TransformFinalBlock(Data, 16, Data.Length - 16))
        End Using
    End Function

    ''' <summary>
    ''' The same encryption, escaped for a query string.
    ''' </summary>
    Public Function EncryptToUrl(ByVal Value As String) As String
        Return Uri.EscapeDataString(Encrypt(Value))
    End Function
End Module
