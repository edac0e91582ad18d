' Maps one row of the VencimentosDescontosIRSRetroDetalhes table in the dbo schema onto a SubSonic
' ActiveRecord object, reached through the SubSonicProviderGalmelioPessoal data provider. A table
' schema is built once, stored in the shared BaseSchema and registered with the provider. Every
' constructor, the Schema property, CreateQuery and the typed column accessors depend on that step
' having run. Typed properties read and write values through the base class, keyed by the names in
' the Columns structure. For nullable numeric and date columns they turn a database null into 0 or
' 1 January 1900, and a paired HasValue flag tells null apart from a stored value. The shared
' Insert and Update methods build a record from plain arguments and save it under the current web
' or thread user name.
Imports System
Imports SubSonic
Imports SubSonic.Query
Imports SubSonic.DataService
Imports System.Web
Imports System.Threading
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the VencimentosDescontosIRSRetroDetalhes table.
''' </summary>
<Serializable()> _
Public Class VencimentosDescontosIRSRetroDetalhe
    Inherits ActiveRecord(Of VencimentosDescontosIRSRetroDetalhe)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record. The schema is made ready first so the base class knows the
    ''' columns, then the base defaults are applied, and MarkNew flags the record so a later Save
    ''' inserts a row rather than updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Constructor for new records that never calls SetDefaults. With True it applies ForceDefaults
    ''' instead; with False no defaults are applied at all. In both cases the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Shared by the default constructor and both loading constructors, so they all start from the
    ''' same base defaults before any load replaces them.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key value. Defaults are set before the load so that
    ''' columns filled by the row replace them. MarkNew is not called here, unlike the constructors
    ''' for new records.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row matched by a single column and value, for example Columns.Fk_Vencimento with
    ''' 15. The column name should come from the Columns structure so it matches the schema's names.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared entry point that makes sure the table schema exists. It runs at the start of every
    ''' constructor, and Schema calls it while BaseSchema is still empty.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region


#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily on first access. This lets shared callers such as CreateQuery and
    ''' the typed column properties work before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the schema only while IsSchemaInitialized is false, so repeated constructor calls
    ''' reuse a single schema. Columns are added in a fixed order, and the typed column properties
    ''' further down fetch them by that position. Adding, removing or reordering a column here
    ''' therefore means updating those indexes too.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("VencimentosDescontosIRSRetroDetalhes", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' The schema is tied to the named provider here, and the same provider name is used
            ' again when the schema is registered at the end. The two strings must change
            ' together.
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPk_VencimentosDescontosIRSRetroDetalhes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Identity primary key. AutoIncrement means the database generates the value on
            ' insert, which is why Insert never assigns it and Update must.
            colvarPk_VencimentosDescontosIRSRetroDetalhes.ColumnName = "PK_VencimentosDescontosIRSRetroDetalhes"
            colvarPk_VencimentosDescontosIRSRetroDetalhes.DataType = DbType.Int32
            colvarPk_VencimentosDescontosIRSRetroDetalhes.MaxLength = 0
            colvarPk_VencimentosDescontosIRSRetroDetalhes.AutoIncrement = True
            colvarPk_VencimentosDescontosIRSRetroDetalhes.IsNullable = False
            colvarPk_VencimentosDescontosIRSRetroDetalhes.IsPrimaryKey = True
            colvarPk_VencimentosDescontosIRSRetroDetalhes.IsForeignKey = False
            colvarPk_VencimentosDescontosIRSRetroDetalhes.IsReadOnly = False
            tblSchema.Columns.Add(colvarPk_VencimentosDescontosIRSRetroDetalhes)

            ' The schema marks this column as neither primary nor foreign key. Nothing in this
            ' class loads a related record through it; it is only a nullable integer.
            Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_Vencimento.ColumnName = "Fk_Vencimento"
            colvarFk_Vencimento.DataType = DbType.Int32
            colvarFk_Vencimento.MaxLength = 0
            colvarFk_Vencimento.AutoIncrement = False
            colvarFk_Vencimento.IsNullable = True
            colvarFk_Vencimento.IsPrimaryKey = False
            colvarFk_Vencimento.IsForeignKey = False
            colvarFk_Vencimento.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Vencimento)

            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            tblSchema.Columns.Add(colvarAno)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            tblSchema.Columns.Add(colvarMes)

            Dim colvarFf As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' The database column is named FF in upper case, while the property is Ff. Columns.Ff
            ' holds "FF" so that lookups match this name.
            colvarFf.ColumnName = "FF"
            colvarFf.DataType = DbType.Int32
            colvarFf.MaxLength = 0
            colvarFf.AutoIncrement = False
            colvarFf.IsNullable = True
            colvarFf.IsPrimaryKey = False
            colvarFf.IsForeignKey = False
            colvarFf.IsReadOnly = False
            tblSchema.Columns.Add(colvarFf)

            Dim colvarValorIRSInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarValorIRSInicial.ColumnName = "ValorIRSInicial"
            ' The four IRS amount columns are declared Double, so their values are binary floating
            ' point and round-trip through the Double properties below.
            colvarValorIRSInicial.DataType = DbType.Double
            colvarValorIRSInicial.MaxLength = 0
            colvarValorIRSInicial.AutoIncrement = False
            colvarValorIRSInicial.IsNullable = True
            colvarValorIRSInicial.IsPrimaryKey = False
            colvarValorIRSInicial.IsForeignKey = False
            colvarValorIRSInicial.IsReadOnly = False
            tblSchema.Columns.Add(colvarValorIRSInicial)

            Dim colvarValorIRSFinal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarValorIRSFinal.ColumnName = "ValorIRSFinal"
            colvarValorIRSFinal.DataType = DbType.Double
            colvarValorIRSFinal.MaxLength = 0
            colvarValorIRSFinal.AutoIncrement = False
            colvarValorIRSFinal.IsNullable = True
            colvarValorIRSFinal.IsPrimaryKey = False
            colvarValorIRSFinal.IsForeignKey = False
            colvarValorIRSFinal.IsReadOnly = False
            tblSchema.Columns.Add(colvarValorIRSFinal)

            Dim colvarValorIRSPensoesInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarValorIRSPensoesInicial.ColumnName = "ValorIRSPensoesInicial"
            colvarValorIRSPensoesInicial.DataType = DbType.Double
            colvarValorIRSPensoesInicial.MaxLength = 0
            colvarValorIRSPensoesInicial.AutoIncrement = False
            colvarValorIRSPensoesInicial.IsNullable = True
            colvarValorIRSPensoesInicial.IsPrimaryKey = False
            colvarValorIRSPensoesInicial.IsForeignKey = False
            colvarValorIRSPensoesInicial.IsReadOnly = False
            tblSchema.Columns.Add(colvarValorIRSPensoesInicial)

            Dim colvarValorIRSPensoesFinal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarValorIRSPensoesFinal.ColumnName = "ValorIRSPensoesFinal"
            colvarValorIRSPensoesFinal.DataType = DbType.Double
            colvarValorIRSPensoesFinal.MaxLength = 0
            colvarValorIRSPensoesFinal.AutoIncrement = False
            colvarValorIRSPensoesFinal.IsNullable = True
            colvarValorIRSPensoesFinal.IsPrimaryKey = False
            colvarValorIRSPensoesFinal.IsForeignKey = False
            colvarValorIRSPensoesFinal.IsReadOnly = False
            tblSchema.Columns.Add(colvarValorIRSPensoesFinal)

            ' Audit columns follow: three nullable DateTime columns and three AnsiString columns
            ' limited to 250 characters each.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' AnsiString maps to a non-Unicode string parameter; MaxLength 250 is the length the
            ' schema reports for this column.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedBy)

            ' Storing the schema in BaseSchema lets the Schema property return it without
            ' rebuilding. Registering it with the provider under the table name lets queries built
            ' elsewhere resolve this table.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosDescontosIRSRetroDetalhes", tblSchema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Starts a SubSonic query against this table. Reading Schema first guarantees the schema
    ''' exists even if no record has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' Read directly as Integer with no null handling, since the schema declares this column
    ''' non-nullable. Update sets it so that Save targets an existing row.
    ''' </summary>
    <XmlAttribute("Pk_VencimentosDescontosIRSRetroDetalhes")> _
    Public Property Pk_VencimentosDescontosIRSRetroDetalhes() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentosDescontosIRSRetroDetalhes)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_VencimentosDescontosIRSRetroDetalhes, value)
        End Set
    End Property

    ''' <summary>
    ''' The getter turns a database null into 0, so a stored 0 and a missing value look the same
    ''' here; Fk_VencimentoHasValue tells them apart. The setter always stores a non-null integer,
    ''' so it cannot clear the column.
    ''' </summary>
    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property
    ''' <summary>
    ''' Not written to XML. Reading it reports whether the column is non-null. Writing False clears
    ''' the column to null. Writing True fills a null column with 0 but leaves an existing value
    ''' alone; for example, if Fk_Vencimento is 12, setting True keeps 12.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue() As Boolean
        Get
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
            If val Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
            If Not (value) Then
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            ElseIf (value) And val Is Nothing Then
                SetColumnValue(Columns.Fk_Vencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 conversion as Fk_Vencimento. Ano cannot distinguish null from a stored 0 on
    ''' its own.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    ''' <summary>
    ''' For example, with Ano null, setting AnoHasValue to True stores 0, after which Ano reads 0
    ''' and AnoHasValue reads True. Setting AnoHasValue to False then stores null again, and Ano
    ''' still reads 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
            If val Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
            If Not (value) Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf (value) And val Is Nothing Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0, as with Ano; MesHasValue is the only way to see that the column is empty.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    ''' <summary>
    ''' False stores null. True stores 0 only when the column is currently null; an existing month
    ''' value is left untouched.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            If val Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            If Not (value) Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf (value) And val Is Nothing Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute is named Ff, while the database column is FF. Null reads as 0.
    ''' </summary>
    <XmlAttribute("Ff")> _
    Public Property Ff() As Integer
        Get
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ff)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ff, value)
        End Set
    End Property
    ''' <summary>
    ''' Same rules as the other HasValue flags: False clears FF to null, and True fills it with 0
    ''' only if it was null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property FfHasValue() As Boolean
        Get
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ff)
            If val Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ff)
            If Not (value) Then
                SetColumnValue(Columns.Ff, Nothing)
            ElseIf (value) And val Is Nothing Then
                SetColumnValue(Columns.Ff, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null amount reads as 0R, so a row with no initial value and a row holding exactly zero
    ''' return the same Double here.
    ''' </summary>
    <XmlAttribute("ValorIRSInicial")> _
    Public Property ValorIRSInicial() As Double
        Get
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIRSInicial)
            If Not val.HasValue Then
                Return 0R
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorIRSInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' True on a null column stores 0 and False stores null. Checking this flag is needed before
    ''' treating ValorIRSInicial's 0 as a real amount.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorIRSInicialHasValue() As Boolean
        Get
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIRSInicial)
            If val Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIRSInicial)
            If Not (value) Then
                SetColumnValue(Columns.ValorIRSInicial, Nothing)
            ElseIf (value) And val Is Nothing Then
                SetColumnValue(Columns.ValorIRSInicial, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0R, just like ValorIRSInicial.
    ''' </summary>
    <XmlAttribute("ValorIRSFinal")> _
    Public Property ValorIRSFinal() As Double
        Get
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIRSFinal)
            If Not val.HasValue Then
                Return 0R
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorIRSFinal, value)
        End Set
    End Property
    ''' <summary>
    ''' False clears ValorIRSFinal to null. True sets 0 only when it is null, so an existing final
    ''' amount survives.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorIRSFinalHasValue() As Boolean
        Get
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIRSFinal)
            If val Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIRSFinal)
            If Not (value) Then
                SetColumnValue(Columns.ValorIRSFinal, Nothing)
            ElseIf (value) And val Is Nothing Then
                SetColumnValue(Columns.ValorIRSFinal, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0R, so this value cannot tell a missing initial pensions amount from zero on
    ''' its own.
    ''' </summary>
    <XmlAttribute("ValorIRSPensoesInicial")> _
    Public Property ValorIRSPensoesInicial() As Double
        Get
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIRSPensoesInicial)
            If Not val.HasValue Then
                Return 0R
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorIRSPensoesInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' False clears the column to null. True writes 0 only when the column is currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorIRSPensoesInicialHasValue() As Boolean
        Get
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIRSPensoesInicial)
            If val Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIRSPensoesInicial)
            If Not (value) Then
                SetColumnValue(Columns.ValorIRSPensoesInicial, Nothing)
            ElseIf (value) And val Is Nothing Then
                SetColumnValue(Columns.ValorIRSPensoesInicial, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0R, following the same pattern as the other three IRS amounts.
    ''' </summary>
    <XmlAttribute("ValorIRSPensoesFinal")> _
    Public Property ValorIRSPensoesFinal() As Double
        Get
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIRSPensoesFinal)
            If Not val.HasValue Then
                Return 0R
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorIRSPensoesFinal, value)
        End Set
    End Property
    ''' <summary>
    ''' False stores null. True fills a null column with 0 and otherwise leaves the stored amount
    ''' unchanged.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorIRSPensoesFinalHasValue() As Boolean
        Get
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIRSPensoesFinal)
            If val Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIRSPensoesFinal)
            If Not (value) Then
                SetColumnValue(Columns.ValorIRSPensoesFinal, Nothing)
            ElseIf (value) And val Is Nothing Then
                SetColumnValue(Columns.ValorIRSPensoesFinal, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 1 January 1900 rather than DateTime.MinValue, so that date acts as a marker. A
    ''' row that really holds it cannot be told apart here except through CreatedOnHasValue.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not val.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null column stores the same 1900 date the getter already returns for null.
    ''' CreatedOn therefore reads the same before and after, while this flag changes from False to
    ''' True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If val Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not (value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (value) And val Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue pair and no null-to-default conversion; whatever
    ''' GetColumnValue returns for the column is passed straight through.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 1 January 1900, matching CreatedOn, so callers comparing against that date are
    ''' really testing for null.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not val.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' False clears ModifiedOn to null. True on a null column writes the 1900 marker date and
    ''' leaves any existing date unchanged.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If val Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not (value) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (value) And val Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passed through as a string without conversion; a null column is not replaced by an empty
    ''' string here.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 1 January 1900, so reading DeletedOn alone does not show whether a deletion
    ''' date was ever recorded; DeletedOnHasValue does.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not val.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Writing False sets DeletedOn back to null. Writing True when it is null stores the 1900
    ''' marker date.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If val Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not (value) Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf (value) And val Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pass-through string handling as CreatedBy and ModifiedBy.
    ''' </summary>
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region


#Region "Aggregate Helpers"

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "InstanceGetters - ActiveRecord Getters"

#End Region

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Builds a new record, already marked new by the default constructor, and assigns every column
    ''' except the identity key. The typed setters take non-nullable values, so every numeric and
    ''' date column is saved with a value and never null. Getting a null into one of those columns
    ''' has to go through the HasValue properties on an instance.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFf As Integer, ByVal varValorIRSInicial As Double, ByVal varValorIRSFinal As Double, ByVal varValorIRSPensoesInicial As Double, ByVal varValorIRSPensoesFinal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As VencimentosDescontosIRSRetroDetalhe = New VencimentosDescontosIRSRetroDetalhe()
        item.Fk_Vencimento = varFk_Vencimento
        item.Ano = varAno
        item.Mes = varMes
        item.Ff = varFf
        item.ValorIRSInicial = varValorIRSInicial
        item.ValorIRSFinal = varValorIRSFinal
        item.ValorIRSPensoesInicial = varValorIRSPensoesInicial
        item.ValorIRSPensoesFinal = varValorIRSPensoesFinal
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' Under ASP.NET the saving user name comes from the current request's user; otherwise it
        ' comes from the thread's principal. This lets the same method run in web and non-web
        ' hosts.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh record from the arguments instead of loading the existing row, so every
    ''' column, including the Created and Deleted columns, is overwritten with the supplied values.
    ''' Callers therefore need to pass the full current row, or those columns take whatever was
    ''' passed.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_VencimentosDescontosIRSRetroDetalhes As Integer, ByVal varFk_Vencimento As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFf As Integer, ByVal varValorIRSInicial As Double, ByVal varValorIRSFinal As Double, ByVal varValorIRSPensoesInicial As Double, ByVal varValorIRSPensoesFinal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As VencimentosDescontosIRSRetroDetalhe = New VencimentosDescontosIRSRetroDetalhe()
        ' The key comes from the argument because nothing was loaded; it identifies which existing
        ' row Save writes to.
        item.Pk_VencimentosDescontosIRSRetroDetalhes = varPk_VencimentosDescontosIRSRetroDetalhes
        item.Fk_Vencimento = varFk_Vencimento
        item.Ano = varAno
        item.Mes = varMes
        item.Ff = varFf
        item.ValorIRSInicial = varValorIRSInicial
        item.ValorIRSFinal = varValorIRSFinal
        item.ValorIRSPensoesInicial = varValorIRSPensoesInicial
        item.ValorIRSPensoesFinal = varValorIRSPensoesFinal
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' The default constructor marked the record new. Clearing IsNew switches Save from an
        ' insert to an update of the row with the given key.
        item.IsNew = False
        ' The user name is chosen the same way as in Insert: from the web request's user when
        ' present, otherwise from the thread's principal.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Index 0 is the first column added in GetTableSchema. Each accessor below relies on that add
    ''' order; for example, AnoColumn returns index 2, the third column added.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentosDescontosIRSRetroDetalhesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is Fk_Vencimento, the second column added to the schema.
    ''' </summary>
    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4 is the FF column, added fifth in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property FfColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 5 to 8 are the four IRS amount columns, in the order they are added to the schema.
    ''' </summary>
    Public Shared ReadOnly Property ValorIRSInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ValorIRSFinalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ValorIRSPensoesInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ValorIRSPensoesFinalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 9 to 14 are the six audit columns, in the order CreatedOn, CreatedBy, ModifiedOn,
    ''' ModifiedBy, DeletedOn and DeletedBy, matching their order in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used as keys by the typed properties when they call
    ''' GetColumnValue and SetColumnValue. Each text must match, character for character, the
    ''' ColumnName given in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and this field meets
        ''' that requirement while the names themselves are shared.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' Keeps the database spelling with PK_ in upper case, while the property and this field
        ''' are spelled Pk_.
        ''' </summary>
        Public Shared Pk_VencimentosDescontosIRSRetroDetalhes As String = "PK_VencimentosDescontosIRSRetroDetalhes"
        Public Shared Fk_Vencimento As String = "Fk_Vencimento"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        ''' <summary>
        ''' Upper case FF to match the column name declared in the schema, even though the field is
        ''' named Ff.
        ''' </summary>
        Public Shared Ff As String = "FF"
        Public Shared ValorIRSInicial As String = "ValorIRSInicial"
        Public Shared ValorIRSFinal As String = "ValorIRSFinal"
        Public Shared ValorIRSPensoesInicial As String = "ValorIRSPensoesInicial"
        Public Shared ValorIRSPensoesFinal As String = "ValorIRSPensoesFinal"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"

    End Structure

#End Region


End Class
End Namespace
