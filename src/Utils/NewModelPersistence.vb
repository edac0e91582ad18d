' Stores objects as JSON text keyed by a string in a table of the Ident database. On first use it
' creates that table and, while the table is empty, copies rows from an older table.
' SerializeModel and both DeSerializeModel overloads call CreateDataStore before touching the
' table. Save chooses an update or an insert from an existence check. Delete skips the setup, so
' it expects an earlier call to have prepared the table and connection string.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports ServiceStack.Text

Namespace LorroTix.Utils
Public Class NewModelPersistence
    ''' <summary>
    ''' Rows are copied from this older table only while the new table holds no rows.
    ''' </summary>
    Private Const OldDataStoreName As String = "_ModelPressistence"
    Private Const DataStoreName As String = "_NewModelPersistence"
    Private Const PkField As String = "Pk_NewModelPersistence"
    ''' <summary>
    ''' In these templates, {0} is filled with the table name and {1} with the key column through
    ''' FormatWith; the key, model and date go in as SQL parameters.
    ''' </summary>
    Private Const updateQuery As String = "update {0} set Model = @pModel, ModifiedOn = getdate() where {1} = @pKey"
    Private Const insertQuery As String = "insert into {0} values(@pKey, @pModel, getdate(), getdate())"
    Private Const existsQuery As String = "select 1 from {0} where {1} = @pKey"
    Private Const fresherThanQuery As String = "select 1 from {0} where {1} = @pKey and ModifiedOn > @pDate"
    Private Const loadQuery As String = "select Model from {0} where {1} = @pKey"
    Private Const deleteQuery As String = "DELETE FROM {0} WHERE {1} = @pKey"
    ''' <summary>
    ''' Shared flag for the whole process that makes table creation and migration run only once; it
    ''' is set after both have finished.
    ''' </summary>
    Private Shared DataStoreCreated As Boolean = False


    ''' <summary>
    ''' The connection-string check sits before the early exit, so every call registers the Ident
    ''' connection string again if it has been cleared.
    ''' </summary>
    Private Shared Sub CreateDataStore()
        If SQL.GetConnectionString(BdItem.Ident) = "" Then
            SQL.SetConnectionString(BdItem.Ident, SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident)
        End If

        If DataStoreCreated Then Exit Sub

        ' The column order here (key, Model, CreatedOn, ModifiedOn) is what insertQuery depends
        ' on, since that query inserts without a column list.
        SQL.X(BdItem.Ident, "if not exists (select table_name from information_schema.tables where table_name = '{0}')create table dbo.{0} (Pk_NewModelPersistence varchar(100) primary key, Model text, CreatedOn datetime, ModifiedOn datetime)".FormatWith(DataStoreName), SQL.EmptyParam)

        Dim datastoreIsEmpty As Boolean = SQL.Q(BdItem.Ident, "select count(*) from _NewModelPersistence", SQL.EmptyParam).FirstCell(Of Integer)(0) <= 0
        ' Runs only if the old table exists; it carries over the key and Model and stamps both
        ' dates with the current server time.
        If datastoreIsEmpty Then SQL.X(BdItem.Ident, "if exists (select table_name from information_schema.tables where table_name = '{0}')insert into {1} (Pk_NewModelPersistence, Model, CreatedOn, ModifiedOn) select Pk_ModelPressistence, Model, getdate(), getdate() from {0}".FormatWith(OldDataStoreName, DataStoreName), SQL.EmptyParam)

        ' Because the flag is set last, an exception in creation or migration leaves it False, and
        ' the next call tries again.
        DataStoreCreated = True
    End Sub

    Public Shared Sub SerializeModel(Of T)(m As T, key As String)
        CreateDataStore()

        ' ServiceStack serializes the object to JSON, and Save then updates or inserts it under
        ' the key.
        Dim strModel As String = m.ToJson()
        Save(key, strModel)
    End Sub

    ''' <summary>
    ''' Returns Nothing, which is the default of T, when no row exists for the key.
    ''' </summary>
    Public Shared Function DeSerializeModel(Of T)(key As String) As T
        CreateDataStore()
        If Not Exists(key) Then Return Nothing

        Return Load(key).FromJson(Of T)()
    End Function

    ''' <summary>
    ''' Compares ModifiedOn with only the date part of fresherThan. A row modified at 09:00 counts
    ''' as fresher than an 18:00 value on the same day, because the time is dropped. A missing key
    ''' also yields Nothing.
    ''' </summary>
    Public Shared Function DeSerializeModel(Of T)(key As String, fresherThan As DateTime) As T
        CreateDataStore()
        If Not IsFresherThan(key, fresherThan) Then Return Nothing

        Return Load(key).FromJson(Of T)()
    End Function

    ''' <summary>
    ''' Checks for an existing row first, so a key already present is overwritten, not duplicated.
    ''' </summary>
    Private Shared Sub Save(key As String, value As String)
        CreateDataStore()
        If Exists(key) Then
            Update(key, value)
        Else
            Insert(key, value)
        End If
    End Sub

    ''' <summary>
    ''' Refreshes ModifiedOn to the server time and leaves CreatedOn unchanged.
    ''' </summary>
    Private Shared Sub Update(key As String, value As String)
        SQL.X(BdItem.Ident, updateQuery.FormatWith(DataStoreName, PkField), SQL.Parameter(Of String)("pKey", key), SQL.Parameter(Of String)("pModel", value))
    End Sub

    Private Shared Sub Insert(key As String, value As String)
        SQL.X(BdItem.Ident, insertQuery.FormatWith(DataStoreName), SQL.Parameter(Of String)("pKey", key), SQL.Parameter(Of String)("pModel", value))
    End Sub

    ''' <summary>
    ''' Any matching row returns 1, which makes the result True.
    ''' </summary>
    Private Shared Function Exists(key As String) As Boolean
        Return SQL.Q(BdItem.Ident, existsQuery.FormatWith(DataStoreName, PkField), SQL.Parameter(Of String)("pKey", key)).FirstCell(Of Integer)(0) > 0
    End Function

    Private Shared Function IsFresherThan(key As String, validity As DateTime) As Boolean
        Return SQL.Q(BdItem.Ident, fresherThanQuery.FormatWith(DataStoreName, PkField), SQL.Parameter(Of String)("pKey", key), SQL.Parameter(Of DateTime)("pDate", validity.Date)).FirstCell(Of Integer)(0) > 0
    End Function

    ''' <summary>
    ''' It is called only after Exists or IsFresherThan has confirmed the row.
    ''' </summary>
    Private Shared Function Load(key As String) As String
        Return SQL.Q(BdItem.Ident, loadQuery.FormatWith(DataStoreName, PkField), SQL.Parameter(Of String)("pKey", key)).FirstCell(Of String)("")
    End Function

    ''' <summary>
    ''' Does not call CreateDataStore, so it relies on an earlier call to have created the table and
    ''' registered the connection string.
    ''' </summary>
    Public Shared Sub Delete(key As String)
        SQL.X(BdItem.Ident, deleteQuery.FormatWith(DataStoreName, PkField), SQL.Parameter(Of String)("pKey", key))
    End Sub
End Class
End Namespace
