''' <summary>
''' Encrypts the report file for the tax office with AES; the key and IV come from the key string.
''' </summary>
Public Class EncryptDecryptFiles
    Public Sub EncryptFile(ByVal inFile As String, ByVal outFile As String, ByVal key As String)
        Dim keyBytes = Text.Encoding.UTF8.GetBytes(key)
        Using aes = Security.Cryptography.Aes.Create(),
              fIn = New IO.FileStream(inFile, IO.FileMode.Open, IO.FileAccess.Read),
              fOut = New IO.FileStream(outFile, IO.FileMode.Create)
            aes.Key = Security.Cryptography.SHA256.Create().ComputeHash(keyBytes)
            aes.IV = Security.Cryptography.MD5.Create().ComputeHash(keyBytes)
            Using cs = New Security.Cryptography.CryptoStream(fOut, aes.CreateEncryptor(), Security.Cryptography.CryptoStreamMode.Write)
                fIn.CopyTo(cs)
            End Using
        End Using
    End Sub
End Class
