' Runs two data updates on the Schema database rather than schema changes. The first fills missing
' DataCabimentacao values from DataAutorizacao for AnoEconomico 2016. The second turns FK_Iva 0
' into 1 in M_EncargoProduto.
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
Class Gallerex_2009167
	Inherits GallerexHelper
	Implements IUpdateBD

#Region "Actualizacao de Base de Dados"

	Public Overrides Sub ChildRun(pkEscola As Integer)
		' Only rows with a NULL DataCabimentacao and AnoEconomico 2016 change, so existing values
		' and other years are kept.
		Dim comando = "UPDATE R_RelacaoNecessidades SET DataCabimentacao = DataAutorizacao WHERE (DataCabimentacao IS NULL) AND (AnoEconomico = 2016)"
		SQL.X(Core.Shared.BdItem.Schema, comando, SQL.EmptyParam)

		' A repeat run touches only the rows that still hold FK_Iva 0.
		SQL.X(Core.Shared.BdItem.Schema, "UPDATE M_EncargoProduto SET FK_Iva=1 WHERE FK_Iva=0", SQL.EmptyParam)
	End Sub

	Public Overrides Function Version() As String
		Return "2009.167"
	End Function

	Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return Core.Shared.BdItem.Schema
		End Get
	End Property

	Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2016, 5, 16, 15, 30, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub
#End Region

End Class
End Namespace
