Imports InovarMais.Core

Namespace LorroTix

Class Misi_2019003
	Inherits MisiHelper
	Implements IUpdateBD


	Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return InovarMais.Core.Shared.BdItem.Formacao
		End Get
	End Property
	Public Overrides Function Version() As String
		Return "2019.003"
	End Function
	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2019, 8, 20, 9, 30, 0)
		End Get
	End Property
	Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub
	''' <summary>
	''' Right keeps the last six characters, so "01234567" becomes "234567". Codes of six or fewer
	''' are left alone, and two codes that share their last six characters end up equal.
	''' </summary>
	Public Overrides Sub ChildRun(pkEscola As Integer)
		'Em 2019 existem freguesias com mais de 6 dígitos. de modo a uniformizar na gestão para a exportação tem de ser mudado para 6 digitos apenas
		Sql.X(InovarMais.Core.Shared.BdItem.Formacao, "update freguesias_misi set codfreg = Right(codfreg, 6) where len(codfreg) > 6", Sql.EmptyParam)
	End Sub


End Class
End Namespace
