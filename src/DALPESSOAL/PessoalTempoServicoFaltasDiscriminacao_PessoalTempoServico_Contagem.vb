' Maps the record to the PessoalTempoServicoFaltasDiscriminacao table in the dbo schema, reached
' through the SubSonicProviderInovarPessoal provider. Every constructor first calls SetSQLProps,
' which builds the shared table schema once, registers it with the provider and stores it in
' BaseSchema. After that, a constructor either applies defaults and marks the record new, or loads
' an existing row by key or by one column value. The typed properties read and write row values
' through GetColumnValue and SetColumnValue, keyed by the column names held in the Columns
' structure. Each nullable column gets a companion HasValue property that tells a stored null
' apart from the substitute value its getter returns.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

<Serializable()> _
Partial Public Class PessoalTempoServicoFaltasDiscriminacao
    Inherits ActiveRecord(Of PessoalTempoServicoFaltasDiscriminacao)


#Region "Constructors"

    ''' <summary>
    ''' Applies the library's defaults before MarkNew, so a later Save inserts a row rather than
    ''' updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults applies the defaults; when it is False, no
    ''' defaults are applied at all, because this overload never calls InitSetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
       
#End Region

    ''' <summary>
    ''' Defaults are set before LoadByKey, so any column the loaded row supplies overwrites them.
    ''' MarkNew is not called, which leaves the record as an existing row for Save.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the record from the row whose column columnName equals columnValue, after the schema
    ''' and defaults are in place.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Runs on every construction, but GetTableSchema does the work only while IsSchemaInitialized
    ''' is False, so later calls cost nothing.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Shared members such as CreateQuery and the Column accessors can run before any
            ' instance exists, so the schema is built on first read here.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' The order of the Columns.Add calls below fixes the positions that the shared Column
    ''' accessors rely on. Those positions run from 0 for the primary key to 7 for ModifiedBy.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("PessoalTempoServicoFaltasDiscriminacao", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkPessoalTempoServicoFaltasDiscriminacao As New TableSchema.TableColumn(schema)
            colvarPkPessoalTempoServicoFaltasDiscriminacao.ColumnName = "PK_PessoalTempoServicoFaltasDiscriminacao"
            colvarPkPessoalTempoServicoFaltasDiscriminacao.DataType = DbType.Int32
            colvarPkPessoalTempoServicoFaltasDiscriminacao.MaxLength = 0
            ' The database assigns this key, so Insert leaves the property unset.
            colvarPkPessoalTempoServicoFaltasDiscriminacao.AutoIncrement = True
            colvarPkPessoalTempoServicoFaltasDiscriminacao.IsNullable = False
            colvarPkPessoalTempoServicoFaltasDiscriminacao.IsPrimaryKey = True
            colvarPkPessoalTempoServicoFaltasDiscriminacao.IsForeignKey = False
            colvarPkPessoalTempoServicoFaltasDiscriminacao.IsReadOnly = False
            schema.Columns.Add(colvarPkPessoalTempoServicoFaltasDiscriminacao)

            Dim colvarFkPessoalTempoServico As New TableSchema.TableColumn(schema)
            colvarFkPessoalTempoServico.ColumnName = "FK_PessoalTempoServico"
            colvarFkPessoalTempoServico.DataType = DbType.Int32
            colvarFkPessoalTempoServico.MaxLength = 0
            colvarFkPessoalTempoServico.AutoIncrement = False
            ' All three reference columns accept null and have IsForeignKey set to False, so the
            ' schema records no relation to other tables.
            colvarFkPessoalTempoServico.IsNullable = True
            colvarFkPessoalTempoServico.IsPrimaryKey = False
            colvarFkPessoalTempoServico.IsForeignKey = False
            colvarFkPessoalTempoServico.IsReadOnly = False
            schema.Columns.Add(colvarFkPessoalTempoServico)

            Dim colvarFkPessoalTempoServicoFaltas As New TableSchema.TableColumn(schema)
            colvarFkPessoalTempoServicoFaltas.ColumnName = "FK_PessoalTempoServicoFaltas"
            colvarFkPessoalTempoServicoFaltas.DataType = DbType.Int32
            colvarFkPessoalTempoServicoFaltas.MaxLength = 0
            colvarFkPessoalTempoServicoFaltas.AutoIncrement = False
            colvarFkPessoalTempoServicoFaltas.IsNullable = True
            colvarFkPessoalTempoServicoFaltas.IsPrimaryKey = False
            colvarFkPessoalTempoServicoFaltas.IsForeignKey = False
            colvarFkPessoalTempoServicoFaltas.IsReadOnly = False
            schema.Columns.Add(colvarFkPessoalTempoServicoFaltas)

            Dim colvarFkFaltaFuncionario As New TableSchema.TableColumn(schema)
            colvarFkFaltaFuncionario.ColumnName = "FK_FaltaFuncionario"
            colvarFkFaltaFuncionario.DataType = DbType.Int32
            colvarFkFaltaFuncionario.MaxLength = 0
            colvarFkFaltaFuncionario.AutoIncrement = False
            colvarFkFaltaFuncionario.IsNullable = True
            colvarFkFaltaFuncionario.IsPrimaryKey = False
            colvarFkFaltaFuncionario.IsForeignKey = False
            colvarFkFaltaFuncionario.IsReadOnly = False
            schema.Columns.Add(colvarFkFaltaFuncionario)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' Both audit name columns are non-Unicode strings with a maximum length of 50.
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' The schema is stored in BaseSchema before it is registered with the provider.
            ' Queries built later through the provider find it by the table name.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("PessoalTempoServicoFaltasDiscriminacao", schema)
        End If
    End Sub
    ''' <summary>
    ''' Reading Schema builds the table definition if needed, so the returned query is always bound
    ''' to it.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"

#Region " Columns Struct"
    ''' <summary>
    ''' VB requires a structure to declare at least one instance member, and the unused field x
    ''' meets that rule. The shared strings are the database column names used as keys by every
    ''' property below.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer

        Public Shared Pk_PessoalTempoServicoFaltasDiscriminacao As String = "PK_PessoalTempoServicoFaltasDiscriminacao"
        Public Shared Fk_PessoalTempoServico As String = "FK_PessoalTempoServico"
        Public Shared Fk_PessoalTempoServicoFaltas As String = "FK_PessoalTempoServicoFaltas"
        Public Shared Fk_FaltaFuncionario As String = "FK_FaltaFuncionario"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region

#Region "Primary Key Prop"
    ''' <summary>
    ''' The key is serialized as an XML attribute. Its getter assumes the value is present, unlike
    ''' the nullable columns below.
    ''' </summary>
    <XmlAttribute("Pk_PessoalTempoServicoFaltasDiscriminacao")> _
    Public Property Pk_PessoalTempoServicoFaltasDiscriminacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_PessoalTempoServicoFaltasDiscriminacao)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Pk_PessoalTempoServicoFaltasDiscriminacao, Value)
        End Set
    End Property

#End Region

    <XmlAttribute("Fk_PessoalTempoServico")> _
    Public Property Fk_PessoalTempoServico() As Integer
        Get
            ' A null column reads as 0, so 0 here cannot tell a stored zero from a missing
            ' reference; use Fk_PessoalTempoServicoHasValue for that.
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalTempoServico)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_PessoalTempoServico, Value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML serialization, so only the column value travels. The
    ''' same applies to the other HasValue properties.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PessoalTempoServicoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalTempoServico).HasValue) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores null. Setting True on a null column stores 0; for example, a
            ' column that is Nothing becomes 0, while a column already holding 7 stays 7. Setting
            ' True on a column that already has a value leaves it unchanged.
            Dim column As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalTempoServico)
            If Not value Then
                SetColumnValue(Columns.Fk_PessoalTempoServico, Nothing)
            ElseIf value And Not column.HasValue Then
                SetColumnValue(Columns.Fk_PessoalTempoServico, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("Fk_PessoalTempoServicoFaltas")> _
    Public Property Fk_PessoalTempoServicoFaltas() As Integer
        Get
            ' Same rule as Fk_PessoalTempoServico: a null reads as 0.
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalTempoServicoFaltas)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_PessoalTempoServicoFaltas, Value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_PessoalTempoServicoFaltasHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalTempoServicoFaltas).HasValue) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim column As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalTempoServicoFaltas)
            If Not value Then
                SetColumnValue(Columns.Fk_PessoalTempoServicoFaltas, Nothing)
            ElseIf value And Not column.HasValue Then
                SetColumnValue(Columns.Fk_PessoalTempoServicoFaltas, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("Fk_FaltaFuncionario")> _
    Public Property Fk_FaltaFuncionario() As Integer
        Get
            ' Same rule: a null reads as 0, and Fk_FaltaFuncionarioHasValue tells it apart from a
            ' stored zero.
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_FaltaFuncionario, Value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_FaltaFuncionarioHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FaltaFuncionario).HasValue) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim column As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
            If Not value Then
                SetColumnValue(Columns.Fk_FaltaFuncionario, Nothing)
            ElseIf value And Not column.HasValue Then
                SetColumnValue(Columns.Fk_FaltaFuncionario, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null date reads as 1 January 1900, not DateTime.MinValue. Setting
            ' CreatedOnHasValue to True on a null column stores that same date.
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal Value As DateTime)
            SetColumnValue(Columns.CreatedOn, Value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim column As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not column.HasValue Then
                SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' No substitute is applied here, so a null column reads as Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.CreatedBy, Value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Same rule as CreatedOn: a null date reads as 1 January 1900.
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal Value As DateTime)
            SetColumnValue(Columns.ModifiedOn, Value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim column As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not column.HasValue Then
                SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' As with CreatedBy, a null reads as Nothing.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.ModifiedBy, Value)
        End Set
    End Property

#End Region

End Class

End Namespace
