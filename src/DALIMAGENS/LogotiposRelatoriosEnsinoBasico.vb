' Maps one table, registered in schema dbo under the "SubSonicProviderImagens" data provider, to a
' SubSonic active-record class in which each instance holds one row. The first constructor call or
' Schema read builds the column schema once, caches it in the shared BaseSchema and registers it
' with that provider. After that, queries, typed column lookups and property accessors all reach
' column values through the base class, using the names held in the Columns structure. Nullable
' value columns are read through properties that substitute a default for null, and each is paired
' with a HasValue property that exposes and controls the underlying null. The shared Insert and
' Update routines fill a fresh instance from their arguments and save it under the current user's
' name.
Imports LorroTix
Imports SubSonic
Imports System
Imports System.Data
Imports System.Xml.Serialization


Namespace LorroTix.DALIMAGENS
''' <summary>
''' Serializable and the Xml attributes on the properties let the standard .NET serializers persist
''' or exchange an instance. All row state lives in the ActiveRecord base class and is reached only
''' through GetColumnValue and SetColumnValue, never through fields of this class.
''' </summary>
<Serializable()> _
Public Class LogotiposRelatoriosEnsinoBasico
    Inherits ActiveRecord(Of LogotiposRelatoriosEnsinoBasico)
#Region "Constructors"

    ''' <summary>
    ''' Builds an empty record for insertion. The schema must exist before SetDefaults can apply
    ''' column defaults. MarkNew comes last so that a later Save inserts a row instead of updating
    ''' one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults runs instead of the SetDefaults step that
    ''' the other constructors use. When it is False, no defaults step runs at all and every column
    ''' starts unset. In both cases the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps the base SetDefaults so that the default and loading constructors apply defaults
    ''' through one call, always after SetSQLProps has built the schema.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are applied first, and LoadByKey then
    ''' overwrites them with the stored column values. MarkNew is not called here, so the object is
    ''' left in whatever new-or-loaded state LoadByKey sets.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row matched by one column name and value. Pass a name from the Columns structure,
    ''' such as Columns.Fk_Escola, so that it matches the database spelling registered in the schema
    ''' ("FK_Escola", not "Fk_Escola").
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared entry point that every constructor and the Schema property call to make sure the
    ''' table schema exists before any column is touched.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Exposes the table schema lazily. On the first read BaseSchema is still Nothing, so
    ''' SetSQLProps builds it; later reads return the cached instance. CreateQuery and all typed
    ''' column properties go through here, so they work even before any instance has been
    ''' constructed.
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
    ''' Builds the column list once per process. The IsSchemaInitialized guard makes the repeated
    ''' calls from every constructor cheap. The order of the Columns.Add calls below fixes each
    ''' column's index, and the typed column properties further down read columns by those indexes.
    ''' Inserting, removing or reordering a column here therefore requires renumbering every index
    ''' from that point on.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("LogotiposRelatoriosEnsinoBasico", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            ' Identity primary key, the only non-nullable column in the table. AutoIncrement tells
            ' SubSonic that the database generates the value. MaxLength is 0 for the numeric, date
            ' and boolean columns, where no length limit applies.
            Dim colvarPkLogotipoRelatorioEnsinoBasico As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkLogotipoRelatorioEnsinoBasico.ColumnName = "PK_LogotipoRelatorioEnsinoBasico"
            colvarPkLogotipoRelatorioEnsinoBasico.DataType = DbType.Int32
            colvarPkLogotipoRelatorioEnsinoBasico.MaxLength = 0
            colvarPkLogotipoRelatorioEnsinoBasico.AutoIncrement = True
            colvarPkLogotipoRelatorioEnsinoBasico.IsNullable = False
            colvarPkLogotipoRelatorioEnsinoBasico.IsPrimaryKey = True
            colvarPkLogotipoRelatorioEnsinoBasico.IsForeignKey = False
            colvarPkLogotipoRelatorioEnsinoBasico.IsReadOnly = False
            schema.Columns.Add(colvarPkLogotipoRelatorioEnsinoBasico)

            ' FK_Escola is nullable and is not flagged as a foreign key, even though it has that
            ' prefix. For that reason the ForeignKey Properties region below has no related-record
            ' accessor for it.
            Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            schema.Columns.Add(colvarFkEscola)

            ' Binary columns use Integer.MaxValue as MaxLength to mark them as unbounded in size.
            ' The same pattern repeats for LogotipoMinisterio, LogotipoFundoSocialEuropeu,
            ' CabecalhoOficio and RodapeOficio.
            Dim colvarLogotipoEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLogotipoEscola.ColumnName = "LogotipoEscola"
            colvarLogotipoEscola.DataType = DbType.Binary
            colvarLogotipoEscola.MaxLength = Integer.MaxValue
            colvarLogotipoEscola.AutoIncrement = False
            colvarLogotipoEscola.IsNullable = True
            colvarLogotipoEscola.IsPrimaryKey = False
            colvarLogotipoEscola.IsForeignKey = False
            colvarLogotipoEscola.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoEscola)

            Dim colvarLogotipoMinisterio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLogotipoMinisterio.ColumnName = "LogotipoMinisterio"
            colvarLogotipoMinisterio.DataType = DbType.Binary
            colvarLogotipoMinisterio.MaxLength = Integer.MaxValue
            colvarLogotipoMinisterio.AutoIncrement = False
            colvarLogotipoMinisterio.IsNullable = True
            colvarLogotipoMinisterio.IsPrimaryKey = False
            colvarLogotipoMinisterio.IsForeignKey = False
            colvarLogotipoMinisterio.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoMinisterio)

            ' Audit columns: two nullable DateTime columns, CreatedOn and ModifiedOn, and two
            ' nullable ANSI (non-Unicode) string columns, CreatedBy and ModifiedBy, each limited
            ' to 50 characters. They take indexes 4 through 7.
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

            ' Added after the audit columns, so it takes index 8 rather than sitting next to the
            ' other logo columns. The typed accessors follow this addition order, not the logical
            ' grouping of the columns.
            Dim colvarLogotipoFundoSocialEuropeu As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLogotipoFundoSocialEuropeu.ColumnName = "LogotipoFundoSocialEuropeu"
            colvarLogotipoFundoSocialEuropeu.DataType = DbType.Binary
            colvarLogotipoFundoSocialEuropeu.MaxLength = Integer.MaxValue
            colvarLogotipoFundoSocialEuropeu.AutoIncrement = False
            colvarLogotipoFundoSocialEuropeu.IsNullable = True
            colvarLogotipoFundoSocialEuropeu.IsPrimaryKey = False
            colvarLogotipoFundoSocialEuropeu.IsForeignKey = False
            colvarLogotipoFundoSocialEuropeu.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoFundoSocialEuropeu)

            ' Each Posicao column is declared as a single ANSI character (MaxLength 1). The
            ' matching properties do no length check, so only this declared size limits what can
            ' be assigned.
            Dim colvarLogotipoEscolaPosicao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLogotipoEscolaPosicao.ColumnName = "LogotipoEscolaPosicao"
            colvarLogotipoEscolaPosicao.DataType = DbType.AnsiString
            colvarLogotipoEscolaPosicao.MaxLength = 1
            colvarLogotipoEscolaPosicao.AutoIncrement = False
            colvarLogotipoEscolaPosicao.IsNullable = True
            colvarLogotipoEscolaPosicao.IsPrimaryKey = False
            colvarLogotipoEscolaPosicao.IsForeignKey = False
            colvarLogotipoEscolaPosicao.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoEscolaPosicao)

            Dim colvarLogotipoMinisterioPosicao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLogotipoMinisterioPosicao.ColumnName = "LogotipoMinisterioPosicao"
            colvarLogotipoMinisterioPosicao.DataType = DbType.AnsiString
            colvarLogotipoMinisterioPosicao.MaxLength = 1
            colvarLogotipoMinisterioPosicao.AutoIncrement = False
            colvarLogotipoMinisterioPosicao.IsNullable = True
            colvarLogotipoMinisterioPosicao.IsPrimaryKey = False
            colvarLogotipoMinisterioPosicao.IsForeignKey = False
            colvarLogotipoMinisterioPosicao.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoMinisterioPosicao)

            Dim colvarLogotipoFundoSocialEuropeuPosicao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLogotipoFundoSocialEuropeuPosicao.ColumnName = "LogotipoFundoSocialEuropeuPosicao"
            colvarLogotipoFundoSocialEuropeuPosicao.DataType = DbType.AnsiString
            colvarLogotipoFundoSocialEuropeuPosicao.MaxLength = 1
            colvarLogotipoFundoSocialEuropeuPosicao.AutoIncrement = False
            colvarLogotipoFundoSocialEuropeuPosicao.IsNullable = True
            colvarLogotipoFundoSocialEuropeuPosicao.IsPrimaryKey = False
            colvarLogotipoFundoSocialEuropeuPosicao.IsForeignKey = False
            colvarLogotipoFundoSocialEuropeuPosicao.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoFundoSocialEuropeuPosicao)

            ' The three NaImpressao flags at indexes 12 to 14 are nullable booleans. Their
            ' properties read a null as False.
            Dim colvarLogotipoEscolaNaImpressao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLogotipoEscolaNaImpressao.ColumnName = "LogotipoEscolaNaImpressao"
            colvarLogotipoEscolaNaImpressao.DataType = DbType.Boolean
            colvarLogotipoEscolaNaImpressao.MaxLength = 0
            colvarLogotipoEscolaNaImpressao.AutoIncrement = False
            colvarLogotipoEscolaNaImpressao.IsNullable = True
            colvarLogotipoEscolaNaImpressao.IsPrimaryKey = False
            colvarLogotipoEscolaNaImpressao.IsForeignKey = False
            colvarLogotipoEscolaNaImpressao.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoEscolaNaImpressao)

            Dim colvarLogotipoMinisterioNaImpressao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLogotipoMinisterioNaImpressao.ColumnName = "LogotipoMinisterioNaImpressao"
            colvarLogotipoMinisterioNaImpressao.DataType = DbType.Boolean
            colvarLogotipoMinisterioNaImpressao.MaxLength = 0
            colvarLogotipoMinisterioNaImpressao.AutoIncrement = False
            colvarLogotipoMinisterioNaImpressao.IsNullable = True
            colvarLogotipoMinisterioNaImpressao.IsPrimaryKey = False
            colvarLogotipoMinisterioNaImpressao.IsForeignKey = False
            colvarLogotipoMinisterioNaImpressao.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoMinisterioNaImpressao)

            Dim colvarLogotipoFundoSocialEuropeuNaImpressao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLogotipoFundoSocialEuropeuNaImpressao.ColumnName = "LogotipoFundoSocialEuropeuNaImpressao"
            colvarLogotipoFundoSocialEuropeuNaImpressao.DataType = DbType.Boolean
            colvarLogotipoFundoSocialEuropeuNaImpressao.MaxLength = 0
            colvarLogotipoFundoSocialEuropeuNaImpressao.AutoIncrement = False
            colvarLogotipoFundoSocialEuropeuNaImpressao.IsNullable = True
            colvarLogotipoFundoSocialEuropeuNaImpressao.IsPrimaryKey = False
            colvarLogotipoFundoSocialEuropeuNaImpressao.IsForeignKey = False
            colvarLogotipoFundoSocialEuropeuNaImpressao.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoFundoSocialEuropeuNaImpressao)

            ' CabecalhoOficio and RodapeOficio, at indexes 15 and 16, are two more unbounded
            ' binary columns. Each is paired with a NaImpressao flag at index 17 or 18.
            Dim colvarCabecalhoOficio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCabecalhoOficio.ColumnName = "CabecalhoOficio"
            colvarCabecalhoOficio.DataType = DbType.Binary
            colvarCabecalhoOficio.MaxLength = Integer.MaxValue
            colvarCabecalhoOficio.AutoIncrement = False
            colvarCabecalhoOficio.IsNullable = True
            colvarCabecalhoOficio.IsPrimaryKey = False
            colvarCabecalhoOficio.IsForeignKey = False
            colvarCabecalhoOficio.IsReadOnly = False
            schema.Columns.Add(colvarCabecalhoOficio)

            Dim colvarRodapeOficio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRodapeOficio.ColumnName = "RodapeOficio"
            colvarRodapeOficio.DataType = DbType.Binary
            colvarRodapeOficio.MaxLength = Integer.MaxValue
            colvarRodapeOficio.AutoIncrement = False
            colvarRodapeOficio.IsNullable = True
            colvarRodapeOficio.IsPrimaryKey = False
            colvarRodapeOficio.IsForeignKey = False
            colvarRodapeOficio.IsReadOnly = False
            schema.Columns.Add(colvarRodapeOficio)

            Dim colvarCabecalhoOficioNaImpressao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCabecalhoOficioNaImpressao.ColumnName = "CabecalhoOficioNaImpressao"
            colvarCabecalhoOficioNaImpressao.DataType = DbType.Boolean
            colvarCabecalhoOficioNaImpressao.MaxLength = 0
            colvarCabecalhoOficioNaImpressao.AutoIncrement = False
            colvarCabecalhoOficioNaImpressao.IsNullable = True
            colvarCabecalhoOficioNaImpressao.IsPrimaryKey = False
            colvarCabecalhoOficioNaImpressao.IsForeignKey = False
            colvarCabecalhoOficioNaImpressao.IsReadOnly = False
            schema.Columns.Add(colvarCabecalhoOficioNaImpressao)

            Dim colvarRodapeOficioNaImpressao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRodapeOficioNaImpressao.ColumnName = "RodapeOficioNaImpressao"
            colvarRodapeOficioNaImpressao.DataType = DbType.Boolean
            colvarRodapeOficioNaImpressao.MaxLength = 0
            colvarRodapeOficioNaImpressao.AutoIncrement = False
            colvarRodapeOficioNaImpressao.IsNullable = True
            colvarRodapeOficioNaImpressao.IsPrimaryKey = False
            colvarRodapeOficioNaImpressao.IsForeignKey = False
            colvarRodapeOficioNaImpressao.IsReadOnly = False
            schema.Columns.Add(colvarRodapeOficioNaImpressao)

            ' Caching the finished schema in BaseSchema is what stops the Schema property from
            ' rebuilding it. AddSchema registers the same column definitions with the provider
            ' under the table name, so lookups made through that provider by that name find them.
            BaseSchema = schema
            DataService.Providers("SubSonicProviderImagens").AddSchema("LogotiposRelatoriosEnsinoBasico", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a new SubSonic Query bound to this table. Reading Schema here ensures the schema is
    ''' built even when no instance exists yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function


