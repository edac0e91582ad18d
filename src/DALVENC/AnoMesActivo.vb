' Maps one database table, reached through a named SubSonic data provider, onto an ActiveRecord
' object with one typed property per column, plus shared helpers for building queries and for
' one-call insert and update. Every constructor first runs SetSQLProps, which builds the column
' schema once and registers it with the provider, so instance loading, the positional column
' accessors and CreateQuery all depend on that schema being present. Value-type properties read
' their columns as nullables and substitute a fallback when the stored value is null, while the
' paired HasValue properties expose and control the null state itself. Insert and Update copy
' their arguments onto a fresh instance and save it under the name of the current web or thread
' user.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization
Namespace LorroTix.DALVENC
''' <summary>
''' ActiveRecord class which wraps the AnoMesActivo table.
''' </summary>
<Serializable()> _
Public Class AnoMesActivo
    Inherits ActiveRecord(Of AnoMesActivo)

#Region "Constructors"

    ''' <summary>
    ''' Creates an unsaved record. The schema is ensured before anything touches column values, then
    ''' SetDefaults runs through InitSetDefaults, and finally the object is flagged as new so that a
    ''' later Save inserts a row instead of updating one.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        ' Without this flag Save would treat the object as an existing row and try to update it by
        ' key; Update further down relies on the same flag, clearing it deliberately.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Alternative constructor for new records. When useDatabaseDefaults is True the column
    ''' defaults come from ForceDefaults; when it is False no default step runs at all, because
    ''' unlike the parameterless constructor this one never calls InitSetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        MyBase.New()
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub


    ''' <summary>
    ''' Single wrapper so that the three constructors that apply defaults share one call site for
    ''' SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row whose ID column equals keyID. Defaults are applied first and then
    ''' replaced by whatever LoadByKey reads; MarkNew is not called, so a record built this way
    ''' saves as an update.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub


    ''' <summary>
    ''' Loads by an arbitrary column instead of the key; columnName should be one of the Columns
    ''' names so it matches the schema, for example New AnoMesActivo(AnoMesActivo.Columns.Mes, 3)
    ''' selects on the Mes column with the value 3.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared so it can run before any instance exists. All four constructors call it first, and
    ''' the IsSchemaInitialized guard inside GetTableSchema makes every call after the first build a
    ''' no-op.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Lazy entry point for the shared schema: when BaseSchema is still Nothing it is built here,
    ''' so the typed column properties and CreateQuery work even if no instance has been constructed
    ''' yet.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Nothing here means the schema has never been built; after the first build BaseSchema
            ' stays set and this branch is skipped.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table description only while IsSchemaInitialized is False and then publishes it
    ''' in two places: BaseSchema for this class and the provider's schema registry. Because the
    ''' first build is kept, a change to any column definition below only takes effect when this
    ''' method runs again in a fresh process.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("AnoMesActivo", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))

            ' The table object is tied to the provider named in its constructor; the same provider
            ' name is used again at the end to register the schema, so the two strings must stay
            ' identical.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Owner name for the table; together with the table name it identifies the database
            ' object that queries address.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarId As New TableSchema.TableColumn(schema)
            ' ID is the only primary key and the only non-nullable column. It is auto-increment,
            ' so the database assigns its value on insert, which is why Insert never sets Id.
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False

            ' Add order defines column positions: ID becomes index 0 and each later Add takes the
            ' next index. The typed column properties read Schema.Columns by these positions, so
            ' reordering or inserting an Add shifts all of them.
            schema.Columns.Add(colvarId)

            ' Ano, Mes and DiasUteis are nullable Int32 columns at indices 1, 2 and 3. MaxLength
            ' is left at 0 for every non-string column in this table; only the AnsiString columns
            ' carry a length.
            Dim colvarAno As New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False

            schema.Columns.Add(colvarAno)

            Dim colvarMes As New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False

            schema.Columns.Add(colvarMes)

            Dim colvarDiasUteis As New TableSchema.TableColumn(schema)
            colvarDiasUteis.ColumnName = "DiasUteis"
            colvarDiasUteis.DataType = DbType.Int32
            colvarDiasUteis.MaxLength = 0
            colvarDiasUteis.AutoIncrement = False
            colvarDiasUteis.IsNullable = True
            colvarDiasUteis.IsPrimaryKey = False
            colvarDiasUteis.IsForeignKey = False
            colvarDiasUteis.IsReadOnly = False

            schema.Columns.Add(colvarDiasUteis)

            ' Activo is the first of three nullable Boolean columns, alongside Bloqueado and
            ' PublicarVencimento; their properties fall back to False when the column is null.
            Dim colvarActivo As New TableSchema.TableColumn(schema)
            colvarActivo.ColumnName = "Activo"
            colvarActivo.DataType = DbType.[Boolean]
            colvarActivo.MaxLength = 0
            colvarActivo.AutoIncrement = False
            colvarActivo.IsNullable = True
            colvarActivo.IsPrimaryKey = False
            colvarActivo.IsForeignKey = False
            colvarActivo.IsReadOnly = False

            schema.Columns.Add(colvarActivo)

            ' Indices 5 to 7 form the first of four groups with the same shape: an Anterior
            ' Double, an Actual Double and a Meses Int32. The ND, SubRef and TaxaADSE groups
            ' repeat it at indices 8 to 10, 11 to 13 and 15 to 17, with Bloqueado at 14 between
            ' them.
            Dim colvarIndAnteriorD As New TableSchema.TableColumn(schema)
            colvarIndAnteriorD.ColumnName = "IndAnteriorD"
            colvarIndAnteriorD.DataType = DbType.Double
            colvarIndAnteriorD.MaxLength = 0
            colvarIndAnteriorD.AutoIncrement = False
            colvarIndAnteriorD.IsNullable = True
            colvarIndAnteriorD.IsPrimaryKey = False
            colvarIndAnteriorD.IsForeignKey = False
            colvarIndAnteriorD.IsReadOnly = False

            schema.Columns.Add(colvarIndAnteriorD)

            Dim colvarIndActualD As New TableSchema.TableColumn(schema)
            colvarIndActualD.ColumnName = "IndActualD"
            colvarIndActualD.DataType = DbType.Double
            colvarIndActualD.MaxLength = 0
            colvarIndActualD.AutoIncrement = False
            colvarIndActualD.IsNullable = True
            colvarIndActualD.IsPrimaryKey = False
            colvarIndActualD.IsForeignKey = False
            colvarIndActualD.IsReadOnly = False

            schema.Columns.Add(colvarIndActualD)

            ' Integer member of the D group; like every Meses column it is Int32 while its two
            ' siblings are Double.
            Dim colvarMesesD As New TableSchema.TableColumn(schema)
            colvarMesesD.ColumnName = "MesesD"
            colvarMesesD.DataType = DbType.Int32
            colvarMesesD.MaxLength = 0
            colvarMesesD.AutoIncrement = False
            colvarMesesD.IsNullable = True
            colvarMesesD.IsPrimaryKey = False
            colvarMesesD.IsForeignKey = False
            colvarMesesD.IsReadOnly = False

            schema.Columns.Add(colvarMesesD)

            ' Second group, same shape as the D group: two Double columns followed by an Int32, at
            ' indices 8, 9 and 10.
            Dim colvarIndAnteriorND As New TableSchema.TableColumn(schema)
            colvarIndAnteriorND.ColumnName = "IndAnteriorND"
            colvarIndAnteriorND.DataType = DbType.Double
            colvarIndAnteriorND.MaxLength = 0
            colvarIndAnteriorND.AutoIncrement = False
            colvarIndAnteriorND.IsNullable = True
            colvarIndAnteriorND.IsPrimaryKey = False
            colvarIndAnteriorND.IsForeignKey = False
            colvarIndAnteriorND.IsReadOnly = False

            schema.Columns.Add(colvarIndAnteriorND)

            Dim colvarIndActualND As New TableSchema.TableColumn(schema)
            colvarIndActualND.ColumnName = "IndActualND"
            colvarIndActualND.DataType = DbType.Double
            colvarIndActualND.MaxLength = 0
            colvarIndActualND.AutoIncrement = False
            colvarIndActualND.IsNullable = True
            colvarIndActualND.IsPrimaryKey = False
            colvarIndActualND.IsForeignKey = False
            colvarIndActualND.IsReadOnly = False

            schema.Columns.Add(colvarIndActualND)

            Dim colvarMesesND As New TableSchema.TableColumn(schema)
            colvarMesesND.ColumnName = "MesesND"
            colvarMesesND.DataType = DbType.Int32
            colvarMesesND.MaxLength = 0
            colvarMesesND.AutoIncrement = False
            colvarMesesND.IsNullable = True
            colvarMesesND.IsPrimaryKey = False
            colvarMesesND.IsForeignKey = False
            colvarMesesND.IsReadOnly = False

            schema.Columns.Add(colvarMesesND)

            ' Third group, at indices 11 to 13, again two Double columns and one Int32.
            Dim colvarSubRefAnterior As New TableSchema.TableColumn(schema)
            colvarSubRefAnterior.ColumnName = "SubRefAnterior"
            colvarSubRefAnterior.DataType = DbType.Double
            colvarSubRefAnterior.MaxLength = 0
            colvarSubRefAnterior.AutoIncrement = False
            colvarSubRefAnterior.IsNullable = True
            colvarSubRefAnterior.IsPrimaryKey = False
            colvarSubRefAnterior.IsForeignKey = False
            colvarSubRefAnterior.IsReadOnly = False

            schema.Columns.Add(colvarSubRefAnterior)

            Dim colvarSubRefActual As New TableSchema.TableColumn(schema)
            colvarSubRefActual.ColumnName = "SubRefActual"
            colvarSubRefActual.DataType = DbType.Double
            colvarSubRefActual.MaxLength = 0
            colvarSubRefActual.AutoIncrement = False
            colvarSubRefActual.IsNullable = True
            colvarSubRefActual.IsPrimaryKey = False
            colvarSubRefActual.IsForeignKey = False
            colvarSubRefActual.IsReadOnly = False

            schema.Columns.Add(colvarSubRefActual)

            Dim colvarSubRefMeses As New TableSchema.TableColumn(schema)
            colvarSubRefMeses.ColumnName = "SubRefMeses"
            colvarSubRefMeses.DataType = DbType.Int32
            colvarSubRefMeses.MaxLength = 0
            colvarSubRefMeses.AutoIncrement = False
            colvarSubRefMeses.IsNullable = True
            colvarSubRefMeses.IsPrimaryKey = False
            colvarSubRefMeses.IsForeignKey = False
            colvarSubRefMeses.IsReadOnly = False

            schema.Columns.Add(colvarSubRefMeses)

            ' Boolean at index 14, the only column between the SubRef and TaxaADSE groups.
            Dim colvarBloqueado As New TableSchema.TableColumn(schema)
            colvarBloqueado.ColumnName = "Bloqueado"
            colvarBloqueado.DataType = DbType.[Boolean]
            colvarBloqueado.MaxLength = 0
            colvarBloqueado.AutoIncrement = False
            colvarBloqueado.IsNullable = True
            colvarBloqueado.IsPrimaryKey = False
            colvarBloqueado.IsForeignKey = False
            colvarBloqueado.IsReadOnly = False

            schema.Columns.Add(colvarBloqueado)

            ' Fourth group of the same shape, at indices 15 to 17.
            Dim colvarTaxaADSEAnterior As New TableSchema.TableColumn(schema)
            colvarTaxaADSEAnterior.ColumnName = "TaxaADSEAnterior"
            colvarTaxaADSEAnterior.DataType = DbType.Double
            colvarTaxaADSEAnterior.MaxLength = 0
            colvarTaxaADSEAnterior.AutoIncrement = False
            colvarTaxaADSEAnterior.IsNullable = True
            colvarTaxaADSEAnterior.IsPrimaryKey = False
            colvarTaxaADSEAnterior.IsForeignKey = False
            colvarTaxaADSEAnterior.IsReadOnly = False

            schema.Columns.Add(colvarTaxaADSEAnterior)

            Dim colvarTaxaADSEActual As New TableSchema.TableColumn(schema)
            colvarTaxaADSEActual.ColumnName = "TaxaADSEActual"
            colvarTaxaADSEActual.DataType = DbType.Double
            colvarTaxaADSEActual.MaxLength = 0
            colvarTaxaADSEActual.AutoIncrement = False
            colvarTaxaADSEActual.IsNullable = True
            colvarTaxaADSEActual.IsPrimaryKey = False
            colvarTaxaADSEActual.IsForeignKey = False
            colvarTaxaADSEActual.IsReadOnly = False

            schema.Columns.Add(colvarTaxaADSEActual)

            Dim colvarTaxaADSEMeses As New TableSchema.TableColumn(schema)
            colvarTaxaADSEMeses.ColumnName = "TaxaADSEMeses"
            colvarTaxaADSEMeses.DataType = DbType.Int32
            colvarTaxaADSEMeses.MaxLength = 0
            colvarTaxaADSEMeses.AutoIncrement = False
            colvarTaxaADSEMeses.IsNullable = True
            colvarTaxaADSEMeses.IsPrimaryKey = False
            colvarTaxaADSEMeses.IsForeignKey = False
            colvarTaxaADSEMeses.IsReadOnly = False

            schema.Columns.Add(colvarTaxaADSEMeses)

            ' Audit columns begin here: three pairs of a DateTime and an AnsiString, for creation,
            ' modification and deletion, occupying indices 18 to 23.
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
            ' AnsiString with MaxLength 100 describes a non-Unicode string of up to 100
            ' characters; ModifiedBy and DeletedBy carry the same limit.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 100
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
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            ' DeletedOn and DeletedBy are declared as ordinary nullable columns; nothing in this
            ' class reads them when loading or filters records on them.
            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False

            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schema.Columns.Add(colvarDeletedBy)

            ' Last Boolean column, at index 24.
            Dim colvarPublicarVencimento As New TableSchema.TableColumn(schema)
            colvarPublicarVencimento.ColumnName = "PublicarVencimento"
            colvarPublicarVencimento.DataType = DbType.[Boolean]
            colvarPublicarVencimento.MaxLength = 0
            colvarPublicarVencimento.AutoIncrement = False
            colvarPublicarVencimento.IsNullable = True
            colvarPublicarVencimento.IsPrimaryKey = False
            colvarPublicarVencimento.IsForeignKey = False
            colvarPublicarVencimento.IsReadOnly = False

            schema.Columns.Add(colvarPublicarVencimento)

            ' Longest text column: AnsiString limited to 500 characters, placed at index 25, the
            ' final position in the list.
            Dim colvarObservacoesGeraisVencimento As New TableSchema.TableColumn(schema)
            colvarObservacoesGeraisVencimento.ColumnName = "ObservacoesGeraisVencimento"
            colvarObservacoesGeraisVencimento.DataType = DbType.AnsiString
            colvarObservacoesGeraisVencimento.MaxLength = 500
            colvarObservacoesGeraisVencimento.AutoIncrement = False
            colvarObservacoesGeraisVencimento.IsNullable = True
            colvarObservacoesGeraisVencimento.IsPrimaryKey = False
            colvarObservacoesGeraisVencimento.IsForeignKey = False
            colvarObservacoesGeraisVencimento.IsReadOnly = False

            schema.Columns.Add(colvarObservacoesGeraisVencimento)


            ' Assigned only after all 26 columns are in place; the Schema property tests
            ' BaseSchema for Nothing to decide whether this method needs to run.
            BaseSchema = schema
            ' Registers the finished column list with the same provider under the table name, so
            ' provider-level lookups by that name find this definition.
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("AnoMesActivo", schema)
        End If
    End Sub

    ''' <summary>
    ''' Starts a SubSonic Query against this table; going through the Schema property ensures the
    ''' schema is built even when no instance has been created.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Id reads directly as Integer with no null fallback, since the ID column is the non-nullable
    ''' key; like every column property it is serialized as an XML attribute.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            ' Setting Id on a new object fetches nothing from the database; Update depends on this
            ' to aim an existing row by key without loading it first.
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable Int32 exposed as a plain Integer: a null Ano reads as 0, so a stored 0 and a
    ''' missing value look identical here; AnoHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' Read as a nullable so the null case can be detected before the fallback is chosen.
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any assignment, including 0, makes the column non-null, so after Ano = 0 the
            ' AnoHasValue property reads True.
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML so only Ano itself is serialized. A null Ano is therefore written as its
    ''' fallback 0 and, when the XML is read back into a new object through the setter, becomes a
    ''' stored 0 instead of null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            ' True exactly when the stored value is not null; the same test is used by every
            ' HasValue property below.
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setter rule shared by every HasValue property in this class: False clears the column
            ' to null; True fills in the fallback only when the column is currently null and
            ' leaves an existing value untouched. Example: with Ano holding 2, AnoHasValue = True
            ' keeps 2; with Ano null it stores 0.
            Dim hasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 pattern as Ano. Nothing in this property restricts the range of Mes, so any
    ''' Integer passed in is stored as given.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the HasValue rule described at AnoHasValue, with 0 as the fill-in value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null DiasUteis reads as 0; check DiasUteisHasValue to learn whether 0 is stored or the
    ''' column is empty.
    ''' </summary>
    <XmlAttribute("DiasUteis")> _
    Public Property DiasUteis() As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasUteis)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.DiasUteis, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasUteisHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasUteis) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasUteis)
            If Not value Then
                SetColumnValue(Columns.DiasUteis, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.DiasUteis, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Boolean columns fall back to False rather than 0, so a null Activo reads the same as an
    ''' explicit False.
    ''' </summary>
    <XmlAttribute("Activo")> _
    Public Property Activo() As Boolean
        Get
            Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Activo)
            If Not result.HasValue Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Activo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ActivoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Activo) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' For Boolean columns the fill-in value is False: setting ActivoHasValue = True on a
            ' null column stores False, and on a column already holding True it keeps True.
            Dim hasValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Activo)
            If Not value Then
                SetColumnValue(Columns.Activo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Activo, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Double properties use 0 as the null fallback, so any arithmetic over these values treats a
    ''' missing figure as zero unless the matching HasValue property is checked first.
    ''' </summary>
    <XmlAttribute("IndAnteriorD")> _
    Public Property IndAnteriorD() As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.IndAnteriorD)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.IndAnteriorD, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IndAnteriorDHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.IndAnteriorD) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.IndAnteriorD)
            If Not value Then
                SetColumnValue(Columns.IndAnteriorD, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.IndAnteriorD, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Actual member of the D group; null reads as 0 like its Anterior sibling.
    ''' </summary>
    <XmlAttribute("IndActualD")> _
    Public Property IndActualD() As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.IndActualD)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.IndActualD, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IndActualDHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.IndActualD) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.IndActualD)
            If Not value Then
                SetColumnValue(Columns.IndActualD, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.IndActualD, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer member of the D group; null reads as 0.
    ''' </summary>
    <XmlAttribute("MesesD")> _
    Public Property MesesD() As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.MesesD)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.MesesD, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MesesDHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.MesesD) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.MesesD)
            If Not value Then
                SetColumnValue(Columns.MesesD, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.MesesD, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' First member of the ND group, with the same Double fallback of 0 as the D group.
    ''' </summary>
    <XmlAttribute("IndAnteriorND")> _
    Public Property IndAnteriorND() As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.IndAnteriorND)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.IndAnteriorND, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IndAnteriorNDHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.IndAnteriorND) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.IndAnteriorND)
            If Not value Then
                SetColumnValue(Columns.IndAnteriorND, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.IndAnteriorND, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Actual member of the ND group; null reads as 0.
    ''' </summary>
    <XmlAttribute("IndActualND")> _
    Public Property IndActualND() As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.IndActualND)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.IndActualND, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IndActualNDHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.IndActualND) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.IndActualND)
            If Not value Then
                SetColumnValue(Columns.IndActualND, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.IndActualND, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer member of the ND group; null reads as 0.
    ''' </summary>
    <XmlAttribute("MesesND")> _
    Public Property MesesND() As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.MesesND)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.MesesND, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MesesNDHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.MesesND) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.MesesND)
            If Not value Then
                SetColumnValue(Columns.MesesND, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.MesesND, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' First member of the SubRef group; null reads as 0.
    ''' </summary>
    <XmlAttribute("SubRefAnterior")> _
    Public Property SubRefAnterior() As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SubRefAnterior)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SubRefAnterior, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SubRefAnteriorHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.SubRefAnterior) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SubRefAnterior)
            If Not value Then
                SetColumnValue(Columns.SubRefAnterior, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.SubRefAnterior, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Actual member of the SubRef group; null reads as 0.
    ''' </summary>
    <XmlAttribute("SubRefActual")> _
    Public Property SubRefActual() As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SubRefActual)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SubRefActual, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SubRefActualHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.SubRefActual) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SubRefActual)
            If Not value Then
                SetColumnValue(Columns.SubRefActual, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.SubRefActual, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer member of the SubRef group; null reads as 0.
    ''' </summary>
    <XmlAttribute("SubRefMeses")> _
    Public Property SubRefMeses() As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.SubRefMeses)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.SubRefMeses, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SubRefMesesHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.SubRefMeses) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.SubRefMeses)
            If Not value Then
                SetColumnValue(Columns.SubRefMeses, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.SubRefMeses, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Bloqueado reads as False, the same as a record explicitly set to False;
    ''' BloqueadoHasValue separates the two cases.
    ''' </summary>
    <XmlAttribute("Bloqueado")> _
    Public Property Bloqueado() As Boolean
        Get
            Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Bloqueado)
            If Not result.HasValue Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Bloqueado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property BloqueadoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Bloqueado) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Bloqueado)
            If Not value Then
                SetColumnValue(Columns.Bloqueado, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Bloqueado, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' First member of the TaxaADSE group; null reads as 0.
    ''' </summary>
    <XmlAttribute("TaxaADSEAnterior")> _
    Public Property TaxaADSEAnterior() As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaADSEAnterior)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaADSEAnterior, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TaxaADSEAnteriorHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaADSEAnterior) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaADSEAnterior)
            If Not value Then
                SetColumnValue(Columns.TaxaADSEAnterior, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.TaxaADSEAnterior, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Actual member of the TaxaADSE group; null reads as 0.
    ''' </summary>
    <XmlAttribute("TaxaADSEActual")> _
    Public Property TaxaADSEActual() As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaADSEActual)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaADSEActual, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TaxaADSEActualHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaADSEActual) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaADSEActual)
            If Not value Then
                SetColumnValue(Columns.TaxaADSEActual, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.TaxaADSEActual, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer member of the TaxaADSE group; null reads as 0.
    ''' </summary>
    <XmlAttribute("TaxaADSEMeses")> _
    Public Property TaxaADSEMeses() As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.TaxaADSEMeses)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TaxaADSEMeses, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TaxaADSEMesesHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.TaxaADSEMeses) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.TaxaADSEMeses)
            If Not value Then
                SetColumnValue(Columns.TaxaADSEMeses, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.TaxaADSEMeses, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime columns substitute a fixed sentinel date built in the getter instead of
    ''' DateTime.MinValue. Code that wants to know whether a date is missing should use
    ''' CreatedOnHasValue rather than comparing against that constructed value.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not result.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                ' Filling a null DateTime column through HasValue = True stores the same sentinel
                ' the getter already returns for null, so the visible value stays the same while
                ' the column stops being null.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns return the stored value with no fallback, unlike the value-type properties,
    ''' and have no HasValue companion.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            ' No length check happens in the setter; the schema declares a 100-character limit for
            ' this column.
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same sentinel fallback as CreatedOn, applied when ModifiedOn is null.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not result.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as CreatedOnHasValue: True fills a null column with the sentinel date,
            ' False clears it.
            Dim hasValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored string as is; the schema allows up to 100 characters.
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
    ''' Same sentinel fallback as CreatedOn, applied when DeletedOn is null.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If Not result.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored string as is; the schema allows up to 100 characters.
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

    ''' <summary>
    ''' Third Boolean column; null reads as False.
    ''' </summary>
    <XmlAttribute("PublicarVencimento")> _
    Public Property PublicarVencimento() As Boolean
        Get
            Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.PublicarVencimento)
            If Not result.HasValue Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.PublicarVencimento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PublicarVencimentoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Boolean))(Columns.PublicarVencimento) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.PublicarVencimento)
            If Not value Then
                SetColumnValue(Columns.PublicarVencimento, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.PublicarVencimento, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored string without a fallback; the schema declares a 500-character limit.
    ''' </summary>
    <XmlAttribute("ObservacoesGeraisVencimento")> _
    Public Property ObservacoesGeraisVencimento() As String
        Get
            Return GetColumnValue(Of String)(Columns.ObservacoesGeraisVencimento)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ObservacoesGeraisVencimento, value)
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column property indexes Schema.Columns by position, so it depends on the Add
    ''' order in GetTableSchema, from ID at 0 through ObservacoesGeraisVencimento at 25. Going
    ''' through Schema also builds the schema if needed.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DiasUteisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4, matching the fifth Add, where Activo follows the three integer columns.
    ''' </summary>
    Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Indices 5 to 7 here return the D group in its Add order.
    ''' </summary>
    Public Shared ReadOnly Property IndAnteriorDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property IndActualDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property MesesDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property IndAnteriorNDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property IndActualNDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property MesesNDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' Indices 11 to 13 return the SubRef group.
    ''' </summary>
    Public Shared ReadOnly Property SubRefAnteriorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property SubRefActualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property SubRefMesesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    ''' <summary>
    ''' Index 14 is Bloqueado, placed between the SubRef and TaxaADSE groups.
    ''' </summary>
    Public Shared ReadOnly Property BloqueadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaADSEAnteriorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaADSEActualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaADSEMesesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    ''' <summary>
    ''' Index 18 is the first of the six audit columns.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property PublicarVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property ObservacoesGeraisVencimentoColumn() As TableSchema.TableColumn
        Get
            ' Index 25 is the last column; the schema holds 26 entries in total.
            Return Schema.Columns(25)
        End Get
    End Property

