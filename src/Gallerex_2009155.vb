' Adds two nonclustered indexes in Bd keyed on foreign-key columns. Each index is first attempted
' with an INCLUDE column. If that statement throws, the same index is created without INCLUDE. The
' outer Try swallows any failure left over, such as an index name already present, so the update
' does not abort. A failure in the first pair also skips the second.
Imports InovarMais.Core
Namespace LorroTix
Friend Class Gallerex_2009155
    Inherits GallerexHelper
    Implements IUpdateBD
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try
            Try
                SQL.X(Bd, "CREATE NONCLUSTERED INDEX idx_RelacaoNecessidProdutos ON [dbo].[R_RelacaoNecessidadesProdutos] ([FK_RelacaoNecessidade]) INCLUDE ([PK_RelacaoNecessidadeProduto])", SQL.EmptyParam)
            Catch
                ' The fallback uses the same index name, so at most one of the two forms of each
                ' index can exist.
                SQL.X(Bd, "CREATE NONCLUSTERED INDEX idx_RelacaoNecessidProdutos ON [dbo].[R_RelacaoNecessidadesProdutos] ([FK_RelacaoNecessidade])", SQL.EmptyParam)
            End Try

            Try
                SQL.X(Bd, "CREATE NONCLUSTERED INDEX idx_EncargoProd_RelacaoNecessidProdutos ON [dbo].[M_EncargoProduto] ([FK_RelacaoNecessidadesProduto])INCLUDE ([FK_Encargo])", SQL.EmptyParam)
            Catch
                SQL.X(Bd, "CREATE NONCLUSTERED INDEX idx_EncargoProd_RelacaoNecessidProdutos ON [dbo].[M_EncargoProduto] ([FK_RelacaoNecessidadesProduto])", SQL.EmptyParam)
            End Try

        Catch
            'Não faz nada
        End Try
    End Sub

    Public Overrides Function Version() As String
        Return "2009.155"
    End Function

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 4, 21, 10, 35, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
