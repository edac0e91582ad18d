Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' This is an ActiveRecord class which wraps the ControloAcessos table (written from ActualizacaoService.Actualiza_2013_01_25_19_00_00).
''' </summary>
<Serializable()>
Public Class ControloAcesso
    Inherits ActiveRecord(Of ControloAcesso)

    ''' <summary>
    ''' Maps one row of dbo.ControloAcessos on the SubSonicProviderImagens provider to a SubSonic
    ''' ActiveRecord carrying a user key, a TipoUtilizador text, an EnderecoIP text and two
    ''' timestamps, DataEntrada and DataSaida. Each constructor runs SetSQLProps so the shared
    ''' schema exists, then SetDefaults. The parameterless one then marks the record new, so a save
    ''' inserts it. The other two fill the record from the database by key or by one column's value.
    ''' Properties read and write through the names in Columns, mapping nulls to 0 or 1 Jan 1900.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        SetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' keyID is matched against PK_ControloAcessos, the single auto-increment key column declared
    ''' below.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        SetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName must be the database spelling held in Columns, e.g. "FK_Utilizador", not the
    ''' property name Fk_Utilizador.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        SetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on demand, so static queries can read it before any instance has
            ' been constructed.
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Protected Shared Sub SetSQLProps()
        ' After the first successful build the inherited flag is set, so the column list and
        ' provider registration below are not repeated.
        If IsSchemaInitialized Then Return
        ' The table is named ControloAcessos while the class is singular; the name here is what
        ' reaches the database.
        Dim schema As New TableSchema.Table("ControloAcessos", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_ControloAcessos", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "FK_Utilizador", .DataType = DbType.Int32, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "TipoUtilizador", .DataType = DbType.AnsiString, .MaxLength = 255, .IsNullable = True})
        ' EnderecoIP is capped at 50 characters by this declared length.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "EnderecoIP", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "DataEntrada", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "DataSaida", .DataType = DbType.DateTime, .IsNullable = True})
        ' Audit columns are declared for the schema only; no typed accessor or Columns entry
        ' exists for them here.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "CreatedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedOn", .DataType = DbType.DateTime, .IsNullable = True})
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ModifiedBy", .DataType = DbType.AnsiString, .MaxLength = 50, .IsNullable = True})
        BaseSchema = schema
        ' The schema is registered on the same named provider it was built with, under the table
        ' name.
        DataService.Providers("SubSonicProviderImagens").AddSchema("ControloAcessos", schema)
    End Sub

    <XmlAttribute("Pk_ControloAcessos")>
    Public Property Pk_ControloAcessos As Integer
        Get
            ' The key is read as a plain Integer, with no null fallback.
            Return GetColumnValue(Of Integer)(Columns.Pk_ControloAcessos)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_ControloAcessos, value)
        End Set
    End Property

    <XmlAttribute("Fk_Utilizador")>
    Public Property Fk_Utilizador As Integer
        Get
            ' Null FK_Utilizador comes back as 0, so 0 must be treated as no user.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Utilizador), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Utilizador, value)
        End Set
    End Property

    <XmlAttribute("TipoUtilizador")>
    Public Property TipoUtilizador As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoUtilizador)
        End Get
        Set(value As String)
            SetColumnValue(Columns.TipoUtilizador, value)
        End Set
    End Property

    <XmlAttribute("EnderecoIP")>
    Public Property EnderecoIP As String
        Get
            Return GetColumnValue(Of String)(Columns.EnderecoIP)
        End Get
        Set(value As String)
            SetColumnValue(Columns.EnderecoIP, value)
        End Set
    End Property

    <XmlAttribute("DataEntrada")>
    Public Property DataEntrada As DateTime
        Get
            ' A null DataEntrada reads as 1 Jan 1900.
            Return If(GetColumnValue(Of DateTime?)(Columns.DataEntrada), New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DataEntrada, value)
        End Set
    End Property

    <XmlAttribute("DataSaida")>
    Public Property DataSaida As DateTime
        Get
            ' A row with no DataSaida reads as 1 Jan 1900, so a missing exit time must be tested
            ' against that date, not against Nothing.
            Return If(GetColumnValue(Of DateTime?)(Columns.DataSaida), New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DataSaida, value)
        End Set
    End Property

    Public Structure Columns
        ''' <summary>
        ''' Required because a Visual Basic Structure needs at least one instance member; callers
        ''' use only the shared names.
        ''' </summary>
        Public x As Integer
        Public Shared Pk_ControloAcessos As String = "PK_ControloAcessos"
        Public Shared Fk_Utilizador As String = "FK_Utilizador"
        Public Shared TipoUtilizador As String = "TipoUtilizador"
        Public Shared EnderecoIP As String = "EnderecoIP"
        Public Shared DataEntrada As String = "DataEntrada"
        Public Shared DataSaida As String = "DataSaida"
    End Structure

End Class
End Namespace
