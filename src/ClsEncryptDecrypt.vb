Imports System.Security.Cryptography
Imports System.Text

Namespace Organizer
''' <summary>
''' Encrypts the SQL Server password that is kept in Organizer.ini, and decrypts it when the
''' connection is built.
''' </summary>
Public Class ClsEncryptDecrypt
    ''' <summary>
    ''' The key is the MD5 hash of a fixed string, which gives 16 bytes, and TripleDES accepts that
    ''' length as a two-part key; Encrypt and Decrypt both use it, so text made by one reads back
    ''' with the other.
    ''' </summary>
    Private Shared ReadOnly wb_Key As Byte() = New MD5CryptoServiceProvider().ComputeHash(Encoding.UTF8.GetBytes("Organizer.SqlServer"))

    Private Shared Function wf_Provider() As TripleDESCryptoServiceProvider
        Dim lo_Des As New TripleDESCryptoServiceProvider
        lo_Des.Key = wb_Key
        ' ECB mode takes no IV, so the ciphertext is all that has to be kept with the password.
        lo_Des.Mode = CipherMode.ECB
        Return lo_Des
    End Function

    Public Shared Function Encrypt(ByVal PlainText As String) As String
        Dim lb_Data As Byte() = Encoding.UTF8.GetBytes(PlainText)
        ' The result is Base64 text, so the encrypted bytes fit on one INI line.
        Return Convert.ToBase64String(wf_Provider().CreateEncryptor().TransformFinalBlock(lb_Data, 0, lb_Data.Length))
    End Function

    Public Shared Function Decrypt(ByVal CipherText As String) As String
        Dim lb_Data As Byte() = Convert.FromBase64String(CipherText)
        Return Encoding.UTF8.GetString(wf_Provider().CreateDecryptor().TransformFinalBlock(lb_Data, 0, lb_Data.Length))
    End Function
End Class
End Namespace
