' Creates a PerfisManuais table through the inherited CriaTabela helper, passing one INT column,
' FK_PerfilDaAplicacao, and the name PK_PerfilManual.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Utilizador_2015002
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2015, 2, 11, 16, 42, 0)
		End Get
	End Property

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()

		Dim cols As New Dictionary(Of String, BDs.DataType)
		' Keys of cols are column names and values their BDs.DataType; assigning the same key
		' again replaces the entry instead of adding a second column.
		cols("FK_PerfilDaAplicacao") = BDs.DataType.INT

		CriaTabela("PerfisManuais", cols, "PK_PerfilManual")

	End Sub

	Public Overrides Function Version() As String
		Return "2015.002"
	End Function
End Class
End Namespace
