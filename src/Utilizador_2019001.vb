' Renames the Utilizador.Password column to Password_Unused through the inherited
' AlteraNomeCampoNaTabela helper.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.String


Namespace LorroTix
Friend Class Utilizador_2019001
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2019, 10, 28, 15, 30, 0)
		End Get
	End Property

	Public Overrides Function Version() As String
		Return "2019.001"
	End Function

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()
		' The 2019.002 step drops a column by the name Password_Unused, so the new name given here
		' must match that text exactly.
		Me.AlteraNomeCampoNaTabela("Utilizador", "Password", "Password_Unused")
	End Sub
End Class
End Namespace
