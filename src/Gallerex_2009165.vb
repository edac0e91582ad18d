' Adds an FK_Folio INT column to both M_Encargo and R_RelacaoNecessidades. ChildRun holds the two
' additions, and Run passes pkEscola to the inherited MotherRun.
Imports InovarMais

Namespace LorroTix
Class Gallerex_2009165
	Inherits GallerexHelper
	Implements IUpdateBD

#Region "Actualizacao de Base de Dados"
	Public Overrides Sub ChildRun(pkEscola As Integer)
		CriaCampo("FK_Folio", "M_Encargo", "INT", "0")
		' This uses the same column name, type and fourth argument as the line above, applied to
		' the second table.
		CriaCampo("FK_Folio", "R_RelacaoNecessidades", "INT", "0")

	End Sub

	Public Overrides Function Version() As String
		Return "2009.165"
	End Function

	Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return Core.Shared.BdItem.Schema
		End Get
	End Property

	Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2016, 2, 4, 14, 5, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub
#End Region

End Class
End Namespace
