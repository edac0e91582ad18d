' Creates the table for UtilizadoresOrmModel.UtilizadorMfaExcecao through ServiceStack OrmLite
' when it does not yet exist, using a connection from UtilizadoresDataConnection.DBFactory.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
	Friend Class Utilizador_2026002
		Inherits UtilizadorHelper
		Implements IUpdateBD

		Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
			Get
				Return BdItem.Utilizador_Gallerex
			End Get
		End Property

		Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
			Get
				Return New Date(2026, 4, 16, 15, 30, 0)
			End Get
		End Property

		Public Overrides Function Version() As String
			Return "2026.002"
		End Function

		Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
			MotherRun()
		End Sub

		Public Overrides Sub ChildRun()
			Using db = UtilizadoresDataConnection.DBFactory.OpenDbConnection()
				' An existing table is left as it is and gets no new columns, so a rerun does
				' nothing; the Using block closes the connection even if creation throws.
				db.CreateTableIfNotExists(Of UtilizadoresOrmModel.UtilizadorMfaExcecao)()
			End Using
		End Sub
	End Class
End Namespace
