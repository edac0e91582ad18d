' Adds a BIT column, Encerrada, to R_RelacaoNecessidades and two columns, FK_Iva and
' ValorTotalComIva, to R_RelacaoNecessidadesProdutos. It also creates the
' M_EncargoProdutoRelNecessidadesProduto table. ChildRun holds these steps, and Run passes
' pkEscola to the inherited MotherRun.
Imports InovarMais

Namespace LorroTix
Class Gallerex_2009161
	Inherits GallerexHelper
	Implements IUpdateBD

#Region "Actualizacao de Base de Dados"
	Public Overrides Sub ChildRun(pkEscola As Integer)
		CriaCampo("Encerrada", "R_RelacaoNecessidades", "BIT", "0")
		CriaCampo("FK_Iva", "R_RelacaoNecessidadesProdutos", "INT", "0")
		CriaCampo("ValorTotalComIva", "R_RelacaoNecessidadesProdutos", "FLOAT", "0")

		' Maps each new column name to its SQL type. Dictionary.Add throws on a duplicate name, so
		' each column can appear only once.
		Dim campos As New Generic.Dictionary(Of String, String)
		campos.Add("FK_EncargoProduto", "INT")
		campos.Add("FK_RelacaoNecessidadesValor", "INT")
		campos.Add("QuantidadeUsada", "FLOAT")
		CriaTabela("M_EncargoProdutoRelNecessidadesProduto", campos, "")
	End Sub

	Public Overrides Function Version() As String
		Return "2009.161"
	End Function

	Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return Core.Shared.BdItem.Schema
		End Get
	End Property

	Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2015, 11, 5, 15, 20, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub
#End Region

End Class
End Namespace
