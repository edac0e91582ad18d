Option Strict On
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the D_Versao table (written from its callers: the columns they use).
''' </summary>
<Serializable()>
Public Class Versao
    Inherits ActiveRecord(Of Versao)

    ''' <summary>
    ''' As in the other constructors, SetSQLProps runs before any defaults are applied. MarkNew
    ''' makes the first Save an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        SetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Loads the row whose PK_Versao equals keyID.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        SetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        SetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Lazy: the first read of Schema builds and registers the table even when no instance
            ' exists yet.
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Protected Shared Sub SetSQLProps()
        ' The schema is built only once. Later calls keep the existing BaseSchema.
        If IsSchemaInitialized Then Return
        Dim schema As New TableSchema.Table("D_Versao", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        ' PK_Versao is auto-increment, so the database assigns it on insert.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_Versao", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "FK_Escola", .DataType = DbType.Int32, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Versao", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        ' CreatedOn through ModifiedBy are part of the schema but have no typed property in this
        ' class.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        BaseSchema = schema
        ' The schema is registered under D_Versao on SubSonicProviderGallerex so that queries can
        ' find it.
        DataService.Providers("SubSonicProviderGallerex").AddSchema("D_Versao", schema)
    End Sub

    <XmlAttribute("Pk_Versao")>
    Public Property Pk_Versao As Integer
        Get
            ' Unlike Fk_Escola, this reads a plain Integer with no null handling.
            Return GetColumnValue(Of Integer)(Columns.Pk_Versao)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_Versao, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escola")>
    Public Property Fk_Escola As Integer
        Get
            ' A NULL FK_Escola reads as 0. With no HasValue property here, callers cannot tell 0
            ' from NULL.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Escola), 0)
        End Get
        Set(value As Integer)
            ' This always writes a number, so this property can never set FK_Escola back to NULL.
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    <XmlAttribute("VersaoX")>
    Public Property VersaoX As String
        Get
            ' VersaoX reads the Versao column: Columns.VersaoX holds "Versao", while the XML
            ' attribute keeps the name VersaoX.
            Return GetColumnValue(Of String)(Columns.VersaoX)
        End Get
        Set(value As String)
            SetColumnValue(Columns.VersaoX, value)
        End Set
    End Property

    Public Structure Columns
        ''' <summary>
        ''' A VB Structure needs at least one instance member, and x exists only for that.
        ''' </summary>
        Public x As Integer
        Public Shared Pk_Versao As String = "PK_Versao"
        Public Shared Fk_Escola As String = "FK_Escola"
        ''' <summary>
        ''' The field name VersaoX differs from its value. The value must match the ColumnName in
        ''' SetSQLProps.
        ''' </summary>
        Public Shared VersaoX As String = "Versao"
    End Structure

End Class
End Namespace
