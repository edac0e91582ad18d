Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' This is an ActiveRecord class which wraps the AnexosFichaApoio table (written from ActualizacaoService.Actualiza_2012_09_29_19_30_00 and 2012_09_30).
''' </summary>
<Serializable()>
Public Class AnexosFichaApoio
    Inherits ActiveRecord(Of AnexosFichaApoio)

    ''' <summary>
    ''' Maps one row of dbo.AnexosFichaApoio, reached through the SubSonicProviderImagens provider,
    ''' to a SubSonic ActiveRecord holding a file's bytes, its name and a date, tied to an
    ''' FK_FichaApoio value. Each constructor first calls SetSQLProps to build and register the
    ''' shared table schema, then SetDefaults. The parameterless one then marks the record new for
    ''' insertion, while the others load an existing row. Typed properties go through GetColumnValue
    ''' and SetColumnValue using the database names kept in Columns, and turn nulls into 0 or 1 Jan
    ''' 1900 on read.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        SetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Loads the row whose PK_AnexosFichaApoio equals keyID; the schema must be built first so the
    ''' key column is known.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        SetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Pass a database column name from Columns, such as "FK_FichaApoio", not a property name; the
    ''' casing differs.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        SetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Lets callers reach the table schema without creating an instance, building it on
            ' first use.
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Protected Shared Sub SetSQLProps()
        ' Once the inherited flag reports the schema ready, the build and AddSchema below are
        ' skipped on later calls.
        If IsSchemaInitialized Then Return
        Dim schema As New TableSchema.Table("AnexosFichaApoio", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_AnexosFichaApoio", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "FK_FichaApoio", .DataType = DbType.Int32, .IsNullable = True})
        ' 2147483647 is Int32.MaxValue, so the file column gets no practical length limit.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Ficheiro", .DataType = DbType.Binary, .MaxLength = 2147483647, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "NomeFicheiro", .DataType = DbType.AnsiString, .MaxLength = 255, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Data", .DataType = DbType.DateTime, .IsNullable = True})
        ' The four audit columns exist in the schema but have no typed property or Columns entry
        ' in this class.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        BaseSchema = schema
        ' Registration under the table name lets the provider find this schema by name.
        DataService.Providers("SubSonicProviderImagens").AddSchema("AnexosFichaApoio", schema)
    End Sub

    <XmlAttribute("Pk_AnexosFichaApoio")>
    Public Property Pk_AnexosFichaApoio As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_AnexosFichaApoio)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_AnexosFichaApoio, value)
        End Set
    End Property

    <XmlAttribute("Fk_FichaApoio")>
    Public Property Fk_FichaApoio As Integer
        Get
            ' A null FK_FichaApoio reads as 0, so a missing link and a zero key look the same.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_FichaApoio), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_FichaApoio, value)
        End Set
    End Property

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

    <XmlAttribute("Data")>
    Public Property Data As DateTime
        Get
            ' A null Data reads as 1 Jan 1900; writing that value back stores the date, not null.
            Return If(GetColumnValue(Of DateTime?)(Columns.Data), New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a Structure to have at least one instance member; the column names
        ''' are in the shared fields.
        ''' </summary>
        Public x As Integer
        Public Shared Pk_AnexosFichaApoio As String = "PK_AnexosFichaApoio"
        Public Shared Fk_FichaApoio As String = "FK_FichaApoio"
        Public Shared Ficheiro As String = "Ficheiro"
        Public Shared NomeFicheiro As String = "NomeFicheiro"
        Public Shared Data As String = "Data"
    End Structure

End Class
End Namespace
