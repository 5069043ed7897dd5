Option Strict On
Option Explicit On

Public Class ClientSecurity

    Private Const g_short As String = "Autodesk TELLAVEL Client"

    ' Encrypts the account Id
    Public Function EncryptString(ByVal idToEncrypt As String) As String
        Dim sEncrypted As String = ""
        Try
            'Declare one instance of each necessary provider to do the encryption
            Dim objDESprovider As New System.Security.Cryptography.DESCryptoServiceProvider

            Dim destinationMemoryStream As New System.IO.MemoryStream
            '     Declare byte arrays to hold key and initialization vector
            Dim arrInitializationVector() As Byte = New Byte() {&HAB, &H34, &HEF, &H1, &H12, &HCD, &H78, &H56}
            Dim objCryptoStream As System.Security.Cryptography.CryptoStream
            Dim arrKey() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")
            Dim arrPlainString() As Byte = System.Text.Encoding.UTF8.GetBytes(idToEncrypt)
            ' Sets up the stream
            objCryptoStream = New System.Security.Cryptography.CryptoStream(destinationMemoryStream, _
                                                                            objDESprovider.CreateEncryptor(arrKey, arrInitializationVector), _
                                                                        System.Security.Cryptography.CryptoStreamMode.Write)
            objCryptoStream.Write(arrPlainString, 0, arrPlainString.Length)
            ' Writes the string to the crypto stream
            objCryptoStream.FlushFinalBlock()

            sEncrypted = Convert.ToBase64String(destinationMemoryStream.ToArray)
        Catch ex As Exception
            MsgBox(ex.Message & " Type: " & ex.GetType.ToString, , g_short)
        End Try
        Return sEncrypted
    End Function

    'Decrypts the account Id
    Public Function DecryptString(ByVal encryptedID As String) As String
        Dim sPlainText As String = ""
        Try

            '     Declare byte arrays to hold key and initialization vector
            Dim arrInitializationVector() As Byte = New Byte() {&HAB, &H34, &HEF, &H1, &H12, &HCD, &H78, &H56}
            'the key is present in both encrypt and decrypt function
            Dim arrKey() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")

            Dim cryptedString() As Byte

            Dim objDESprovider As New System.Security.Cryptography.DESCryptoServiceProvider

            Dim objMemoryStream As New System.IO.MemoryStream
            Dim objCryptoStream As System.Security.Cryptography.CryptoStream
            ' Sets up the stream

            cryptedString = Convert.FromBase64String(encryptedID)
            objCryptoStream = New System.Security.Cryptography.CryptoStream(objMemoryStream, objDESprovider.CreateDecryptor(arrKey, arrInitializationVector), System.Security.Cryptography.CryptoStreamMode.Write)


            ' Writes the string to the crypto stream
            objCryptoStream.Write(cryptedString, 0, cryptedString.Length)
            objCryptoStream.FlushFinalBlock()
            sPlainText = System.Text.Encoding.UTF8.GetString(objMemoryStream.ToArray)
        Catch ex As Exception
            MsgBox(ex.Message & " Type: " & ex.GetType.ToString, , g_short)
        End Try
        Return sPlainText
    End Function

End Class
