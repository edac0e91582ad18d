' Update step for the school database that changes the IDMatriculaMISI column of M_Matricula to
' VARCHAR(100) through the inherited AlteraTipoDeCampo. Run only delegates to MotherRun, and
' ChildRun carries the change.
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012451
	Inherits RegularHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Escola
		End Get
	End Property

	Public Overrides Function Version() As String
		Return "2012.451"
	End Function

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2024, 07, 16, 12, 38, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub

	Public Overrides Sub ChildRun(pkEscola As Integer)
		AlteraTipoDeCampo("M_Matricula", "IDMatriculaMISI", "VARCHAR(100)")
	End Sub
End Class
End Namespace
