' Drops the Password_Unused column from Utilizador through the inherited EliminaCampo helper.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.String


Namespace LorroTix
Friend Class Utilizador_2019002
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2020, 1, 28, 15, 30, 0)
		End Get
	End Property

	Public Overrides Function Version() As String
		Return "2019.002"
	End Function

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()
		' The column name comes first and the table second, as in CriaCampo in the 2015.004 step;
		' Password_Unused is the name left by the 2019.001 rename.
		Me.EliminaCampo("Password_Unused", "Utilizador")
	End Sub
End Class
End Namespace
