' Adds the FK_Perfil column to UtilizadorMfaLog and the MetodoMfa column to UtilizadorMfa when
' each is missing, using ServiceStack OrmLite on a DBFactory connection.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Utilizador_2026003
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2026, 4, 29, 10, 0, 0)
		End Get
	End Property

	Public Overrides Function Version() As String
		Return "2026.003"
	End Function

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()
		Using db = UtilizadoresDataConnection.DBFactory.OpenDbConnection()
			' The lambda picks the column from the model property, so renaming that property
			' changes the column this call adds. Both target tables are the ones created by the
			' 2026.001 step.
			db.AddColumnIfNotExists(Of UtilizadoresOrmModel.UtilizadorMfaLog)(Function(x) x.FK_Perfil, Nothing, "", True)
			db.AddColumnIfNotExists(Of UtilizadoresOrmModel.UtilizadorMfa)(Function(x) x.MetodoMfa, Nothing, "", True)
		End Using
	End Sub
End Class
End Namespace
