Option Strict On
Option Explicit On

Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALMISI
''' <summary>
''' This is an ActiveRecord class which wraps the T_CODIGOS_POSTAIS table (written with the columns its callers use).
''' </summary>
<Serializable()> _
Public Class T_Codigos_Postai
    Inherits ActiveRecord(Of T_Codigos_Postai)

    ''' <summary>
    ''' Creates a new record without a SetDefaults call. MarkNew makes a later save insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Builds the schema if needed, then loads the row whose ID equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by another column, for example New T_Codigos_Postai("Codigo", value). columnName
    ''' should be one of the Columns strings.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        ' Schema and the constructors both reach the one-time build here.
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on first access if no instance has done so yet.
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' Returns once the schema is built, so it is registered with SubSonicProviderMISI only
        ' once.
        If IsSchemaInitialized Then Return
        ' The table name differs from the class name. "T_CODIGOS_POSTAIS" is the name the provider
        ' uses, and AddSchema below must use the same string.
        Dim schema As New TableSchema.Table("T_CODIGOS_POSTAIS", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"

        Dim colvarId As New TableSchema.TableColumn(schema)
        colvarId.ColumnName = "ID"
        colvarId.DataType = DbType.Int32
        colvarId.MaxLength = 0
        ' ID is generated by the database on insert.
        colvarId.AutoIncrement = True
        colvarId.IsNullable = False
        colvarId.IsPrimaryKey = True
        schema.Columns.Add(colvarId)

        Dim colvarCodigo As New TableSchema.TableColumn(schema)
        colvarCodigo.ColumnName = "Codigo"
        colvarCodigo.DataType = DbType.AnsiString
        ' The schema sets 4 ANSI characters as the maximum length of Codigo and 3 as that of CP3.
        colvarCodigo.MaxLength = 4
        colvarCodigo.AutoIncrement = False
        colvarCodigo.IsNullable = True
        colvarCodigo.IsPrimaryKey = False
        schema.Columns.Add(colvarCodigo)

        Dim colvarCP3 As New TableSchema.TableColumn(schema)
        colvarCP3.ColumnName = "CP3"
        colvarCP3.DataType = DbType.AnsiString
        colvarCP3.MaxLength = 3
        colvarCP3.AutoIncrement = False
        colvarCP3.IsNullable = True
        colvarCP3.IsPrimaryKey = False
        schema.Columns.Add(colvarCP3)

        Dim colvarLocalidade As New TableSchema.TableColumn(schema)
        colvarLocalidade.ColumnName = "Localidade"
        colvarLocalidade.DataType = DbType.AnsiString
        ' Localidade allows up to 255 ANSI characters. Every non-key column here may be null.
        colvarLocalidade.MaxLength = 255
        colvarLocalidade.AutoIncrement = False
        colvarLocalidade.IsNullable = True
        colvarLocalidade.IsPrimaryKey = False
        schema.Columns.Add(colvarLocalidade)

        BaseSchema = schema
        DataService.Providers("SubSonicProviderMISI").AddSchema("T_CODIGOS_POSTAIS", schema)
    End Sub

    ''' <summary>
    ''' The property is named Id, but the column is "ID". The Columns constant carries the database
    ''' spelling.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    <XmlAttribute("Codigo")> _
    Public Property Codigo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Codigo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Codigo, value)
        End Set
    End Property

    <XmlAttribute("CP3")> _
    Public Property CP3() As String
        Get
            Return GetColumnValue(Of String)(Columns.CP3)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CP3, value)
        End Set
    End Property

    <XmlAttribute("Localidade")> _
    Public Property Localidade() As String
        Get
            Return GetColumnValue(Of String)(Columns.Localidade)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Localidade, value)
        End Set
    End Property

    ''' <summary>
    ''' Holds the column-name strings the properties pass to the base accessors. Each must equal a
    ''' ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Id As String = "ID"
        Public Shared Codigo As String = "Codigo"
        Public Shared CP3 As String = "CP3"
        Public Shared Localidade As String = "Localidade"
    End Structure
End Class
End Namespace
