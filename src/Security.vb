Imports System.Text

Imports System.Security.Cryptography

''' <summary>
''' Reduces a string to a fixed-length Base64 text of its MD5 digest.
''' </summary>
Public Module Security


    Public Function EncryptString(ByVal PlainTextString As String) As String

        Dim MD5hasher As New MD5CryptoServiceProvider
        Dim ByteArray1() As Byte
        Dim ByteArray2() As Byte

        ' Non-ASCII characters become '?' bytes, so differing inputs can match.
        ByteArray1 = ASCIIEncoding.ASCII.GetBytes(PlainTextString)

        ByteArray2 = MD5hasher.ComputeHash(ByteArray1)

        Dim S As String
        ' The 16-byte digest always gives 24 Base64 characters.
        S = Convert.ToBase64String(ByteArray2)

        Return S

    End Function

End Module
