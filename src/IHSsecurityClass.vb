Imports System
Imports System.IO
Imports System.Text
Imports System.Security
Imports System.Security.Cryptography

Public Class IHSsecurityClass

    ''' <summary>
    ''' Rebuilt from the caller's key on every Encrypt or Decrypt call, so calls share this field
    ''' but not a key.
    ''' </summary>
    Private key() As Byte = {}
    ''' <summary>
    ''' Fixed initialization vector used by both methods; a ciphertext decrypts only with the same
    ''' vector it was made with.
    ''' </summary>
    Private IV As Byte() = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}

    ''' <summary>
    ''' Reverses Encrypt, turning Base64 text into UTF-8 text under the same key. Empty input exits
    ''' without a value, so the caller gets Nothing; any decoding or decryption exception returns
    ''' "ERR".
    ''' </summary>
    Public Function Decrypt(ByVal stringToDecrypt As String, ByVal sEncryptionKey As String) As String
        '-----place any illegal strings into encrypted return with a "+" instead of the string character
        '-----you have to do this or DEcrypt routine throws an error.
        If ((stringToDecrypt = "") Or (stringToDecrypt = Nothing)) Then
            stringToDecrypt = ""
            Exit Function
        End If

        Dim n As Long

Start:
        ' Base64 uses "+" but never a space, so each space is changed back to "+" one at a time
        ' until none remain.
        n = InStr(stringToDecrypt, " ")
        If (n > 0) Then
            Mid$(stringToDecrypt, n, 1) = "+"
            GoTo Start
        End If

        Try

            Dim inputByteArray(stringToDecrypt.Length) As Byte
            ' DES takes an 8-byte key, so only the first 8 characters are used. A key whose UTF-8
            ' form is not exactly 8 bytes makes creating the decryptor throw, which returns "ERR".
            key = System.Text.Encoding.UTF8.GetBytes(Left$(sEncryptionKey, 8))
            Dim des As New DESCryptoServiceProvider()
            inputByteArray = Convert.FromBase64String(stringToDecrypt)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateDecryptor(key, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Dim textEncoding As System.Text.Encoding = System.Text.Encoding.UTF8
            Return textEncoding.GetString(ms.ToArray())

        Catch ex As Exception
            Return "ERR"
        End Try

    End Function

    ''' <summary>
    ''' Empty input returns Nothing. Failures return "Encryption failure: " plus the exception
    ''' message, which is not Base64 and cannot be decrypted.
    ''' </summary>
    Public Function Encrypt(ByVal stringToEncrypt As String, ByVal SEncryptionKey As String) As String
        If ((stringToEncrypt = "") Or (stringToEncrypt = Nothing)) Then
            stringToEncrypt = ""
            Exit Function
        End If

        Try
            key = System.Text.Encoding.UTF8.GetBytes(Left$(SEncryptionKey, 8))
            Dim des As New DESCryptoServiceProvider()
            Dim inputByteArray() As Byte
            inputByteArray = Encoding.UTF8.GetBytes(stringToEncrypt)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateEncryptor(key, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Return Convert.ToBase64String(ms.ToArray())
        Catch ex As System.Exception
            Return "Encryption failure: " & ex.Message
        End Try

    End Function
End Class
