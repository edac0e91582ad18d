Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' This is an ActiveRecord class which wraps the Imagens_Pessoal table (written from ActualizacaoService.CriaTabela).
''' </summary>
<Serializable()>
Public Class Imagens_Pessoal
    Inherits ActiveRecord(Of Imagens_Pessoal)

    ''' <summary>
    ''' Creates an empty record. SetSQLProps must run first so the table schema exists before
    ''' SetDefaults applies column defaults, and MarkNew flags the record so a later save inserts a
    ''' new row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        SetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Builds the schema if needed, then loads the row whose PK_ImagensPessoal equals keyID.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        SetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by any column, for example New Imagens_Pessoal("FK_Pessoal", 7) looks up by the
    ''' person key. columnName should be one of the Columns strings.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        SetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the shared schema on first access, so callers can read it before any instance
            ' exists.
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Protected Shared Sub SetSQLProps()
        ' The schema is built once per type. Every later constructor returns here at once.
        If IsSchemaInitialized Then Return
        Dim schema As New TableSchema.Table("Imagens_Pessoal", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        ' PK_ImagensPessoal is filled by the database on insert.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_ImagensPessoal", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "FK_Pessoal", .DataType = DbType.Int32, .IsNullable = True})
        ' 2147483647 is Integer.MaxValue, so the image column sets no practical size limit.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Imagem", .DataType = DbType.Binary, .MaxLength = 2147483647, .IsNullable = True})
        ' The audit columns, CreatedOn to ModifiedBy, are part of the schema but no typed property
        ' in this class wraps them.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        BaseSchema = schema
        ' Registering the schema under the table name lets the SubSonicProviderImagens provider
        ' resolve it when it builds queries.
        DataService.Providers("SubSonicProviderImagens").AddSchema("Imagens_Pessoal", schema)
    End Sub

    <XmlAttribute("Pk_ImagensPessoal")>
    Public Property Pk_ImagensPessoal As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ImagensPessoal)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_ImagensPessoal, value)
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")>
    Public Property Fk_Pessoal As Integer
        Get
            ' A null FK_Pessoal reads as 0, so 0 can mean no person as well as a stored 0. Writing
            ' that value back through the setter stores 0, not null.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Pessoal), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    <XmlAttribute("Imagem")>
    Public Property Imagem As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.Imagem)
        End Get
        Set(value As Byte())
            SetColumnValue(Columns.Imagem, value)
        End Set
    End Property

    ''' <summary>
    ''' Holds the column-name strings the properties pass to GetColumnValue and SetColumnValue. Each
    ''' must equal a ColumnName added in SetSQLProps, for example "PK_ImagensPessoal".
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_ImagensPessoal As String = "PK_ImagensPessoal"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared Imagem As String = "Imagem"
    End Structure

End Class
End Namespace
