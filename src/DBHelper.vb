' Schema maintenance helpers for a SQL Server database. They create, rename and retire tables,
' add, resize, retype and drop columns, manage nonclustered indexes and object owners, and shrink
' database files. Most changing methods first call VerificaExisteTabela, VerificaExisteCampoTabela
' or VerificaExisteIndex, so calling them again after the change is in place issues nothing.
' Table, column, type and index names are concatenated into the DDL text, while values and names
' passed to system procedures go in as parameters. Instance methods work on the BdItem given to
' the constructor; ShrinkDatabase is shared and takes its own.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
''' <summary>
''' Holds one BdItem and runs all of its instance methods against it. The exception is
''' VerificaExisteTabela, which can query a separate connection string instead.
''' </summary>
Public Class DBHelper
    Sub New(db As Core.Shared.BdItem)
        bd = db
    End Sub

    ''' <summary>
    ''' Target database for every instance method. It is set only by the constructor.
    ''' </summary>
    Dim bd As Core.Shared.BdItem

    ''' <summary>
    ''' Turns each DataType into its GetDescription text, which is used as the SQL column type, and
    ''' delegates to the string overload.
    ''' </summary>
    Friend Function CriaTabela(tabela As String, schema As Dictionary(Of String, BDs.DataType), Optional identityName As String = "") As Boolean
        Dim dic = schema.ToDictionary(Function(k) k.Key, Function(v) v.Value.GetDescription)
        Return CriaTabela(tabela, dic, identityName)
    End Function

    ''' <summary>
    ''' Returns False and does nothing if the table already exists. Otherwise it builds CREATE TABLE
    ''' with an identity key, the schema columns in dictionary order, and six audit columns.
    ''' </summary>
    Friend Function CriaTabela(tabela As String, schema As Dictionary(Of String, String), Optional identityName As String = "") As Boolean
        If VerificaExisteTabela(tabela) Then Return False
        Dim strField = identityName
        ' The key name is derived by dropping the text up to and including the first underscore.
        ' For example, "M_Turma" gives s = "M_" and the key "PK_Turma". With no underscore,
        ' "Turma" gives s = "Turma_", nothing is replaced, and the key is still "PK_Turma".
        If strField = "" Then
            Dim s = Split(tabela, "_")(0) & "_"
            strField = "PK_" & Replace(tabela, s, "")
        End If
        Dim sqlTabela = "CREATE TABLE [dbo].[" & tabela & "] (" & strField & " INT IDENTITY PRIMARY KEY"

        For Each c In schema
            sqlTabela &= ", " & c.Key & " " & c.Value
        Next
        ' Every table made here gets these audit columns. The schema must not repeat their names,
        ' or the CREATE TABLE has duplicate columns.
        sqlTabela &= ", CreatedOn DATETIME NULL, CreatedBy VARCHAR(250) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(250) NULL, DeletedOn DATETIME NULL, DeletedBy VARCHAR(250) NULL)"
        Core.SQL.X(bd, sqlTabela)
        Return True
    End Function

    ''' <summary>
    ''' Checks INFORMATION_SCHEMA.TABLES for base tables only, so a view with that name counts as
    ''' missing. The name is matched in any schema. A blank or whitespace cnnString falls back to
    ''' bd.
    ''' </summary>
    Friend Function VerificaExisteTabela(table As String, Optional cnnString As String = "") As Boolean
        Dim strsqlTabela = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME =@table)"
        If Not String.IsNullOrWhiteSpace(cnnString) Then
            Return Core.SQL.Q(cnnString, strsqlTabela, Core.SQL.Parameter("table", table)).Rows.Count > 0
        Else
            Return Core.SQL.Q(bd, strsqlTabela, Core.SQL.Parameter("table", table)).Rows.Count > 0
        End If
    End Function

    ''' <summary>
    ''' Does nothing unless the source table exists and the new name is free, so an existing table
    ''' is never overwritten.
    ''' </summary>
    Friend Sub AlteraNomeTabela(tabela As String, novoNome As String)
        If Not VerificaExisteTabela(tabela) Then Return
        If VerificaExisteTabela(novoNome) Then Return
        Core.SQL.X(bd, "EXEC sp_rename @tabela, @novoNome", Core.SQL.Parameter("tabela", tabela), Core.SQL.Parameter("novoNome", novoNome))
    End Sub

    ''' <summary>
    ''' Retires the table by renaming it rather than dropping it, so the data is kept. If "X_unused"
    ''' is taken, it tries "X_unused_", then "X_unused__", and so on until a name is free.
    ''' </summary>
    Friend Sub EliminaTabela(tabela As String)
        If Not VerificaExisteTabela(tabela) Then Return
        Dim UnusedTable = tabela & "_unused"
        While VerificaExisteTabela(UnusedTable)
            UnusedTable &= "_"
        End While
        AlteraNomeTabela(tabela, UnusedTable)
    End Sub

    ''' <summary>
    ''' Renames only when the old column exists and the new one does not. sp_rename needs the
    ''' "table.column" form plus the 'COLUMN' type for a column rename.
    ''' </summary>
    Friend Sub AlteraNomeCampoNaTabela(tabela As String, campoAntigo As String, campoNovo As String)
        If Not VerificaExisteCampoTabela(tabela, campoAntigo) Then Return
        If VerificaExisteCampoTabela(tabela, campoNovo) Then Return

        Core.SQL.X(bd, "EXEC sp_rename @objName, @campoNovo, 'COLUMN'", Core.SQL.Parameter("objName", tabela & "." & campoAntigo), Core.SQL.Parameter("campoNovo", campoNovo))
    End Sub

    ''' <summary>
    ''' Returns False when the table itself is missing, before looking in
    ''' INFORMATION_SCHEMA.COLUMNS.
    ''' </summary>
    Friend Function VerificaExisteCampoTabela(nomeTabela As String, campo As String) As Boolean
        If Not VerificaExisteTabela(nomeTabela) Then Return False
        Dim strSqlCampo = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME =@nomeTabela) AND (COLUMN_NAME =@campo)"
        Using dtCampo = Core.SQL.Q(bd, strSqlCampo, Core.SQL.Parameter("nomeTabela", nomeTabela), Core.SQL.Parameter("campo", campo))
            Return dtCampo.Rows.Count > 0
        End Using
    End Function

    ''' <summary>
    ''' Converts the DataType to its description text and delegates to the string overload.
    ''' </summary>
    Friend Function CriaCampo(campo As String, tabela As String, tipo As BDs.DataType, Optional defaultValue As Object = Nothing) As Boolean
        Return CriaCampo(campo, tabela, tipo.GetDescription, defaultValue)
    End Function

    ''' <summary>
    ''' Returns False if the column already exists, so a migration can call this repeatedly.
    ''' </summary>
    Friend Function CriaCampo(campo As String, tabela As String, tipo As String, Optional defaultValue As Object = Nothing) As Boolean
        If VerificaExisteCampoTabela(tabela, campo) Then Return False 'Já existe
        Core.SQL.X(bd, "ALTER TABLE " & tabela & " ADD " & campo & " " & tipo)
        If defaultValue Is Nothing Then Return True
        ' The UPDATE fills only rows where the new column is NULL, which after the ADD means the
        ' pre-existing rows. {0} is the table, {1} the column, and the value goes in as @pValue.
        Dim strUpdateDefault = "UPDATE {0} SET {1} = @pValue WHERE {1} IS NULL"
        Core.SQL.X(bd, strUpdateDefault.FormatWith(tabela, campo), 120, New List(Of SqlClient.SqlParameter) From {Core.SQL.Parameter("pValue", defaultValue)})
        Return True
    End Function

    Friend Sub AlterarTamanhoCampoNaTabela(nomeTabela As String, nomeCampo As String, tamanho As BDs.DataType)
        AlterarTamanhoCampoNaTabela(nomeTabela, nomeCampo, tamanho.GetDescription)
    End Sub

    ''' <summary>
    ''' Skips a missing column. It also skips when DaTipoColuna already equals the requested text
    ''' upper-cased: an existing varchar(50) column gives "VARCHAR(50)", so asking for "varchar(50)"
    ''' issues nothing. "VARCHAR(50) NULL" does not match, so the ALTER runs.
    ''' </summary>
    Friend Sub AlterarTamanhoCampoNaTabela(nomeTabela As String, nomeCampo As String, tamanho As String)
        If Not VerificaExisteCampoTabela(nomeTabela, nomeCampo) Then Return
        If DaTipoColuna(nomeTabela, nomeCampo) = tamanho.ToUpper Then Return ' already changed
        Dim sql = "ALTER TABLE " & nomeTabela & " ALTER COLUMN " & nomeCampo & " " & tamanho
        Core.SQL.X(bd, sql, 60, New List(Of SqlClient.SqlParameter))
    End Sub

    ''' <summary>
    ''' Builds the type text compared in AlterarTamanhoCampoNaTabela. It is data_type plus
    ''' "(length)" when character_maximum_length is not NULL, upper-cased. An int column gives
    ''' "INT", and a varchar(30) column gives "VARCHAR(30)". A missing column gives "".
    ''' </summary>
    Friend Function DaTipoColuna(tabela As String, coluna As String) As String
        If Not VerificaExisteCampoTabela(tabela, coluna) Then Return ""
        Dim strSQL = "SELECT data_type 'Tipo', character_maximum_length 'Maximum Length' FROM information_schema.columns WHERE table_name =@tabela AND column_name =@coluna "
        Using dt = Core.SQL.Q(bd, strSQL, Core.SQL.Parameter("tabela", tabela), Core.SQL.Parameter("coluna", coluna))
            If dt.Rows.Count = 0 Then Return ""
            Dim row = dt.Rows(0)
            Dim Tipo = row.Item("Tipo")
            If Not row.Item("Maximum Length") Is DBNull.Value Then
                Tipo &= "(" & row.Item("Maximum Length") & ")"
            End If
            Return CStr(Tipo).ToUpper
        End Using
    End Function

    ''' <summary>
    ''' Unlike EliminaTabela, this really drops the column and its data. It does so only when the
    ''' column exists.
    ''' </summary>
    Friend Sub EliminaCampo(campo As String, tabela As String)
        If Not VerificaExisteCampoTabela(tabela, campo) Then Return
        Dim sql = "ALTER TABLE " & tabela & " DROP COLUMN " & campo
        Core.SQL.X(bd, sql)
    End Sub

    ''' <summary>
    ''' Unlike AlterarTamanhoCampoNaTabela, this has no same-type check, so it reissues ALTER COLUMN
    ''' whenever the column exists.
    ''' </summary>
    Public Sub AlteraTipoDeCampo(Tabela As String, NomeCampo As String, NovoTipo As String)

        If Not VerificaExisteCampoTabela(Tabela, NomeCampo) Then Return

        Dim sql = "ALTER TABLE " & Tabela & " ALTER COLUMN " & NomeCampo & " " & NovoTipo & ";"
        Core.SQL.X(bd, sql)
    End Sub

    ''' <summary>
    ''' Blank table or index names return at once, before any query.
    ''' </summary>
    Public Sub RemoveIndex(table As String, index As String)

        If String.IsNullOrWhiteSpace(table) Then Return
        If String.IsNullOrWhiteSpace(index) Then Return

        If Not VerificaExisteIndex(table, index) Then Return

        Dim sql = "DROP INDEX [" & index & "] ON [dbo].[" & table & "]"
        Core.SQL.X(bd, sql)
    End Sub

    ''' <summary>
    ''' Blank arguments return True, so CriaIndex treats them as an existing index and creates
    ''' nothing. OBJECT_ID of an unknown table yields NULL, which matches no rows and so gives
    ''' False.
    ''' </summary>
    Public Function VerificaExisteIndex(table As String, index As String) As Boolean
        Dim retorno = True

        If String.IsNullOrWhiteSpace(table) Then Return retorno
        If String.IsNullOrWhiteSpace(index) Then Return retorno

        Dim sqlQuery = "SELECT * FROM sys.indexes WHERE name=@pIndex AND object_id = OBJECT_ID(@pTabela)"

        retorno = Core.SQL.Q(bd, sqlQuery, Core.SQL.Parameter("pIndex", index), Core.SQL.Parameter("pTabela", table)).Rows.Count > 0

        Return retorno
    End Function

    ''' <summary>
    ''' Creates only when the index is absent and there is at least one key column. For example,
    ''' index "IX_a" on table "T" with columns {A, B} and include {C} gives "CREATE NONCLUSTERED
    ''' INDEX IX_a ON [dbo].[T] (A, B) INCLUDE (C)". Returns True only when the statement was
    ''' issued.
    ''' </summary>
    Public Function CriaIndex(tabela As String, index As String, colunas As IEnumerable(Of String), Optional include As IEnumerable(Of String) = Nothing) As Boolean
        If Not VerificaExisteIndex(tabela, index) AndAlso colunas IsNot Nothing AndAlso colunas.Any Then
            Dim sql = "CREATE NONCLUSTERED INDEX " & index & " ON [dbo].[" & tabela & "] (" & String.Join(", ", colunas) & ")"
            If include IsNot Nothing AndAlso include.Any Then
                sql &= " INCLUDE (" & String.Join(", ", include) & ")"
            End If
            Core.SQL.X(bd, sql, 60 * 5, New List(Of SqlClient.SqlParameter))
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Moves the table to the dbo owner when GetSchema finds an owner. Any error from
    ''' sp_changeobjectowner is swallowed, so callers never see a failure here.
    ''' </summary>
    Friend Sub AlterarSchema(table As String)
        Dim schema = GetSchema(table)
        If schema = "" Then Return
        Try
            Core.SQL.X(bd, "EXEC sp_changeobjectowner @objName, 'dbo'", Core.SQL.Parameter("objName", schema & "." & table))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Reads the owner name of the object with this name from sysObjects. AlterarSchema treats an
    ''' empty result as "nothing to move".
    ''' </summary>
    Friend Function GetSchema(table As String) As String
        Using dtSchema = Core.SQL.Q(bd, "Select User_Name(uid) sschema from sysObjects where Object_Name(id) =@table;", Core.SQL.Parameter("table", table))
            Return dtSchema.FirstCell(Of String)("")
        End Using
    End Function

    ''' <summary>
    ''' For every database file, it sets a target of used space plus 10%. It then repeatedly cuts
    ''' the requested size by the factor 0.888 and shrinks to it, stopping at 10 MB, at the target,
    ''' or on the first failure. It returns the data file size before and after, in MB.
    ''' </summary>
    Public Shared Function ShrinkDatabase(bdItem As InovarMais.Core.Shared.BdItem) As Tuple(Of Integer, Integer)

        ' size is counted in 8 KB pages, so dividing by 128 gives MB.
        Dim strShrinckDatabase = "SELECT TYPE_DESC, name , cast(size/128.0 as int) AS CurrentSizeMB, cast(size/128.0 - CAST(FILEPROPERTY(name, 'SpaceUsed') AS INT)/128.0 as int) AS FreeSpaceMB FROM sys.database_files;"
        Dim dtSizeDatabase = Core.SQL.Q(bdItem, strShrinckDatabase)
        Dim shrinkFactor = 0.888
        Const minTargetValue = 10
        Dim targetSizeMBData = 0
        For Each row As DataRow In dtSizeDatabase.Rows
            Dim name = row.Try("NAME")
            Dim currentTotalSizeMB = row.Try("CurrentSizeMB", 0)
            ' Records the pre-shrink size of the ROWS file for the result. With several ROWS
            ' files, the last one read wins.
            If row.Try("TYPE_DESC") = "ROWS" Then targetSizeMBData = currentTotalSizeMB
            Dim freeSpaceMb = row.Try("FreeSpaceMB", 0)
            Dim targetSpace = currentTotalSizeMB - freeSpaceMb
            ' Example: a file of 1000 MB with 500 MB free gives 500 used and a target of 550. The
            ' loop then asks for about 888, 789, 700, 622 and 552 MB. The next step, about 490, is
            ' below 550, so the loop stops.
            targetSpace += targetSpace * 0.1
            While currentTotalSizeMB > minTargetValue
                currentTotalSizeMB = currentTotalSizeMB * shrinkFactor
                If currentTotalSizeMB < targetSpace Then Exit While 'If the target is smaller than the current space used, quit
                Try
                    SQL.X_NoTrans(bdItem, "DBCC SHRINKFILE (@name, @targetSize);", 0, New List(Of SqlClient.SqlParameter) From {Core.SQL.Parameter("name", name), Core.SQL.Parameter("targetSize", currentTotalSizeMB)})
                Catch ex As Exception
                    'It's normal to get a fail because of the space needed
                    Exit While
                End Try
            End While
        Next
        ' Reads the ROWS file size again after all files were processed, to report the result.
        Dim sizeAfter = Core.SQL.Q(bdItem, "SELECT cast(size/128.0 as int) AS CurrentSizeMB FROM sys.database_files WHERE TYPE_DESC='ROWS';").FirstCell(0)

        Return Tuple.Create(Of Integer, Integer)(targetSizeMBData, sizeAfter)
    End Function

End Class
End Namespace
