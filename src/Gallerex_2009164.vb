' One-off data correction in Bd for version 2009.164. For need-list product lines of economic year
' 2016 that have both FK_Iva 0 and ValorTotalComIva 0, it sets the total to unit price times
' quantity, rounded to three decimals, and sets FK_Iva to 1. For example, 2.5 × 3 gives 7.5. Lines
' that already carry a total or a VAT id are left alone.
Namespace LorroTix
Friend Class Gallerex_2009164
    Inherits GallerexHelper
    Implements IUpdateBD
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sql As String = "UPDATE R_RelacaoNecessidadesProdutos set ValorTotalComIva=ROUND(ValorUnitario*Quantidade,3) , FK_Iva=1 "
        sql += "FROM R_RelacaoNecessidades INNER JOIN R_RelacaoNecessidadesProdutos ON R_RelacaoNecessidades.PK_RelacaoNecessidade = R_RelacaoNecessidadesProdutos.FK_RelacaoNecessidade "
        sql += "WHERE (FK_Iva = 0) and (ValorTotalComIva = 0) AND (AnoEconomico = 2016) "
        InovarMais.Core.SQL.X(Bd, sql, InovarMais.Core.SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2009.164"
    End Function

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 1, 14, 19, 00, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
