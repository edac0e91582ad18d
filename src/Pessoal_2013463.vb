' Adds a docente scale group with fifteen pay positions to the category whose key is 344, unless
' Versao already records this update's version. ChildRun builds a list of (Indice, Vencimento,
' position text) tuples and passes it to CriaTabelaEscaloesCategoriaDocente, with the first
' tuple's Vencimento as the group base. That routine inserts the GrupoEscalao row, reads its key
' back and inserts one Escaloes row per tuple.
Imports System.Data
Imports SubSonic
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.BDShared
Imports InovarMais.Core.BDShared.Database
Imports InovarMais.Core.ConstantesBaseDados
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013463 : Inherits LorroTix.PessoalHelper
	Implements LorroTix.IUpdateBD

	'DATA DE ENVIO 2026.08.13

	Private _LogVersao As String = "Atualização 2013.463"

	Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Pessoal
		End Get
	End Property

	Public Overrides Function Version() As String
        Return "2013.463"

    End Function

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2026, 8, 13, 12, 0, 0)

		End Get

    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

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
		dt = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Version", Version()))
		If dt.Rows.Count > 0 Then Exit Sub
		'==========================================

		Dim LEscaloes As New List(Of Tuple(Of Integer, Double, String))

		' Tuples are (Indice, Vencimento, PosicaoRemuneratoria text). Indices rise from 83 to 156
		' and Vencimento rises with them; for example, Indice 106 pays 1203.69.
		LEscaloes.Add(Tuple.Create(83, 1000.09, "6 e 7"))
		LEscaloes.Add(Tuple.Create(87, 1035.63, "7"))
		LEscaloes.Add(Tuple.Create(93, 1082.85, "8 e 9"))
		LEscaloes.Add(Tuple.Create(99, 1138.63, "9 e 10"))
		LEscaloes.Add(Tuple.Create(106, 1203.69, "10 e 11"))
		LEscaloes.Add(Tuple.Create(107, 1212.99, "10 e 11"))
		LEscaloes.Add(Tuple.Create(109, 1231.57, "10 e 11"))
		LEscaloes.Add(Tuple.Create(112, 1259.46, "11 e 12"))
		LEscaloes.Add(Tuple.Create(120, 1333.81, "12 e 13"))
		LEscaloes.Add(Tuple.Create(126, 1389.59, "13 e 14"))
		LEscaloes.Add(Tuple.Create(131, 1436.06, "14 e 15"))
		LEscaloes.Add(Tuple.Create(136, 1482.54, "15 e 16"))
		LEscaloes.Add(Tuple.Create(141, 1529.02, "16 e 17"))
		LEscaloes.Add(Tuple.Create(151, 1621.97, "18 e 19"))
		LEscaloes.Add(Tuple.Create(156, 1668.45, "19 e 20"))

		' The base passed in is the first tuple's Vencimento, 1000.09. The list must therefore not
		' be empty, and reordering it changes the group's base.
		CriaTabelaEscaloesCategoriaDocente(344, "Docente do nível 2", LEscaloes(0).Item2, LEscaloes)

	End Sub

	''' <summary>
	''' This routine expects the category row to exist already and never creates one. It checks for
	''' an existing group but not for existing steps.
	''' </summary>
	Private Sub CriaTabelaEscaloesCategoriaDocente(ByVal IDCategoria As Integer, ByVal Grupo As String, ByVal VencimentoBase As Double, ByVal LEscaloes As List(Of Tuple(Of Integer, Double, String)))
		Dim StrSql As String
		Dim dt As DataTable
		Dim PkGrupoEscalao As Integer

		StrSql = "SELECT PK_GrupoEscalao FROM GrupoEscalao WHERE (IDCategoria = @Idcategoria) GROUP BY PK_GrupoEscalao"
		dt = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Idcategoria", IDCategoria))
		' A group already tied to IDCategoria ends the call, so the steps cannot be added twice
		' through this routine.
		If dt.Rows.Count > 0 Then Return

		StrSql = "INSERT INTO GrupoEscalao (Pessoal, Grupo, Vencimento, IDGrupo, IDCategoria, Observacoes) VALUES ('D', @Grupo, @Vencimento, 0, @Idcategoria, '')"
		SQL.X(BdItem.Pessoal, StrSql, SQL.Parameter("Grupo", Grupo), SQL.Parameter("Vencimento", VencimentoBase), SQL.Parameter("Idcategoria", IDCategoria))

		StrSql = "SELECT PK_GrupoEscalao FROM GrupoEscalao WHERE (IDCategoria = @Idcategoria) GROUP BY PK_GrupoEscalao"
		' Repeats the lookup to read back the key of the group just inserted. No row or a key of 0
		' stops the call before any step is written.
		dt = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Idcategoria", IDCategoria))
		If dt.Rows.Count = 0 Then Return

		PkGrupoEscalao = dt.Rows(0).Try("PK_GrupoEscalao", 0)
		If PkGrupoEscalao = 0 Then Return

		For Each Escalao In LEscaloes
			StrSql = "INSERT INTO Escaloes (IDGrupoEscalao, Escalao, Indice, Anos, Vencimento, Adicional, PosicaoRemuneratoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
			' Every step gets Escalao '0' and Anos 0, and the tuple's text, such as '6 e 7', goes
			' into PosicaoRemuneratoria. Adicional is 0, and the log text fills CreatedBy and
			' ModifiedBy.
			StrSql &= "VALUES (@IDGrupo, '0', @Indice, 0, @Vencimento, 0, @Posicao, GETDATE(), @Log, GETDATE(), @Log) "
			SQL.X(BdItem.Pessoal, StrSql, SQL.Parameter("IDGrupo", PkGrupoEscalao), SQL.Parameter("Indice", Escalao.Item1), SQL.Parameter("Vencimento", Escalao.Item2), SQL.Parameter("Posicao", Escalao.Item3), SQL.Parameter("Log", _LogVersao))
		Next
	End Sub

End Class
End Namespace
