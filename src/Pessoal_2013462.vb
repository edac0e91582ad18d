' Seeds ten salary levels in the Pessoal database. Each level gets a non-docente category (Docente
' 0) and a docente category (Docente 1), and each category gets one GrupoEscalao row and ten
' Escaloes pay steps. ChildRun stops first if the Versao table already holds this update's
' version. Otherwise, for each level, it refills one shared step list and calls
' CriaCategoriaProfissional twice with it. That routine walks a chain of lookups and inserts
' (category, then group, then steps) and reads each new key back by query before using it.
Imports System.Data
Imports SubSonic
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.BDShared
Imports InovarMais.Core.BDShared.Database
Imports InovarMais.Core.ConstantesBaseDados
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
''' <summary>
''' Like the other update classes here, this one implements IUpdateBD through the target database,
''' the version text and the creation stamp below.
''' </summary>
Friend Class Pessoal_2013462 : Inherits LorroTix.PessoalHelper
	Implements LorroTix.IUpdateBD

	'DATA DE ENVIO 2026.08.07

	Private _LogVersao As String = "Atualização 2013.462"

	Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Pessoal
		End Get
	End Property

	Public Overrides Function Version() As String
        ' ChildRun looks up this text in the Versao table, so two updates returning the same text
        ' would make the later one skip all of its work.
        Return "2013.462"

    End Function

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2026, 8, 7, 16, 40, 0)

		End Get

    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

		' Run passes pkEscola on to the inherited MotherRun and does nothing else; ChildRun below
		' is the override where this update's own steps live.
		MotherRun(pkEscola)

	End Sub

	Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

		Dim StrSql As String
		Dim dt As DataTable

		'==========================================
		'VERIFICAR SE O SCRIPT JÁ FOI COMPILADO
		'USAR SEMPRE QUE PRETENDA APENAS EXECUTAR 1 VEZ
		'CASO PRETENDA EXECUTAR SEMPRE COLOCAR EM COMENTÁRIOS
		'==========================================
		StrSql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
		' Any Versao row whose Ver matches this version means the script counts as applied, so
		' nothing below runs. GROUP BY only collapses duplicate keys.
		dt = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Version", Version()))
		If dt.Rows.Count > 0 Then Exit Sub
		'==========================================
		Dim LEscaloes As New List(Of Tuple(Of Integer, String, Integer, Double))
		'SCRIPT
		LEscaloes.Clear()

		'Nível 1
		LEscaloes.Add(Tuple.Create(1, "1", 0, 19000.0))
		' Each tuple is (Indice, Escalao label, Anos, Vencimento). In every level steps 1 to 4
		' rise by 18000 each, e.g. 19000, 37000, 55000, 73000 here.
		LEscaloes.Add(Tuple.Create(2, "2", 0, 37000.0))
		LEscaloes.Add(Tuple.Create(3, "3", 0, 55000.0))
		LEscaloes.Add(Tuple.Create(4, "4", 0, 73000.0))
		LEscaloes.Add(Tuple.Create(5, "5", 0, 91000.0))
		LEscaloes.Add(Tuple.Create(6, "6", 0, 136000.0))
		LEscaloes.Add(Tuple.Create(7, "7", 0, 158500.0))
		LEscaloes.Add(Tuple.Create(8, "8", 0, 185500.0))
		LEscaloes.Add(Tuple.Create(9, "9", 0, 217000.0))
		LEscaloes.Add(Tuple.Create(10, "10", 0, 253000.0))

		' Both calls of a level get the same list, so both categories receive identical steps.
		' CodME runs from -9700 to -9790 for non-docente and from -9800 to -9890 for docente, ten
		' apart per level; level III gives -9720 and -9820.
		CriaCategoriaProfissional(0, "Pessoal Não Docente Nivel I", "NvI", "Não Docente Nível I", 19000.0, LEscaloes, - 9700)
		CriaCategoriaProfissional(1, "Pessoal Docente Nivel I", "D-I", "Docente Nível I", 19000.0, LEscaloes, - 9800)


		'NVII
		LEscaloes.Clear()
		'Nível 2
		LEscaloes.Add(Tuple.Create(1, "1", 0, 21000.0))
		' Each level's step 1 is 2000 above the previous level's (19000 for level I, 21000 for
		' level II) and equals the VencimentoBase passed for that level.
		LEscaloes.Add(Tuple.Create(2, "2", 0, 39000.0))
		LEscaloes.Add(Tuple.Create(3, "3", 0, 57000.0))
		LEscaloes.Add(Tuple.Create(4, "4", 0, 75000.0))
		LEscaloes.Add(Tuple.Create(5, "5", 0, 96000.0))
		LEscaloes.Add(Tuple.Create(6, "6", 0, 138500.0))
		LEscaloes.Add(Tuple.Create(7, "7", 0, 161500.0))
		LEscaloes.Add(Tuple.Create(8, "8", 0, 189000.0))
		LEscaloes.Add(Tuple.Create(9, "9", 0, 221000.0))
		LEscaloes.Add(Tuple.Create(10, "10", 0, 257500.0))

		CriaCategoriaProfissional(0, "Pessoal Não Docente Nivel II", "NvII", "Não Docente Nível II", 21000.0, LEscaloes, - 9710)
		CriaCategoriaProfissional(1, "Pessoal Docente Nivel II", "D-II", "Docente Nível II", 21000.0, LEscaloes, - 9810)


		'NVIII
		LEscaloes.Clear()
		'Nível 3
		LEscaloes.Add(Tuple.Create(1, "1", 0, 23000.0))
		LEscaloes.Add(Tuple.Create(2, "2", 0, 41000.0))
		LEscaloes.Add(Tuple.Create(3, "3", 0, 59000.0))
		LEscaloes.Add(Tuple.Create(4, "4", 0, 77000.0))
		LEscaloes.Add(Tuple.Create(5, "5", 0, 101000.0))
		LEscaloes.Add(Tuple.Create(6, "6", 0, 141000.0))
		LEscaloes.Add(Tuple.Create(7, "7", 0, 164500.0))
		LEscaloes.Add(Tuple.Create(8, "8", 0, 192500.0))
		LEscaloes.Add(Tuple.Create(9, "9", 0, 225000.0))
		LEscaloes.Add(Tuple.Create(10, "10", 0, 262000.0))

		CriaCategoriaProfissional(0, "Pessoal Não Docente Nivel III", "NvIII", "Não Docente Nível III", 23000.0, LEscaloes, - 9720)
		CriaCategoriaProfissional(1, "Pessoal Docente Nivel III", "D-III", "Docente Nível III", 23000.0, LEscaloes, - 9820)


		' Clearing before refilling is required. The previous calls have already inserted from the
		' list, and any leftover tuples would be added to the next level's group as extra steps.
		LEscaloes.Clear()
		'Nível 4
		LEscaloes.Add(Tuple.Create(1, "1", 0, 25000.0))
		LEscaloes.Add(Tuple.Create(2, "2", 0, 43000.0))
		LEscaloes.Add(Tuple.Create(3, "3", 0, 61000.0))
		LEscaloes.Add(Tuple.Create(4, "4", 0, 79000.0))
		LEscaloes.Add(Tuple.Create(5, "5", 0, 106000.0))
		LEscaloes.Add(Tuple.Create(6, "6", 0, 143500.0))
		LEscaloes.Add(Tuple.Create(7, "7", 0, 167500.0))
		LEscaloes.Add(Tuple.Create(8, "8", 0, 196000.0))
		LEscaloes.Add(Tuple.Create(9, "9", 0, 229000.0))
		LEscaloes.Add(Tuple.Create(10, "10", 0, 266500.0))

		CriaCategoriaProfissional(0, "Pessoal Não Docente Nivel IV", "NvIV", "Não Docente Nível IV", 25000.0, LEscaloes, - 9730)
		CriaCategoriaProfissional(1, "Pessoal Docente Nivel IV", "D-IV", "Docente Nível IV", 25000.0, LEscaloes, - 9830)


		'Nível 5
		LEscaloes.Clear()
		LEscaloes.Add(Tuple.Create(1, "1", 0, 27000.0))
		LEscaloes.Add(Tuple.Create(2, "2", 0, 45000.0))
		LEscaloes.Add(Tuple.Create(3, "3", 0, 63000.0))
		LEscaloes.Add(Tuple.Create(4, "4", 0, 81000.0))
		LEscaloes.Add(Tuple.Create(5, "5", 0, 111000.0))
		LEscaloes.Add(Tuple.Create(6, "6", 0, 146000.0))
		LEscaloes.Add(Tuple.Create(7, "7", 0, 170500.0))
		LEscaloes.Add(Tuple.Create(8, "8", 0, 199500.0))
		LEscaloes.Add(Tuple.Create(9, "9", 0, 233000.0))
		LEscaloes.Add(Tuple.Create(10, "10", 0, 271000.0))

		CriaCategoriaProfissional(0, "Pessoal Não Docente Nivel V", "NvV", "Não Docente Nível V", 27000.0, LEscaloes, - 9740)
		CriaCategoriaProfissional(1, "Pessoal Docente Nivel V", "D-V", "Docente Nível V", 27000.0, LEscaloes, - 9840)


		'Nível 6
		LEscaloes.Clear()
		LEscaloes.Add(Tuple.Create(1, "1", 0, 29000.0))
		LEscaloes.Add(Tuple.Create(2, "2", 0, 47000.0))
		LEscaloes.Add(Tuple.Create(3, "3", 0, 65000.0))
		LEscaloes.Add(Tuple.Create(4, "4", 0, 83000.0))
		LEscaloes.Add(Tuple.Create(5, "5", 0, 116000.0))
		LEscaloes.Add(Tuple.Create(6, "6", 0, 148500.0))
		LEscaloes.Add(Tuple.Create(7, "7", 0, 173500.0))
		LEscaloes.Add(Tuple.Create(8, "8", 0, 203000.0))
		LEscaloes.Add(Tuple.Create(9, "9", 0, 237000.0))
		LEscaloes.Add(Tuple.Create(10, "10", 0, 275500.0))

		CriaCategoriaProfissional(0, "Pessoal Não Docente Nivel VI", "NvVI", "Não Docente Nível VI", 29000.0, LEscaloes, - 9750)
		CriaCategoriaProfissional(1, "Pessoal Docente Nivel VI", "D-VI", "Docente Nível VI", 29000.0, LEscaloes, - 9850)


		'Nível 7
		LEscaloes.Clear()
		LEscaloes.Add(Tuple.Create(1, "1", 0, 31000.0))
		LEscaloes.Add(Tuple.Create(2, "2", 0, 49000.0))
		LEscaloes.Add(Tuple.Create(3, "3", 0, 67000.0))
		LEscaloes.Add(Tuple.Create(4, "4", 0, 85000.0))
		LEscaloes.Add(Tuple.Create(5, "5", 0, 121000.0))
		LEscaloes.Add(Tuple.Create(6, "6", 0, 151000.0))
		LEscaloes.Add(Tuple.Create(7, "7", 0, 176500.0))
		LEscaloes.Add(Tuple.Create(8, "8", 0, 206500.0))
		LEscaloes.Add(Tuple.Create(9, "9", 0, 241000.0))
		LEscaloes.Add(Tuple.Create(10, "10", 0, 280000.0))

		CriaCategoriaProfissional(0, "Pessoal Não Docente Nivel VII", "NvVII", "Não Docente Nível VII", 31000.0, LEscaloes, - 9760)
		CriaCategoriaProfissional(1, "Pessoal Docente Nivel VII", "D-VII", "Docente Nível VII", 31000.0, LEscaloes, - 9860)


		'NT8
		LEscaloes.Clear()

		'Nível 8
		LEscaloes.Add(Tuple.Create(1, "1", 0, 33000.0))
		LEscaloes.Add(Tuple.Create(2, "2", 0, 51000.0))
		LEscaloes.Add(Tuple.Create(3, "3", 0, 69000.0))
		LEscaloes.Add(Tuple.Create(4, "4", 0, 87000.0))
		LEscaloes.Add(Tuple.Create(5, "5", 0, 126000.0))
		LEscaloes.Add(Tuple.Create(6, "6", 0, 153500.0))
		LEscaloes.Add(Tuple.Create(7, "7", 0, 179500.0))
		LEscaloes.Add(Tuple.Create(8, "8", 0, 210000.0))
		LEscaloes.Add(Tuple.Create(9, "9", 0, 245000.0))
		LEscaloes.Add(Tuple.Create(10, "10", 0, 284500.0))

		' The existence check matches CodME and Sigla together, so editing either value for a
		' level already applied would insert a second category instead of finding the first.
		CriaCategoriaProfissional(0, "Pessoal Não Docente Nivel VIII", "NVIII", "Não Docente Nível VIII", 33000.0, LEscaloes, - 9770)
		CriaCategoriaProfissional(1, "Pessoal Docente Nivel VIII", "DVIII", "Docente Nível VIII", 33000.0, LEscaloes, - 9870)


		'NT9 
		LEscaloes.Clear()

		'Nível 9
		LEscaloes.Add(Tuple.Create(1, "1", 0, 35000.0))
		LEscaloes.Add(Tuple.Create(2, "2", 0, 53000.0))
		LEscaloes.Add(Tuple.Create(3, "3", 0, 71000.0))
		LEscaloes.Add(Tuple.Create(4, "4", 0, 89000.0))
		LEscaloes.Add(Tuple.Create(5, "5", 0, 131000.0))
		LEscaloes.Add(Tuple.Create(6, "6", 0, 156000.0))
		LEscaloes.Add(Tuple.Create(7, "7", 0, 182500.0))
		LEscaloes.Add(Tuple.Create(8, "8", 0, 213500.0))
		LEscaloes.Add(Tuple.Create(9, "9", 0, 249000.0))
		LEscaloes.Add(Tuple.Create(10, "10", 0, 289000.0))

		CriaCategoriaProfissional(0, "Pessoal Não Docente Nivel IX", "NVIX", "Não Docente Nível IX", 35000.0, LEscaloes, - 9780)
		CriaCategoriaProfissional(1, "Pessoal Docente Nivel IX", "D-IX", "Docente Nível IX", 35000.0, LEscaloes, - 9880)


		'NT10
		LEscaloes.Clear()

		'Nível 10 
		LEscaloes.Add(Tuple.Create(1, "1", 0, 37000.0))
		' Steps 1 to 9 of level X repeat level I's steps 2 to 10 (37000 up to 253000); only step
		' 10, 293500, is new.
		LEscaloes.Add(Tuple.Create(2, "2", 0, 55000.0))
		LEscaloes.Add(Tuple.Create(3, "3", 0, 73000.0))
		LEscaloes.Add(Tuple.Create(4, "4", 0, 91000.0))
		LEscaloes.Add(Tuple.Create(5, "5", 0, 136000.0))
		LEscaloes.Add(Tuple.Create(6, "6", 0, 158500.0))
		LEscaloes.Add(Tuple.Create(7, "7", 0, 185500.0))
		LEscaloes.Add(Tuple.Create(8, "8", 0, 217000.0))
		LEscaloes.Add(Tuple.Create(9, "9", 0, 253000.0))
		LEscaloes.Add(Tuple.Create(10, "10", 0, 293500.0))


		CriaCategoriaProfissional(0, "Pessoal Não Docente Nivel X", "NVX", "Não Docente Nível X", 37000.0, LEscaloes, - 9790)
		CriaCategoriaProfissional(1, "Pessoal Docente Nivel X", "D-X", "Docente Nível X", 37000.0, LEscaloes, - 9890)


	End Sub

	''' <summary>
	''' Creates one category with its scale group and steps. It only inserts and never updates, and
	''' it stops at the first stage whose row already exists or whose new key cannot be read back.
	''' </summary>
	Private Sub CriaCategoriaProfissional(ByVal Docente As Integer, ByVal Grupo As String, ByVal SiglaCateg As String, ByVal NomeCategoria As String, ByVal VencimentoBase As Double, ByVal LEscaloes As List(Of Tuple(Of Integer, String, Integer, Double)), ByVal CodME As Integer)
		Dim StrSql As String
		Dim StrExec As String
		Dim dt As DataTable
		Dim PkCategoria As Integer
		Dim PkGrupoEscalao As Integer

		StrSql = "SELECT PK_CategoriaProfissional FROM CategoriaProfissional WHERE (CodME = @Codme) AND (Sigla = @Sigla) GROUP BY PK_CategoriaProfissional "
		dt = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Codme", CodME), SQL.Parameter("Sigla", SiglaCateg))
		' An existing category ends the call at once, so its group and steps are never checked or
		' completed here, even when they are absent.
		If dt.Rows.Count > 0 Then Return

		StrExec = "INSERT INTO CategoriaProfissional (SIGLA, CATEGORIA, Docente, CodME) VALUES (@Sigla, @Categoria, @Docente, @Codme)"
		' The result of SQL.X is not used, so the new key is read back below by repeating the same
		' lookup.
		SQL.X(BdItem.Pessoal, StrExec, SQL.Parameter("Sigla", SiglaCateg), SQL.Parameter("Categoria", NomeCategoria), SQL.Parameter("Docente", Docente), SQL.Parameter("Codme", CodME))

		' An empty Grupo leaves a bare category with no group or steps; every call in ChildRun
		' passes a non-empty one.
		If Grupo = "" Then Return

		' StrSql still holds the category query, so this re-reads the row just inserted; it has to
		' run before StrSql is reassigned below.
		dt = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Codme", CodME), SQL.Parameter("Sigla", SiglaCateg))
		If dt.Rows.Count = 0 Then Return

		' 0 is the default passed to Try, and a key of 0 ends the call before any group is
		' inserted.
		PkCategoria = dt.Rows(0).Try("PK_CategoriaProfissional", 0)
		If PkCategoria = 0 Then Return

		StrSql = "SELECT PK_GrupoEscalao FROM GrupoEscalao WHERE (IDCategoria = @Idcategoria) GROUP BY PK_GrupoEscalao"
		dt = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Idcategoria", PkCategoria))
		' This check is only reached for a category inserted in this call; a group already tied to
		' its key ends the chain.
		If dt.Rows.Count > 0 Then Return

		StrExec = "INSERT INTO GrupoEscalao (Pessoal, Grupo, Vencimento, IDGrupo, IDCategoria, Observacoes) VALUES (@Pessoal, @Grupo, @Vencimento, 0, @Idcategoria, '') "
		' Pessoal is 'D' when Docente is 1 and 'ND' for any other value. Vencimento takes the
		' level's base, e.g. 23000 for level III, and IDGrupo is always 0.
		SQL.X(BdItem.Pessoal, StrExec, SQL.Parameter("Pessoal", If(Docente = 1, "D", "ND")), SQL.Parameter("Grupo", Grupo), SQL.Parameter("Vencimento", VencimentoBase), SQL.Parameter("Idcategoria", PkCategoria))

		' StrSql now holds the GrupoEscalao query, so this reads back the group just inserted.
		dt = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Idcategoria", PkCategoria))
		If dt.Rows.Count = 0 Then Return

		PkGrupoEscalao = dt.Rows(0).Try("PK_GrupoEscalao", 0)
		If PkGrupoEscalao = 0 Then Return

		StrExec = "SELECT PK_Escaloes FROM Escaloes WHERE (IDGrupoEscalao = @IDGrupo) GROUP BY PK_Escaloes"
		dt = SQL.Q(BdItem.Pessoal, StrExec, SQL.Parameter("IDGrupo", PkGrupoEscalao))
		' Steps are only added to a group that has none, so the list is never merged into existing
		' steps.
		If dt.Rows.Count > 0 Then Return

		For Each Escalao In LEscaloes
			StrExec = "INSERT INTO Escaloes (IDGrupoEscalao, Escalao, Indice, Anos, Vencimento, Adicional, PosicaoRemuneratoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
			' @Escalao fills both Escalao and PosicaoRemuneratoria, and Adicional is fixed at 0.
			' The update's log text goes into CreatedBy and ModifiedBy, and GETDATE() sets both
			' stamps.
			StrExec &= "VALUES (@IDGrupo, @Escalao, @Indice, @Anos, @Vencimento, 0, @Escalao, GETDATE(), @Log, GETDATE(), @Log) "
			SQL.X(BdItem.Pessoal, StrExec, SQL.Parameter("IDGrupo", PkGrupoEscalao), SQL.Parameter("Indice", Escalao.Item1), SQL.Parameter("Escalao", Escalao.Item2), SQL.Parameter("Anos", Escalao.Item3), SQL.Parameter("Vencimento", Escalao.Item4), SQL.Parameter("Log", _LogVersao))
		Next
	End Sub

End Class
End Namespace
