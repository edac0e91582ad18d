' Adds Activ519 value columns to two rubric tables and two log tables, then calls
' CriaNovaAtividade with 519. All of it is skipped when Versao already holds this update's
' version.
Imports System.Data
Imports SubSonic
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.BDShared
Imports InovarMais.Core.BDShared.Database
Imports InovarMais.Core.ConstantesBaseDados
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013465 : Inherits LorroTix.PessoalHelper
	Implements LorroTix.IUpdateBD

	'DATA DE ENVIO 2026.08.20

	Private _LogVersao As String = "Atualização 2013.465"

	Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Pessoal
		End Get
	End Property

	Public Overrides Function Version() As String
        Return "2013.465"

    End Function

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2026, 8, 20, 16, 0, 0)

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
		' The Versao lookup makes the update run once; a matching row exits before any column is
		' touched.
		dt = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Version", Version()))
		If dt.Rows.Count > 0 Then Exit Sub
		'==========================================

		CriaCampo("Activ519Valor", "FolhasVencimentosDescricaoRubricas", "FLOAT NULL", "0")
		' Each CriaCampo call passes a column name, a table, the SQL type FLOAT NULL and a default
		' of '0'. The two LOG tables get both Activ519ValorInicial and Activ519Valor, while the
		' rubric tables get only Activ519Valor.
		CriaCampo("Activ519Valor", "RequisicaoFundosRubricas", "FLOAT NULL", "0")
		CriaCampo("Activ519ValorInicial", "FolhasVencimentosLOG", "FLOAT NULL", "0")
		CriaCampo("Activ519Valor", "FolhasVencimentosLOG", "FLOAT NULL", "0")
		CriaCampo("Activ519ValorInicial", "RequisicaoFundosLOG", "FLOAT NULL", "0")
		CriaCampo("Activ519Valor", "RequisicaoFundosLOG", "FLOAT NULL", "0")

		' Runs after all six columns are requested; the 519 passed here matches the number in the
		' new column names.
		DALPESSOAL.ActualizacoesFuncoes.CriaNovaAtividade(11, 519, 2026)

	End Sub

End Class
End Namespace
