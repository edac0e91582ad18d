' Update step that adds two fields to the Configuracao table through the inherited CriaCampo.
' DL54ConselhoTurmaRTP is added as a BIT with Nothing as the last argument, and UrlBlazor as a
' VARCHAR_255 with a fixed address string in that place.
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012455
	Inherits RegularHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Escola
		End Get
	End Property

	Public Overrides Function Version() As String
		Return "2012.455"
	End Function

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2024, 09, 16, 16, 30, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub

	Public Overrides Sub ChildRun(pkEscola As Integer)


		CriaCampo("DL54ConselhoTurmaRTP", DALENSINOBASICO.Tables.Configuracao, BDs.DataType.BIT, Nothing)
		CriaCampo("UrlBlazor", DALENSINOBASICO.Tables.Configuracao, BDs.DataType.VARCHAR_255, "https://ui2024.example/")


	End Sub

End Class
End Namespace
