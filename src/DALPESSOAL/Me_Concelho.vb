' Maps rows of the ME_Concelhos table, an auto-increment integer key and three string columns,
' onto an ActiveRecord object. The schema is built once, on the first constructor call or Schema
' read, and registered with the named provider. The properties then read and write values through
' the Columns name strings. The shared Insert and Update helpers fill a fresh instance and save it
' under the current web or thread user name, with Update clearing IsNew so the save targets the
' existing key.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the ME_Concelhos table.
''' </summary>
<Serializable()> _
Public Class Me_Concelho
    Inherits ActiveRecord(Of Me_Concelho)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' The schema is set up before defaults so the column list exists, and MarkNew makes the first
    ''' Save an insert.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        Me.InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With False, no defaults are applied at all; with True, database defaults are forced. The
    ''' record is marked new in both cases.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied first, then the row with this primary key is loaded over them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName should be one of the Columns strings, which match the database column names.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on demand, so the static column accessors and CreateQuery work without an
    ''' instance.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
        If BaseSchema Is Nothing Then
            SetSQLProps()
        End If
        Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' Guarded so the schema is built and registered once. The order of the column Add calls
        ' sets the indexes the typed column properties use.
        If Not IsSchemaInitialized Then
            Dim schema As TableSchema.Table = New TableSchema.Table("ME_Concelhos", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkMEConcelho As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkMEConcelho.ColumnName = "PK_MEConcelho"
            colvarPkMEConcelho.DataType = DbType.Int32
            colvarPkMEConcelho.MaxLength = 0
            ' The database generates this key, so Insert never sets it.
            colvarPkMEConcelho.AutoIncrement = True
            colvarPkMEConcelho.IsNullable = False
            colvarPkMEConcelho.IsPrimaryKey = True
            colvarPkMEConcelho.IsForeignKey = False
            colvarPkMEConcelho.IsReadOnly = False
            schema.Columns.Add(colvarPkMEConcelho)

            Dim colvarCodConc As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodConc.ColumnName = "CodConc"
            colvarCodConc.DataType = DbType.AnsiString
            colvarCodConc.MaxLength = 255
            colvarCodConc.AutoIncrement = False
            colvarCodConc.IsNullable = True
            colvarCodConc.IsPrimaryKey = False
            colvarCodConc.IsForeignKey = False
            colvarCodConc.IsReadOnly = False
            schema.Columns.Add(colvarCodConc)

            Dim colvarConcelho As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarConcelho.ColumnName = "Concelho"
            colvarConcelho.DataType = DbType.AnsiString
            colvarConcelho.MaxLength = 255
            colvarConcelho.AutoIncrement = False
            colvarConcelho.IsNullable = True
            colvarConcelho.IsPrimaryKey = False
            colvarConcelho.IsForeignKey = False
            colvarConcelho.IsReadOnly = False
            schema.Columns.Add(colvarConcelho)

            Dim colvarConcelhoAscii As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarConcelhoAscii.ColumnName = "ConcelhoAscii"
            colvarConcelhoAscii.DataType = DbType.AnsiString
            colvarConcelhoAscii.MaxLength = 255
            colvarConcelhoAscii.AutoIncrement = False
            colvarConcelhoAscii.IsNullable = True
            colvarConcelhoAscii.IsPrimaryKey = False
            colvarConcelhoAscii.IsForeignKey = False
            colvarConcelhoAscii.IsReadOnly = False
            schema.Columns.Add(colvarConcelhoAscii)

            ' Once BaseSchema is set, the Schema property returns it without rebuilding.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ME_Concelhos",schema)
        End If
    End Sub
#End Region
#Region "Query Accessor"
    ''' <summary>
    ''' Returns a new Query on each call, bound to this table's schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' Update sets this key so that its save targets an existing row.
    ''' </summary>
    <XmlAttribute("Pk_MEConcelho")> _
    Public Property Pk_MEConcelho() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MEConcelho)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_MEConcelho, value)
        End Set
    End Property

    <XmlAttribute("CodConc")> _
    Public Property CodConc() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodConc)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodConc, value)
        End Set
    End Property

    <XmlAttribute("Concelho")> _
    Public Property Concelho() As String
        Get
            Return GetColumnValue(Of String)(Columns.Concelho)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Concelho, value)
        End Set
    End Property

    <XmlAttribute("ConcelhoAscii")> _
    Public Property ConcelhoAscii() As String
        Get
            Return GetColumnValue(Of String)(Columns.ConcelhoAscii)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ConcelhoAscii, value)
        End Set
    End Property

#End Region


#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_MEConcelhoColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is the key because it is the first column added; changing the Add order in
            ' GetTableSchema shifts every index in this region.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodConcColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ConcelhoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ConcelhoAsciiColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

#End Region
#Region "Columns Struct"
    ''' <summary>
    ''' These strings must equal the ColumnName values in GetTableSchema, because the property
    ''' accessors use them to find column values.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' Gives the Structure the instance member VB requires; nothing reads it.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_MEConcelho As String = "PK_MEConcelho"
        Public Shared CodConc As String = "CodConc"
        Public Shared Concelho As String = "Concelho"
        Public Shared ConcelhoAscii As String = "ConcelhoAscii"

    End Structure
#End Region

    ''' <summary>
    ''' The key is not set, so the database assigns it when Save inserts the row.
    ''' </summary>
    Public Shared Sub Insert(varCodConc As String, varConcelho As String, varConcelhoAscii As String)
        Dim item As New Me_Concelho()

        item.CodConc = varCodConc
        item.Concelho = varConcelho
        item.ConcelhoAscii = varConcelhoAscii

        ' The name passed to Save is the web request's user when one exists, else the thread
        ' principal's name.
        If Not (HttpContext.Current Is Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' All three string columns are overwritten from the arguments; none is read from the stored
    ''' row first.
    ''' </summary>
    Public Shared Sub Update(varPk_MEConcelho As Integer, varCodConc As String, varConcelho As String, varConcelhoAscii As String)
        Dim item As New Me_Concelho()

        item.Pk_MEConcelho = varPk_MEConcelho
        item.CodConc = varCodConc
        item.Concelho = varConcelho
        item.ConcelhoAscii = varConcelhoAscii

        ' Without this, the constructor's MarkNew would make Save insert a new row instead of
        ' updating the one with this key.
        item.IsNew = False

        If Not (HttpContext.Current Is Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

End Class
End Namespace
