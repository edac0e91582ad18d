' Stand-in for i9.Services.Encryption, written from this project's callers. The project hides a part of
' its connection strings behind these types; this stand-in holds no secret and decrypts nothing.
Imports System.Security.Cryptography

Namespace i9.Services.Encryption
    ''' <summary>The cipher settings the callers pass to AESEncryption. No key and no hidden text here.</summary>
    Public NotInheritable Class ConnectionStrings
        Private Sub New()
        End Sub
        Public Shared ReadOnly CipherKey As String = ""
        Public Shared ReadOnly CipherMode As CipherMode = CipherMode.CBC
        Public Shared ReadOnly CipherLength As Integer = 256
        Public Shared ReadOnly BlocksSize As Integer = 128
        Public Shared ReadOnly CipherPadding As PaddingMode = PaddingMode.PKCS7
        ''' <summary>Empty: so the callers replace the "cnninovaraz" placeholder by nothing.</summary>
        Public Shared ReadOnly CnnInovarAZ As String = ""
    End Class

    Public Class AESEncryption
        Public Sub New(key As String, mode As CipherMode, keyLength As Integer, blockSize As Integer, padding As PaddingMode)
        End Sub

        ''' <summary>An empty text gives an empty text; anything else is refused.</summary>
        Public Function Decrypt(text As String) As String
            If String.IsNullOrEmpty(text) Then Return ""
            Throw New NotSupportedException("The i9.Services stand-in cannot decrypt: it holds no key. Put the plain connection string in the configuration.")
        End Function
    End Class
End Namespace
