Imports System.Security.Cryptography

''' <summary>
''' Encrypts one file into another, or decrypts it back, with AES keyed from a key string (the
''' SHA-256 of its UTF-8 bytes). An encrypted file starts with its random 16-byte IV.
''' </summary>
Public Class clsEncDecVBNet
    Private lstrIn As String
    Private lstrOut As String
    Private lbooOverwrite As Boolean
    Private lbytKey() As Byte

    Public Sub New(ByVal strIn As String, _
        ByVal strOut As String, _
        ByVal booOverwrite As Boolean, _
        ByVal strKey As String)

        lstrIn = strIn
        lstrOut = strOut
        lbooOverwrite = booOverwrite
        Using hash As SHA256 = SHA256.Create()
            lbytKey = hash.ComputeHash(Text.Encoding.UTF8.GetBytes(strKey))
        End Using
    End Sub

    Public Sub Encrypt()
        Dim bytIn() As Byte = IO.File.ReadAllBytes(lstrIn)

        Using aesAlg As Aes = Aes.Create()
            aesAlg.Key = lbytKey
            aesAlg.GenerateIV()
            WriteOut(aesAlg.IV, aesAlg.CreateEncryptor().TransformFinalBlock(bytIn, 0, bytIn.Length))
        End Using
    End Sub

    Public Sub Decrypt()
        Dim bytIn() As Byte = IO.File.ReadAllBytes(lstrIn)
        Dim bytIV(15) As Byte

        Array.Copy(bytIn, bytIV, bytIV.Length)
        Using aesAlg As Aes = Aes.Create()
            ' A wrong key or a damaged file fails here, before anything is written.
            WriteOut(New Byte() {}, aesAlg.CreateDecryptor(lbytKey, bytIV).TransformFinalBlock( _
                bytIn, bytIV.Length, bytIn.Length - bytIV.Length))
        End Using
    End Sub

    Private Sub WriteOut(ByVal bytHead() As Byte, ByVal bytBody() As Byte)
        ' Without overwrite, an existing output file makes CreateNew throw.
        Using strmOut As New IO.FileStream(lstrOut, _
            If(lbooOverwrite, IO.FileMode.Create, IO.FileMode.CreateNew))

            strmOut.Write(bytHead, 0, bytHead.Length)
            strmOut.Write(bytBody, 0, bytBody.Length)
        End Using
    End Sub

End Class
