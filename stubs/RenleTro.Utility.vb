' Stand-in for the maker's RenleTro.Utility library, which no registry serves: the password hash.
Imports System.Security.Cryptography
Imports System.Text

Namespace RenleTro.Utility

    Public NotInheritable Class Security
        ''' <summary>
        ''' The Base64 text of the SHA-256 hash of the text's UTF-8 bytes.
        ''' </summary>
        Public Shared Function EncryptStringSHA256(text As String) As String
            Using sha As SHA256 = SHA256.Create()
                Return Convert.ToBase64String(sha.ComputeHash(Encoding.UTF8.GetBytes(text)))
            End Using
        End Function
    End Class

End Namespace
