' Adds four columns as Gallerex update step 2009.181: one flag on D_Configuracoes and three fields
' on P_ProdutoEntrada. Run forwards to the inherited MotherRun, and ChildRun carries out the
' column additions.
Imports InovarMais.Core.SQL
Namespace LorroTix
Friend Class Gallerex_2009181
    Inherits GallerexHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualizacao 2009.181"

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' Each call passes the column name, the target table, the SQL type and the default 0 to
        ' CriaCampo.
        CriaCampo("EntradaManualProdutos", "D_Configuracoes", "BIT NULL", "0")
        CriaCampo("FK_ProdutoConfiguracaoEntradaM", "P_ProdutoEntrada", "INT NULL", "0")
        CriaCampo("ValorEntradaManual", "P_ProdutoEntrada", "FLOAT NULL", "0")
        CriaCampo("EntradaManualProgramaExterno", "P_ProdutoEntrada", "BIT NULL", "0")


    End Sub

    Public Overrides Function Version() As String
        Version = "2009.181"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 8, 10, 10, 45, 0)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)

    End Sub
End Class
End Namespace
