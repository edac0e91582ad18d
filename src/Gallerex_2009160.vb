Imports InovarMais

Namespace LorroTix
''' <summary>
''' Step 2009.160 adds a FLOAT PrecoUnitario column to E_BalancoValor, with 0 given as its default.
''' </summary>
Class Gallerex_2009160
	Inherits GallerexHelper
	Implements IUpdateBD

#Region "Actualizacao de Base de Dados"
	Public Overrides Sub ChildRun(pkEscola As Integer)
		' The argument order is column, table, SQL type, then a textual default, and FLOAT is
		' passed through as the literal type name.
		CriaCampo("PrecoUnitario", "E_BalancoValor", "FLOAT", "0")
	End Sub

	Public Overrides Function Version() As String
		' The returned version string matches the number in the class name.
		Return "2009.160"
	End Function

	Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return Core.Shared.BdItem.Schema
		End Get
	End Property

	Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2015, 10, 28, 11, 0, 0)
		End Get
	End Property

	''' <summary>
	''' Run only hands pkEscola to MotherRun from GallerexHelper and does nothing else.
	''' </summary>
	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub
#End Region

End Class
End Namespace
