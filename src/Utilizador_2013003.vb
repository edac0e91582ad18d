' Registers a role named "Coordenador-Escola" for App.Regular through the inherited CreateRole
' helper.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Utilizador_2013003
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2014, 5, 28, 11, 22, 0)
		End Get
	End Property

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()
		Me.CreateRole(App.Regular, "Coordenador-Escola")
	End Sub


	''' <summary>
	''' Every step in this series returns a distinct Version string, and sorting those strings gives
	''' the same order as their CreatedOn values.
	''' </summary>
	Public Overrides Function Version() As String
		Return "2013.003"
	End Function
End Class

End Namespace
