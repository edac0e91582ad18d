' Opens a connection from UtilizadoresDataConnection.DBFactory and uses ServiceStack OrmLite to
' create the UtilizadorInovarDiretor and LogInovarDiretor tables when they are missing.
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite
Namespace LorroTix
Friend Class Utilizador_2020001
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2020, 3, 4, 16, 30, 0)
		End Get
	End Property

	Public Overrides Function Version() As String
		Return "2020.001"
	End Function

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()
		Using db = UtilizadoresDataConnection.DBFactory.OpenDbConnection()
			' CreateTableIfNotExists leaves an existing table as it is and adds no columns to it,
			' so later column changes need separate calls, as in the 2026.003 step.
			db.CreateTableIfNotExists(Of UtilizadorInovarDiretor)()
			db.CreateTableIfNotExists(Of LogInovarDiretor)()
		End Using
	End Sub
End Class
End Namespace
