Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' This is an ActiveRecord class which wraps the DocumentosAlunos table (written from ActualizacaoService.CriaTabela and Imagens_2017002).
''' </summary>
<Serializable()>
Public Class DocumentosAluno
    Inherits ActiveRecord(Of DocumentosAluno)

    ''' <summary>
    ''' Maps one row of dbo.DocumentosAlunos on the SubSonicProviderImagens provider to a SubSonic
    ''' ActiveRecord. The row holds a document's bytes and file name for an FK_Aluno value, with a
    ''' date, Entidade and Assunto texts, and a Publicar flag with a PublicarAte date. Every
    ''' constructor builds the shared schema through SetSQLProps and applies SetDefaults. The
    ''' parameterless one then marks the record new, while the others load a stored row by key or by
    ''' a column value. Typed properties go through GetColumnValue and SetColumnValue by the names
    ''' in Columns, giving 0, False or 1 Jan 1900 when the stored value is null.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        SetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' keyID is matched against PK_DocumentoAluno; SetSQLProps must run first so that key column is
    ''' defined.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        SetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Use a Columns field for columnName; these hold the database spellings such as "FK_Aluno".
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        SetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on first use, so callers can inspect the table without an
            ' instance.
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Protected Shared Sub SetSQLProps()
        ' Skips the build once the inherited flag says the schema is in place, so AddSchema is not
        ' reached again.
        If IsSchemaInitialized Then Return
        ' Table name DocumentosAlunos is plural, while the key column PK_DocumentoAluno and the
        ' class are singular.
        Dim schema As New TableSchema.Table("DocumentosAlunos", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_DocumentoAluno", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "FK_Aluno", .DataType = DbType.Int32, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "DataDocumento", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Entidade", .DataType = DbType.AnsiString, .MaxLength = 255, .IsNullable = True})
        ' Assunto allows 500 characters, twice the 255 of Entidade and NomeFicheiro.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Assunto", .DataType = DbType.AnsiString, .MaxLength = 500, .IsNullable = True})
        ' MaxLength 2147483647 equals Int32.MaxValue, leaving the document bytes without a
        ' practical length cap.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Documento", .DataType = DbType.Binary, .MaxLength = 2147483647, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "NomeFicheiro", .DataType = DbType.AnsiString, .MaxLength = 255, .IsNullable = True})
        ' Publicar is nullable in the schema even though the property exposes a plain Boolean.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Publicar", .DataType = DbType.Boolean, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PublicarAte", .DataType = DbType.DateTime, .IsNullable = True})
        ' The audit columns are declared here but have no typed property or Columns entry.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        BaseSchema = schema
        ' Registers the schema with the named provider under the table name.
        DataService.Providers("SubSonicProviderImagens").AddSchema("DocumentosAlunos", schema)
    End Sub

    <XmlAttribute("Pk_DocumentoAluno")>
    Public Property Pk_DocumentoAluno As Integer
        Get
            ' Read as a plain Integer, without the null fallback the other numeric columns get.
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoAluno)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_DocumentoAluno, value)
        End Set
    End Property

    <XmlAttribute("Fk_Aluno")>
    Public Property Fk_Aluno As Integer
        Get
            ' Null FK_Aluno comes back as 0, so 0 stands for no linked row.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Aluno), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    <XmlAttribute("DataDocumento")>
    Public Property DataDocumento As DateTime
        Get
            ' A null DataDocumento reads as 1 Jan 1900; saving that value back writes the date
            ' instead of null.
            Return If(GetColumnValue(Of DateTime?)(Columns.DataDocumento), New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DataDocumento, value)
        End Set
    End Property

    <XmlAttribute("Entidade")>
    Public Property Entidade As String
        Get
            Return GetColumnValue(Of String)(Columns.Entidade)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Entidade, value)
        End Set
    End Property

    <XmlAttribute("Assunto")>
    Public Property Assunto As String
        Get
            Return GetColumnValue(Of String)(Columns.Assunto)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Assunto, value)
        End Set
    End Property

    <XmlAttribute("Documento")>
    Public Property Documento As Byte()
        Get
            ' Returns the stored byte array as is; there is no fallback, so a null document gives
            ' Nothing.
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

    <XmlAttribute("Publicar")>
    Public Property Publicar As Boolean
        Get
            ' A null Publicar reads as False, so an unset flag and an explicit False look the
            ' same.
            Return If(GetColumnValue(Of Boolean?)(Columns.Publicar), False)
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.Publicar, value)
        End Set
    End Property

    <XmlAttribute("PublicarAte")>
    Public Property PublicarAte As DateTime
        Get
            ' A null PublicarAte reads as 1 Jan 1900, so any date comparison treats an unset limit
            ' as long past.
            Return If(GetColumnValue(Of DateTime?)(Columns.PublicarAte), New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.PublicarAte, value)
        End Set
    End Property

    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure needs at least one instance member; the shared fields carry the
        ''' column names.
        ''' </summary>
        Public x As Integer
        Public Shared Pk_DocumentoAluno As String = "PK_DocumentoAluno"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared DataDocumento As String = "DataDocumento"
        Public Shared Entidade As String = "Entidade"
        Public Shared Assunto As String = "Assunto"
        Public Shared Documento As String = "Documento"
        Public Shared NomeFicheiro As String = "NomeFicheiro"
        Public Shared Publicar As String = "Publicar"
        Public Shared PublicarAte As String = "PublicarAte"
    End Structure

End Class
End Namespace
