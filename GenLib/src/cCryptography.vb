Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Public Class cCryptography
    'method for hashing passwords
    Public Function HashText(ByVal TextToHash As String) As String
        ' Gives the Base64 SHA-1 digest of the UTF-8 text: 20 bytes, always 28 characters, so
        ' equal inputs give equal strings that can be compared.
        Dim sha As New SHA1CryptoServiceProvider
        Dim bytesToHash() As Byte
        Dim bytesHashed() As Byte
        'put string in BytesHashed
        bytesToHash = Encoding.UTF8.GetBytes(TextToHash)
        'hash with hash algorythm
        bytesHashed = sha.ComputeHash(bytesToHash)
        'clear the hash object
        sha.Clear()
        'convert the hashed bytes back to a string
        Return Convert.ToBase64String(bytesHashed)
    End Function
    'method to encrypt text by DES
    Public Function EncryptString(ByVal Value As String, _
    ByVal Key As String, ByVal IV As String) As String
        Dim DES As New DESCryptoServiceProvider
        Dim ct As ICryptoTransform
        Dim MS As MemoryStream
        Dim CS As CryptoStream
        Dim byt() As Byte

        ' Key and IV are cut or space-padded to 8 characters; DES needs 8 bytes for each, so they
        ' must be ASCII for UTF-8 to give exactly 8 bytes.
        ct = DES.CreateEncryptor( _
            Encoding.UTF8.GetBytes(GetStringForKey(Key, 8)), _
            Encoding.UTF8.GetBytes(GetStringForKey(IV, 8)))
        byt = Encoding.UTF8.GetBytes(Value)
        MS = New MemoryStream

        CS = New CryptoStream(MS, ct, CryptoStreamMode.Write)

        CS.Write(byt, 0, byt.Length)
        ' Writes the padded final block; MS.ToArray still works after Close.
        CS.FlushFinalBlock()
        CS.Close()
        Return Convert.ToBase64String(MS.ToArray)
    End Function
    Public Function DecryptString(ByVal Value As String, _
    ByVal Key As String, ByVal IV As String) As String

        Dim DES As New DESCryptoServiceProvider
        Dim ct As ICryptoTransform
        Dim MS As MemoryStream
        Dim CS As CryptoStream
        Dim byt() As Byte

        ct = DES.CreateDecryptor( _
            Encoding.UTF8.GetBytes(GetStringForKey(Key, 8)), _
            Encoding.UTF8.GetBytes(GetStringForKey(IV, 8)))
        ' Value must be Base64 produced by EncryptString with the same key and IV; other input
        ' throws here or at FlushFinalBlock.
        byt = Convert.FromBase64String(Value)
        MS = New MemoryStream

        CS = New CryptoStream(MS, ct, CryptoStreamMode.Write)

        CS.Write(byt, 0, byt.Length)
        CS.FlushFinalBlock()
        CS.Close()

        Return Encoding.UTF8.GetString(MS.ToArray)
    End Function
    Public Function GetStringForKey( _
    ByVal value As String, ByVal chars As Integer) As String
        ' E.g. ("abc", 8) gives "abc" plus five spaces and ("abcdefghij", 8) gives "abcdefgh", so
        ' keys that share their first 8 characters act the same.
        If value.Length >= chars Then
            Return value.Substring(0, chars)
        Else
            Return value & Space(chars - value.Length)
        End If
    End Function
End Class