#End Region

#Region "PrimaryKey Methods"

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names as shared strings so property code and callers refer to each
    ''' column by one spelling. Each value must match the ColumnName set in GetTableSchema, since
    ''' GetColumnValue and SetColumnValue receive these names to find the column.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A VB Structure must declare at least one instance member, which this field provides; it
        ''' carries no data.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The column name is upper-case ID, matching the schema, while the property that uses it
        ''' is spelled Id.
        ''' </summary>
        Public Shared Id As String = "ID"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared DiasUteis As String = "DiasUteis"
        Public Shared Activo As String = "Activo"
        Public Shared IndAnteriorD As String = "IndAnteriorD"
        Public Shared IndActualD As String = "IndActualD"
        Public Shared MesesD As String = "MesesD"
        Public Shared IndAnteriorND As String = "IndAnteriorND"
        Public Shared IndActualND As String = "IndActualND"
        Public Shared MesesND As String = "MesesND"
        Public Shared SubRefAnterior As String = "SubRefAnterior"
        Public Shared SubRefActual As String = "SubRefActual"
        Public Shared SubRefMeses As String = "SubRefMeses"
        Public Shared Bloqueado As String = "Bloqueado"
        Public Shared TaxaADSEAnterior As String = "TaxaADSEAnterior"
        Public Shared TaxaADSEActual As String = "TaxaADSEActual"
        Public Shared TaxaADSEMeses As String = "TaxaADSEMeses"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared PublicarVencimento As String = "PublicarVencimento"
        ''' <summary>
        ''' Last entry; the structure lists all 26 column names in the same order as the schema.
        ''' </summary>
        Public Shared ObservacoesGeraisVencimento As String = "ObservacoesGeraisVencimento"
    End Structure

