' Maps one table of meal-dish rows onto a SubSonic active record. Every constructor first builds
' the table schema: a shared description of the seventeen columns, created only once. The base
' class uses that schema when it loads, builds queries and saves. Instance properties read and
' write column values through the base class's GetColumnValue and SetColumnValue. Nullable integer
' and date columns appear as plain values with a fallback, paired with HasValue properties that
' tell a stored null apart from the fallback. Two shared helpers fill and save a whole row in one
' call, and the typed column accessors read the schema by position.
Imports AvaliacoesBll
Imports InovarMais.Dal.DALSASE
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports InovarMais.Dal

Namespace LorroTix.DALSASE

 ''' <summary>
 ''' Active record for dbo.R_RefeicaoPratosSige on the "SubSonicProviderGallerex" provider. Each row
 ''' holds both local keys (Int32, nullable) and the external system's codes and names (AnsiString)
 ''' for meal type, menu type and dish type, plus the dish description and audit columns.
 ''' </summary>
 <Serializable()> _
 Public Class RefeicaoPratosSige
        Inherits ActiveRecord(Of RefeicaoPratosSige)

#Region " .ctors "

        ''' <summary>
        ''' Creates an empty row for inserting. The schema must be in place before SetDefaults and
        ''' MarkNew, since both work from the column list that SetSQLProps registers.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Creates an empty row without calling SetDefaults. When useDatabaseDefaults is True,
        ''' ForceDefaults is used instead; when it is False, no defaults step runs at all. In both
        ''' cases the row is still marked new, so a later Save inserts it.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults = True Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps SetDefaults so that the parameterless, key and column constructors share one
        ''' defaults step.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key. Defaults are applied first, so columns the load
        ''' does not fill keep their default values. The object is not marked new here; the base
        ''' class load decides its state.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose column columnName equals columnValue. The name should be one of the
        ''' strings in the Columns structure so that it matches a column of the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)


        End Sub

#End Region

