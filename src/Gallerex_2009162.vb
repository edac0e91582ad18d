Imports InovarMais

Namespace LorroTix
''' <summary>
''' Step 2009.162 adds a single integer NumAutorizacao column to M_Encargo, with 0 given as its
''' default.
''' </summary>
Class Gallerex_2009162
	Inherits GallerexHelper
	Implements IUpdateBD

#Region "Actualizacao de Base de Dados"
	''' <summary>
	''' This body does not read pkEscola.
	''' </summary>
	Public Overrides Sub ChildRun(pkEscola As Integer)
		' INT is given as the literal SQL type and the default as the text "0", after the column
		' and table names.
		CriaCampo("NumAutorizacao", "M_Encargo", "INT", "0")
	End Sub

	Public Overrides Function Version() As String
		Return "2009.162"
	End Function

	Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			' The step reports Schema as its item through IUpdateBD.Bd.
			Return Core.Shared.BdItem.Schema
		End Get
	End Property

	Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2015, 12, 17, 15, 30, 0)
		End Get
	End Property

	''' <summary>
	''' Run delegates straight to MotherRun with the same pkEscola.
	''' </summary>
	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub
#End Region

End Class
End Namespace