#End Region

    ''' <summary>
    ''' Creates and saves a new row from the argument values. Every value-type column receives a
    ''' concrete value through its property setter, so this method cannot store null for any of
    ''' them; an instance with the HasValue properties is needed for that. Id is not set because the
    ''' database generates it, and the new key is not returned to the caller.
    ''' </summary>
    Public Shared Sub Insert(varAno As Integer,varMes As Integer,varDiasUteis As Integer,varActivo As Boolean,varIndAnteriorD As Double,varIndActualD As Double,varMesesD As Integer,varIndAnteriorND As Double,varIndActualND As Double,varMesesND As Integer,varSubRefAnterior As Double,varSubRefActual As Double,varSubRefMeses As Integer,varBloqueado As Boolean,varTaxaADSEAnterior As Double,varTaxaADSEActual As Double,varTaxaADSEMeses As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varPublicarVencimento As Boolean,varObservacoesGeraisVencimento As String)
        ' The parameterless constructor applies defaults and marks the object new, so the Save
        ' call below performs an insert.
        Dim item As New AnoMesActivo()

        item.Ano = varAno
        item.Mes = varMes
        item.DiasUteis = varDiasUteis
        item.Activo = varActivo
        item.IndAnteriorD = varIndAnteriorD
        item.IndActualD = varIndActualD
        item.MesesD = varMesesD
        item.IndAnteriorND = varIndAnteriorND
        item.IndActualND = varIndActualND
        item.MesesND = varMesesND
        item.SubRefAnterior = varSubRefAnterior
        item.SubRefActual = varSubRefActual
        item.SubRefMeses = varSubRefMeses
        item.Bloqueado = varBloqueado
        item.TaxaADSEAnterior = varTaxaADSEAnterior
        item.TaxaADSEActual = varTaxaADSEActual
        item.TaxaADSEMeses = varTaxaADSEMeses
        ' The audit values passed in are assigned like any other column, for example varCreatedOn
        ' and varCreatedBy go straight into CreatedOn and CreatedBy.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.PublicarVencimento = varPublicarVencimento
        item.ObservacoesGeraisVencimento = varObservacoesGeraisVencimento

        ' Inside a web request the request user's name is passed to Save; outside one, such as in
        ' a service or a test run, the current thread principal's name is used instead.
        If HttpContext.Current IsNot Nothing Then
            ' Item and item name the same variable, because VB identifiers are case-insensitive.
            Item.Save(HttpContext.Current.User.Identity.Name)
        Else
            Item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub 'Insert


    ''' <summary>
    ''' Writes to the row whose ID is varId without reading it first. Every non-key column is
    ''' assigned below, so each field takes the argument value and callers must pass current values
    ''' for fields they do not mean to change; passing 0 for varMesesD, for example, writes 0 even
    ''' if the row held another number.
    ''' </summary>
    Public Shared Sub Update(varId As Integer, varAno As Integer,varMes As Integer,varDiasUteis As Integer,varActivo As Boolean,varIndAnteriorD As Double,varIndActualD As Double,varMesesD As Integer,varIndAnteriorND As Double,varIndActualND As Double,varMesesND As Integer,varSubRefAnterior As Double,varSubRefActual As Double,varSubRefMeses As Integer,varBloqueado As Boolean,varTaxaADSEAnterior As Double,varTaxaADSEActual As Double,varTaxaADSEMeses As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varPublicarVencimento As Boolean,varObservacoesGeraisVencimento As String)
        ' The parameterless constructor applies defaults and starts the object marked new; that
        ' flag is reversed further down before saving.
        Dim item As New AnoMesActivo()

        ' The key is what Save uses to pick the row to update.
        item.Id = varId
        item.Ano = varAno
        item.Mes = varMes
        item.DiasUteis = varDiasUteis
        item.Activo = varActivo
        item.IndAnteriorD = varIndAnteriorD
        item.IndActualD = varIndActualD
        item.MesesD = varMesesD
        item.IndAnteriorND = varIndAnteriorND
        item.IndActualND = varIndActualND
        item.MesesND = varMesesND
        item.SubRefAnterior = varSubRefAnterior
        item.SubRefActual = varSubRefActual
        item.SubRefMeses = varSubRefMeses
        item.Bloqueado = varBloqueado
        item.TaxaADSEAnterior = varTaxaADSEAnterior
        item.TaxaADSEActual = varTaxaADSEActual
        item.TaxaADSEMeses = varTaxaADSEMeses
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.PublicarVencimento = varPublicarVencimento
        item.ObservacoesGeraisVencimento = varObservacoesGeraisVencimento

        ' Must come after the assignments and before Save: clearing IsNew makes Save issue an
        ' update by primary key instead of an insert, and without it this method would add a new
        ' row.
        item.IsNew = False


        ' Same choice of user name as Insert: the request user when a web context exists,
        ' otherwise the thread principal.
        If HttpContext.Current IsNot Nothing Then
            Item.Save(HttpContext.Current.User.Identity.Name)
        Else
            Item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub 'Update

End Class
End Namespace
