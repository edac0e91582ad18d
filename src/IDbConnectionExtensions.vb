Imports System.Collections.Generic
Imports System.Text
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Runtime.CompilerServices
Imports ServiceStack.OrmLite
Imports ServiceStack.OrmLite.SqlServer
Imports ServiceStack.DataAnnotations
Imports System.Text.RegularExpressions
Imports System.Linq.Expressions
Imports System.Reflection


Namespace LorroTix
Public Module IDbConnectionExtensions

#Region " BULK INSERT Translations "

    ''' <summary>
    ''' Lists the column names of an unqualified table, one per row of sp_columns; an unknown table
    ''' gives an empty list rather than an error.
    ''' </summary>
    <Extension()>
    Public Function GetColumnNames(db As IDbConnection, tableName As String) As List(Of String)
        Dim lista As New List(Of String)
        Using cmd As IDbCommand = db.CreateCommand()
            ' Only letters, digits and underscores pass, so empty, schema-qualified or bracketed
            ' names throw ArgumentException, and the name cannot close the brackets it is placed
            ' in.
            If Not Regex.IsMatch(tableName, "^[A-Za-z0-9_]+$") Then
                Throw New ArgumentException("Invalid table name", "tableName")
            End If
            cmd.CommandText = "exec sp_columns [" & tableName & "]"
            Using dr As IDataReader = cmd.ExecuteReader()
                While (dr.Read())
                    Dim columnIndex As Integer = dr.GetOrdinal("COLUMN_NAME")
                    lista.Add(dr.GetString(columnIndex))
                End While
            End Using
        End Using
        Return lista
    End Function

    ''' <summary>
    ''' adiciona uma coluna à tabela SE ele não tiver
    ''' usado para poder atualizar o DB sem ter de seguir o "Active database" 
    ''' </summary>
    ''' <param name="db"></param>
    ''' <param name="fd"></param>
    ''' <remarks></remarks>
    <Extension()>
    Public Sub AddColumnIfNotExists(Of T)(db As IDbConnection, fd As FieldDefinition)

        ' The table is looked up by the model name, so that name must also pass the pattern in
        ' GetColumnNames.
        Dim def As ModelDefinition = ModelDefinition(Of T).Definition
        If TableHasColumn(db, def.ModelName, fd.FieldName) Then Exit Sub

        db.AddColumn(GetType(T), fd)
    End Sub

    ''' <summary>
    ''' adiciona uma coluna à tabela SE ele não tiver
    ''' usado para poder atualizar o DB sem ter de seguir o "Active database" 
    ''' </summary>
    ''' <param name="db"></param>
    ''' <param name="field"></param>
    ''' <remarks></remarks>
    <Extension()>
    Public Function AddColumnIfNotExists(Of T)(db As IDbConnection,
                  field As Expression(Of Func(Of T, Object)),
                  Optional ByVal lenght As Integer? = Nothing,
                  Optional ByVal defaultValue As String = "",
                  Optional ByVal isNullable As Boolean = True) As Boolean

        Dim def As ModelDefinition = ModelDefinition(Of T).Definition
        Dim fd = def.GetFieldDefinition(field)

        ' An empty defaultValue leaves the field's default as it was; the length changes only when
        ' one is given.
        If Not String.IsNullOrEmpty(defaultValue) Then fd.DefaultValue = defaultValue
        If lenght.HasValue Then fd.FieldLength = lenght

        ' Nullability is taken from isNullable unless the field is both primary key and unique.
        If Not (fd.IsPrimaryKey AndAlso fd.IsUnique) Then
            fd.IsNullable = isNullable
        End If

        ' The field definition has already been changed above, so it is changed even when the
        ' column exists and False comes back.
        If TableHasColumn(db, def.ModelName, fd.FieldName) Then Return False

        db.AddColumn(GetType(T), fd)

        ' True only when the column was added in this call.
        Return True
    End Function

    ''' <summary>
    ''' Só apaga o campo se ele estiver lá - mais rápido que o correspondente DropColumn
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="db"></param>
    ''' <param name="fd"></param>
    ''' <remarks></remarks>
    <Extension()>
    <Obsolete("Isto não funciona pq não coloca a parte da Column- fica só drop 'campo'", True)>
    Public Sub DropColumnIfExists(Of T)(db As IDbConnection, fd As String)

        ' Marked obsolete as an error, so any call to this fails to compile.
        If Not ColumnExists(Of T)(db, fd) Then Exit Sub

        db.DropColumn(GetType(T), fd)
    End Sub

    ''' <summary>
    ''' Retorna True se uma dada tabela (sql) já contém uma certa coluna (sql)
    ''' </summary>
    ''' <param name="db"></param>
    ''' <param name="tableName">Sql Table Name</param>
    ''' <param name="columnName">Sql Column Name</param>
    ''' <returns>True/False</returns>
    ''' <remarks>usado para poder atualizar o DB sem ter de seguir o "Active database" </remarks>
    <Extension()>
    Public Function TableHasColumn(db As IDbConnection, tableName As String, columnName As String) As Boolean

        ' List.Contains compares with exact case, so "Nome" and "nome" are different columns and a
        ' column differing only in case reads as missing.
        Return db.GetColumnNames(tableName).Contains(columnName)
    End Function

    ''' <summary>
    ''' Retorna True se uma dada tabela (OrmLite) já contém uma certa coluna (definition)
    ''' </summary>
    ''' <param name="db"></param>
    ''' <param name="fd">OrmLite Definition</param>
    ''' <returns>True/False</returns>
    ''' <remarks></remarks>
    <Extension()>
    Public Function ColumnExists(Of T)(db As IDbConnection, fd As String) As Boolean

        Dim def As ModelDefinition = ModelDefinition(Of T).Definition

        Return db.TableHasColumn(def.ModelName, fd)
    End Function
#End Region

#Region " BULK INSERT con Metodos GENERICOS "
    ''' <summary>
    ''' Insere a lista de objetos na tabela correspondente, em bloco (SqlBulkCopy)
    ''' </summary>
    ''' <param name="db"></param>
    ''' <param name="linhas"></param>
    ''' <remarks></remarks>
    <Extension()>
    Public Sub InserirEmBloco(Of T)(db As IDbConnection, linhas As List(Of T))

        ' An empty list returns before touching the database; a Nothing list throws.
        If linhas.Count = 0 Then Exit Sub

        ' The converters are built before any row, so a single field of an unsupported type throws
        ' NotSupportedException before anything is sent.
        Dim def As ModelDefinition = ModelDefinition(Of T).Definition

        'create uma lista com apenas os campos para preencher... 'FieldDefinitions devolve apenas os campos "locais" (não "joints")
        Dim campos As List(Of FieldDefinition) = (From f In def.FieldDefinitions Where Not f.AutoIncrement AndAlso
                                                         Not f.IsComputed).ToList

        'não estamos a usar de momento listas "normais" e listas "nullable" para os enums - ao contrario da grid/lista normal
        'daí que assumimos que são sempre sql-int e nunca null - de qualquer modo um Cast to Int com null nunca acontece- da Exception
        Dim convertersINDEX = (From campo In campos Select ConversaoEmBloco(campo)).ToList

        'criar um table c/ as definicoes dos campos
        Dim dt As New DataTable

        ' Column order follows campos, and each value's converter is picked by the same index, so
        ' both lists must keep one order.
        For Each campo As FieldDefinition In campos
            ' Columns are typed Object so each value reaches SqlBulkCopy exactly as the converter
            ' returned it.
            dt.Columns.Add(campo.FieldName, GetType(Object))
        Next

        'agora preencher as rows
        For Each linha In linhas
            dt.Rows.Add(campos.Select(Function(campo, i)
                                          Dim valor As Object = campo.GetValue(linha)
                                          ' Nothing becomes DBNull, which with KeepNulls is
                                          ' written as NULL rather than the column default.
                                          Return If(valor Is Nothing, DBNull.Value, convertersINDEX(i).Invoke(valor))
                                      End Function).ToArray)
        Next

        'vamos usar o objecto Bulk da scope
        Dim db_conn As OrmLiteConnection = DirectCast(db, OrmLiteConnection)

        'para poder usar o parametro do objeto bulk
        Dim tr As SqlTransaction = db_conn.Transaction
        ' db must be an OrmLiteConnection over a SqlConnection or the casts throw
        ' InvalidCastException. A transaction loses its Connection once committed or rolled back;
        ' such a one is dropped so the copy runs without a transaction instead of failing.
        If tr IsNot Nothing Then
            If tr.Connection Is Nothing Then
                tr = Nothing
            End If
        End If

        'CheckConstraints option turned on so that null values will be returned when the columns in the table are empty.
        'KeepNulls option turned on so that if the column is empty, empty values will be inserted instead of the column’s default value.
        'FireTrigger option turned on so if a column has a trigger, it will be fired on insert.
        Using bulk As New SqlBulkCopy(DirectCast(db_conn.DbConnection, SqlConnection),
                                      SqlBulkCopyOptions.CheckConstraints Or SqlBulkCopyOptions.KeepNulls Or SqlBulkCopyOptions.FireTriggers,
                                      tr)

            ' Uses the same quoted table name OrmLite builds for T.
            bulk.DestinationTableName = OrmLiteConfig.DialectProvider.GetQuotedTableName(def)

            'isto é para se a tabela tiver colunas adicionais ... as colunas do datatable tem de ser iguais!!!!
            For Each field As FieldDefinition In campos
                ' Mapping by name lets the table have extra columns or another order, but every
                ' name in campos must exist in the table or WriteToServer fails.
                bulk.ColumnMappings.Add(field.FieldName, field.FieldName)
            Next

            ' 5 minutes to process
            bulk.BulkCopyTimeout = 300
            ' perform bulk inserts using ADO.NET DataTable
            bulk.WriteToServer(dt)
        End Using

    End Sub

    ''' <summary>
    ''' Returns the value unchanged for String, Integer, Boolean and Date fields; any other type
    ''' throws.
    ''' </summary>
    Private Function ConversaoEmBloco(campo As FieldDefinition) As Func(Of Object, Object)

        ' Nullable types are unwrapped, so Integer? counts as Integer; null values never get here,
        ' being turned into DBNull first.
        Dim TipoSemCast As Type = If(Nullable.GetUnderlyingType(campo.FieldType), campo.FieldType)

        ' A Decimal, Long, Guid or enum field fails this test and throws below.
        If Not (TipoSemCast IsNot GetType(String) AndAlso TipoSemCast IsNot GetType(Integer) AndAlso
               TipoSemCast IsNot GetType(Boolean)) OrElse TipoSemCast Is GetType(Date) Then

            Return Function(v) v
        End If

        Throw New NotSupportedException("InserirEmBloco: o campo " & campo.Name & " é " & TipoSemCast.Name & ", sem conversão para o bulk (ver ConversaoEmBloco).")
    End Function

#End Region


End Module
End Namespace
