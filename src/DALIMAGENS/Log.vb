Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' This is an ActiveRecord class which wraps the Log table (written from ActualizacaoService.Actualiza_2013_05_15_12_55_00).
''' </summary>
<Serializable()>
Public Class Log
    Inherits ActiveRecord(Of Log)

    ''' <summary>
    ''' Creates an empty log entry. The schema must exist before SetDefaults runs, and MarkNew makes
    ''' a later save insert rather than update.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        SetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Builds the schema if needed, then loads the entry whose PK_Log equals keyID.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        SetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads an entry by another column, for example New Log("Tipo", value). columnName should be
    ''' one of the Columns strings so the lookup names a mapped column.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        SetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Triggers the one-time schema build if no instance has done it yet.
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Protected Shared Sub SetSQLProps()
        ' This guard limits the schema and its provider registration to a single build per type.
        If IsSchemaInitialized Then Return
        ' Log uses the same SubSonicProviderImagens provider as Imagens_Pessoal.
        Dim schema As New TableSchema.Table("Log", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        ' PK_Log is generated by the database on insert, so a new entry gets its key only when it
        ' is saved.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_Log", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
        ' IP holds at most 50 ANSI characters. Tipo and NomeFicheiro below allow 250.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "IP", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Tipo", .DataType = DbType.AnsiString, .MaxLength = 250, .IsNullable = True})
        ' Descricao and Ficheiro use Integer.MaxValue as their length, so long text and whole
        ' files fit.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Descricao", .DataType = DbType.AnsiString, .MaxLength = 2147483647, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Ficheiro", .DataType = DbType.Binary, .MaxLength = 2147483647, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "NomeFicheiro", .DataType = DbType.AnsiString, .MaxLength = 250, .IsNullable = True})
        ' The audit columns are part of the schema, but no property wraps them. They are reached
        ' only by column name.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        BaseSchema = schema
        ' Registering under "Log" lets the provider find this schema when it builds queries.
        DataService.Providers("SubSonicProviderImagens").AddSchema("Log", schema)
    End Sub

    <XmlAttribute("Pk_Log")>
    Public Property Pk_Log As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Log)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_Log, value)
        End Set
    End Property

    <XmlAttribute("IP")>
    Public Property IP As String
        Get
            Return GetColumnValue(Of String)(Columns.IP)
        End Get
        Set(value As String)
            SetColumnValue(Columns.IP, value)
        End Set
    End Property

    <XmlAttribute("Tipo")>
    Public Property Tipo As String
        Get
            Return GetColumnValue(Of String)(Columns.Tipo)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Tipo, value)
        End Set
    End Property

    <XmlAttribute("Descricao")>
    Public Property Descricao As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    ''' <summary>
    ''' Ficheiro carries raw bytes from the binary column.
    ''' </summary>
    <XmlAttribute("Ficheiro")>
    Public Property Ficheiro As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.Ficheiro)
        End Get
        Set(value As Byte())
            SetColumnValue(Columns.Ficheiro, value)
        End Set
    End Property

    <XmlAttribute("NomeFicheiro")>
    Public Property NomeFicheiro As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeFicheiro)
        End Get
        Set(value As String)
            SetColumnValue(Columns.NomeFicheiro, value)
        End Set
    End Property

    ''' <summary>
    ''' Holds the column-name constants used by the properties. Pk_Log keeps the database spelling
    ''' "PK_Log", and each string must match a ColumnName in SetSQLProps.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_Log As String = "PK_Log"
        Public Shared IP As String = "IP"
        Public Shared Tipo As String = "Tipo"
        Public Shared Descricao As String = "Descricao"
        Public Shared Ficheiro As String = "Ficheiro"
        Public Shared NomeFicheiro As String = "NomeFicheiro"
    End Structure

End Class
End Namespace