#End Region

#Region "Props"

    ''' <summary>
    ''' Read as a plain Integer rather than a Nullable because the column is declared non-nullable.
    ''' Update assigns this value explicitly to pick the row it writes.
    ''' </summary>
    <XmlAttribute("Pk_LogotipoRelatorioEnsinoBasico")> _
    Public Property Pk_LogotipoRelatorioEnsinoBasico() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LogotipoRelatorioEnsinoBasico)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_LogotipoRelatorioEnsinoBasico, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads FK_Escola as Nullable(Of Integer) and maps a database null to 0, so this getter alone
    ''' cannot tell null from a stored 0. For example, a null row reads 0 and a row holding 7 reads
    ''' 7. Use Fk_EscolaHasValue to tell the cases apart. The setter always writes a non-null
    ''' Integer.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            Dim colvarFk_Escola As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
            Return If(colvarFk_Escola Is Nothing, CType(0, Integer), CType(colvarFk_Escola, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML so that only the value itself is serialized. The getter is True when the
    ''' column holds a value. Setting False writes a database null. Setting True writes 0 only when
    ''' the column is currently null, and leaves an existing value such as 7 untouched. In the
    ''' ElseIf, Not binds to the whole IsNot test, so the condition means the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            Dim colvarFkEscola As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
            Return (colvarFkEscola IsNot Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim colvarFkEscola As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
            If Not value Then
               SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And Not colvarFkEscola IsNot Nothing Then
               SetColumnValue(Columns.Fk_Escola, CType(0, Integer))
           End If
        End Set
    End Property

    ''' <summary>
    ''' Byte array columns pass through GetColumnValue with no default substituted, unlike the
    ''' value-type properties. The XmlSerializer writes a Byte() attribute as base64 text.
    ''' </summary>
    <XmlAttribute("LogotipoEscola")> _
    Public Property LogotipoEscola() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.LogotipoEscola)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.LogotipoEscola, value)
        End Set
    End Property

    ''' <summary>
    ''' Same pass-through pattern as LogotipoEscola, for the column at index 3.
    ''' </summary>
    <XmlAttribute("LogotipoMinisterio")> _
    Public Property LogotipoMinisterio() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.LogotipoMinisterio)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.LogotipoMinisterio, value)
        End Set
    End Property

    ''' <summary>
    ''' A null CreatedOn reads as 1 January 1900 instead of failing the Nullable-to-DateTime
    ''' conversion. A stored 1900-01-01 looks identical, so use CreatedOnHasValue, not that date, to
    ''' detect a missing value.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim colvarCreatedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            Return If(colvarCreatedOn Is Nothing, New DateTime(1900, 1, 1), CType(colvarCreatedOn, DateTime))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the Fk_EscolaHasValue pattern. Setting False clears CreatedOn to null. Setting True
    ''' on a null column stores 1 January 1900. Setting True on a column that already holds a date
    ''' keeps that date.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim colvarCreatedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            Return (colvarCreatedOn IsNot Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim colvarCreatedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
               SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not colvarCreatedOn IsNot Nothing Then
               SetColumnValue(Columns.CreatedOn, CType(new DateTime(1900, 1, 1), DateTime))
           End If
        End Set
    End Property

    ''' <summary>
    ''' String columns pass straight through with no default, so a null column reaches the caller as
    ''' whatever GetColumnValue returns for it. The schema allows at most 50 ANSI characters.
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
    ''' Mirrors CreatedOn: a null ModifiedOn reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim colvarModifiedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            Return If(colvarModifiedOn Is Nothing, New DateTime(1900, 1, 1), CType(colvarModifiedOn, DateTime))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same null control as CreatedOnHasValue. Setting True on a null column stores 1 January 1900.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim colvarModifiedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            Return (colvarModifiedOn IsNot Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim colvarModifiedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
               SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not colvarModifiedOn IsNot Nothing Then
               SetColumnValue(Columns.ModifiedOn, CType(new DateTime(1900, 1, 1), DateTime))
           End If
        End Set
    End Property

    ''' <summary>
    ''' Pass-through string column limited to 50 ANSI characters, the same as CreatedBy.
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
    ''' Stored at schema index 8. Like the other byte array properties, it returns GetColumnValue's
    ''' result without substituting a default.
    ''' </summary>
    <XmlAttribute("LogotipoFundoSocialEuropeu")> _
    Public Property LogotipoFundoSocialEuropeu() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.LogotipoFundoSocialEuropeu)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.LogotipoFundoSocialEuropeu, value)
        End Set
    End Property

    ''' <summary>
    ''' Single-character position value for the LogotipoEscola image. The property does no length or
    ''' value check of its own.
    ''' </summary>
    <XmlAttribute("LogotipoEscolaPosicao")> _
    Public Property LogotipoEscolaPosicao() As String
        Get
            Return GetColumnValue(Of String)(Columns.LogotipoEscolaPosicao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LogotipoEscolaPosicao, value)
        End Set
    End Property

    ''' <summary>
    ''' Same single-character pass-through as LogotipoEscolaPosicao, at index 10.
    ''' </summary>
    <XmlAttribute("LogotipoMinisterioPosicao")> _
    Public Property LogotipoMinisterioPosicao() As String
        Get
            Return GetColumnValue(Of String)(Columns.LogotipoMinisterioPosicao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LogotipoMinisterioPosicao, value)
        End Set
    End Property

    ''' <summary>
    ''' Same single-character pass-through, at index 11.
    ''' </summary>
    <XmlAttribute("LogotipoFundoSocialEuropeuPosicao")> _
    Public Property LogotipoFundoSocialEuropeuPosicao() As String
        Get
            Return GetColumnValue(Of String)(Columns.LogotipoFundoSocialEuropeuPosicao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LogotipoFundoSocialEuropeuPosicao, value)
        End Set
    End Property

    ''' <summary>
    ''' A null flag reads as False. A row whose flag was never set therefore behaves like one
    ''' explicitly set to False, unless the HasValue companion is checked.
    ''' </summary>
    <XmlAttribute("LogotipoEscolaNaImpressao")> _
    Public Property LogotipoEscolaNaImpressao() As Boolean
        Get
            Dim colvarLogotipoEscolaNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.LogotipoEscolaNaImpressao)
            Return If(colvarLogotipoEscolaNaImpressao Is Nothing, CType(False, Boolean), CType(colvarLogotipoEscolaNaImpressao, Boolean))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.LogotipoEscolaNaImpressao, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null flag stores False, not True. It only makes the column non-null;
    ''' assign LogotipoEscolaNaImpressao itself to turn the flag on. Setting False clears the column
    ''' back to null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property LogotipoEscolaNaImpressaoHasValue() As Boolean
        Get
            Dim colvarLogotipoEscolaNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.LogotipoEscolaNaImpressao)
            Return (colvarLogotipoEscolaNaImpressao IsNot Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim colvarLogotipoEscolaNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.LogotipoEscolaNaImpressao)
            If Not value Then
               SetColumnValue(Columns.LogotipoEscolaNaImpressao, Nothing)
            ElseIf value And Not colvarLogotipoEscolaNaImpressao IsNot Nothing Then
               SetColumnValue(Columns.LogotipoEscolaNaImpressao, CType(false, Boolean))
           End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False, the same as the other NaImpressao flags.
    ''' </summary>
    <XmlAttribute("LogotipoMinisterioNaImpressao")> _
    Public Property LogotipoMinisterioNaImpressao() As Boolean
        Get
            Dim colvarLogotipoMinisterioNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.LogotipoMinisterioNaImpressao)
            Return If(colvarLogotipoMinisterioNaImpressao Is Nothing, CType(False, Boolean), CType(colvarLogotipoMinisterioNaImpressao, Boolean))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.LogotipoMinisterioNaImpressao, value)
        End Set
    End Property

    ''' <summary>
    ''' Same null control as LogotipoEscolaNaImpressaoHasValue. Setting True on a null column stores
    ''' False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property LogotipoMinisterioNaImpressaoHasValue() As Boolean
        Get
            Dim colvarLogotipoMinisterioNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.LogotipoMinisterioNaImpressao)
            Return (colvarLogotipoMinisterioNaImpressao IsNot Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim colvarLogotipoMinisterioNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.LogotipoMinisterioNaImpressao)
            If Not value Then
               SetColumnValue(Columns.LogotipoMinisterioNaImpressao, Nothing)
            ElseIf value And Not colvarLogotipoMinisterioNaImpressao IsNot Nothing Then
               SetColumnValue(Columns.LogotipoMinisterioNaImpressao, CType(false, Boolean))
           End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False. Backed by the column at index 14.
    ''' </summary>
    <XmlAttribute("LogotipoFundoSocialEuropeuNaImpressao")> _
    Public Property LogotipoFundoSocialEuropeuNaImpressao() As Boolean
        Get
            Dim colvarLogotipoFundoSocialEuropeuNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.LogotipoFundoSocialEuropeuNaImpressao)
            Return If(colvarLogotipoFundoSocialEuropeuNaImpressao Is Nothing, CType(False, Boolean), CType(colvarLogotipoFundoSocialEuropeuNaImpressao, Boolean))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.LogotipoFundoSocialEuropeuNaImpressao, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores False, and setting False writes null. An existing value
    ''' is never changed by setting True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property LogotipoFundoSocialEuropeuNaImpressaoHasValue() As Boolean
        Get
            Dim colvarLogotipoFundoSocialEuropeuNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.LogotipoFundoSocialEuropeuNaImpressao)
            Return (colvarLogotipoFundoSocialEuropeuNaImpressao IsNot Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim colvarLogotipoFundoSocialEuropeuNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.LogotipoFundoSocialEuropeuNaImpressao)
            If Not value Then
               SetColumnValue(Columns.LogotipoFundoSocialEuropeuNaImpressao, Nothing)
            ElseIf value And Not colvarLogotipoFundoSocialEuropeuNaImpressao IsNot Nothing Then
               SetColumnValue(Columns.LogotipoFundoSocialEuropeuNaImpressao, CType(false, Boolean))
           End If
        End Set
    End Property

    ''' <summary>
    ''' Unbounded binary column at index 15, returned as stored with no default.
    ''' </summary>
    <XmlAttribute("CabecalhoOficio")> _
    Public Property CabecalhoOficio() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.CabecalhoOficio)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.CabecalhoOficio, value)
        End Set
    End Property

    ''' <summary>
    ''' Unbounded binary column at index 16, returned as stored with no default.
    ''' </summary>
    <XmlAttribute("RodapeOficio")> _
    Public Property RodapeOficio() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.RodapeOficio)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.RodapeOficio, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False. This is the flag paired with CabecalhoOficio.
    ''' </summary>
    <XmlAttribute("CabecalhoOficioNaImpressao")> _
    Public Property CabecalhoOficioNaImpressao() As Boolean
        Get
            Dim colvarCabecalhoOficioNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.CabecalhoOficioNaImpressao)
            Return If(colvarCabecalhoOficioNaImpressao Is Nothing, CType(False, Boolean), CType(colvarCabecalhoOficioNaImpressao, Boolean))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.CabecalhoOficioNaImpressao, value)
        End Set
    End Property

    ''' <summary>
    ''' Same null control as the other HasValue properties. Setting True on a null column stores
    ''' False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CabecalhoOficioNaImpressaoHasValue() As Boolean
        Get
            Dim colvarCabecalhoOficioNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.CabecalhoOficioNaImpressao)
            Return (colvarCabecalhoOficioNaImpressao IsNot Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim colvarCabecalhoOficioNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.CabecalhoOficioNaImpressao)
            If Not value Then
               SetColumnValue(Columns.CabecalhoOficioNaImpressao, Nothing)
            ElseIf value And Not colvarCabecalhoOficioNaImpressao IsNot Nothing Then
               SetColumnValue(Columns.CabecalhoOficioNaImpressao, CType(false, Boolean))
           End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False. This is the flag paired with RodapeOficio and the last column in the
    ''' schema.
    ''' </summary>
    <XmlAttribute("RodapeOficioNaImpressao")> _
    Public Property RodapeOficioNaImpressao() As Boolean
        Get
            Dim colvarRodapeOficioNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RodapeOficioNaImpressao)
            Return If(colvarRodapeOficioNaImpressao Is Nothing, CType(False, Boolean), CType(colvarRodapeOficioNaImpressao, Boolean))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.RodapeOficioNaImpressao, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears the column to null. Setting True stores False only when the column is
    ''' currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RodapeOficioNaImpressaoHasValue() As Boolean
        Get
            Dim colvarRodapeOficioNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RodapeOficioNaImpressao)
            Return (colvarRodapeOficioNaImpressao IsNot Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim colvarRodapeOficioNaImpressao As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RodapeOficioNaImpressao)
            If Not value Then
               SetColumnValue(Columns.RodapeOficioNaImpressao, Nothing)
            ElseIf value And Not colvarRodapeOficioNaImpressao IsNot Nothing Then
               SetColumnValue(Columns.RodapeOficioNaImpressao, CType(false, Boolean))
           End If
        End Set
    End Property


#End Region

#Region "ForeignKey Properties"


#End Region

#Region "Methods"


#End Region

#Region "Shared Methods"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varLogotipoEscola As Byte(), ByVal varLogotipoMinisterio As Byte(), ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varLogotipoFundoSocialEuropeu As Byte(), ByVal varLogotipoEscolaPosicao As String, ByVal varLogotipoMinisterioPosicao As String, ByVal varLogotipoFundoSocialEuropeuPosicao As String, ByVal varLogotipoEscolaNaImpressao As Boolean, ByVal varLogotipoMinisterioNaImpressao As Boolean, ByVal varLogotipoFundoSocialEuropeuNaImpressao As Boolean, ByVal varCabecalhoOficio As Byte(), ByVal varRodapeOficio As Byte(), ByVal varCabecalhoOficioNaImpressao As Boolean, ByVal varRodapeOficioNaImpressao As Boolean)
        ' Builds the record through the parameterless constructor, so defaults are applied and the
        ' record is marked new before the arguments are copied in. Every value-type parameter is
        ' non-nullable, so Insert always stores a non-null FK_Escola, both dates and all five
        ' flags. Only the byte array and string columns can receive a null. The generated key is
        ' not returned to the caller.
        Dim item As New LogotiposRelatoriosEnsinoBasico()

        item.Fk_Escola = varFk_Escola

        item.LogotipoEscola = varLogotipoEscola

        item.LogotipoMinisterio = varLogotipoMinisterio

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.LogotipoFundoSocialEuropeu = varLogotipoFundoSocialEuropeu

        item.LogotipoEscolaPosicao = varLogotipoEscolaPosicao

        item.LogotipoMinisterioPosicao = varLogotipoMinisterioPosicao

        item.LogotipoFundoSocialEuropeuPosicao = varLogotipoFundoSocialEuropeuPosicao

        item.LogotipoEscolaNaImpressao = varLogotipoEscolaNaImpressao

        item.LogotipoMinisterioNaImpressao = varLogotipoMinisterioNaImpressao

        item.LogotipoFundoSocialEuropeuNaImpressao = varLogotipoFundoSocialEuropeuNaImpressao

        item.CabecalhoOficio = varCabecalhoOficio

        item.RodapeOficio = varRodapeOficio

        item.CabecalhoOficioNaImpressao = varCabecalhoOficioNaImpressao

        item.RodapeOficioNaImpressao = varRodapeOficioNaImpressao

        ' Chooses the user name passed to Save. During an ASP.NET request, HttpContext.Current is
        ' set and the request's User identity supplies the name. Outside a request, the thread's
        ' CurrentPrincipal identity supplies it instead.
        Dim result As System.Web.HttpContext = System.Web.HttpContext.Current

        If (result IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_LogotipoRelatorioEnsinoBasico As Integer, ByVal varFk_Escola As Integer, ByVal varLogotipoEscola As Byte(), ByVal varLogotipoMinisterio As Byte(), ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varLogotipoFundoSocialEuropeu As Byte(), ByVal varLogotipoEscolaPosicao As String, ByVal varLogotipoMinisterioPosicao As String, ByVal varLogotipoFundoSocialEuropeuPosicao As String, ByVal varLogotipoEscolaNaImpressao As Boolean, ByVal varLogotipoMinisterioNaImpressao As Boolean, ByVal varLogotipoFundoSocialEuropeuNaImpressao As Boolean, ByVal varCabecalhoOficio As Byte(), ByVal varRodapeOficio As Byte(), ByVal varCabecalhoOficioNaImpressao As Boolean, ByVal varRodapeOficioNaImpressao As Boolean)
        ' Builds a fresh object instead of loading the existing row, so no stored values are read
        ' first. Every column is overwritten with the arguments, including byte arrays or strings
        ' passed as Nothing, and the non-nullable parameters make each date and flag non-null.
        Dim item As New LogotiposRelatoriosEnsinoBasico()

        ' This key selects which existing row the save writes to.
        item.Pk_LogotipoRelatorioEnsinoBasico = varPk_LogotipoRelatorioEnsinoBasico

        item.Fk_Escola = varFk_Escola

        item.LogotipoEscola = varLogotipoEscola

        item.LogotipoMinisterio = varLogotipoMinisterio

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.LogotipoFundoSocialEuropeu = varLogotipoFundoSocialEuropeu

        item.LogotipoEscolaPosicao = varLogotipoEscolaPosicao

        item.LogotipoMinisterioPosicao = varLogotipoMinisterioPosicao

        item.LogotipoFundoSocialEuropeuPosicao = varLogotipoFundoSocialEuropeuPosicao

        item.LogotipoEscolaNaImpressao = varLogotipoEscolaNaImpressao

        item.LogotipoMinisterioNaImpressao = varLogotipoMinisterioNaImpressao

        item.LogotipoFundoSocialEuropeuNaImpressao = varLogotipoFundoSocialEuropeuNaImpressao

        item.CabecalhoOficio = varCabecalhoOficio

        item.RodapeOficio = varRodapeOficio

        item.CabecalhoOficioNaImpressao = varCabecalhoOficioNaImpressao

        item.RodapeOficioNaImpressao = varRodapeOficioNaImpressao

        ' The constructor called MarkNew, so clearing IsNew here is what makes Save treat the
        ' object as an existing row. Save then updates the row with the key set above instead of
        ' inserting a new one.
        item.IsNew = False

        ' Uses the same user-name choice as Insert: the request's identity when an HTTP context
        ' exists, otherwise the thread principal.
        Dim result As System.Web.HttpContext = System.Web.HttpContext.Current

        If (result IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column accessor returns a schema column by position, matching the order of the
    ''' Add calls in GetTableSchema. Index 0 is PK_LogotipoRelatorioEnsinoBasico, 1 is FK_Escola,
    ''' and so on up to 18. Reading Schema first guarantees the list is built.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LogotipoRelatorioEnsinoBasicoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1, the second column added.
    ''' </summary>
    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property LogotipoEscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property LogotipoMinisterioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4 is CreatedOn, the first of the four audit columns, which were added between
    ''' LogotipoMinisterio and LogotipoFundoSocialEuropeu.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    ''' <summary>
    ''' Index 8, because LogotipoFundoSocialEuropeu was added after the four audit columns rather
    ''' than beside the other logos.
    ''' </summary>
    Public Shared ReadOnly Property LogotipoFundoSocialEuropeuColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property LogotipoEscolaPosicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property LogotipoMinisterioPosicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property LogotipoFundoSocialEuropeuPosicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    ''' <summary>
    ''' For example, this accessor reads index 12, the thirteenth Add call, which is the first of
    ''' the three NaImpressao flags.
    ''' </summary>
    Public Shared ReadOnly Property LogotipoEscolaNaImpressaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property LogotipoMinisterioNaImpressaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property LogotipoFundoSocialEuropeuNaImpressaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property CabecalhoOficioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property RodapeOficioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property CabecalhoOficioNaImpressaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    ''' <summary>
    ''' Index 18 is the last of the nineteen columns. A column appended to the schema would take
    ''' index 19.
    ''' </summary>
    Public Shared ReadOnly Property RodapeOficioNaImpressaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names as shared strings, so that the property accessors,
    ''' LoadByParam callers and query code all use one spelling. Each value must match the
    ''' ColumnName set in GetTableSchema. For example, the field Pk_LogotipoRelatorioEnsinoBasico
    ''' holds "PK_LogotipoRelatorioEnsinoBasico", with the uppercase prefix the database uses.
    ''' </summary>
    Public Structure Columns


        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member, and this field meets
        ''' that rule. The column names are Shared, so no instance of Columns is needed to read
        ''' them.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' These are Shared fields rather than Const values, and every property accessor reads them
        ''' on each call. A value assigned to one of them at run time therefore changes which column
        ''' all the matching accessors target.
        ''' </summary>
        Public Shared Pk_LogotipoRelatorioEnsinoBasico As String = "PK_LogotipoRelatorioEnsinoBasico"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared LogotipoEscola As String = "LogotipoEscola"
        Public Shared LogotipoMinisterio As String = "LogotipoMinisterio"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared LogotipoFundoSocialEuropeu As String = "LogotipoFundoSocialEuropeu"
        Public Shared LogotipoEscolaPosicao As String = "LogotipoEscolaPosicao"
        Public Shared LogotipoMinisterioPosicao As String = "LogotipoMinisterioPosicao"
        Public Shared LogotipoFundoSocialEuropeuPosicao As String = "LogotipoFundoSocialEuropeuPosicao"
        Public Shared LogotipoEscolaNaImpressao As String = "LogotipoEscolaNaImpressao"
        Public Shared LogotipoMinisterioNaImpressao As String = "LogotipoMinisterioNaImpressao"
        Public Shared LogotipoFundoSocialEuropeuNaImpressao As String = "LogotipoFundoSocialEuropeuNaImpressao"
        Public Shared CabecalhoOficio As String = "CabecalhoOficio"
        Public Shared RodapeOficio As String = "RodapeOficio"
        Public Shared CabecalhoOficioNaImpressao As String = "CabecalhoOficioNaImpressao"
        Public Shared RodapeOficioNaImpressao As String = "RodapeOficioNaImpressao"
    End Structure

#End Region


End Class

End Namespace
