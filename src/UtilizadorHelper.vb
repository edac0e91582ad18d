' Base for versioned schema updates on the Utilizador database: a subclass's ChildRun executes
' once per version string, and MotherRun records that version in a Versao table afterwards.
' Recorded versions are loaded once into a shared set, and Versao is created on first use. The
' remaining helpers create tables, columns, applications and profiles, or rename, resize and drop
' columns. Most of them check INFORMATION_SCHEMA or existing rows first, so a repeated call is a
' no-op.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend MustInherit Class UtilizadorHelper
    ''' <summary>
    ''' Shared by every subclass; it is Nothing until GetVersoes first loads it, and afterwards only
    ''' GravaVersao changes it, never rereading the table.
    ''' </summary>
    Private Shared Versoes As HashSet(Of String)

    Public Sub MotherRun()
        'Update já efectuado?
        If VerificaVersaoJaExiste(Me.Version()) Then Return

        ' If ChildRun throws, GravaVersao is not reached, so the version stays unrecorded and the
        ' update is attempted again on the next MotherRun.
        ChildRun()

        GravaVersao(Me.Version())
    End Sub

    Public MustOverride Sub ChildRun()

    Public MustOverride Function Version() As String

    Public Sub CreateRole(application As App, role As String)
        ' Role is uppercased before comparison with the uppercased profile name; the application
        ' description is passed unchanged.
        Const SELECT_ROLE As String = "SELECT PK_PerfilDaAplicacao FROM Aplicacao JOIN PerfilDaAplicacao ON Aplicacao.PK_Aplicacao = PerfilDaAplicacao.FK_Aplicacao WHERE ({ fn UCASE(Aplicacao.Nome) } = @AppDescription) AND ({ fn UCASE(PerfilDaAplicacao.Nome) } = @Role) GROUP BY PK_PerfilDaAplicacao"

        Using dtPerfil = SQL.Q(BdItem.Utilizador, SELECT_ROLE,
                             SQL.Parameter(Of String)("AppDescription", application.GetDescription()),
                             SQL.Parameter(Of String)("Role", UCase(role)))

            If dtPerfil.Rows.Count > 0 Then Return

            ' Looking up the id also inserts the application when it is absent; a result of 0
            ' still aborts without creating the profile.
            Dim idApp = GetApplicationID(application)
            If idApp = 0 Then Return
            SQL.X(BdItem.Utilizador, "INSERT INTO PerfilDaAplicacao (Nome, FK_Aplicacao) VALUES (@Nome, @FK_Aplicacao)",
                  SQL.Parameter(Of String)("Nome", role),
                  SQL.Parameter(Of Integer)("FK_Aplicacao", idApp))
        End Using
    End Sub

    Public Function GetApplicationID(application As App) As Integer
        Using dt = SQL.Q(BdItem.Utilizador, "SELECT PK_Aplicacao FROM Aplicacao WHERE ({ fn UCASE(Aplicacao.Nome) } = @AppDescription) ", SQL.Parameter(Of String)("AppDescription", application.GetDescription()))
            Dim id = dt.FirstCell(Of Integer)(0)
            ' A first cell of 0 is taken as no row: the application is inserted and the lookup
            ' repeated.
            If id = 0 Then
                SetApplicationID(application)
                id = GetApplicationID(application)
            End If
            Return id
        End Using
    End Function

    Private Sub SetApplicationID(application As App)
        SQL.X(BdItem.Utilizador, "INSERT INTO Aplicacao (Nome) VALUES (@AppDescription)", SQL.Parameter(Of String)("AppDescription", application.GetDescription()))
    End Sub

    Private Shared Sub GravaVersao(versao As String)
        ' This check also loads Versoes through GetVersoes, so the Add below never runs on
        ' Nothing.
        If VerificaVersaoJaExiste(versao) Then Return
        SQL.X(BdItem.Utilizador, "INSERT INTO Versao (Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@Versao, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')", SQL.Parameter(Of String)("Versao", versao))
        Versoes.Add(versao)
    End Sub
    Private Shared Function GetVersoes() As HashSet(Of String)
        If Versoes IsNot Nothing Then Return Versoes

        If Not VerificaExisteTabela("Versao") Then
            ' Creates Versao with one VARCHAR_255 column; the derived key name is PK_Versao, since
            ' 'Versao' has no underscore and its prefix 'Versao_' never matches.
            CriaTabela("Versao", New Dictionary(Of String, BDs.DataType)() From {{"Versao", BDs.DataType.VARCHAR_255}})
        End If

        Dim dt = SQL.Q(BdItem.Utilizador, "SELECT Versao FROM Versao", SQL.EmptyParam)
        Versoes = New HashSet(Of String)
        For Each dr As DataRow In dt.Rows
            Versoes.Add(CStr(dr(0)))
        Next

        Return Versoes
    End Function

    Public Shared Function VerificaVersaoJaExiste(version As String) As Boolean
        Return GetVersoes().Contains(version)
    End Function

    Public Shared Function CriaTabela(tabela As String, schema As Dictionary(Of String, BDs.DataType), Optional identityName As String = "") As Boolean
        ' Each DataType's description becomes the column's type text for the string overload.
        Return CriaTabela(tabela, schema.ToDictionary(Function(k) k.Key, Function(v) v.Value.GetDescription()), identityName)
    End Function
    Public Shared Function CriaTabela(tabela As String, schema As Dictionary(Of String, String), Optional identityName As String = "") As Boolean
        If VerificaExisteTabela(tabela) Then Return False
        
        ' The default key name drops the text up to the first underscore: 'Tb_Aluno' gives prefix
        ' 'Tb_' and key PK_Aluno.
        If identityName = "" Then
            Dim prefix As String = Split(tabela, "_")(0) & "_"
            identityName = "PK_" & Replace(tabela, prefix, "")
        End If
        Dim query = "CREATE TABLE [dbo].[" & tabela & "] (" & identityName & " INT IDENTITY PRIMARY KEY"

        ' Names and types are concatenated into the statement as given, followed by the six audit
        ' columns.
        For Each k As KeyValuePair(Of String, String) In schema
             query &= ", " & k.Key & " " & k.Value
        Next
        query &= ", CreatedOn DATETIME NULL, CreatedBy VARCHAR(250) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(250) NULL, DeletedOn DATETIME NULL, DeletedBy VARCHAR(250) NULL)"

        SQL.X(BdItem.Utilizador, query, SQL.EmptyParam)

        Return True
    End Function
    Public Shared Function VerificaExisteTabela(table As String) As Boolean
        Dim query = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = @Table)"
        Return SQL.Q(BdItem.Utilizador, query, SQL.Parameter(Of String)("Table", table)).Rows.Count > 0
    End Function

    Public Sub AlteraNomeCampoNaTabela(tabela As String, campoAntigo As String, campoNovo As String)
        ' Renames only when the old column exists and the new one does not, passing 'table.column'
        ' to sp_rename.
        If VerificaExisteCampoTabela(tabela, campoAntigo) AndAlso Not VerificaExisteCampoTabela(tabela, campoNovo) Then
            SQL.X(BdItem.Utilizador, "EXEC sp_rename @ObjName, @NewName, 'COLUMN'", SQL.Parameter(Of String)("ObjName", tabela & "." & campoAntigo), SQL.Parameter(Of String)("NewName", campoNovo))
        End If
    End Sub
    Public Sub AlterarTamanhoCampoNaTabela(nomeTabela As String, nomeCampo As String, tamanho As BDs.DataType)
        AlterarTamanhoCampoNaTabela(nomeTabela, nomeCampo, tamanho.GetDescription)
    End Sub

    Public Sub AlterarTamanhoCampoNaTabela(nomeTabela As String, nomeCampo As String, tamanho As String)
        If Not VerificaExisteCampoTabela(nomeTabela, nomeCampo) Then Return
        ' Compares with DaTipoColuna's uppercase form, so asking for 'varchar(50)' on a
        ' VARCHAR(50) column issues no ALTER.
        If DaTipoColuna(nomeTabela, nomeCampo) = tamanho.ToUpper() Then Return

        Dim query = "ALTER TABLE " & nomeTabela & " ALTER COLUMN " & nomeCampo & " " & tamanho
        SQL.X(BdItem.Utilizador, query, 60, New List(Of System.Data.SqlClient.SqlParameter)())
    End Sub

    Public Function DaTipoColuna(tabela As String, coluna As String) As String
        If Not VerificaExisteCampoTabela(tabela, coluna) Then Return ""
        Dim query As String = "SELECT data_type 'Tipo', character_maximum_length 'Maximum Length' FROM information_schema.columns WHERE table_name = @Tabela AND column_name = @Coluna"
        Using dt = SQL.Q(BdItem.Utilizador, query, SQL.Parameter(Of String)("Tabela", tabela), SQL.Parameter(Of String)("Coluna", coluna))

            If dt.Rows.Count = 0 Then Return ""
            Dim dr As DataRow = dt.Rows(0)
            Dim tipo = dr("Tipo")
            ' Types without a length, such as int, carry a NULL length and come back bare as INT;
            ' types with a length gain the size in parentheses.
            If dr("Maximum Length") IsNot DBNull.Value Then
                tipo &= "(" & dr("Maximum Length") & ")"
            End If
            Return CStr(tipo).ToUpper()
        End Using

    End Function

    Public Sub EliminaCampo(campo As String, tabela As String)
        ' A missing column or table makes this a no-op.
        If Not VerificaExisteCampoTabela(tabela, campo) Then Return

        Dim query = "ALTER TABLE " & tabela & " DROP COLUMN " & campo
        SQL.X(BdItem.Utilizador, query, SQL.EmptyParam)
    End Sub
    Public Function VerificaExisteCampoTabela(nomeTabela As String, campo As String) As Boolean
        ' A missing table counts as a missing column, so callers that guard on this also skip
        ' absent tables.
        If Not VerificaExisteTabela(nomeTabela) Then Return False
        Dim query As String = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME = @NomeTabela) AND (COLUMN_NAME = @Campo)"
        Using dt = SQL.Q(BdItem.Utilizador, query, SQL.Parameter(Of String)("NomeTabela", nomeTabela), SQL.Parameter(Of String)("Campo", campo))
            Return dt.Rows.Count > 0
        End Using

    End Function

    Public Function CriaCampo(campo As String, tabela As String, tipo As BDs.DataType, Optional defaultValue As Object = Nothing) As Boolean
        Return CriaCampo(campo, tabela, tipo.GetDescription(), defaultValue)
    End Function

    Public Function CriaCampo(campo As String, tabela As String, tipo As String, Optional defaultValue As Object = Nothing) As Boolean
        ' An existing column returns False, and its NULL rows are not filled with the default.
        If VerificaExisteCampoTabela(tabela, campo) Then Return False

        Dim query = "ALTER TABLE " & tabela & " ADD " & campo & " " & tipo
        SQL.X(BdItem.Utilizador, query, SQL.EmptyParam)

        If defaultValue Is Nothing Then Return True

        ' The placeholders take table, column and default in order; the default goes into the SQL
        ' text rather than a parameter, so a string value needs its own quotes, while table
        ' Disciplina, column Publica and default 0 set NULL Publica rows to 0.
        query = "UPDATE {0} SET {1} = {2} WHERE {1} IS NULL"
        SQL.X(BdItem.Utilizador, query.FormatWith(tabela, campo, defaultValue, Nothing, 120), SQL.EmptyParam)

        Return True
    End Function

End Class
End Namespace
