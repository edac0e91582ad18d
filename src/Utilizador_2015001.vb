' Registers a role named "Marcação Faltas (Sala de aula entre datas)" for App.Regular through the
' inherited CreateRole helper.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Utilizador_2015001
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2015, 1, 12, 12, 16, 0)
		End Get
	End Property

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()
		' The 2015.003 step renames PerfilDaAplicacao entries with exactly this name, so the text
		' here and there must stay identical.
		Me.CreateRole(App.Regular, "Marcação Faltas (Sala de aula entre datas)")
	End Sub

	Public Overrides Function Version() As String
		Return "2015.001"
	End Function
End Class
End Namespace
