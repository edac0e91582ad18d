' Adds seven columns to D_Configuracoes: BIEscola and six fields whose names begin with Diretor.
' Six of them are text columns of 15 to 255 characters and one is DATETIME. ChildRun holds these
' additions, and Run passes pkEscola to the inherited MotherRun.
Imports InovarMais

Namespace LorroTix
Class Gallerex_2009168
	Inherits GallerexHelper
	Implements IUpdateBD

#Region "Actualizacao de Base de Dados"
	Public Overrides Sub ChildRun(pkEscola As Integer)
		CriaCampo("BIEscola", "D_Configuracoes", "VARCHAR(50)", "''")
		CriaCampo("DiretorNaturalDe", "D_Configuracoes", "VARCHAR(50)", "''")
		CriaCampo("DiretorConcelhoDe", "D_Configuracoes", "VARCHAR(50)", "''")
		CriaCampo("DiretorMorada", "D_Configuracoes", "VARCHAR(255)", "''")
		CriaCampo("DiretorBI", "D_Configuracoes", "VARCHAR(15)", "''")
		' This is the only DATETIME column here, so it gets Nothing as its fourth argument,
		' whereas every text column gets a quoted empty literal.
		CriaCampo("DiretorValidadeBI", "D_Configuracoes", "DATETIME", Nothing)
		CriaCampo("DiretorNIF", "D_Configuracoes", "VARCHAR(15)", "''")
	End Sub

	Public Overrides Function Version() As String
		Return "2009.168"
	End Function

	Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return Core.Shared.BdItem.Schema
		End Get
	End Property

	Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2016, 9, 5, 11, 45, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub
#End Region

End Class
End Namespace
