' Makes sure a product named 'Auxílios Económicos' exists with a configuration row. It then
' assigns that product to each 2016 need-list line and each 2016 charge line that has no product
' and whose sector type is A or AEB. CriaProduto runs first and returns the product key, or 0 when
' the product cannot be found or created, in which case nothing is updated. Lines are updated one
' at a time by primary key.
Imports InovarMais.Core.Extensions.Data
Namespace LorroTix
Friend Class Gallerex_2009166
    Inherits GallerexHelper
    Implements IUpdateBD
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim idProduto As Integer = CriaProduto()
        If idProduto = 0 Then
            Exit Sub
        End If
        Dim sql As String = "SELECT R.PK_RelacaoNecessidade,RP.* FROM R_RelacaoNecessidades R "
        sql += "INNER JOIN R_RelacaoNecessidadesProdutos RP "
        sql += "ON RP.FK_RelacaoNecessidade=R.PK_RelacaoNecessidade "
        sql += "WHERE (RP.FK_Produto=0 OR RP.FK_Produto IS NULL) AND R.AnoEconomico=2016 "
        sql += "AND R.FK_Sector IN (SELECT PK_Sector FROM E_Sector WHERE TipoSector in ('A','AEB'))"
        ' RP.* brings in PK_RelacaoNecessidadeProduto, the key each single-row update targets.
        Dim dt As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Inovar, sql, InovarMais.Core.SQL.EmptyParam)
        Dim query As String
        For Each dr As DataRow In dt.Rows
            Dim idLinha As Integer = dr.Try("PK_RelacaoNecessidadeProduto", 0)
            query = "UPDATE R_RelacaoNecessidadesProdutos SET FK_Produto=" & CStr(idProduto) & " WHERE PK_RelacaoNecessidadeProduto=" & CStr(idLinha)
            InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Inovar, query, InovarMais.Core.SQL.EmptyParam)
        Next
        sql = "SELECT E.PK_Encargo,EP.* from M_Encargo E "
        sql += "INNER JOIN M_EncargoProduto EP on EP.FK_Encargo=E.PK_Encargo "
        ' FK_RelacaoNecessidadesProduto<>0 limits this to charge lines that reference a need-list
        ' line.
        sql += "WHERE (EP.FK_Produto=0 OR EP.FK_Produto IS NULL) AND E.AnoEconomico=2016 AND EP.FK_RelacaoNecessidadesProduto<>0 "
        sql += "AND E.FK_Setor IN (SELECT PK_Sector FROM E_Sector WHERE TipoSector IN ('A','AEB'))"
        dt = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Inovar, sql, InovarMais.Core.SQL.EmptyParam)
        For Each dr As DataRow In dt.Rows
            Dim idLinha As Integer = dr.Try("PK_EncargoProduto", 0)
            query = "UPDATE M_EncargoProduto SET FK_Produto=" & CStr(idProduto) & " WHERE PK_EncargoProduto=" & CStr(idLinha)
            InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Inovar, query, InovarMais.Core.SQL.EmptyParam)
        Next
    End Sub
    Private Function CriaProduto() As Integer
        Dim idProduto As Integer = 0
        ' The product is matched by name alone, so with duplicate names the first row returned
        ' wins.
        Dim sql As String = "SELECT Pk_Produto From P_Produto WHERE NomeProduto='Auxílios Económicos'"
        Dim dt As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Inovar, sql, InovarMais.Core.SQL.EmptyParam)
        ' After the insert, the generated key is learned by repeating the name query.
        If dt.Rows.Count = 0 Then
            ' FK_Escola is fixed at 1, and CreatedBy carries this update's label.
            Dim sqlInsert As String = "INSERT INTO P_Produto (FK_Escola,NomeProduto,Codigo,Apagado,FK_ProdutoOutroPrograma,CreatedOn,CreatedBy) "
            sqlInsert += "VALUES (1,'Auxílios Económicos','',0,0,GETDATE(),'Atualização Inovar')"
            InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Inovar, sqlInsert, InovarMais.Core.SQL.EmptyParam)
            dt = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Inovar, sql, InovarMais.Core.SQL.EmptyParam)
        End If
        ' If the re-read still finds nothing, 0 is returned and ChildRun stops before any update.
        If dt.Rows.Count = 0 Then
            Return 0
        End If
        Dim dr As DataRow = dt.Rows(0)
        idProduto = dr.Try("Pk_Produto", 0)
        If idProduto = 0 Then
            Return 0
        End If
        Dim SqlCheck As String = "SELECT FK_Produto FROM P_ProdutoConfiguracao WHERE FK_Produto=" & CStr(idProduto)
        Dim dtc As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Inovar, "SELECT FK_Produto FROM P_ProdutoConfiguracao WHERE FK_Produto=" & CStr(idProduto), InovarMais.Core.SQL.EmptyParam)
        ' An existing configuration row is kept unchanged, so a rerun adds no duplicate.
        If dtc.Rows.Count > 0 Then
            Return idProduto
        End If
        ' The new configuration uses sector 1, sets every price, rate, percentage and stock to 0,
        ' and sets Activo to 1.
        sql = "INSERT INTO P_ProdutoConfiguracao (FK_Produto,FK_Sector,ProdutoComLucro,PrecoCustoComIva,"
        sql += "PrecoSubsidiado,PrecoVenda,PercentagemLucro,TaxaIvaCompra,TaxaIvaVenda,Stock,Activo,CreatedOn,CreatedBy) "
        sql += "VALUES (" & CStr(idProduto) & ",1,0,0,0,0,0,0,0,0,1,GETDATE(),'Atualização inovar')"
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Inovar, sql, InovarMais.Core.SQL.EmptyParam)
        Return idProduto
    End Function
    Public Overrides Function Version() As String
        Return "2009.166"
    End Function

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 5, 10, 10, 30, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
