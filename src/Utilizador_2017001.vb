' Sets podeapagar to 1 on every Utilizador row where it is NULL and leaves rows that already hold
' a value unchanged.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Utilizador_2017001
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2017, 3, 2, 18, 59, 0)
		End Get
	End Property

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()
		' Only NULLs match, so a rerun touches no rows, and an explicit 0 stored earlier is never
		' overwritten.
		SQL.X(BdItem.Utilizador_Gallerex, "update utilizador set podeapagar = 1 where podeapagar is null", SQL.EmptyParam)
	End Sub

	Public Overrides Function Version() As String
		Return "2017.001"
	End Function
End Class
End Namespace
