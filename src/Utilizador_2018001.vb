' Passes this step instance to AnonimizadorBDs.UpdateScript, which carries out the whole change.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.String

Namespace LorroTix
Friend Class Utilizador_2018001
		Inherits UtilizadorHelper
		Implements IUpdateBD

		Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
			Get
				Return BdItem.Utilizador_Gallerex
			End Get
		End Property

		Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
			Get
				Return New Date(2018, 4, 19, 15, 30, 0)
			End Get
		End Property

		Public Overrides Function Version() As String
			Return "2018.001"
		End Function

		Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
			MotherRun()
		End Sub

		Public Overrides Sub ChildRun()
			' UpdateScript receives Me, so it can read this step's public Bd, Version and
			' CreatedOn values along with anything else the instance exposes.
			AnonimizadorBDs.UpdateScript(Me)
		End Sub
	End Class
End Namespace
