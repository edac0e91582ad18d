Option Strict On
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the D_ExportacaoMISI table (written from its callers: the columns they use).
''' </summary>
<Serializable()>
Public Class ExportacaoMISI
    Inherits ActiveRecord(Of ExportacaoMISI)

    Public Sub New()
        SetSQLProps()
        SetDefaults()
        ' The order matters: schema, then defaults, then MarkNew, which flags the object as a new
        ' row for the next save.
        MarkNew()
    End Sub

    Public Sub New(keyID As Object)
        SetSQLProps()
        SetDefaults()
        ' keyID is compared with PK_ExportacaoMISI; SetDefaults runs first, so loaded values
        ' overwrite the defaults.
        LoadByKey(keyID)
    End Sub

    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        SetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Protected Shared Sub SetSQLProps()
        If IsSchemaInitialized Then Return
        ' The table is bound to the provider named SubSonicProviderGallerex, so that provider name
        ' must exist in configuration.
        Dim schema As New TableSchema.Table("D_ExportacaoMISI", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_ExportacaoMISI", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
        ' BaseSchema is assigned before registration, so the Schema property returns this table
        ' from here on.
        BaseSchema = schema
        DataService.Providers("SubSonicProviderGallerex").AddSchema("D_ExportacaoMISI", schema)
    End Sub

    ''' <summary>
    ''' The XML attribute uses Pk_ while the stored column is PK_; the two names are separate.
    ''' </summary>
    <XmlAttribute("Pk_ExportacaoMISI")>
    Public Property Pk_ExportacaoMISI As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ExportacaoMISI)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_ExportacaoMISI, value)
        End Set
    End Property

    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' Holds the database spelling of the key column for use with GetColumnValue,
        ''' SetColumnValue and LoadByParam.
        ''' </summary>
        Public Shared Pk_ExportacaoMISI As String = "PK_ExportacaoMISI"
    End Structure

End Class
End Namespace
