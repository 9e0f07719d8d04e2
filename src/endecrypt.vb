Imports System.Text
Imports System.Security.Cryptography

Module endecrypt


    ' Define the required encryption key and IV. 
    Private key() As Byte
    Private iv() As Byte
    Public TripleDes As TripleDES = TripleDES.Create()

    Public Function encrypt(ByRef decryptedText As String) As String
        Dim plainBytes() As Byte
        plainBytes = Encoding.Unicode.GetBytes(decryptedText)
        Dim objMemoryStream As New System.IO.MemoryStream
        Dim objCryptoStream As CryptoStream
        On Error GoTo ErrorHandler
        ' Create the encryption stream to write to.
        ' Define the required encryption key and IV.
        key = Encoding.Unicode.GetBytes("KEY_HERE")
        iv = Encoding.UTF8.GetBytes("87654321")
        objCryptoStream = New CryptoStream(objMemoryStream, TripleDes.CreateEncryptor(key, iv), CryptoStreamMode.Write)
        objCryptoStream.Write(plainBytes, 0, plainBytes.Length)
        objCryptoStream.FlushFinalBlock()
        Return System.Convert.ToBase64String(objMemoryStream.ToArray)
ErrorHandler:
888:    MsgBox("Encrypt:" & System.Reflection.MethodInfo.GetCurrentMethod.Name & "::" & Err.Description)
        Exit Function
    End Function
    Public Function decrypt(ByRef encryptedText As String) As String
        ' Define the required encryption key and IV.
        key = Encoding.Unicode.GetBytes("KEY_HERE")
        iv = Encoding.UTF8.GetBytes("87654321")
        Dim plainBytes() As Byte
        Dim encryptedBytes() As Byte
        encryptedBytes = System.Convert.FromBase64String(encryptedText)
        Dim objMemoryStream As New System.IO.MemoryStream

        Dim objCryptoStream As CryptoStream

        On Error GoTo ErrorHandler
        ' Create the encryption stream to write to.

        ' Decrypt the selected encrypted text.
        objCryptoStream = New CryptoStream(objMemoryStream, TripleDes.CreateDecryptor(key, iv), CryptoStreamMode.Write)
        objCryptoStream.Write(encryptedBytes, 0, encryptedBytes.Length)
        objCryptoStream.FlushFinalBlock()
        Return Encoding.Unicode.GetString(objMemoryStream.ToArray())
ErrorHandler:
888:    MsgBox("Decrypt:" & System.Reflection.MethodInfo.GetCurrentMethod.Name & "::" & Err.Description)
        Exit Function
    End Function


End Module
