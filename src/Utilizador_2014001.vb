' Turns stored Utilizador passwords into Base64 ciphertext from Encrypt. ChildRun stops unless
' some Password is under 24 characters, widens the column, then writes each row's encrypted value
' back by PK_Utilizador. Encrypt derives the key and IV afresh on each call, so equal passwords
' give equal ciphertext.
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Extensions.String
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Utilizador_2014001
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2014, 6, 3, 10, 8, 0)
		End Get
	End Property

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()

		' ============================================================================================================================
		'
		' Ao utilizar este script tenha em conta que, caso alguma password tenha menos que o minimo de caracteres exigidos na BD,
		'	o campo será alterado e todas as passwords serão encriptadas. Fica à responsabilidade do utilizador suprimir ficheiros de log se achar necessário
		'
		' ============================================================================================================================


		Using dt_verifica As DataTable = SQL.Q(BdItem.Utilizador_Gallerex, "select PK_Utilizador from Utilizador where len(Password) < 24", SQL.EmptyParam)
			' The 24-character threshold is the shortest possible Encrypt output: one 16-byte
			' Rijndael block Base64-encodes to 24 characters. If any row is shorter, every row
			' below is encrypted, including longer ones.
			If dt_verifica.Rows.Count = 0 Then Return 'As passwords já estão alteradas
		End Using

		' Widening must come before the updates because ciphertext is longer than the plain text.
		' For example, 9 characters become 18 UTF-16 bytes, which pad to 32 bytes and encode as 44
		' Base64 characters.
		AlterarTamanhoCampoNaTabela("Utilizador", "Password", BDs.DataType.VARCHAR_500)

		Dim dt As New DataTable
		dt.Columns.Add("ID", GetType(Integer))
		dt.Columns.Add("Login", GetType(String))
		dt.Columns.Add("Password", GetType(String))

		dt.AcceptChanges()


		Const querySelect As String = "SELECT * FROM Utilizador"

		Using dt_pass As DataTable = SQL.Q(BdItem.Utilizador_Gallerex, querySelect, SQL.EmptyParam)
			For Each dr As DataRow In dt_pass.Rows
				Dim id As Integer = dr.Try("PK_Utilizador", 0)
				Dim login As String = dr.Try("Login")
				Dim password As String = dr.Try("Password")

				dt.Rows.Add(id, login, password)

				SQL.X(BdItem.Utilizador_Gallerex, "UPDATE Utilizador SET Password = @password WHERE PK_Utilizador = " & id, SQL.Parameter("password", Encrypt(password)))
			Next
		End Using

	End Sub

	Public Overrides Function Version() As String
		Return "2014.001"
	End Function

#Region " Encrypt info "

	Private Shared Function GetSecretKey() As Rfc2898DeriveBytes
		Dim secretKey As String = "<SECRET_KEY>"
		' The salt is the ASCII text of the key string's GetHashCode value, so the key and IV both
		' follow from the string and that hash result.
		Dim saltValue() As Byte = Encoding.ASCII.GetBytes(secretKey.GetHashCode.ToString)
		Return New Rfc2898DeriveBytes(secretKey, saltValue)
	End Function

	Private Shared Function Encrypt(ByVal inputText As String) As String
		Using secretKey As Rfc2898DeriveBytes = GetSecretKey()
			Using rijndaelCipher As New RijndaelManaged
				' GetBytes continues one derived stream, so the first 32 bytes form the key and
				' the next 16 the IV; swapping the two calls would change both.
				Using encryptor As ICryptoTransform = rijndaelCipher.CreateEncryptor(secretKey.GetBytes(32), secretKey.GetBytes(16))
					Using memoryStream As New MemoryStream()
						Using cryptoStream As New CryptoStream(memoryStream, encryptor, CryptoStreamMode.Write)
							Dim plainText() As Byte = System.Text.Encoding.Unicode.GetBytes(inputText)
							cryptoStream.Write(plainText, 0, plainText.Length)
							' FlushFinalBlock writes the padded last block; reading memoryStream
							' before it would lose that block.
							cryptoStream.FlushFinalBlock()
							Dim cipherBytes() As Byte = memoryStream.ToArray()
							memoryStream.Close()
							cryptoStream.Close()
							Return Convert.ToBase64String(cipherBytes)
						End Using
					End Using
				End Using
			End Using
		End Using
	End Function

#End Region
End Class
End Namespace
