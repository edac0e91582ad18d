' Schema-only update for version 2009.153. It requests a VARCHAR(8000) field DescricaoDoMovimento
' on P_ProdutoSaida, passing the quoted SQL literal '' as the last argument, and Run hands the
' work to MotherRun.
Namespace LorroTix
Friend Class Gallerex_2009153
    Inherits GallerexHelper
    Implements IUpdateBD
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("DescricaoDoMovimento", "P_ProdutoSaida", "VARCHAR(8000)", "''")
    End Sub

    Public Overrides Function Version() As String
        Return "2009.153"
    End Function

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 2, 25, 10, 50, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
