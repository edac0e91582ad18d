Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' This is an ActiveRecord class which wraps the DocumentosPessoalAccaoFormacao table (written from ActualizacaoService.CriaTabela).
''' </summary>
<Serializable()>
Public Class DocumentosPessoalAccaoFormacao
    Inherits ActiveRecord(Of DocumentosPessoalAccaoFormacao)

    ''' <summary>
    ''' Maps one row of dbo.DocumentosPessoalAccaoFormacao, on the SubSonicProviderImagens provider,
    ''' to a SubSonic ActiveRecord. The row holds a document's bytes, file name and Descricao,
    ''' linked by two foreign keys, FK_Pessoal and FK_PessoalAccaoFormacao. Each constructor runs
    ''' SetSQLProps to build the shared schema and SetDefaults before anything else. The
    ''' parameterless one then marks the record new, while the others load an existing row by key or
    ''' by one column's value. Typed properties use GetColumnValue and SetColumnValue with the names
    ''' in Columns, and a null key reads back as 0.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        SetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' keyID is compared with PK_DocumentoPessoalAccaoFormacao, the auto-increment key declared in
    ''' SetSQLProps.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        SetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Take columnName from Columns, which holds database spellings such as "FK_Pessoal".
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        SetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema lazily, so shared code can read it before any record is
            ' constructed.
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Protected Shared Sub SetSQLProps()
        ' Once the inherited flag reports the schema ready, the column build and provider
        ' registration below are not run again.
        If IsSchemaInitialized Then Return
        Dim schema As New TableSchema.Table("DocumentosPessoalAccaoFormacao", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        ' The key column is named in the singular form, unlike the table.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_DocumentoPessoalAccaoFormacao", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "FK_Pessoal", .DataType = DbType.Int32, .IsNullable = True})
        ' The two nullable keys are independent columns, so either can be filled while the other
        ' stays null.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "FK_PessoalAccaoFormacao", .DataType = DbType.Int32, .IsNullable = True})
        ' 2147483647 is Int32.MaxValue, leaving the document without a practical length cap.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Documento", .DataType = DbType.Binary, .MaxLength = 2147483647, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "NomeFicheiro", .DataType = DbType.AnsiString, .MaxLength = 255, .IsNullable = True})
        ' Descricao is limited to 255 characters here.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Descricao", .DataType = DbType.AnsiString, .MaxLength = 255, .IsNullable = True})
        ' Audit columns are declared for the schema but have no typed property or Columns entry
        ' here.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        BaseSchema = schema
        ' Registers the schema with the named provider under the table name, so lookups by that
        ' name find it.
        DataService.Providers("SubSonicProviderImagens").AddSchema("DocumentosPessoalAccaoFormacao", schema)
    End Sub

    <XmlAttribute("Pk_DocumentoPessoalAccaoFormacao")>
    Public Property Pk_DocumentoPessoalAccaoFormacao As Integer
        Get
            ' Read as a plain Integer, with no null fallback.
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoPessoalAccaoFormacao)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_DocumentoPessoalAccaoFormacao, value)
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")>
    Public Property Fk_Pessoal As Integer
        Get
            ' A null FK_Pessoal reads as 0, so a missing link looks the same as key 0.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Pessoal), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    <XmlAttribute("Fk_PessoalAccaoFormacao")>
    Public Property Fk_PessoalAccaoFormacao As Integer
        Get
            ' The same null-to-0 rule applies to FK_PessoalAccaoFormacao; the setter then stores
            ' 0, not null.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_PessoalAccaoFormacao), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_PessoalAccaoFormacao, value)
        End Set
    End Property

    <XmlAttribute("Documento")>
    Public Property Documento As Byte()
        Get
            ' An empty document column returns Nothing, since this getter has no fallback.
            Return GetColumnValue(Of Byte())(Columns.Documento)
        End Get
        Set(value As Byte())
            SetColumnValue(Columns.Documento, value)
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

    <XmlAttribute("Descricao")>
    Public Property Descricao As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    Public Structure Columns
        ''' <summary>
        ''' Needed because a Visual Basic Structure must have at least one instance member; the
        ''' shared fields hold the column names.
        ''' </summary>
        Public x As Integer
        Public Shared Pk_DocumentoPessoalAccaoFormacao As String = "PK_DocumentoPessoalAccaoFormacao"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared Fk_PessoalAccaoFormacao As String = "FK_PessoalAccaoFormacao"
        Public Shared Documento As String = "Documento"
        Public Shared NomeFicheiro As String = "NomeFicheiro"
        Public Shared Descricao As String = "Descricao"
    End Structure

End Class
End Namespace
