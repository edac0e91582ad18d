' Base class for versioned update steps run against the Gallerex database. A subclass supplies
' ChildRun and Version, and callers go through MotherRun. MotherRun runs ChildRun only when that
' version is not yet stored in D_Versao for the current school key, and records the version
' afterwards. The school key and a lazily loaded set of recorded versions are shared by all
' subclasses and used by both the lookup and the insert. The schema helpers act only when the
' table or column is not already in the target state, so running a step again leaves the schema
' unchanged.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
	Friend MustInherit Class GallerexHelper
		''' <summary>
		''' School key used by both the D_Versao query and the D_Versao insert. MotherRun assigns it
		''' before either of them runs, and it is concatenated into the SQL text as a number.
		''' </summary>
		Private Shared _pkEscola As Integer
		Protected Const BD_GALLEREX As BdItem = BdItem.Gallerex
		Protected Const BD_SAS As BdItem = BdItem.Gallerex
		''' <summary>
		''' The cache is shared by every subclass. It is filled on the first version lookup for the
		''' school key current at that moment, and MotherRun drops it when the school changes.
		''' </summary>
		Private Shared Versoes As HashSet(Of String)

		Public MustOverride Sub ChildRun(ByVal pkEscola As Integer)
		Public MustOverride Function Version() As String

		Public Sub MotherRun(ByVal pkEscola As Integer)
			' A different key makes the cached set stale, so the next lookup reloads the versions
			' for the new school. Calls with the same key keep the cached set.
			If pkEscola <> _pkEscola Then Versoes = Nothing
			_pkEscola = pkEscola
			' If the version is already recorded for this school, ChildRun is skipped, so each
			' step runs at most once per school.
			If VerificaVersaoJaExiste(Version) Then Return
			ChildRun(pkEscola)
			' The version is written only after ChildRun returns. If ChildRun throws, nothing is
			' recorded and the step runs again on the next call.
			GravaVersao(Version)
		End Sub

		''' <summary>
		''' Places the Version text into the {0} slot, for example giving "INOVAR+AZ GALLEREX
		''' 2009.169".
		''' </summary>
		Public Function By() As String
			Return "INOVAR+AZ GALLEREX {0}".FormatWith(Version)
		End Function

		''' <summary>
		''' Returns False without changes when the table exists. Otherwise it creates the table with
		''' an identity primary key, then each schema entry as a "name type" pair in dictionary
		''' order, then six audit columns, and returns True.
		''' </summary>
		Public Shared Function CriaTabela(ByVal tabela As String, ByVal schema As Dictionary(Of String, String), ByVal Optional identityName As String = "") As Boolean
			If VerificaExisteTabela(tabela) Then Return False

			Dim pkName As String = identityName

			' With no identity name given, the key name comes from the table name minus its first
			' segment. "SE_Teste" gives prefix "SE_" and key "PK_Teste". Replace removes every
			' occurrence of the prefix. A name with no underscore, such as "Teste", gives prefix
			' "Teste_", which is not found, so the key is "PK_Teste".
			Select Case pkName
				Case = "" : Dim prefix As String = Split(tabela, "_")(0) & "_" : pkName = "PK_" & Replace(tabela, prefix, "")
			End Select

			Dim query As String = "CREATE TABLE [dbo].[" & tabela & "] (" & pkName & " INT IDENTITY PRIMARY KEY"
			For Each kvp As KeyValuePair(Of String, String) In schema
				query &= ", " & kvp.Key & " " & kvp.Value
			Next

			query &= ", CreatedOn DATETIME NULL, CreatedBy VARCHAR(250) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(250) NULL, DeletedOn DATETIME NULL, DeletedBy VARCHAR(250) NULL)"
			SQL.X(BD_GALLEREX, query, SQL.EmptyParam)
			Return True
		End Function

		''' <summary>
		''' Matches base tables by name only, in any schema.
		''' </summary>
		Public Shared Function VerificaExisteTabela(ByVal table As String) As Boolean
			Dim query As String = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = @table)"
			Return SQL.Q(BD_GALLEREX, query, SQL.Parameter("table", table)).Rows.Count > 0
		End Function

		Public Sub AlteraNomeTabela(ByVal tabela As String, ByVal novoNome As String)
			' Does nothing when the source table is missing or the target name is taken, so
			' repeated calls are harmless.
			If Not VerificaExisteTabela(tabela) OrElse VerificaExisteTabela(novoNome) Then Return
			SQL.X(BD_GALLEREX, "EXEC sp_rename @tabela, @novoNome", SQL.Parameter("tabela", tabela), SQL.Parameter("novoNome", novoNome))

		End Sub

		''' <summary>
		''' Keeps the data by renaming the table instead of dropping it. If "X_unused" is taken,
		''' underscores are appended until a free name appears: "X_unused_", then "X_unused__".
		''' </summary>
		Private Sub EliminaTabela(ByVal tabela As String)
			If Not VerificaExisteTabela(tabela) Then Return
			Dim nomeNovo As String = tabela & "_unused"
			While VerificaExisteTabela(nomeNovo)
				nomeNovo &= "_"
			End While
			AlteraNomeTabela(tabela, nomeNovo)
		End Sub

		Private Shared Sub GravaVersao(ByVal versao As String)
			' Checking again prevents a duplicate D_Versao row for the same school and version.
			If VerificaVersaoJaExiste(versao) Then Return
			SQL.X(BD_GALLEREX, "INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & _pkEscola & ", @versao, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')", SQL.Parameter("versao", versao))
			' Versoes is non-null here because the check above loaded it through GetVersoes.
			' Adding the version keeps the cache in step with the table without another query.
			Versoes.Add(versao)
		End Sub

		Private Shared Function GetVersoes() As HashSet(Of String)
			' The set is loaded from D_Versao once per school key and reused until MotherRun
			' clears it.
			If Versoes IsNot Nothing Then Return Versoes

			Dim versoes_DB As DataTable = SQL.Q(BD_GALLEREX, "SELECT Versao FROM D_Versao WHERE FK_Escola = " & _pkEscola & "", SQL.EmptyParam)
			Versoes = New HashSet(Of String)

			For Each row As DataRow In versoes_DB.Rows
				' Column 0 is Versao, the only selected column.
				Versoes.Add(row(0))
			Next

			Return Versoes
		End Function

		Public Shared Function VerificaVersaoJaExiste(ByVal version As String) As Boolean
			Return GetVersoes().Contains(version)
		End Function

		Public Sub AlteraNomeCampoNaTabela(ByVal tabela As String, ByVal campoAntigo As String, ByVal campoNovo As String)
			' Skips when the old column is missing or the new name already exists. sp_rename takes
			' the column as "table.column" together with the 'COLUMN' type.
			If VerificaExisteCampoTabela(tabela, campoAntigo) = False OrElse VerificaExisteCampoTabela(tabela, campoNovo) = True Then Return
			Dim columnName As String = tabela & "." & campoAntigo
			SQL.X(BD_GALLEREX, "EXEC sp_rename @objName, @campoNovo, 'COLUMN'", SQL.Parameter("objName", columnName), SQL.Parameter("campoNovo", campoNovo))
		End Sub

		Public Function VerificaExisteCampoTabela(ByVal nomeTabela As String, ByVal campo As String) As Boolean
			' A missing table returns False before the column query runs.
			If VerificaExisteTabela(nomeTabela) = False Then Return False

			Const existeCampo As String = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME = @nomeTabela) AND (COLUMN_NAME = @campo)"
			Using dt As DataTable = SQL.Q(BD_GALLEREX, existeCampo, SQL.Parameter("nomeTabela", nomeTabela), SQL.Parameter("campo", campo))
				Return dt.Rows.Count > 0
			End Using
		End Function

		''' <summary>
		''' Returns False when the column exists, which lets callers tell whether this run created
		''' it. The default value is placed into the UPDATE as raw SQL text, so text defaults must
		''' carry their own quotes, as "''" does. Only NULL cells are filled.
		''' </summary>
		Public Function CriaCampo(ByVal campo As String, ByVal tabela As String, ByVal tipo As String, Optional ByVal defaultValue As Object = Nothing) As Boolean
			If VerificaExisteCampoTabela(tabela, campo) Then Return False
			SQL.X(BD_GALLEREX, "ALTER TABLE " & tabela & " ADD " & campo & " " & tipo, SQL.EmptyParam)

			If defaultValue Is Nothing Then Return True

			' For example, with tabela M_Encargo, campo FK_X and default "0", the statement
			' becomes "UPDATE M_Encargo SET FK_X = 0 WHERE FK_X IS NULL".
			Dim updateQuery As String = "UPDATE {0} SET {1} = {2} WHERE {1} IS NULL"
			SQL.X(BD_GALLEREX, updateQuery.FormatWith(tabela, campo, defaultValue), 120, New List(Of SqlParameter))

			Return True
		End Function

		Public Sub AlterarTamanhoCampoNaTabela(ByVal nomeTabela As String, ByVal nomeCampo As String, ByVal tamanho As String)
			If VerificaExisteCampoTabela(nomeTabela, nomeCampo) = False Then Return
			' The comparison is upper-case on both sides. A varchar column of length 100 reads as
			' "VARCHAR(100)" and matches "varchar(100)", so nothing is altered. Any extra text
			' such as " NULL" makes the values differ, and the ALTER runs.
			Select Case Me.DaTipoColuna(nomeTabela, nomeCampo)
				Case tamanho.ToUpper : Return
			End Select

			Dim query As String = "ALTER TABLE " & nomeTabela & " ALTER COLUMN " & nomeCampo & " " & tamanho
			SQL.X(BD_GALLEREX, query, 60, New List(Of SqlParameter))
		End Sub

		Public Function DaTipoColuna(ByVal tabela As String, ByVal coluna As String) As String
			If VerificaExisteCampoTabela(tabela, coluna) = False Then Return ""

			Dim resultado As Object = ""

			Const query As String = "SELECT data_type 'Tipo', character_maximum_length 'Maximum Length' FROM information_schema.columns WHERE table_name = @tabela AND column_name = @coluna"
			Using dt As DataTable = SQL.Q(BD_GALLEREX, query, SQL.Parameter("tabela", tabela), SQL.Parameter("coluna", coluna))
				If dt.Rows.Count = 0 Then Return ""

				Dim row As DataRow = dt.Rows(0)

				resultado = row("Tipo")
				' Only types that report a maximum length get the "(n)" suffix, so INT gives
				' "INT". SQL Server reports -1 for max-length types, which gives "(-1)".
				If Not row("Maximum Length") Is DBNull.Value Then resultado &= "(" & row("Maximum Length") & ")"

				Return resultado.ToString.ToUpper
			End Using
		End Function

		Public Sub EliminaCampo(ByVal campo As String, ByVal tabela As String)
			If VerificaExisteCampoTabela(tabela, campo) = False Then Return
			Dim removeField As String = "ALTER TABLE " & tabela & " DROP COLUMN " & campo
			SQL.X(BD_GALLEREX, removeField, SQL.EmptyParam)
		End Sub

		''' <summary>
		''' Joins the values and any extra raw text into an SQL IN list. {12, 57} becomes "(12,
		''' 57)". An empty input with no extra text gives "(-1)". An empty input with extra "9"
		''' gives ", 9", of length 3, so the result is "(9)".
		''' </summary>
		Public Function BuildIN(ByVal values As IEnumerable, Optional ByVal valuesToInclude As String = "") As String
			Dim inString As String = ""
			For Each value As Object In values
				inString &= ", " & value
			Next

			If valuesToInclude <> "" Then inString &= ", " & valuesToInclude
			If inString.Length < 3 Then Return "(-1)"
			Return "(" & inString.Substring(2) & ")"
		End Function

		''' <summary>
		''' Splits the list into consecutive chunks of at most count items. With 4500 items and
		''' 2000, it gives 2000, 2000 and 500 items. An empty input gives no chunks.
		''' </summary>
		Public Function GetSplittedList(Of T)(ByVal list As IEnumerable(Of T), Optional ByVal count As Integer = 2000) As List(Of List(Of T))
			Dim list_cheio As List(Of T) = list.ToList
			Dim lists As New List(Of List(Of T))

			For i As Integer = 0 To list_cheio.Count - 1 Step count
				Dim newCount As Integer = {count, list_cheio.Count - i}.Min
				lists.Add(list_cheio.GetRange(i, newCount))
			Next

			Return lists
		End Function

	End Class
End Namespace
