' Adds an NomeFicheiro column (VARCHAR(255)) and a Ficheiro column (IMAGE) to D_Log. ChildRun
' holds the two additions, and Run passes pkEscola to the inherited MotherRun.
Imports InovarMais

Namespace LorroTix
Class Gallerex_2009157
	Inherits GallerexHelper
	Implements IUpdateBD

#Region "Actualizacao de Base de Dados"
	Public Overrides Sub ChildRun(pkEscola As Integer)
		CriaCampo("NomeFicheiro", "D_Log", "VARCHAR(255)", "''")
		' The fourth argument is Nothing for this column, whereas the text column gets a quoted
		' empty literal.
		CriaCampo("Ficheiro", "D_Log", "IMAGE", Nothing)
	End Sub

	Public Overrides Function Version() As String
		Return "2009.157"
	End Function

	Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return Core.Shared.BdItem.Schema
		End Get
	End Property

	Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2015, 7, 9, 9, 15, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub
#End Region

End Class
End Namespace
