' Creates the table for the PessoalOrmModel.FreguesiasSIOE model through ServiceStack.OrmLite when
' that table does not yet exist. As in the other updates, the whole step is skipped when Versao
' already lists this update's version.
Imports System.Data
Imports SubSonic
Imports ServiceStack.OrmLite
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.BDShared
Imports InovarMais.Core.BDShared.Database
Imports InovarMais.Core.ConstantesBaseDados
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013464 : Inherits LorroTix.PessoalHelper
	Implements LorroTix.IUpdateBD

	'DATA DE ENVIO 2026.08.20

	Private _LogVersao As String = "Atualização 2013.464"

	Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Pessoal
		End Get
	End Property

	Public Overrides Function Version() As String
        Return "2013.464"

    End Function

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2026, 8, 20, 15, 50, 0)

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
		' A matching Versao row means this update has run before, so the table step below is
		' skipped.
		dt = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Version", Version()))
		If dt.Rows.Count > 0 Then Exit Sub
		'==========================================


		Using cn = PessoalDataConnection.DBFactory.OpenDbConnection
			' CreateTableIfNotExists builds the table from the model type's schema and leaves an
			' existing table untouched. The Using block disposes the connection once the call
			' returns.
			cn.CreateTableIfNotExists(Of PessoalOrmModel.FreguesiasSIOE)()
		End Using


	End Sub

End Class
End Namespace
