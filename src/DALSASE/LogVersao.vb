Option Strict On
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the D_LogVersao table (written from its callers: the columns they use).
''' </summary>
<Serializable()>
Public Class LogVersao
    Inherits ActiveRecord(Of LogVersao)

    Public Sub New()
        SetSQLProps()
        SetDefaults()
        ' Leaves the record unloaded and flagged new, so the first save inserts a D_LogVersao row.
        MarkNew()
    End Sub

    Public Sub New(keyID As Object)
        SetSQLProps()
        SetDefaults()
        ' Fetches one row by primary key; the schema must exist first because the key column comes
        ' from it.
        LoadByKey(keyID)
    End Sub

    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        SetDefaults()
        ' Looks a row up by any column and value; for this class only PK_LogVersao is in the
        ' schema.
        LoadByParam(columnName, columnValue)
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' The first use of Schema from static code builds and registers the table.
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Protected Shared Sub SetSQLProps()
        If IsSchemaInitialized Then Return
        ' Table D_LogVersao in the dbo schema, reached through the SubSonicProviderGallerex
        ' provider.
        Dim schema As New TableSchema.Table("D_LogVersao", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_LogVersao", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
        BaseSchema = schema
        DataService.Providers("SubSonicProviderGallerex").AddSchema("D_LogVersao", schema)
    End Sub

    <XmlAttribute("Pk_LogVersao")>
    Public Property Pk_LogVersao As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LogVersao)
        End Get
        Set(value As Integer)
            ' SetColumnValue writes by column name; Columns.Pk_LogVersao maps the property to
            ' PK_LogVersao.
            SetColumnValue(Columns.Pk_LogVersao, value)
        End Set
    End Property

    Public Structure Columns
        Public x As Integer
        Public Shared Pk_LogVersao As String = "PK_LogVersao"
    End Structure

End Class
End Namespace
