' Keeps professional-category and situation reference data in the personnel database current by
' running raw SQL against ConnString.Pessoal, using SQL.Q for lookups that return rows and SQL.X
' for writes. Both CriaCategoriaProfissionalDocente overloads check first and insert only when the
' lookup finds nothing, differing only in the key they check. Everything here compiles only when
' FULL is defined.
#If (FULL) Then
Imports InovarMais.Avaliacoes
Imports ServiceStack.OrmLite
Imports ServiceStack
Imports InovarMais.Core
Imports System.Data.SqlClient
Imports System.Web
Imports LorroTix.DAL
Imports LorroTix.SubSonicHelper
Imports System.Text.RegularExpressions
Imports LorroTix.DAL.GalmelioDbLinq
Imports i9.Services
Imports Newtonsoft.Json

Namespace LorroTix.DALPESSOAL
Partial Class ActualizacoesService

	Private Sub AlterarNomeSituacaoProfissionalAgrupamento()

		Dim query As String = ""

		' Fixed texts keyed by primary key, so rerunning leaves the same result.
		query = "UPDATE ME_Situacao_PD SET Situacao = 'Exerce Funções nesta Unidade Orgânica/Escola' WHERE (PK_SituacaoPD = 3) "
		SQL.X(ConnString.Pessoal, query, SQL.EmptyParam)

		query = "UPDATE ME_Situacao_PD SET Situacao = 'Exerce funções noutra Unidade Orgânica/Escola' WHERE (PK_SituacaoPD = 14) "
		SQL.X(ConnString.Pessoal, query, SQL.EmptyParam)

	End Sub

	Private Sub CriaCategoriaProfissionalDocente(ByVal ID As Integer, ByVal Sigla As String, ByVal Categoria As String, ByVal CodME As Integer)

		Dim query As String = ""

		query = "SELECT PK_CategoriaProfissional FROM CategoriaProfissional WHERE (PK_CategoriaProfissional = @ID) GROUP BY PK_CategoriaProfissional"
		Dim RsDN = SQL.Q(ConnString.Pessoal, query, SQL.Parameter("ID", ID))

		' The INSERT does not supply PK_CategoriaProfissional, so ID only decides whether to
		' insert.
		If RsDN.Rows.Count = 0 Then

			query = ""
			' Docente is stored as the literal -1 for each row created here.
			query = "INSERT INTO CategoriaProfissional (SIGLA, CATEGORIA, Docente, CodME) VALUES (@Sigla, @Categoria, -1, @CodME)"
			SQL.X(ConnString.Pessoal, query, SQL.Parameter("Sigla", Sigla), SQL.Parameter("Categoria", Categoria), SQL.Parameter("CodME", CodME))

		End If


	End Sub

	Public Sub CriaCategoriaProfissionalDocente(ByVal Sigla As String, ByVal Categoria As String, ByVal CodME As Integer)

		Dim query As String = ""

		' Keyed by CodME: repeated calls with the same CodME insert once and never update Sigla or
		' Categoria.
		query = "SELECT PK_CategoriaProfissional FROM CategoriaProfissional WHERE (CodME = @CodME) GROUP BY PK_CategoriaProfissional"
		Dim RsDN = SQL.Q(ConnString.Pessoal, query, SQL.Parameter("CodME", CodME))

		If RsDN.Rows.Count = 0 Then

			query = ""
			query = "INSERT INTO CategoriaProfissional (SIGLA, CATEGORIA, Docente, CodME) VALUES (@Sigla, @Categoria, -1, @CodME)"
			SQL.X(ConnString.Pessoal, query, SQL.Parameter("Sigla", Sigla), SQL.Parameter("Categoria", Categoria), SQL.Parameter("CodME", CodME))

		End If


	End Sub

End Class

End Namespace
#End If
