' Creates the tables for UtilizadoresOrmModel.UtilizadorMfa, UtilizadorMfaLog and
' MfaPerfilObrigatorio through ServiceStack OrmLite, each only when it does not yet exist.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
	Friend Class Utilizador_2026001
		Inherits UtilizadorHelper
		Implements IUpdateBD

		Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
			Get
				Return BdItem.Utilizador_Gallerex
			End Get
		End Property

		Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
			Get
				Return New Date(2026, 1, 10, 15, 30, 0)
			End Get
		End Property

		Public Overrides Function Version() As String
			Return "2026.001"
		End Function

		Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
			MotherRun()
		End Sub

		Public Overrides Sub ChildRun()
			Using db = UtilizadoresDataConnection.DBFactory.OpenDbConnection()
				' Each call checks separately. If one table already exists the others are still
				' created, and a failure part-way leaves the earlier tables in place for a rerun
				' to complete the rest.
				db.CreateTableIfNotExists(Of UtilizadoresOrmModel.UtilizadorMfa)()
				db.CreateTableIfNotExists(Of UtilizadoresOrmModel.UtilizadorMfaLog)()
				db.CreateTableIfNotExists(Of UtilizadoresOrmModel.MfaPerfilObrigatorio)()
			End Using
		End Sub
	End Class
End Namespace
