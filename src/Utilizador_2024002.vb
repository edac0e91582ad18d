' Creates the table mapped from UtilizadoresOrmModel.UtilizadorDesativado through ServiceStack
' OrmLite when it does not yet exist.
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite
Namespace LorroTix
Friend Class Utilizador_2024002
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2024, 11, 15, 15, 30, 0)
		End Get
	End Property

	Public Overrides Function Version() As String
		Return "2024.002"
	End Function

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()
		' The connection comes from UtilizadoresDataConnection.DBFactory, not from the
		' BdItem.Utilizador_Gallerex value used by the SQL calls in other steps, so the target
		' database depends on how that factory is set up.
		Using db = UtilizadoresDataConnection.DBFactory.OpenDbConnection()
			db.CreateTableIfNotExists(Of UtilizadoresOrmModel.UtilizadorDesativado)()
		End Using
	End Sub
End Class
End Namespace
