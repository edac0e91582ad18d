' Update step that adds the MomentoAvaliacaoIntercalar and TipoImportacao columns to the table
' mapped by the RepositorioAvaliacao model. It uses an OrmLite connection opened through
' AlunosDataConnection.DBFactory and closed by the Using block.
Imports ServiceStack.OrmLite
Imports InovarMais.Core.Shared
Imports LorroTix.AlunosOrmModel

Namespace LorroTix
Friend Class Regular_2012452
	Inherits RegularHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Escola
		End Get
	End Property

	Public Overrides Function Version() As String
		Return "2012.452"
	End Function

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2024, 08, 05, 10, 30, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub

	Public Overrides Sub ChildRun(pkEscola As Integer)
		Using db = AlunosDataConnection.DBFactory.OpenDbConnection()
			' The if-not-exists form lets the step run again over columns that are already there,
			' and both columns get the same trailing arguments.
			db.AddColumnIfNotExists(Of RepositorioAvaliacao)(Function(x) x.MomentoAvaliacaoIntercalar, Nothing, "0", False)
			db.AddColumnIfNotExists(Of RepositorioAvaliacao)(Function(x) x.TipoImportacao, Nothing, "0", False)
		End Using
	End Sub


End Class
End Namespace
