Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' This is an ActiveRecord class which wraps the DocumentosGallerexRelacaoNecessidade table (written from ActualizacaoService.CriaTabela).
''' </summary>
<Serializable()>
Public Class DocumentosGallerexRelacaoNecessidade
    Inherits ActiveRecord(Of DocumentosGallerexRelacaoNecessidade)

    ''' <summary>
    ''' Maps one row of dbo.DocumentosGallerexRelacaoNecessidade, on the SubSonicProviderImagens
    ''' provider, to a SubSonic ActiveRecord. The row holds a document's bytes, file name and
    ''' Descricao text against an FK_RelacaoNecessidade value. Each constructor calls SetSQLProps so
    ''' the shared schema is built and registered, then SetDefaults. The parameterless one then
    ''' marks the record new for insertion, while the others load a stored row by key or by column
    ''' value. Properties read and write by the names in Columns, and a null foreign key reads back
    ''' as 0.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        SetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Loads the row whose PK_DocumentoGallerexRelacaoNecessidade equals keyID.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        SetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName must match a database column, best taken from Columns; the casing there differs
    ''' from the property names.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        SetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Ensures the schema exists before returning it, so it can be used without first
            ' creating an instance.
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Protected Shared Sub SetSQLProps()
        ' Returns at once when the inherited flag shows the schema ready, so the build and
        ' AddSchema are skipped after the first call.
        If IsSchemaInitialized Then Return
        Dim schema As New TableSchema.Table("DocumentosGallerexRelacaoNecessidade", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        ' The key column name is singular, while the table name uses the plural form.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_DocumentoGallerexRelacaoNecessidade", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "FK_RelacaoNecessidade", .DataType = DbType.Int32, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "NomeFicheiro", .DataType = DbType.AnsiString, .MaxLength = 255, .IsNullable = True})
        ' Descricao is declared with a 500-character limit here.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Descricao", .DataType = DbType.AnsiString, .MaxLength = 500, .IsNullable = True})
        ' 2147483647 is Int32.MaxValue, giving the document column no practical size limit.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Documento", .DataType = DbType.Binary, .MaxLength = 2147483647, .IsNullable = True})
        ' The audit columns are part of the schema only; this class exposes no typed property or
        ' Columns entry for them.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        BaseSchema = schema
        ' The schema is registered on the same provider it was created with, keyed by the table
        ' name.
        DataService.Providers("SubSonicProviderImagens").AddSchema("DocumentosGallerexRelacaoNecessidade", schema)
    End Sub

    <XmlAttribute("Pk_DocumentoGallerexRelacaoNecessidade")>
    Public Property Pk_DocumentoGallerexRelacaoNecessidade As Integer
        Get
            ' Read as a plain Integer, with no null fallback.
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoGallerexRelacaoNecessidade)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_DocumentoGallerexRelacaoNecessidade, value)
        End Set
    End Property

    <XmlAttribute("Fk_RelacaoNecessidade")>
    Public Property Fk_RelacaoNecessidade As Integer
        Get
            ' A null FK_RelacaoNecessidade reads as 0, so 0 must be taken as no link.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_RelacaoNecessidade), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_RelacaoNecessidade, value)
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

    <XmlAttribute("Documento")>
    Public Property Documento As Byte()
        Get
            ' No fallback here: an empty column gives Nothing, so callers must check before using
            ' the bytes.
            Return GetColumnValue(Of Byte())(Columns.Documento)
        End Get
        Set(value As Byte())
            SetColumnValue(Columns.Documento, value)
        End Set
    End Property

    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member; the useful values
        ''' are the shared column names.
        ''' </summary>
        Public x As Integer
        Public Shared Pk_DocumentoGallerexRelacaoNecessidade As String = "PK_DocumentoGallerexRelacaoNecessidade"
        Public Shared Fk_RelacaoNecessidade As String = "FK_RelacaoNecessidade"
        Public Shared NomeFicheiro As String = "NomeFicheiro"
        Public Shared Descricao As String = "Descricao"
        Public Shared Documento As String = "Documento"
    End Structure

End Class
End Namespace
