Imports System.Security.Cryptography
Imports System.Text
Imports System.IO

''' <summary>
''' Shared helpers that encrypt a string to Base64 and decrypt it again, using a key derived from a
''' passphrase.
''' </summary>
Public Class Crypt

    Public Shared Function Encrypt_String(ByVal str_Inhalt As String, ByVal str_Key As String) As String

        Dim rijndel As New RijndaelManaged
        Dim md5 As New MD5CryptoServiceProvider

        Dim aesKey() As Byte
        ' The key is the MD5 hash of the UTF-8 passphrase, which is 16 bytes, so Rijndael runs
        ' with a 128-bit key. Decrypt_String must derive it the same way.
        aesKey = md5.ComputeHash(Encoding.UTF8.GetBytes(str_Key))
        md5.Clear()

        rijndel.Key = aesKey
        rijndel.GenerateIV()
        Dim IV() As Byte = rijndel.IV
        Dim mem As New MemoryStream
        ' A fresh random IV is generated on every call and written unencrypted as the first bytes
        ' of the output. Decrypt_String reads it back from there, and the same text and key give a
        ' different result each time.
        mem.Write(IV, 0, IV.Length)
        Dim crStream As New CryptoStream(mem, rijndel.CreateEncryptor, CryptoStreamMode.Write)
        Dim strBytes() As Byte
        strBytes = Encoding.UTF8.GetBytes(str_Inhalt)

        crStream.Write(strBytes, 0, strBytes.Length)

        ' FlushFinalBlock writes the padded last block, so it must run before mem.ToArray.
        crStream.FlushFinalBlock()
        Dim tmp() As Byte
        tmp = mem.ToArray

        str_Inhalt = Convert.ToBase64String(tmp)

        crStream.Close()
        rijndel.Clear()

        Return str_Inhalt

    End Function

    Public Shared Function Decrypt_String(ByVal str_Inhalt As String, ByVal str_Key As String) As String

        Dim rijndel As New RijndaelManaged
        ' The value 16 matches the default 128-bit Rijndael block size, which is the length of the
        ' IV that Encrypt_String prepends.
        Dim ivLength As Integer = 16
        Dim md5 As New MD5CryptoServiceProvider

        Dim aesKey() As Byte
        aesKey = md5.ComputeHash(Encoding.UTF8.GetBytes(str_Key))
        md5.Clear()

        Dim tmp() As Byte
        tmp = Convert.FromBase64String(str_Inhalt)

        Dim mem As New MemoryStream(tmp)
        Dim IV(15) As Byte

        mem.Read(IV, 0, ivLength)
        rijndel.IV = IV
        rijndel.Key = aesKey

        Dim crStream As New CryptoStream(mem, rijndel.CreateDecryptor, CryptoStreamMode.Read)
        ' The buffer holds the ciphertext length plus one byte, because VB array bounds are upper
        ' indices. Decrypted data is never longer than that. bytesRead limits the decoding to the
        ' bytes this one Read returned.
        Dim bytes(CInt(mem.Length - ivLength)) As Byte
        Dim bytesRead As Integer = crStream.Read(bytes, 0, bytes.Length)
        str_Inhalt = Encoding.UTF8.GetString(bytes, 0, bytesRead)

        crStream.Close()
        rijndel.Clear()

        Return str_Inhalt
    End Function

End Class
