' Maps one row of the FaltasDescontaVencimento table onto a SubSonic ActiveRecord object and
' builds the table schema that the record, its queries and its typed column accessors all depend
' on. Every constructor first runs SetSQLProps, which builds the schema once, stores it in
' BaseSchema and registers it with the named data provider. Each nullable column is read through a
' typed property that turns a database null into 0, False or a fixed sentinel date, and most have
' a companion HasValue property that reads or controls the null state directly. The shared Insert
' and Update methods build a record from plain arguments and save it under the current web or
' thread user name. Column names are tied together in three places: the schema built in
' GetTableSchema, the index-based typed column properties and the Columns structure strings, and
' all three must stay in step.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' ActiveRecord class which wraps the FaltasDescontaVencimento table.
''' </summary>
<Serializable()> _
Public Class FaltasDescontaVencimento
    Inherits ActiveRecord(Of FaltasDescontaVencimento)
#Region " .ctors and Default Settings "

    ''' <summary>
    ''' Creates an empty record for insertion; the schema is ensured, base-class defaults are
    ''' applied, and the record is flagged new so a later Save inserts a row.
    ''' </summary>
    Public Sub New()
        ' Must run before anything touches column values, because the base class reads and writes
        ' columns through the schema built here.
        SetSQLProps()
        InitSetDefaults()
        ' MarkNew comes last so that setting defaults does not leave the record looking like an
        ' existing row.
        MarkNew()
    End Sub
    ''' <summary>
    ''' Alternative empty record where the caller chooses whether the base class applies database
    ''' defaults through ForceDefaults; unlike the parameterless constructor, SetDefaults is not
    ''' called on this path.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ' Only runs when useDatabaseDefaults is True; with False the record is still marked
            ' new but no default values are applied.
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper so the constructors that load data share one place that applies defaults before
    ''' loading.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by the primary key declared in the schema, Pk_FaltaDescontaVencimento;
    ''' defaults are applied first, so any column the load does not fill keeps its default value.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' The key is passed as Object, so the caller supplies a value that the provider can match
        ' against the Int32 key column.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching one column, named as in the Columns structure (for example
    ''' Columns.Fk_Falta, which holds FK_Falta), against the given value.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' The column name must be the database name held in Columns, not the property name, since
        ' the schema stores names such as FK_Escola and RC_CGA.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared entry point used by every constructor and by Schema; it only delegates, so the
    ''' one-time guard lives in GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region " Schema and Query Accessor  "
    ''' <summary>
    ''' Shared access to the table definition for queries and for the typed column properties;
    ''' reading it builds the schema on first use even when no record has been created yet.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Lazy initialisation: a Nothing BaseSchema means no constructor or query has run yet,
            ' so the schema is built now.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table definition column by column and stores it as the shared base schema; the
    ''' order of the Columns.Add calls fixes the indexes the typed column properties rely on.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The schema is built at most once per type; later calls from constructors skip straight
        ' past this block.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("FaltasDescontaVencimento", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' A fresh collection is attached before any column is added, so each TableColumn below
            ' is appended in declaration order.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' Queries generated from this schema qualify the table with this schema name.
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_FaltaDescontaVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 0 in the collection; the name here must equal
            ' Columns.Pk_FaltaDescontaVencimento because values are looked up by column name.
            colvarPk_FaltaDescontaVencimento.ColumnName = "Pk_FaltaDescontaVencimento"
            colvarPk_FaltaDescontaVencimento.DataType = DbType.Int32
            colvarPk_FaltaDescontaVencimento.MaxLength = 0
            ' Marked auto-increment, so the database generates the key on insert; Insert therefore
            ' never assigns it.
            colvarPk_FaltaDescontaVencimento.AutoIncrement = True
            colvarPk_FaltaDescontaVencimento.IsNullable = False
            ' The only column flagged as primary key, which is what LoadByKey and updates use to
            ' identify the row.
            colvarPk_FaltaDescontaVencimento.IsPrimaryKey = True
            colvarPk_FaltaDescontaVencimento.IsForeignKey = False
            colvarPk_FaltaDescontaVencimento.IsReadOnly = False
            ' Added first, so Pk_FaltaDescontaVencimentoColumn returns Schema.Columns(0).
            schemaTable.Columns.Add(colvarPk_FaltaDescontaVencimento)

            Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 1; the database name is FK_Escola while the property and Columns field are
            ' spelled Fk_Escola.
            colvarFk_Escola.ColumnName = "FK_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            ' Nullable, which is why the Fk_Escola property reads it as Nullable(Of Integer) and
            ' has a HasValue companion.
            colvarFk_Escola.IsNullable = True
            colvarFk_Escola.IsPrimaryKey = False
            ' Flagged as not a foreign key here despite its name, so the schema declares no
            ' relation for it.
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Escola)

            Dim colvarFk_Falta As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 2, database name FK_Falta; like FK_Escola it is a nullable Int32 with no
            ' foreign-key flag.
            colvarFk_Falta.ColumnName = "FK_Falta"
            colvarFk_Falta.DataType = DbType.Int32
            colvarFk_Falta.MaxLength = 0
            colvarFk_Falta.AutoIncrement = False
            colvarFk_Falta.IsNullable = True
            colvarFk_Falta.IsPrimaryKey = False
            colvarFk_Falta.IsForeignKey = False
            colvarFk_Falta.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Falta)

            Dim colvarRc_SubRef As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 3 and the first of the nullable Boolean flag columns; each such column is
            ' exposed as a Boolean property that reports False for null.
            colvarRc_SubRef.ColumnName = "RC_SubRef"
            colvarRc_SubRef.DataType = DbType.Boolean
            ' MaxLength 0 on fixed-size types such as Boolean, Int32 and DateTime; only the two
            ' AnsiString columns carry a length.
            colvarRc_SubRef.MaxLength = 0
            colvarRc_SubRef.AutoIncrement = False
            colvarRc_SubRef.IsNullable = True
            colvarRc_SubRef.IsPrimaryKey = False
            colvarRc_SubRef.IsForeignKey = False
            colvarRc_SubRef.IsReadOnly = False
            schemaTable.Columns.Add(colvarRc_SubRef)

            Dim colvarRc_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 4, nullable Boolean.
            colvarRc_Vencimento.ColumnName = "RC_Vencimento"
            colvarRc_Vencimento.DataType = DbType.Boolean
            colvarRc_Vencimento.MaxLength = 0
            colvarRc_Vencimento.AutoIncrement = False
            colvarRc_Vencimento.IsNullable = True
            colvarRc_Vencimento.IsPrimaryKey = False
            colvarRc_Vencimento.IsForeignKey = False
            colvarRc_Vencimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarRc_Vencimento)

            Dim colvarRc_Injustificada As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 5, nullable Boolean.
            colvarRc_Injustificada.ColumnName = "RC_Injustificada"
            colvarRc_Injustificada.DataType = DbType.Boolean
            colvarRc_Injustificada.MaxLength = 0
            colvarRc_Injustificada.AutoIncrement = False
            colvarRc_Injustificada.IsNullable = True
            colvarRc_Injustificada.IsPrimaryKey = False
            colvarRc_Injustificada.IsForeignKey = False
            colvarRc_Injustificada.IsReadOnly = False
            schemaTable.Columns.Add(colvarRc_Injustificada)

            Dim colvarRc_Cga As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 6; the database name is upper case RC_CGA while the property is Rc_Cga.
            colvarRc_Cga.ColumnName = "RC_CGA"
            colvarRc_Cga.DataType = DbType.Boolean
            colvarRc_Cga.MaxLength = 0
            colvarRc_Cga.AutoIncrement = False
            colvarRc_Cga.IsNullable = True
            colvarRc_Cga.IsPrimaryKey = False
            colvarRc_Cga.IsForeignKey = False
            colvarRc_Cga.IsReadOnly = False
            schemaTable.Columns.Add(colvarRc_Cga)

            Dim colvarRc_Adse As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 7, database name RC_ADSE, property Rc_Adse.
            colvarRc_Adse.ColumnName = "RC_ADSE"
            colvarRc_Adse.DataType = DbType.Boolean
            colvarRc_Adse.MaxLength = 0
            colvarRc_Adse.AutoIncrement = False
            colvarRc_Adse.IsNullable = True
            colvarRc_Adse.IsPrimaryKey = False
            colvarRc_Adse.IsForeignKey = False
            colvarRc_Adse.IsReadOnly = False
            schemaTable.Columns.Add(colvarRc_Adse)

            Dim colvarRss_SubRef As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 8 and the first of the RSS-prefixed Boolean columns.
            colvarRss_SubRef.ColumnName = "RSS_SubRef"
            colvarRss_SubRef.DataType = DbType.Boolean
            colvarRss_SubRef.MaxLength = 0
            colvarRss_SubRef.AutoIncrement = False
            colvarRss_SubRef.IsNullable = True
            colvarRss_SubRef.IsPrimaryKey = False
            colvarRss_SubRef.IsForeignKey = False
            colvarRss_SubRef.IsReadOnly = False
            schemaTable.Columns.Add(colvarRss_SubRef)

            Dim colvarRss_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 9, nullable Boolean.
            colvarRss_Vencimento.ColumnName = "RSS_Vencimento"
            colvarRss_Vencimento.DataType = DbType.Boolean
            colvarRss_Vencimento.MaxLength = 0
            colvarRss_Vencimento.AutoIncrement = False
            colvarRss_Vencimento.IsNullable = True
            colvarRss_Vencimento.IsPrimaryKey = False
            colvarRss_Vencimento.IsForeignKey = False
            colvarRss_Vencimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarRss_Vencimento)

            Dim colvarRss_Injustificada As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 10, nullable Boolean.
            colvarRss_Injustificada.ColumnName = "RSS_Injustificada"
            colvarRss_Injustificada.DataType = DbType.Boolean
            colvarRss_Injustificada.MaxLength = 0
            colvarRss_Injustificada.AutoIncrement = False
            colvarRss_Injustificada.IsNullable = True
            colvarRss_Injustificada.IsPrimaryKey = False
            colvarRss_Injustificada.IsForeignKey = False
            colvarRss_Injustificada.IsReadOnly = False
            schemaTable.Columns.Add(colvarRss_Injustificada)

            Dim colvarRss_Ss As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 11, database name RSS_SS, property Rss_Ss.
            colvarRss_Ss.ColumnName = "RSS_SS"
            colvarRss_Ss.DataType = DbType.Boolean
            colvarRss_Ss.MaxLength = 0
            colvarRss_Ss.AutoIncrement = False
            colvarRss_Ss.IsNullable = True
            colvarRss_Ss.IsPrimaryKey = False
            colvarRss_Ss.IsForeignKey = False
            colvarRss_Ss.IsReadOnly = False
            schemaTable.Columns.Add(colvarRss_Ss)

            Dim colvarRss_Adse As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 12, database name RSS_ADSE, property Rss_Adse.
            colvarRss_Adse.ColumnName = "RSS_ADSE"
            colvarRss_Adse.DataType = DbType.Boolean
            colvarRss_Adse.MaxLength = 0
            colvarRss_Adse.AutoIncrement = False
            colvarRss_Adse.IsNullable = True
            colvarRss_Adse.IsPrimaryKey = False
            colvarRss_Adse.IsForeignKey = False
            colvarRss_Adse.IsReadOnly = False
            schemaTable.Columns.Add(colvarRss_Adse)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 13; a nullable DateTime, read through a property that returns a fixed sentinel
            ' date when null.
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' Index 14; AnsiString maps to a non-Unicode string parameter type.
            colvarCreatedBy.DataType = DbType.AnsiString
            ' Values longer than 50 characters do not fit the declared column length.
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 15, nullable DateTime handled like CreatedOn.
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            ' Index 16, AnsiString of length 50 like CreatedBy.
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarRc_Doenca As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 17; this and the following columns are declared after the audit columns, so
            ' their indexes continue from 17 rather than following the earlier RC group.
            colvarRc_Doenca.ColumnName = "RC_Doenca"
            colvarRc_Doenca.DataType = DbType.Boolean
            colvarRc_Doenca.MaxLength = 0
            colvarRc_Doenca.AutoIncrement = False
            colvarRc_Doenca.IsNullable = True
            colvarRc_Doenca.IsPrimaryKey = False
            colvarRc_Doenca.IsForeignKey = False
            colvarRc_Doenca.IsReadOnly = False
            schemaTable.Columns.Add(colvarRc_Doenca)

            Dim colvarRc_Parentalidade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 18, nullable Boolean.
            colvarRc_Parentalidade.ColumnName = "RC_Parentalidade"
            colvarRc_Parentalidade.DataType = DbType.Boolean
            colvarRc_Parentalidade.MaxLength = 0
            colvarRc_Parentalidade.AutoIncrement = False
            colvarRc_Parentalidade.IsNullable = True
            colvarRc_Parentalidade.IsPrimaryKey = False
            colvarRc_Parentalidade.IsForeignKey = False
            colvarRc_Parentalidade.IsReadOnly = False
            schemaTable.Columns.Add(colvarRc_Parentalidade)

            Dim colvarRc_ParentalidadeTipoTaxa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 19; unlike its neighbours this is an Int32, so its property returns 0 for
            ' null.
            colvarRc_ParentalidadeTipoTaxa.ColumnName = "RC_ParentalidadeTipoTaxa"
            colvarRc_ParentalidadeTipoTaxa.DataType = DbType.Int32
            colvarRc_ParentalidadeTipoTaxa.MaxLength = 0
            colvarRc_ParentalidadeTipoTaxa.AutoIncrement = False
            colvarRc_ParentalidadeTipoTaxa.IsNullable = True
            colvarRc_ParentalidadeTipoTaxa.IsPrimaryKey = False
            colvarRc_ParentalidadeTipoTaxa.IsForeignKey = False
            colvarRc_ParentalidadeTipoTaxa.IsReadOnly = False
            schemaTable.Columns.Add(colvarRc_ParentalidadeTipoTaxa)

            Dim colvarRss_Doenca As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 20, nullable Boolean.
            colvarRss_Doenca.ColumnName = "RSS_Doenca"
            colvarRss_Doenca.DataType = DbType.Boolean
            colvarRss_Doenca.MaxLength = 0
            colvarRss_Doenca.AutoIncrement = False
            colvarRss_Doenca.IsNullable = True
            colvarRss_Doenca.IsPrimaryKey = False
            colvarRss_Doenca.IsForeignKey = False
            colvarRss_Doenca.IsReadOnly = False
            schemaTable.Columns.Add(colvarRss_Doenca)

            Dim colvarRss_Parentalidade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 21, nullable Boolean.
            colvarRss_Parentalidade.ColumnName = "RSS_Parentalidade"
            colvarRss_Parentalidade.DataType = DbType.Boolean
            colvarRss_Parentalidade.MaxLength = 0
            colvarRss_Parentalidade.AutoIncrement = False
            colvarRss_Parentalidade.IsNullable = True
            colvarRss_Parentalidade.IsPrimaryKey = False
            colvarRss_Parentalidade.IsForeignKey = False
            colvarRss_Parentalidade.IsReadOnly = False
            schemaTable.Columns.Add(colvarRss_Parentalidade)

            Dim colvarRss_ParentalidadeTipoTaxa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 22, the last column; the schema holds 23 columns, indexes 0 to 22.
            colvarRss_ParentalidadeTipoTaxa.ColumnName = "RSS_ParentalidadeTipoTaxa"
            colvarRss_ParentalidadeTipoTaxa.DataType = DbType.Int32
            colvarRss_ParentalidadeTipoTaxa.MaxLength = 0
            colvarRss_ParentalidadeTipoTaxa.AutoIncrement = False
            colvarRss_ParentalidadeTipoTaxa.IsNullable = True
            colvarRss_ParentalidadeTipoTaxa.IsPrimaryKey = False
            colvarRss_ParentalidadeTipoTaxa.IsForeignKey = False
            colvarRss_ParentalidadeTipoTaxa.IsReadOnly = False
            schemaTable.Columns.Add(colvarRss_ParentalidadeTipoTaxa)

            ' Storing the table here also satisfies the Schema property's Nothing check, so later
            ' reads return it directly.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("FaltasDescontaVencimento", schemaTable)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Every query built here runs against the shared schema, which is built on first use through
    ''' the Schema property.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' The auto-increment key; it is read as a plain Integer because the column is not nullable.
    ''' </summary>
    <XmlAttribute("Pk_FaltaDescontaVencimento")> _
    Public Property Pk_FaltaDescontaVencimento() As Integer
    Get
        ' Values are fetched by the database column name held in Columns, so a mismatch with the
        ' schema name would break the lookup.
        Return GetColumnValue(Of Integer)(Columns.Pk_FaltaDescontaVencimento)
    End Get
    Set(ByVal value As Integer)
        ' Assigning the key is how Update targets an existing row without loading it first.
        SetColumnValue(Columns.Pk_FaltaDescontaVencimento, value)
    End Set
    End Property
    

    ''' <summary>
    ''' The getter folds null into 0, so a stored 0 and a null both read as 0; use Fk_EscolaHasValue
    ''' to tell them apart.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
    Get
        ' Read as Nullable(Of Integer) because the column allows null; a plain Integer read could
        ' not represent the missing value.
        Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
        If Not result.HasValue Then
            ' Example: a row whose FK_Escola is null returns 0 here, while a row holding 7 returns
            ' 7.
            Return 0
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Integer)
        ' The setter always stores a real Integer, so this property alone can never put null back
        ' into the column.
        SetColumnValue(Columns.Fk_Escola, value)
    End Set
    End Property


    ''' <summary>
    ''' Excluded from XML serialisation so only the value property appears as an attribute; the null
    ''' state is carried by the column itself.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
    Get
	    ' True only when the column holds a value; this is the only way to tell a null from a
	    ' stored 0.
	    If CType(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola), Nullable(Of Integer)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        ' The current value is read first so that setting True can keep an existing value instead
        ' of overwriting it.
        Dim oValue As Nullable(Of Integer) = CType(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola), Nullable(Of Integer))
        If Not value Then
            ' Setting False writes Nothing, which turns the column back into null.
            SetColumnValue(Columns.Fk_Escola, Nothing)
        ElseIf value And Not oValue.HasValue Then
            ' Setting True on a null column stores 0; example: null then True gives 0, while 5
            ' then True stays 5 because this branch is skipped.
            SetColumnValue(Columns.Fk_Escola, 0)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Same pattern as Fk_Escola for FK_Falta: null reads as 0, and any assignment stores a
    ''' concrete Integer.
    ''' </summary>
    <XmlAttribute("Fk_Falta")> _
    Public Property Fk_Falta() As Integer
    Get
        Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Falta)
        If Not result.HasValue Then
            ' A missing FK_Falta and a stored 0 are indistinguishable through this getter.
            Return 0
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Integer)
        SetColumnValue(Columns.Fk_Falta, value)
    End Set
    End Property


    ''' <summary>
    ''' Controls and reports the null state of FK_Falta; True on a null column stores 0, False
    ''' stores null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_FaltaHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Falta), Nullable(Of Integer)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Integer) = CType(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Falta), Nullable(Of Integer))
        If Not value Then
            ' Writing Nothing here is the only way in this class to clear FK_Falta back to null.
            SetColumnValue(Columns.Fk_Falta, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Fk_Falta, 0)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Boolean flag whose getter treats null as False, so callers that need the three-state value
    ''' must also read Rc_SubRefHasValue.
    ''' </summary>
    <XmlAttribute("Rc_SubRef")> _
    Public Property Rc_SubRef() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_SubRef)
        If Not result.HasValue Then
            ' Example: a null RC_SubRef and a stored False both return False here.
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rc_SubRef, value)
    End Set
    End Property


    ''' <summary>
    ''' True only when RC_SubRef holds True or False; setting True on a null column stores False,
    ''' leaving an existing True or False unchanged.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rc_SubRefHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_SubRef), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_SubRef), Nullable(Of Boolean))
        If Not value Then
            ' Clearing to null is only possible through this HasValue setter.
            SetColumnValue(Columns.Rc_SubRef, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rc_SubRef, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Same null-to-False reading for RC_Vencimento.
    ''' </summary>
    <XmlAttribute("Rc_Vencimento")> _
    Public Property Rc_Vencimento() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Vencimento)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rc_Vencimento, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RC_Vencimento; setting True on null stores False rather than True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rc_VencimentoHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Vencimento), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Vencimento), Nullable(Of Boolean))
        If Not value Then
            ' Setting False clears the column to null.
            SetColumnValue(Columns.Rc_Vencimento, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rc_Vencimento, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Null reads as False for RC_Injustificada.
    ''' </summary>
    <XmlAttribute("Rc_Injustificada")> _
    Public Property Rc_Injustificada() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Injustificada)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rc_Injustificada, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RC_Injustificada, with the same keep-existing rule when set to True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rc_InjustificadaHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Injustificada), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Injustificada), Nullable(Of Boolean))
        If Not value Then
            SetColumnValue(Columns.Rc_Injustificada, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rc_Injustificada, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Property Rc_Cga reads the upper-case RC_CGA column through Columns.Rc_Cga; null reads as
    ''' False.
    ''' </summary>
    <XmlAttribute("Rc_Cga")> _
    Public Property Rc_Cga() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Cga)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rc_Cga, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RC_CGA; True on null stores False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rc_CgaHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Cga), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Cga), Nullable(Of Boolean))
        If Not value Then
            SetColumnValue(Columns.Rc_Cga, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rc_Cga, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Property Rc_Adse reads the RC_ADSE column; null reads as False.
    ''' </summary>
    <XmlAttribute("Rc_Adse")> _
    Public Property Rc_Adse() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Adse)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rc_Adse, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RC_ADSE.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rc_AdseHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Adse), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Adse), Nullable(Of Boolean))
        If Not value Then
            SetColumnValue(Columns.Rc_Adse, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rc_Adse, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' First of the RSS-prefixed flags; same null-to-False reading as the RC group.
    ''' </summary>
    <XmlAttribute("Rss_SubRef")> _
    Public Property Rss_SubRef() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_SubRef)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rss_SubRef, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RSS_SubRef; True on null stores False, False stores null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rss_SubRefHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_SubRef), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_SubRef), Nullable(Of Boolean))
        If Not value Then
            SetColumnValue(Columns.Rss_SubRef, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rss_SubRef, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Null reads as False for RSS_Vencimento.
    ''' </summary>
    <XmlAttribute("Rss_Vencimento")> _
    Public Property Rss_Vencimento() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Vencimento)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rss_Vencimento, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RSS_Vencimento.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rss_VencimentoHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Vencimento), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Vencimento), Nullable(Of Boolean))
        If Not value Then
            SetColumnValue(Columns.Rss_Vencimento, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rss_Vencimento, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Null reads as False for RSS_Injustificada.
    ''' </summary>
    <XmlAttribute("Rss_Injustificada")> _
    Public Property Rss_Injustificada() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Injustificada)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rss_Injustificada, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RSS_Injustificada.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rss_InjustificadaHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Injustificada), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Injustificada), Nullable(Of Boolean))
        If Not value Then
            SetColumnValue(Columns.Rss_Injustificada, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rss_Injustificada, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Property Rss_Ss reads the RSS_SS column; null reads as False.
    ''' </summary>
    <XmlAttribute("Rss_Ss")> _
    Public Property Rss_Ss() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Ss)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rss_Ss, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RSS_SS.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rss_SsHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Ss), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Ss), Nullable(Of Boolean))
        If Not value Then
            SetColumnValue(Columns.Rss_Ss, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rss_Ss, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Property Rss_Adse reads the RSS_ADSE column; null reads as False.
    ''' </summary>
    <XmlAttribute("Rss_Adse")> _
    Public Property Rss_Adse() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Adse)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rss_Adse, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RSS_ADSE.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rss_AdseHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Adse), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Adse), Nullable(Of Boolean))
        If Not value Then
            SetColumnValue(Columns.Rss_Adse, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rss_Adse, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' A null CreatedOn reads as the fixed sentinel date built below, so code comparing dates
    ''' should check CreatedOnHasValue before trusting it.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
    Get
        Dim result As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
        If Not result.HasValue Then
            ' The sentinel is a new Date built on each read, not a stored value; a row that really
            ' holds this date cannot be told apart from a null one without CreatedOnHasValue.
            Return New Date(1900, 1, 1)
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Date)
        SetColumnValue(Columns.CreatedOn, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for CreatedOn; setting True on a null column stores the same sentinel date the
    ''' getter reports.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn), Nullable(Of Date)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Date) = CType(GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn), Nullable(Of Date))
        If Not value Then
            SetColumnValue(Columns.CreatedOn, Nothing)
        ElseIf value And Not oValue.HasValue Then
            ' Keeps getter and setter consistent: after this assignment CreatedOn reads the same
            ' value it reported while null, but the column is no longer null.
            SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
        End If
    End Set
    End Property

    ''' <summary>
    ''' String columns need no HasValue companion because a String can already be Nothing; the value
    ''' comes back exactly as GetColumnValue returns it.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
    Get
        Return GetColumnValue(Of String)(Columns.CreatedBy)
    End Get
    Set(ByVal value As String)
        ' No length check happens here; the 50-character limit declared in the schema applies when
        ' the value is saved.
        SetColumnValue(Columns.CreatedBy, value)
    End Set
    End Property

    ''' <summary>
    ''' Same sentinel-date reading as CreatedOn for a null ModifiedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
    Get
        Dim result As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
        If Not result.HasValue Then
            Return New Date(1900, 1, 1)
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Date)
        SetColumnValue(Columns.ModifiedOn, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for ModifiedOn, mirroring CreatedOnHasValue.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn), Nullable(Of Date)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Date) = CType(GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn), Nullable(Of Date))
        If Not value Then
            SetColumnValue(Columns.ModifiedOn, Nothing)
        ElseIf value And Not oValue.HasValue Then
            ' Stores the sentinel date so a later read matches what the getter reported while
            ' null.
            SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
        End If
    End Set
    End Property

    ''' <summary>
    ''' Plain String pass-through like CreatedBy, with no null folding.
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
    ''' Null reads as False for RC_Doenca.
    ''' </summary>
    <XmlAttribute("Rc_Doenca")> _
    Public Property Rc_Doenca() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Doenca)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rc_Doenca, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RC_Doenca.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rc_DoencaHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Doenca), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Doenca), Nullable(Of Boolean))
        If Not value Then
            SetColumnValue(Columns.Rc_Doenca, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rc_Doenca, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Null reads as False for RC_Parentalidade.
    ''' </summary>
    <XmlAttribute("Rc_Parentalidade")> _
    Public Property Rc_Parentalidade() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Parentalidade)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rc_Parentalidade, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RC_Parentalidade.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rc_ParentalidadeHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Parentalidade), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rc_Parentalidade), Nullable(Of Boolean))
        If Not value Then
            SetColumnValue(Columns.Rc_Parentalidade, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rc_Parentalidade, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Integer column read with null folded into 0, so a stored 0 and a null both read as 0.
    ''' </summary>
    <XmlAttribute("Rc_ParentalidadeTipoTaxa")> _
    Public Property Rc_ParentalidadeTipoTaxa() As Integer
    Get
        Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Rc_ParentalidadeTipoTaxa)
        If Not result.HasValue Then
            Return 0
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Integer)
        SetColumnValue(Columns.Rc_ParentalidadeTipoTaxa, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RC_ParentalidadeTipoTaxa; True on null stores 0, False stores null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rc_ParentalidadeTipoTaxaHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Integer))(Columns.Rc_ParentalidadeTipoTaxa), Nullable(Of Integer)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Integer) = CType(GetColumnValue(Of Nullable(Of Integer))(Columns.Rc_ParentalidadeTipoTaxa), Nullable(Of Integer))
        If Not value Then
            SetColumnValue(Columns.Rc_ParentalidadeTipoTaxa, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rc_ParentalidadeTipoTaxa, 0)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Null reads as False for RSS_Doenca.
    ''' </summary>
    <XmlAttribute("Rss_Doenca")> _
    Public Property Rss_Doenca() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Doenca)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rss_Doenca, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RSS_Doenca.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rss_DoencaHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Doenca), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Doenca), Nullable(Of Boolean))
        If Not value Then
            SetColumnValue(Columns.Rss_Doenca, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rss_Doenca, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Null reads as False for RSS_Parentalidade.
    ''' </summary>
    <XmlAttribute("Rss_Parentalidade")> _
    Public Property Rss_Parentalidade() As Boolean
    Get
        Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Parentalidade)
        If Not result.HasValue Then
            Return False
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Boolean)
        SetColumnValue(Columns.Rss_Parentalidade, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RSS_Parentalidade.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rss_ParentalidadeHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Parentalidade), Nullable(Of Boolean)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Boolean) = CType(GetColumnValue(Of Nullable(Of Boolean))(Columns.Rss_Parentalidade), Nullable(Of Boolean))
        If Not value Then
            SetColumnValue(Columns.Rss_Parentalidade, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rss_Parentalidade, False)
        End If
    End Set
    End Property

    ''' <summary>
    ''' Integer column read with null folded into 0, like the RC counterpart.
    ''' </summary>
    <XmlAttribute("Rss_ParentalidadeTipoTaxa")> _
    Public Property Rss_ParentalidadeTipoTaxa() As Integer
    Get
        Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Rss_ParentalidadeTipoTaxa)
        If Not result.HasValue Then
            Return 0
        Else
            Return result.Value
        End If
    End Get
    Set(ByVal value As Integer)
        SetColumnValue(Columns.Rss_ParentalidadeTipoTaxa, value)
    End Set
    End Property


    ''' <summary>
    ''' Null control for RSS_ParentalidadeTipoTaxa; True on null stores 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Rss_ParentalidadeTipoTaxaHasValue() As Boolean
    Get
	    If CType(GetColumnValue(Of Nullable(Of Integer))(Columns.Rss_ParentalidadeTipoTaxa), Nullable(Of Integer)).HasValue Then
            Return True
        Else
            Return False
        End If
    End Get
    Set(ByVal value As Boolean)
        Dim oValue As Nullable(Of Integer) = CType(GetColumnValue(Of Nullable(Of Integer))(Columns.Rss_ParentalidadeTipoTaxa), Nullable(Of Integer))
        If Not value Then
            SetColumnValue(Columns.Rss_ParentalidadeTipoTaxa, Nothing)
        ElseIf value And Not oValue.HasValue Then
            SetColumnValue(Columns.Rss_ParentalidadeTipoTaxa, 0)
        End If
    End Set
    End Property

#End Region

#Region "Inserts, Updates, and Deletes"

    ''' <summary>
    ''' Creates and saves a new row from plain values; every nullable column receives a concrete
    ''' value, so this path cannot store null (for example varFk_Escola = 0 is saved as 0, not
    ''' null).
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varFk_Falta As Integer, ByVal varRc_SubRef As Boolean, ByVal varRc_Vencimento As Boolean, ByVal varRc_Injustificada As Boolean, ByVal varRc_Cga As Boolean, ByVal varRc_Adse As Boolean, ByVal varRss_SubRef As Boolean, ByVal varRss_Vencimento As Boolean, ByVal varRss_Injustificada As Boolean, ByVal varRss_Ss As Boolean, ByVal varRss_Adse As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varRc_Doenca As Boolean, ByVal varRc_Parentalidade As Boolean, ByVal varRc_ParentalidadeTipoTaxa As Integer, ByVal varRss_Doenca As Boolean, ByVal varRss_Parentalidade As Boolean, ByVal varRss_ParentalidadeTipoTaxa As Integer)
    ' The parameterless constructor applies defaults and marks the record new, which makes the
    ' Save below an insert.
    Dim item As New FaltasDescontaVencimento()

       
        ' The key is not assigned because the schema marks it auto-increment and the database
        ' supplies it.
        item.Fk_Escola = varFk_Escola
       
        item.Fk_Falta = varFk_Falta
       
        item.Rc_SubRef = varRc_SubRef
       
        item.Rc_Vencimento = varRc_Vencimento
       
        item.Rc_Injustificada = varRc_Injustificada
       
        item.Rc_Cga = varRc_Cga
       
        item.Rc_Adse = varRc_Adse
       
        item.Rss_SubRef = varRss_SubRef
       
        item.Rss_Vencimento = varRss_Vencimento
       
        item.Rss_Injustificada = varRss_Injustificada
       
        item.Rss_Ss = varRss_Ss
       
        item.Rss_Adse = varRss_Adse
       
        ' Dates are assigned as given; passing the sentinel date stores that date rather than
        ' null.
        item.CreatedOn = varCreatedOn
       
        item.CreatedBy = varCreatedBy
       
        item.ModifiedOn = varModifiedOn
       
        item.ModifiedBy = varModifiedBy
       
        item.Rc_Doenca = varRc_Doenca
       
        item.Rc_Parentalidade = varRc_Parentalidade
       
        item.Rc_ParentalidadeTipoTaxa = varRc_ParentalidadeTipoTaxa
       
        item.Rss_Doenca = varRss_Doenca
       
        item.Rss_Parentalidade = varRss_Parentalidade
       
        item.Rss_ParentalidadeTipoTaxa = varRss_ParentalidadeTipoTaxa
       
	
	    ' The user name for Save comes from the web request when one exists, otherwise from the
	    ' current thread principal, so the same method works in web and non-web callers.
	    If System.Web.HttpContext.Current IsNot Nothing Then
		    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
    End Sub

    ''' <summary>
    ''' Saves the given values over the row whose key is varPk_FaltaDescontaVencimento without
    ''' loading it first; every column is assigned from the arguments, so callers must pass the
    ''' current values for anything they do not mean to change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FaltaDescontaVencimento As Integer, ByVal varFk_Escola As Integer, ByVal varFk_Falta As Integer, ByVal varRc_SubRef As Boolean, ByVal varRc_Vencimento As Boolean, ByVal varRc_Injustificada As Boolean, ByVal varRc_Cga As Boolean, ByVal varRc_Adse As Boolean, ByVal varRss_SubRef As Boolean, ByVal varRss_Vencimento As Boolean, ByVal varRss_Injustificada As Boolean, ByVal varRss_Ss As Boolean, ByVal varRss_Adse As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varRc_Doenca As Boolean, ByVal varRc_Parentalidade As Boolean, ByVal varRc_ParentalidadeTipoTaxa As Integer, ByVal varRss_Doenca As Boolean, ByVal varRss_Parentalidade As Boolean, ByVal varRss_ParentalidadeTipoTaxa As Integer)
    ' A new instance starts out marked new; IsNew is switched off further down before saving.
    Dim item As New FaltasDescontaVencimento()
            ' The key is what identifies the target row; a key with no matching row leaves the
            ' table without that row.
            item.Pk_FaltaDescontaVencimento = varPk_FaltaDescontaVencimento
        
            item.Fk_Escola = varFk_Escola
        
            item.Fk_Falta = varFk_Falta
        
            item.Rc_SubRef = varRc_SubRef
        
            item.Rc_Vencimento = varRc_Vencimento
        
            item.Rc_Injustificada = varRc_Injustificada
        
            item.Rc_Cga = varRc_Cga
        
            item.Rc_Adse = varRc_Adse
        
            item.Rss_SubRef = varRss_SubRef
        
            item.Rss_Vencimento = varRss_Vencimento
        
            item.Rss_Injustificada = varRss_Injustificada
        
            item.Rss_Ss = varRss_Ss
        
            item.Rss_Adse = varRss_Adse
        
            ' CreatedOn and CreatedBy are supplied by the caller here too, so an update can change
            ' them.
            item.CreatedOn = varCreatedOn
        
            item.CreatedBy = varCreatedBy
        
            item.ModifiedOn = varModifiedOn
        
            item.ModifiedBy = varModifiedBy
        
            item.Rc_Doenca = varRc_Doenca
        
            item.Rc_Parentalidade = varRc_Parentalidade
        
            item.Rc_ParentalidadeTipoTaxa = varRc_ParentalidadeTipoTaxa
        
            item.Rss_Doenca = varRss_Doenca
        
            item.Rss_Parentalidade = varRss_Parentalidade
        
            item.Rss_ParentalidadeTipoTaxa = varRss_ParentalidadeTipoTaxa
        
        ' Without this the record would still be flagged new and Save would try to insert instead
        ' of update.
        item.IsNew = False
	
	    ' Same user-name choice as Insert: the web request user when available, else the thread
	    ' principal.
	    If System.Web.HttpContext.Current IsNot Nothing Then
		    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
    End Sub
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Typed column accessors return schema columns by position, so each index must match the order
    ''' of the Columns.Add calls in GetTableSchema; index 0 is the key.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FaltaDescontaVencimentoColumn() As TableSchema.TableColumn
    Get
        ' Reading Schema here builds the schema if no record or query has done so yet.
        Return Schema.Columns(0)
    End Get
    End Property

    ''' <summary>
    ''' Index 1 is FK_Escola.
    ''' </summary>
    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(1)
    End Get
    End Property

    ''' <summary>
    ''' Index 2 is FK_Falta.
    ''' </summary>
    Public Shared ReadOnly Property Fk_FaltaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(2)
    End Get
    End Property

    ''' <summary>
    ''' Index 3 is RC_SubRef.
    ''' </summary>
    Public Shared ReadOnly Property Rc_SubRefColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(3)
    End Get
    End Property

    ''' <summary>
    ''' Index 4 is RC_Vencimento.
    ''' </summary>
    Public Shared ReadOnly Property Rc_VencimentoColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(4)
    End Get
    End Property

    ''' <summary>
    ''' Index 5 is RC_Injustificada.
    ''' </summary>
    Public Shared ReadOnly Property Rc_InjustificadaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(5)
    End Get
    End Property

    ''' <summary>
    ''' Index 6 is RC_CGA.
    ''' </summary>
    Public Shared ReadOnly Property Rc_CgaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(6)
    End Get
    End Property

    ''' <summary>
    ''' Index 7 is RC_ADSE.
    ''' </summary>
    Public Shared ReadOnly Property Rc_AdseColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(7)
    End Get
    End Property

    ''' <summary>
    ''' Index 8 is RSS_SubRef.
    ''' </summary>
    Public Shared ReadOnly Property Rss_SubRefColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(8)
    End Get
    End Property

    ''' <summary>
    ''' Index 9 is RSS_Vencimento.
    ''' </summary>
    Public Shared ReadOnly Property Rss_VencimentoColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(9)
    End Get
    End Property

    ''' <summary>
    ''' Index 10 is RSS_Injustificada.
    ''' </summary>
    Public Shared ReadOnly Property Rss_InjustificadaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(10)
    End Get
    End Property

    ''' <summary>
    ''' Index 11 is RSS_SS.
    ''' </summary>
    Public Shared ReadOnly Property Rss_SsColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(11)
    End Get
    End Property

    ''' <summary>
    ''' Index 12 is RSS_ADSE.
    ''' </summary>
    Public Shared ReadOnly Property Rss_AdseColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(12)
    End Get
    End Property

    ''' <summary>
    ''' Index 13 is CreatedOn; the audit columns sit between the two flag groups in the schema
    ''' order.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(13)
    End Get
    End Property

    ''' <summary>
    ''' Index 14 is CreatedBy.
    ''' </summary>
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(14)
    End Get
    End Property

    ''' <summary>
    ''' Index 15 is ModifiedOn.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(15)
    End Get
    End Property

    ''' <summary>
    ''' Index 16 is ModifiedBy.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(16)
    End Get
    End Property

    ''' <summary>
    ''' Index 17 is RC_Doenca; a column inserted earlier in GetTableSchema would shift this and
    ''' every later index.
    ''' </summary>
    Public Shared ReadOnly Property Rc_DoencaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(17)
    End Get
    End Property

    ''' <summary>
    ''' Index 18 is RC_Parentalidade.
    ''' </summary>
    Public Shared ReadOnly Property Rc_ParentalidadeColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(18)
    End Get
    End Property

    ''' <summary>
    ''' Index 19 is RC_ParentalidadeTipoTaxa.
    ''' </summary>
    Public Shared ReadOnly Property Rc_ParentalidadeTipoTaxaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(19)
    End Get
    End Property

    ''' <summary>
    ''' Index 20 is RSS_Doenca.
    ''' </summary>
    Public Shared ReadOnly Property Rss_DoencaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(20)
    End Get
    End Property

    ''' <summary>
    ''' Index 21 is RSS_Parentalidade.
    ''' </summary>
    Public Shared ReadOnly Property Rss_ParentalidadeColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(21)
    End Get
    End Property

    ''' <summary>
    ''' Index 22 is RSS_ParentalidadeTipoTaxa, the last column in the schema.
    ''' </summary>
    Public Shared ReadOnly Property Rss_ParentalidadeTipoTaxaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(22)
    End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used by the properties and by LoadByParam callers; each
    ''' string must equal the ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance member variable, and
        ''' this field meets that rule; the names themselves are all Shared.
        ''' </summary>
        Dim x as integer
       
        ''' <summary>
        ''' Field names follow the property spelling while the strings carry the database spelling,
        ''' which differs in case for several columns.
        ''' </summary>
        Public Shared Pk_FaltaDescontaVencimento As String = "Pk_FaltaDescontaVencimento"
        ''' <summary>
        ''' Field Fk_Escola holds the upper-case database name FK_Escola.
        ''' </summary>
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Fk_Falta As String = "FK_Falta"
        Public Shared Rc_SubRef As String = "RC_SubRef"
        Public Shared Rc_Vencimento As String = "RC_Vencimento"
        Public Shared Rc_Injustificada As String = "RC_Injustificada"
        ''' <summary>
        ''' Field Rc_Cga holds RC_CGA.
        ''' </summary>
        Public Shared Rc_Cga As String = "RC_CGA"
        Public Shared Rc_Adse As String = "RC_ADSE"
        Public Shared Rss_SubRef As String = "RSS_SubRef"
        Public Shared Rss_Vencimento As String = "RSS_Vencimento"
        Public Shared Rss_Injustificada As String = "RSS_Injustificada"
        ''' <summary>
        ''' Field Rss_Ss holds RSS_SS.
        ''' </summary>
        Public Shared Rss_Ss As String = "RSS_SS"
        Public Shared Rss_Adse As String = "RSS_ADSE"
        ''' <summary>
        ''' The audit column names are spelled identically in the database and in the properties.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Rc_Doenca As String = "RC_Doenca"
        Public Shared Rc_Parentalidade As String = "RC_Parentalidade"
        ''' <summary>
        ''' The last entries hold the names of the columns declared after the audit columns in
        ''' GetTableSchema.
        ''' </summary>
        Public Shared Rc_ParentalidadeTipoTaxa As String = "RC_ParentalidadeTipoTaxa"
        Public Shared Rss_Doenca As String = "RSS_Doenca"
        Public Shared Rss_Parentalidade As String = "RSS_Parentalidade"
        Public Shared Rss_ParentalidadeTipoTaxa As String = "RSS_ParentalidadeTipoTaxa"
    End Structure
#End Region

End Class
End Namespace
