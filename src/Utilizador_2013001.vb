' Creates the _NomeBdUtilizadores table, with one TINYINT column ID, in the Utilizador_Gallerex
' database unless a base table of that name already exists.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Utilizador_2013001
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2013, 8, 27)
		End Get
	End Property

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()

		Dim query = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = '_NomeBdUtilizadores') "
		Using dt = SQL.Q(BdItem.Utilizador_Gallerex, query, SQL.EmptyParam)
			' Any row here means the table already exists, so the step returns early and can run
			' again without the CREATE TABLE below failing.
			If dt.Rows.Count > 0 Then Return
		End Using

		SQL.X(BdItem.Utilizador_Gallerex, "CREATE TABLE [dbo].[_NomeBdUtilizadores] (ID TINYINT)", SQL.EmptyParam)
	End Sub

	Public Overrides Function Version() As String
		Return "2013.001"
	End Function

End Class
End Namespace
