' Schema-upgrade helpers run against the Basico connection: they check whether a table or column
' exists through INFORMATION_SCHEMA, create a table with a standard key and audit columns, drop a
' matching default constraint, and seed a D_SituacaoMatricula row. CriaTabela and
' VerificaExisteCampoTabela both call VerificaExisteTabela first, so creation does nothing and the
' column check returns False when the table state rules it out.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    Private Function CriaTabela(tabela As String, schema As Dictionary(Of String, String)) As Boolean
        If VerificaExisteTabela(tabela) = False Then
            Dim Prefixo As String
            ' The prefix is the text before the first underscore plus the underscore, so "D_Aluno"
            ' gives "D_" and the key column becomes PK_Aluno; count -1 removes every occurrence of
            ' the prefix.
            Prefixo = Split(tabela, "_")(0) & "_"
            Dim SQL As String
            SQL = "CREATE TABLE [dbo].[" & tabela & "] (PK_" & Replace(tabela, Prefixo, "", 1, -1) & " INT IDENTITY PRIMARY KEY"
            ' Each entry is appended as "name definition" in dictionary order, so values must be
            ' valid SQL column definitions.
            For Each x As KeyValuePair(Of String, String) In schema
                SQL = SQL & ", " & x.Key & " " & x.Value
            Next
            ' Six nullable audit columns always follow the caller's columns.
            SQL = SQL & ", CreatedOn DATETIME NULL, CreatedBy VARCHAR(255) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(255) NULL, DeletedOn DATETIME NULL, DeletedBy VARCHAR(255) NULL)"
            InovarMais.Core.SQL.X(SubsonicProviderHelpers.Basico, SQL, InovarMais.Core.SQL.EmptyParam)
            ' True only when the table was created here; False means it already existed and
            ' nothing changed.
            Return True
        End If
        Return False
    End Function

    Private Sub RemoveConstrainDoCampo(ByVal Tabela As String, ByVal Primeiras5LetrasDoCampo As String)

        Dim SQL As String = ""
        SQL = "declare @name nvarchar(32), @sql nvarchar(1000)"
        SQL &= " select @name = O.name"
        SQL &= " from sysobjects AS O"
        SQL &= " left join sysobjects AS T"
        SQL &= " on O.parent_obj = T.id"
        SQL &= " where isnull(objectproperty(O.id,'IsMSShipped'),1) = 0"
        SQL &= " and O.name not like '%dtproper%'"
        SQL &= " and O.name not like 'dt[_]%'"
        SQL &= " and T.name = '" & Replace(Tabela, "'", "''") & "'"
        SQL &= " and O.name like 'DF_%'"
        SQL &= " and O.name like '%_" & Replace(Primeiras5LetrasDoCampo, "'", "''") & "%'"
        SQL &= " if not @name is null"
        SQL &= " begin"
        SQL &= " select @sql = 'ALTER TABLE [" & Tabela & "] DROP CONSTRAINT [' + @name + ']'"
        SQL &= " execute sp_executesql @sql"
        SQL &= " End"

        ExecuteSQL(SubsonicProviderHelpers.Basico, SQL, 0)

    End Sub

    ''' <summary>
    ''' An empty cnnString falls back to Basico; only BASE TABLE rows count, so a view of that name
    ''' reports False.
    ''' </summary>
    Private Function VerificaExisteTabela(ByVal nomeTabela As String, Optional ByVal cnnString As String = "") As Boolean
        Dim SQL As String
        SQL = "SELECT * "
        SQL &= "FROM INFORMATION_SCHEMA.TABLES "
        SQL &= "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = '" & Replace(nomeTabela, "'", "''") & "') "
        SQL &= "ORDER BY TABLE_TYPE "
        Dim DT As DataTable
        DT = GetDataSet(If(cnnString = "", SubsonicProviderHelpers.Basico, cnnString), SQL).Tables(0)
        If DT.Rows.Count = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Function VerificaExisteCampoTabela(ByVal nomeTabela As String, ByVal Campo As String) As Boolean

        If Not VerificaExisteTabela(nomeTabela) Then
            Return False
        End If

        Dim SQL As String
        SQL = "SELECT * "
        SQL &= "FROM INFORMATION_SCHEMA.COLUMNS "
        ' Matches on table and column name only, with no schema filter.
        SQL &= "WHERE (TABLE_NAME = '" & Replace(nomeTabela, "'", "''") & "') AND (COLUMN_NAME = '" & Replace(Campo, "'", "''") & "') "
        Dim DT As DataTable
        DT = GetDataSet(SubsonicProviderHelpers.Basico, SQL).Tables(0)
        If DT.Rows.Count = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub InsereSituacaoMatricula(ByVal Abreviatura As String, ByVal Descricao As String)

        Dim SQL As String = ""
        Dim SQL2 As String = ""

        ' Existence is keyed on Abreviatura, so repeated calls insert nothing once the row is
        ' present.
        SQL2 = "SELECT PK_SituacaoMatricula FROM D_SituacaoMatricula WHERE (Abreviatura = '" & Replace(Abreviatura, "'", "''") & "') GROUP BY PK_SituacaoMatricula "
        Dim DT2 As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, SQL2).Tables(0)
        If DT2.Rows.Count = 0 Then
            SQL = "INSERT INTO D_SituacaoMatricula (Abreviatura, Descricao) "
            SQL &= "VALUES ('" & Replace(Abreviatura, "'", "''") & "', '" & Replace(Descricao, "'", "''") & "') "
            ExecuteSQL(SubsonicProviderHelpers.Basico, SQL, 0)

            ' SQL2 is rerun after the insert to read the generated key.
            Dim PK_SituacaoMatricula As Integer = CInt(GetDataSet(SubsonicProviderHelpers.Basico, SQL2).Tables(0).Rows(0)(0))

            SQL = "INSERT INTO D_SituacaoMatriculaNivelEnsino (FK_SituacaoMatricula, FK_NivelEnsino) "
            SQL &= "VALUES (" & PK_SituacaoMatricula & ", 2) "
            ExecuteSQL(SubsonicProviderHelpers.Basico, SQL, 0)

        End If

    End Sub

End Class
End Namespace