#Region " Schema and Query Accessor  "

        ''' <summary>
        ''' Shared entry point used by every constructor and by Schema. Calling it again is cheap,
        ''' because GetTableSchema returns at once when the schema is already initialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Exposes the shared table description. If BaseSchema has not been set yet (for example,
        ''' when a shared member is used before any instance exists), the schema is built on first
        ''' read. CreateQuery and the typed column accessors rely on this.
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
        ''' Builds the column list once and publishes it in two places: in BaseSchema for this
        ''' class, and in the provider's schema collection under the table name. Other SubSonic code
        ''' that looks up the table through the provider then finds the same description.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' Guard that keeps the build to a single run; every later caller reuses the published
            ' schema.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("R_RefeicaoPratosSige", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' Columns are appended in a fixed order. The typed accessors further down read
                ' them by index, from 0 for the key to 16 for ModifiedBy, so inserting or
                ' reordering an Add call here shifts every accessor that follows.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                ' The primary key is generated by the database (AutoIncrement). Inserted rows
                ' therefore get their key on save, and Insert below never sets it.
                Dim colvarPkRefeicaoPratoSige As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkRefeicaoPratoSige.ColumnName = "PK_RefeicaoPratoSige"
                colvarPkRefeicaoPratoSige.DataType = DbType.Int32
                colvarPkRefeicaoPratoSige.MaxLength = 0
                colvarPkRefeicaoPratoSige.AutoIncrement = True
                colvarPkRefeicaoPratoSige.IsNullable = False
                colvarPkRefeicaoPratoSige.IsPrimaryKey = True
                colvarPkRefeicaoPratoSige.IsForeignKey = False
                colvarPkRefeicaoPratoSige.IsReadOnly = False
                schema.Columns.Add(colvarPkRefeicaoPratoSige)

                ' Integer columns use MaxLength 0, because a length applies only to the string
                ' columns. Every column except the key is nullable, which is why the matching
                ' properties substitute fallbacks for null.
                Dim colvarFkRefeicaoDia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkRefeicaoDia.ColumnName = "FK_RefeicaoDia"
                colvarFkRefeicaoDia.DataType = DbType.Int32
                colvarFkRefeicaoDia.MaxLength = 0
                colvarFkRefeicaoDia.AutoIncrement = False
                colvarFkRefeicaoDia.IsNullable = True
                colvarFkRefeicaoDia.IsPrimaryKey = False
                colvarFkRefeicaoDia.IsForeignKey = False
                colvarFkRefeicaoDia.IsReadOnly = False
                schema.Columns.Add(colvarFkRefeicaoDia)

                ' Codes from the external system are stored as AnsiString (non-Unicode text) of up
                ' to 50 characters, unlike the Int32 local keys they sit beside.
                Dim colvarFkRefeicaoPratoExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkRefeicaoPratoExterno.ColumnName = "FK_RefeicaoPratoExterno"
                colvarFkRefeicaoPratoExterno.DataType = DbType.AnsiString
                colvarFkRefeicaoPratoExterno.MaxLength = 50
                colvarFkRefeicaoPratoExterno.AutoIncrement = False
                colvarFkRefeicaoPratoExterno.IsNullable = True
                colvarFkRefeicaoPratoExterno.IsPrimaryKey = False
                colvarFkRefeicaoPratoExterno.IsForeignKey = False
                colvarFkRefeicaoPratoExterno.IsReadOnly = False
                schema.Columns.Add(colvarFkRefeicaoPratoExterno)

                Dim colvarFKTipoRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFKTipoRefeicao.ColumnName = "FK_TipoRefeicao"
                colvarFKTipoRefeicao.DataType = DbType.Int32
                colvarFKTipoRefeicao.MaxLength = 0
                colvarFKTipoRefeicao.AutoIncrement = False
                colvarFKTipoRefeicao.IsNullable = True
                colvarFKTipoRefeicao.IsPrimaryKey = False
                colvarFKTipoRefeicao.IsForeignKey = False
                colvarFKTipoRefeicao.IsReadOnly = False
                schema.Columns.Add(colvarFKTipoRefeicao)

                Dim colvarFKTipoRefeicaoExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFKTipoRefeicaoExterno.ColumnName = "FK_TipoRefeicaoExterno"
                colvarFKTipoRefeicaoExterno.DataType = DbType.AnsiString
                colvarFKTipoRefeicaoExterno.MaxLength = 50
                colvarFKTipoRefeicaoExterno.AutoIncrement = False
                colvarFKTipoRefeicaoExterno.IsNullable = True
                colvarFKTipoRefeicaoExterno.IsPrimaryKey = False
                colvarFKTipoRefeicaoExterno.IsForeignKey = False
                colvarFKTipoRefeicaoExterno.IsReadOnly = False
                schema.Columns.Add(colvarFKTipoRefeicaoExterno)

                Dim colvarNomeTipoRefeicaoExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNomeTipoRefeicaoExterno.ColumnName = "NomeTipoRefeicaoExterno"
                colvarNomeTipoRefeicaoExterno.DataType = DbType.AnsiString
                colvarNomeTipoRefeicaoExterno.MaxLength = 50
                colvarNomeTipoRefeicaoExterno.AutoIncrement = False
                colvarNomeTipoRefeicaoExterno.IsNullable = True
                colvarNomeTipoRefeicaoExterno.IsPrimaryKey = False
                colvarNomeTipoRefeicaoExterno.IsForeignKey = False
                colvarNomeTipoRefeicaoExterno.IsReadOnly = False
                schema.Columns.Add(colvarNomeTipoRefeicaoExterno)

                Dim colvarFkTipoEmenta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTipoEmenta.ColumnName = "FK_TipoEmenta"
                colvarFkTipoEmenta.DataType = DbType.Int32
                colvarFkTipoEmenta.MaxLength = 0
                colvarFkTipoEmenta.AutoIncrement = False
                colvarFkTipoEmenta.IsNullable = True
                colvarFkTipoEmenta.IsPrimaryKey = False
                colvarFkTipoEmenta.IsForeignKey = False
                colvarFkTipoEmenta.IsReadOnly = False
                schema.Columns.Add(colvarFkTipoEmenta)

                Dim colvarFkTipoEmentaExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTipoEmentaExterno.ColumnName = "FK_TipoEmentaExterno"
                colvarFkTipoEmentaExterno.DataType = DbType.AnsiString
                colvarFkTipoEmentaExterno.MaxLength = 50
                colvarFkTipoEmentaExterno.AutoIncrement = False
                colvarFkTipoEmentaExterno.IsNullable = True
                colvarFkTipoEmentaExterno.IsPrimaryKey = False
                colvarFkTipoEmentaExterno.IsForeignKey = False
                colvarFkTipoEmentaExterno.IsReadOnly = False
                schema.Columns.Add(colvarFkTipoEmentaExterno)

                Dim colvarNomeTipoEmentaExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNomeTipoEmentaExterno.ColumnName = "NomeTipoEmentaExterno"
                colvarNomeTipoEmentaExterno.DataType = DbType.AnsiString
                colvarNomeTipoEmentaExterno.MaxLength = 50
                colvarNomeTipoEmentaExterno.AutoIncrement = False
                colvarNomeTipoEmentaExterno.IsNullable = True
                colvarNomeTipoEmentaExterno.IsPrimaryKey = False
                colvarNomeTipoEmentaExterno.IsForeignKey = False
                colvarNomeTipoEmentaExterno.IsReadOnly = False
                schema.Columns.Add(colvarNomeTipoEmentaExterno)

                Dim colvarFkTipoPrato As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTipoPrato.ColumnName = "FK_TipoPrato"
                colvarFkTipoPrato.DataType = DbType.Int32
                colvarFkTipoPrato.MaxLength = 0
                colvarFkTipoPrato.AutoIncrement = False
                colvarFkTipoPrato.IsNullable = True
                colvarFkTipoPrato.IsPrimaryKey = False
                colvarFkTipoPrato.IsForeignKey = False
                colvarFkTipoPrato.IsReadOnly = False
                schema.Columns.Add(colvarFkTipoPrato)

                Dim colvarFkTipoPratoExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTipoPratoExterno.ColumnName = "FK_TipoPratoExterno"
                colvarFkTipoPratoExterno.DataType = DbType.AnsiString
                colvarFkTipoPratoExterno.MaxLength = 50
                colvarFkTipoPratoExterno.AutoIncrement = False
                colvarFkTipoPratoExterno.IsNullable = True
                colvarFkTipoPratoExterno.IsPrimaryKey = False
                colvarFkTipoPratoExterno.IsForeignKey = False
                colvarFkTipoPratoExterno.IsReadOnly = False
                schema.Columns.Add(colvarFkTipoPratoExterno)

                ' The dish-type name allows 100 characters, which is wider than the 50 used by the
                ' other external names.
                Dim colvarNomeTipoPratoExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNomeTipoPratoExterno.ColumnName = "NomeTipoPratoExterno"
                colvarNomeTipoPratoExterno.DataType = DbType.AnsiString
                colvarNomeTipoPratoExterno.MaxLength = 100
                colvarNomeTipoPratoExterno.AutoIncrement = False
                colvarNomeTipoPratoExterno.IsNullable = True
                colvarNomeTipoPratoExterno.IsPrimaryKey = False
                colvarNomeTipoPratoExterno.IsForeignKey = False
                colvarNomeTipoPratoExterno.IsReadOnly = False
                schema.Columns.Add(colvarNomeTipoPratoExterno)

                ' The dish description is the widest text column, at 255 characters.
                Dim colvarDescricaoPrato As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricaoPrato.ColumnName = "DescricaoPrato"
                colvarDescricaoPrato.DataType = DbType.AnsiString
                colvarDescricaoPrato.MaxLength = 255
                colvarDescricaoPrato.AutoIncrement = False
                colvarDescricaoPrato.IsNullable = True
                colvarDescricaoPrato.IsPrimaryKey = False
                colvarDescricaoPrato.IsForeignKey = False
                colvarDescricaoPrato.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoPrato)

                ' The audit columns (two dates and two user names) are nullable. Their properties
                ' map a null date to 1 January 1900.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is set before the provider registration, so Schema and the typed
                ' accessors can see the table as soon as the build ends.
                BaseSchema = schema
                ' Add this TableSchema to the global collection
                DataService.Providers("SubSonicProviderGallerex").AddSchema("R_RefeicaoPratosSige", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Returns a new query over this table, resolving the schema lazily through the Schema
        ''' property.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region " Columns "

        ''' <summary>
        ''' The XmlAttribute names serialize each value as an attribute with the property's own
        ''' name. The getter returns the stored key, which for a new, unsaved row has not yet been
        ''' given by the database.
        ''' </summary>
        <XmlAttribute("Pk_RefeicaoPratoSige")>
        Public Property Pk_RefeicaoPratoSige As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_RefeicaoPratoSige)
            End Get
            Set
                SetColumnValue(Columns.Pk_RefeicaoPratoSige, value)
            End Set
        End Property

        ''' <summary>
        ''' A stored null comes back as 0 through the If fallback, so 0 cannot be told apart from a
        ''' missing value here; Fk_RefeicaoDiaHasValue makes that distinction. The setter always
        ''' stores the integer it is given, so assigning 0 writes 0, not null.
        ''' </summary>
        <XmlAttribute("Fk_RefeicaoDia")>
        Public Property Fk_RefeicaoDia As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_RefeicaoDia), 0)
            End Get
            Set
                SetColumnValue(Columns.Fk_RefeicaoDia, value)
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this flag out of serialized output. The setter maps False to a database
        ''' null. True on a null column stores 0. True on a column that already holds a value
        ''' changes nothing. Example: with FK_RefeicaoDia null, setting True stores 0, after which
        ''' Fk_RefeicaoDia reads 0 and this property reads True.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_RefeicaoDiaHasValue As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_RefeicaoDia).HasValue
            End Get
            Set
                ' The current value is read before any write, so that True can be told apart as
                ' "create a value" or "keep the value".
                Dim hasValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_RefeicaoDia)
                If Not value Then
                    SetColumnValue(Columns.Fk_RefeicaoDia, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    ' Reached only when True is requested and the column is null. Zero is the same
                    ' number that the getter already returns for null.
                    SetColumnValue(Columns.Fk_RefeicaoDia, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text columns have no fallback: a null column comes back as Nothing, and any string
        ''' assigned is stored unchanged.
        ''' </summary>
        <XmlAttribute("Fk_RefeicaoPratoExterno")>
        Public Property Fk_RefeicaoPratoExterno As String
            Get
                Return GetColumnValue(Of String)(Columns.Fk_RefeicaoPratoExterno)
            End Get
            Set
                SetColumnValue(Columns.Fk_RefeicaoPratoExterno, value)
            End Set
        End Property

        ''' <summary>
        ''' Same scheme as Fk_RefeicaoDia: a null reads back as 0, and the paired HasValue property
        ''' below tells a null apart from a stored 0.
        ''' </summary>
        <XmlAttribute("Fk_TipoRefeicao")>
        Public Property Fk_TipoRefeicao As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_TipoRefeicao), 0)
            End Get
            Set
                SetColumnValue(Columns.Fk_TipoRefeicao, value)
            End Set
        End Property
        <XmlIgnore()>
        Public Property Fk_TipoRefeicaoHasValue As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_TipoRefeicao).HasValue
            End Get
            Set
                Dim hasValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoRefeicao)
                If Not value Then
                    SetColumnValue(Columns.Fk_TipoRefeicao, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Fk_TipoRefeicao, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_TipoRefeicaoExterno")>
        Public Property Fk_TipoRefeicaoExterno As String
            Get
                Return GetColumnValue(Of String)(Columns.Fk_TipoRefeicaoExterno)
            End Get
            Set
                SetColumnValue(Columns.Fk_TipoRefeicaoExterno, value)
            End Set
        End Property

        <XmlAttribute("NomeTipoRefeicaoExterno")>
        Public Property NomeTipoRefeicaoExterno As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeTipoRefeicaoExterno)
            End Get
            Set
                SetColumnValue(Columns.NomeTipoRefeicaoExterno, value)
            End Set
        End Property

        ''' <summary>
        ''' Same scheme as Fk_RefeicaoDia, applied to FK_TipoEmenta.
        ''' </summary>
        <XmlAttribute("Fk_TipoEmenta")>
        Public Property Fk_TipoEmenta As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_TipoEmenta), 0)
            End Get
            Set
                SetColumnValue(Columns.Fk_TipoEmenta, value)
            End Set
        End Property
        <XmlIgnore()>
        Public Property Fk_TipoEmentaHasValue As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_TipoEmenta).HasValue
            End Get
            Set
                Dim hasValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoEmenta)
                If Not value Then
                    SetColumnValue(Columns.Fk_TipoEmenta, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Fk_TipoEmenta, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_TipoEmentaExterno")>
        Public Property Fk_TipoEmentaExterno As String
            Get
                Return GetColumnValue(Of String)(Columns.Fk_TipoEmentaExterno)
            End Get
            Set
                SetColumnValue(Columns.Fk_TipoEmentaExterno, value)
            End Set
        End Property

        <XmlAttribute("NomeTipoEmentaExterno")>
        Public Property NomeTipoEmentaExterno As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeTipoEmentaExterno)
            End Get
            Set
                SetColumnValue(Columns.NomeTipoEmentaExterno, value)
            End Set
        End Property

        ''' <summary>
        ''' Same scheme as Fk_RefeicaoDia, applied to FK_TipoPrato.
        ''' </summary>
        <XmlAttribute("Fk_TipoPrato")>
        Public Property Fk_TipoPrato As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_TipoPrato), 0)
            End Get
            Set
                SetColumnValue(Columns.Fk_TipoPrato, value)
            End Set
        End Property
        <XmlIgnore()>
        Public Property Fk_TipoPratoHasValue As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_TipoPrato).HasValue
            End Get
            Set
                Dim hasValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoPrato)
                If Not value Then
                    SetColumnValue(Columns.Fk_TipoPrato, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Fk_TipoPrato, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_TipoPratoExterno")>
        Public Property Fk_TipoPratoExterno As String
            Get
                Return GetColumnValue(Of String)(Columns.Fk_TipoPratoExterno)
            End Get
            Set
                SetColumnValue(Columns.Fk_TipoPratoExterno, value)
            End Set
        End Property

        <XmlAttribute("NomeTipoPratoExterno")>
        Public Property NomeTipoPratoExterno As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeTipoPratoExterno)
            End Get
            Set
                SetColumnValue(Columns.NomeTipoPratoExterno, value)
            End Set
        End Property

        <XmlAttribute("DescricaoPrato")>
        Public Property DescricaoPrato As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoPrato)
            End Get
            Set
                SetColumnValue(Columns.DescricaoPrato, value)
            End Set
        End Property

        ''' <summary>
        ''' A null date reads back as 1 January 1900, so callers comparing against that date cannot
        ''' tell a real 1900 value from a null without CreatedOnHasValue.
        ''' </summary>
        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn As Date
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), New System.DateTime(1900, 1, 1))
            End Get
            Set
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Works like the integer HasValue properties. False writes null; True on a null column
        ''' stores 1 January 1900, the same value that CreatedOn already returns for null. An
        ''' existing date is kept.
        ''' </summary>
        <XmlIgnore()>
        Public Property CreatedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            End Get
            Set
                Dim hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same fallback as CreatedOn: a null ModifiedOn reads back as 1 January 1900.
        ''' </summary>
        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn As Date
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), New System.DateTime(1900, 1, 1))
            End Get
            Set
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Mirrors CreatedOnHasValue for ModifiedOn: False writes null, and True on a null column
        ''' stores 1 January 1900.
        ''' </summary>
        <XmlIgnore()>
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            End Get
            Set
                Dim hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "ObjectDataSource support"

        ''' <summary>
        ''' Builds a new row from separate arguments and saves it at once. The key is left out
        ''' because the database generates it. Integer and date arguments are stored as given, so
        ''' this helper never writes null to those columns; 0 is saved as 0.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_RefeicaoDia As Integer, ByVal varFk_RefeicaoPratoExterno As String, ByVal varFk_TipoRefeicao As Integer, ByVal varFk_TipoRefeicaoExterno As String, ByVal varNomeTipoRefeicaoExterno As String, ByVal varFk_TipoEmenta As Integer, ByVal varFk_TipoEmentaExterno As String, ByVal varNomeTipoEmentaExterno As String, ByVal varFk_TipoPrato As Integer, ByVal varFk_TipoPratoExterno As String, ByVal varNomeTipoPratoExterno As String, ByVal varDescricaoPrato As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The parameterless constructor is used, so the row is marked new and Save inserts it.
            Dim item As New RefeicaoPratosSige()

            item.Fk_RefeicaoDia = varFk_RefeicaoDia

            item.Fk_RefeicaoPratoExterno = varFk_RefeicaoPratoExterno

            item.Fk_TipoRefeicao = varFk_TipoRefeicao

            item.Fk_TipoRefeicaoExterno = varFk_TipoRefeicaoExterno

            item.NomeTipoRefeicaoExterno = varNomeTipoRefeicaoExterno

            item.Fk_TipoEmenta = varFk_TipoEmenta

            item.Fk_TipoEmentaExterno = varFk_TipoEmentaExterno

            item.NomeTipoEmentaExterno = varNomeTipoEmentaExterno

            item.Fk_TipoPrato = varFk_TipoPrato

            item.Fk_TipoPratoExterno = varFk_TipoPratoExterno

            item.NomeTipoPratoExterno = varNomeTipoPratoExterno

            item.DescricaoPrato = varDescricaoPrato

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy


            ' Save takes the name of the acting user. Inside a web request, the request's user
            ' identity is used; otherwise the current thread's principal is used, so the same
            ' helper works outside a web context.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row in full. Each column is set from its argument, so any column
        ''' the caller does not mean to change must be passed with its current value, or it is
        ''' overwritten.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_RefeicaoPratoSige As Integer, ByVal varFk_RefeicaoDia As Integer, ByVal varFk_RefeicaoPratoExterno As String, ByVal varFk_TipoRefeicao As Integer, ByVal varFk_TipoRefeicaoExterno As String, ByVal varNomeTipoRefeicaoExterno As String, ByVal varFk_TipoEmenta As Integer, ByVal varFk_TipoEmentaExterno As String, ByVal varNomeTipoEmentaExterno As String, ByVal varFk_TipoPrato As Integer, ByVal varFk_TipoPratoExterno As String, ByVal varNomeTipoPratoExterno As String, ByVal varDescricaoPrato As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The row is not loaded from the database. The object is filled only from the
            ' arguments, and the key below selects which row Save writes.
            Dim item As New RefeicaoPratosSige()

            ' The key must match an existing row for the update to affect anything.
            item.Pk_RefeicaoPratoSige = varPk_RefeicaoPratoSige

            item.Fk_RefeicaoDia = varFk_RefeicaoDia

            item.Fk_RefeicaoPratoExterno = varFk_RefeicaoPratoExterno

            item.Fk_TipoRefeicao = varFk_TipoRefeicao

            item.Fk_TipoRefeicaoExterno = varFk_TipoRefeicaoExterno

            item.NomeTipoRefeicaoExterno = varNomeTipoRefeicaoExterno

            item.Fk_TipoEmenta = varFk_TipoEmenta

            item.Fk_TipoEmentaExterno = varFk_TipoEmentaExterno

            item.NomeTipoEmentaExterno = varNomeTipoEmentaExterno

            item.Fk_TipoPrato = varFk_TipoPrato

            item.Fk_TipoPratoExterno = varFk_TipoPratoExterno

            item.NomeTipoPratoExterno = varNomeTipoPratoExterno

            item.DescricaoPrato = varDescricaoPrato

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' A freshly constructed object is marked new. Clearing IsNew makes Save update the row
            ' identified by the key instead of inserting a new one.
            item.IsNew = False

            ' Same choice of user name for Save as in Insert: the web request's user if there is
            ' one, otherwise the thread's principal.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Each typed accessor returns the schema column at a fixed index, matching the order of
        ''' the Add calls in GetTableSchema: 0 is the key, 1 is FK_RefeicaoDia, and so on. Reading
        ''' Schema builds it first if needed.
        ''' </summary>
        Public Shared ReadOnly Property Pk_RefeicaoPratoSigeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Index 1 is the second column added, FK_RefeicaoDia.
        ''' </summary>
        Public Shared ReadOnly Property Fk_RefeicaoDiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_RefeicaoPratoExternoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoRefeicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoRefeicaoExternoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property NomeTipoRefeicaoExternoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoEmentaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoEmentaExternoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property NomeTipoEmentaExternoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        ''' <summary>
        ''' Index 9 is FK_TipoPrato, the tenth column added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Fk_TipoPratoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoPratoExternoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property NomeTipoPratoExternoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        ''' <summary>
        ''' Index 12 is DescricaoPrato. The audit columns take indices 13 to 16.
        ''' </summary>
        Public Shared ReadOnly Property DescricaoPratoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        ''' <summary>
        ''' The last index, 16, is ModifiedBy, the final Add in GetTableSchema. Adding a column at
        ''' the end would therefore need a new accessor at 17.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

