' Adds the same four columns, Atividade, FF, ClEconomica and FK_ClEconomica, to both
' R_RelacaoNecessidades and M_Encargo. It then adds two more columns to M_Encargo only. ChildRun
' lists these additions, and Run passes pkEscola to the inherited MotherRun.
Imports InovarMais

Namespace LorroTix
Class Gallerex_2009159
	Inherits GallerexHelper
	Implements IUpdateBD

#Region "Actualizacao de Base de Dados"
	Public Overrides Sub ChildRun(pkEscola As Integer)
		CriaCampo("Atividade", "R_RelacaoNecessidades", "VARCHAR(10)", "''")
		CriaCampo("FF", "R_RelacaoNecessidades", "VARCHAR(10)", "''")
		CriaCampo("ClEconomica", "R_RelacaoNecessidades", "VARCHAR(255)", "''")
		' This INT column's fourth argument is the string "0", while the text columns get a quoted
		' empty literal.
		CriaCampo("FK_ClEconomica", "R_RelacaoNecessidades", "INT", "0")

		CriaCampo("Atividade", "M_Encargo", "VARCHAR(10)", "''")
		CriaCampo("FF", "M_Encargo", "VARCHAR(10)", "''")
		CriaCampo("ClEconomica", "M_Encargo", "VARCHAR(255)", "''")
		CriaCampo("FK_ClEconomica", "M_Encargo", "INT", "0")
		CriaCampo("DescrClEconomica", "M_Encargo", "VARCHAR(255)", "''")
		' The DATETIME column gets Nothing as its fourth argument.
		CriaCampo("DataAutorizacaoPagam", "M_Encargo", "DATETIME", Nothing)
	End Sub

	Public Overrides Function Version() As String
		Return "2009.159"
	End Function

	Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return Core.Shared.BdItem.Schema
		End Get
	End Property

	Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2015, 10, 19, 10, 0, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub
#End Region

End Class
End Namespace
