' Update step that creates the seven RegistoDiario tables from their OrmLite models on a
' connection opened through AlunosDataConnection.DBFactory. CreateTableIfNotExists leaves any
' table that already exists as it is, so the step can run again.
Imports ServiceStack.OrmLite
Imports InovarMais.Core.Shared
Imports LorroTix.AlunosOrmModel

Namespace LorroTix
Friend Class Regular_2012454
	Inherits RegularHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Escola
		End Get
	End Property

	Public Overrides Function Version() As String
		Return "2012.454"
	End Function

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2024, 09, 13, 16, 30, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub

	Public Overrides Sub ChildRun(pkEscola As Integer)

		' The Using block disposes the connection once all tables are handled, and also when a
		' creation throws.
		Using db = AlunosDataConnection.DBFactory.OpenDbConnection()
			db.CreateTableIfNotExists(Of RegistoDiario)()
			db.CreateTableIfNotExists(Of RegistoDiarioAvaliacao)()
			db.CreateTableIfNotExists(Of RegistoDiarioConfiguracao)()
			db.CreateTableIfNotExists(Of RegistoDiarioCartaz)()
			db.CreateTableIfNotExists(Of RegistoDiarioCartazFicheiros)()
			db.CreateTableIfNotExists(Of RegistoDiarioCartazAlunos)()
			db.CreateTableIfNotExists(Of RegistoDiarioReacao)()
		End Using

	End Sub

End Class
End Namespace