#End Region

#Region " Columns Struct "

        ''' <summary>
        ''' Holds the database column names as shared strings. The properties pass them to
        ''' GetColumnValue and SetColumnValue, and callers can pass them to the column-and-value
        ''' constructor. The strings use the schema's spelling (for example "PK_..."), which differs
        ''' in case from the property names.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, so this unused
            ''' field is what lets the shared name strings live in a structure.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' Each value here must equal the ColumnName given to the matching column in
            ''' GetTableSchema, or lookups by that name will not match a column of the schema.
            ''' </summary>
            Public Shared Pk_RefeicaoPratoSige As String = "PK_RefeicaoPratoSige"
            Public Shared Fk_RefeicaoDia As String = "FK_RefeicaoDia"
            Public Shared Fk_RefeicaoPratoExterno As String = "FK_RefeicaoPratoExterno"
            Public Shared Fk_TipoRefeicao As String = "FK_TipoRefeicao"
            Public Shared Fk_TipoRefeicaoExterno As String = "FK_TipoRefeicaoExterno"
            Public Shared NomeTipoRefeicaoExterno As String = "NomeTipoRefeicaoExterno"
            Public Shared Fk_TipoEmenta As String = "FK_TipoEmenta"
            Public Shared Fk_TipoEmentaExterno As String = "FK_TipoEmentaExterno"
            Public Shared NomeTipoEmentaExterno As String = "NomeTipoEmentaExterno"
            Public Shared Fk_TipoPrato As String = "FK_TipoPrato"
            Public Shared Fk_TipoPratoExterno As String = "FK_TipoPratoExterno"
            Public Shared NomeTipoPratoExterno As String = "NomeTipoPratoExterno"
            Public Shared DescricaoPrato As String = "DescricaoPrato"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"


        End Structure

#End Region

    End Class

End Namespace
