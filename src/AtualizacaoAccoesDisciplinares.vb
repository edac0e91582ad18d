Namespace LorroTix
''' <summary>
''' Moves the disciplinary tables from the EnsinoBasico database into Ident (TORMERIO holds them, and
''' DALENSINOBASICO lists what is left behind as &lt;name&gt;_unused). Its Shared schema helpers take a
''' connection string, so other steps (ActualizarHorarioProfissional) use them on other databases.
''' </summary>
Friend Class AtualizacaoAccoesDisciplinares

    ''' <summary>
    ''' A table is moved only when Ident lacks it and EnsinoBasico has it, so a rerun moves nothing.
    ''' The one caller passes False; nothing in the tree shows what True changes, so it changes nothing.
    ''' </summary>
    Public Sub Run(forcar As Boolean)
        Dim ident = SQL.GetConnectionString(BdItem.Ident)
        Dim origem = SQL.GetConnectionString(BdItem.EnsinoBasico)
        For Each tabela In {"D_MotivoDisciplinar", "D_PenaDisciplinar", "M_RegistoDisciplinar", "M_FicheiroRegistoDisciplinar"}
            If VerificaExisteTabela(ident, tabela) OrElse Not VerificaExisteTabela(origem, tabela) Then Continue For
            ' SELECT INTO keeps the rows with their keys and the identity column.
            SQL.X(ident, "SELECT * INTO [dbo].[" & tabela & "] FROM [" & SQL.GetBdName(origem) & "].[dbo].[" & tabela & "]", SQL.EmptyParam)
            SQL.X(origem, "EXEC sp_rename @tabela, @novoNome", SQL.Parameter("tabela", tabela), SQL.Parameter("novoNome", tabela & "_unused"))
        Next
    End Sub

    Public Shared Function VerificaExisteTabela(cnn As String, tabela As String) As Boolean
        Return SQL.Q(cnn, "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME =@table)", SQL.Parameter("table", tabela)).Rows.Count > 0
    End Function

    Public Shared Function VerificaExisteCampoTabela(cnn As String, tabela As String, campo As String) As Boolean
        Return SQL.Q(cnn, "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME =@nomeTabela) AND (COLUMN_NAME =@campo)", SQL.Parameter("nomeTabela", tabela), SQL.Parameter("campo", campo)).Rows.Count > 0
    End Function

    Public Shared Sub AlteraNomeCampoNaTabela(cnn As String, tabela As String, campoAntigo As String, campoNovo As String)
        If Not VerificaExisteCampoTabela(cnn, tabela, campoAntigo) OrElse VerificaExisteCampoTabela(cnn, tabela, campoNovo) Then Return
        SQL.X(cnn, "EXEC sp_rename @objName, @campoNovo, 'COLUMN'", SQL.Parameter("objName", tabela & "." & campoAntigo), SQL.Parameter("campoNovo", campoNovo))
    End Sub

    ''' <summary>As DBHelper.CriaTabela: False when the table exists; the key is identityName or PK_ plus the name after its prefix; the six audit columns are appended.</summary>
    Public Shared Function CriaTabela(cnn As String, tabela As String, schema As Dictionary(Of String, String), identityName As String) As Boolean
        If VerificaExisteTabela(cnn, tabela) Then Return False
        Dim chave = If(identityName <> "", identityName, "PK_" & Replace(tabela, Split(tabela, "_")(0) & "_", ""))
        Dim sqlTabela = "CREATE TABLE [dbo].[" & tabela & "] (" & chave & " INT IDENTITY PRIMARY KEY"
        For Each c In schema
            sqlTabela &= ", " & c.Key & " " & c.Value
        Next
        sqlTabela &= ", CreatedOn DATETIME NULL, CreatedBy VARCHAR(250) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(250) NULL, DeletedOn DATETIME NULL, DeletedBy VARCHAR(250) NULL)"
        SQL.X(cnn, sqlTabela, SQL.EmptyParam)
        Return True
    End Function
End Class
End Namespace
