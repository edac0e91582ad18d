' Adds an FK_RubricaColuna6 column (INT) and an ExtraOrcamental column (BIT) to M_Encargo, both
' with "0" as the fourth argument. ChildRun holds the two additions, and Run passes pkEscola to
' the inherited MotherRun.
Imports InovarMais

Namespace LorroTix
Class Gallerex_2009163
	Inherits GallerexHelper
	Implements IUpdateBD

#Region "Actualizacao de Base de Dados"
	Public Overrides Sub ChildRun(pkEscola As Integer)
		CriaCampo("FK_RubricaColuna6", "M_Encargo", "INT", "0")
		CriaCampo("ExtraOrcamental", "M_Encargo", "BIT", "0")
	End Sub

	''' <summary>
	''' Returns the step's identifier string, which matches the number in the class name.
	''' </summary>
	Public Overrides Function Version() As String
		Return "2009.163"
	End Function

	Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return Core.Shared.BdItem.Schema
		End Get
	End Property

	Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2016, 1, 7, 17, 30, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub
#End Region

End Class
End Namespace
