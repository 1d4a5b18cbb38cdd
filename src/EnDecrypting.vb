Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypts the saved history entries for the current user and stores them as base64 text.
''' The key is the user's own data protection key, not one written in the code.
''' </summary>
Friend Module EnDecrypting
    Public Function Encrypt(ByVal PlainText As String) As String
        Return Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(PlainText), Nothing, DataProtectionScope.CurrentUser))
    End Function

    Public Function Decrypt(ByVal EncryptedText As String) As String
        Return Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(EncryptedText), Nothing, DataProtectionScope.CurrentUser))
    End Function
End Module
