' Maps one row of the dbo table D_ExportacaoMISIDadosPreEscolar, reached through the provider
' named SubSonicProviderEnsinoBasico, onto a SubSonic ActiveRecord object. The row has an identity
' key, thirteen nullable integer columns, two nullable DateTime columns and two short AnsiString
' columns. A shared table schema is built lazily once and registered with the provider. Every
' constructor, the Schema property and CreateQuery pass through SetSQLProps, so the schema exists
' before any column value is read or written. Typed properties wrap the inherited column store,
' and companion HasValue properties expose the nullness that the typed getters hide. The shared
' Insert and Update helpers build a record from a full argument list and save it under the current
' user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Values live in the inherited column store rather than in fields of this class. Serializable,
''' together with the XmlAttribute and XmlIgnore marks on the properties, decides what the runtime
''' and XML serializers write.
''' </summary>
<Serializable()> _
Public Class ExportacaoMISIDadosPreEscolar
    Inherits ActiveRecord(Of ExportacaoMISIDadosPreEscolar)
#Region ".ctors and Default Settings"
#Region ""
    ''' <summary>
    ''' Builds a blank record meant for insertion. The schema is ensured first so the column list
    ''' exists before defaults are applied, and MarkNew comes last so a later Save inserts rather
    ''' than updates.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        ' Initialize-only columns that have a default value in the database. 
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Same as the parameterless constructor, except that defaults are applied only when
    ''' useDatabaseDefaults is True, and then through ForceDefaults instead of SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If (useDatabaseDefaults) Then ForceDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' A single indirection over the inherited SetDefaults, shared by the parameterless, key and
    ''' column-value constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key value. Defaults are applied before LoadByKey, so
    ''' values coming from the database overwrite them. MarkNew is not called here, unlike the
    ''' blank-record constructors.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row matched on one column value, for example New
    ''' ExportacaoMISIDadosPreEscolar(Columns.Fk_Escola, 12). Pass the database names held in
    ''' Columns, such as "FK_Escola", rather than the property names.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
#End Region
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Every constructor and the Schema property come through here. After the first call, later
    ''' calls do nothing, because GetTableSchema checks IsSchemaInitialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' The first access finds BaseSchema as Nothing and triggers the build. After that it returns
    ''' the same shared table object, which the positional column accessors at the end of the class
    ''' index into.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If (BaseSchema Is Nothing) Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table description: eighteen columns in a fixed order, then stores it in
    ''' BaseSchema and registers it with the provider under the table name. The order of the Add
    ''' calls defines positions 0 to 17, which the accessor properties read by index. Inserting,
    ''' removing or reordering a column here therefore has to be mirrored in those accessors.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Once the schema is initialized, the whole block is skipped, so the provider registration
        ' at its end happens only on the first build.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("D_ExportacaoMISIDadosPreEscolar", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' The collection must exist before the first Add call below.
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPk_ExportacaoMISIDadosPreEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPk_ExportacaoMISIDadosPreEscolar.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.Pk_ExportacaoMISIDadosPreEscolar
            colvarPk_ExportacaoMISIDadosPreEscolar.DataType = DbType.Int32
            colvarPk_ExportacaoMISIDadosPreEscolar.MaxLength = 0
            colvarPk_ExportacaoMISIDadosPreEscolar.AutoIncrement = True
            colvarPk_ExportacaoMISIDadosPreEscolar.IsNullable = False
            colvarPk_ExportacaoMISIDadosPreEscolar.IsPrimaryKey = True
            colvarPk_ExportacaoMISIDadosPreEscolar.IsForeignKey = False
            colvarPk_ExportacaoMISIDadosPreEscolar.IsReadOnly = False

            tblSchema.Columns.Add(colvarPk_ExportacaoMISIDadosPreEscolar)

            ' Position 1. From here on every column is nullable, which is why the integer and date
            ' properties below come with HasValue companions.
            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarAnoLectivo.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.AnoLectivo
            colvarAnoLectivo.DataType = DbType.Int32
            ' MaxLength stays 0 for every fixed-size type; only the two AnsiString columns declare
            ' a length.
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False

            tblSchema.Columns.Add(colvarAnoLectivo)

            Dim colvarMomento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarMomento.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.Momento
            colvarMomento.DataType = DbType.Int32
            colvarMomento.MaxLength = 0
            colvarMomento.AutoIncrement = False
            colvarMomento.IsNullable = True
            colvarMomento.IsPrimaryKey = False
            colvarMomento.IsForeignKey = False
            colvarMomento.IsReadOnly = False

            tblSchema.Columns.Add(colvarMomento)

            ' Position 3. The schema marks it IsForeignKey False despite the FK_ prefix of its
            ' database name, so no relation is described in this table definition.
            Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_Escola.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.Fk_Escola
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            colvarFk_Escola.IsNullable = True
            colvarFk_Escola.IsPrimaryKey = False
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False

            tblSchema.Columns.Add(colvarFk_Escola)

            Dim colvarFk_EscolaAgrupamento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_EscolaAgrupamento.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.Fk_EscolaAgrupamento
            colvarFk_EscolaAgrupamento.DataType = DbType.Int32
            colvarFk_EscolaAgrupamento.MaxLength = 0
            colvarFk_EscolaAgrupamento.AutoIncrement = False
            colvarFk_EscolaAgrupamento.IsNullable = True
            colvarFk_EscolaAgrupamento.IsPrimaryKey = False
            colvarFk_EscolaAgrupamento.IsForeignKey = False
            colvarFk_EscolaAgrupamento.IsReadOnly = False

            tblSchema.Columns.Add(colvarFk_EscolaAgrupamento)

            ' Position 5, the last integer column before the eight Idade columns.
            Dim colvarTotalTurmas As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTotalTurmas.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.TotalTurmas
            colvarTotalTurmas.DataType = DbType.Int32
            colvarTotalTurmas.MaxLength = 0
            colvarTotalTurmas.AutoIncrement = False
            colvarTotalTurmas.IsNullable = True
            colvarTotalTurmas.IsPrimaryKey = False
            colvarTotalTurmas.IsForeignKey = False
            colvarTotalTurmas.IsReadOnly = False

            tblSchema.Columns.Add(colvarTotalTurmas)

            ' Positions 6 to 9 hold the SexoM columns in numeric order 3, 4, 5, 6. Positions 10 to
            ' 13 hold the SexoF columns in the same order.
            Dim colvarIdade3SexoM As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarIdade3SexoM.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.Idade3SexoM
            colvarIdade3SexoM.DataType = DbType.Int32
            colvarIdade3SexoM.MaxLength = 0
            colvarIdade3SexoM.AutoIncrement = False
            colvarIdade3SexoM.IsNullable = True
            colvarIdade3SexoM.IsPrimaryKey = False
            colvarIdade3SexoM.IsForeignKey = False
            colvarIdade3SexoM.IsReadOnly = False

            tblSchema.Columns.Add(colvarIdade3SexoM)

            Dim colvarIdade4SexoM As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarIdade4SexoM.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.Idade4SexoM
            colvarIdade4SexoM.DataType = DbType.Int32
            colvarIdade4SexoM.MaxLength = 0
            colvarIdade4SexoM.AutoIncrement = False
            colvarIdade4SexoM.IsNullable = True
            colvarIdade4SexoM.IsPrimaryKey = False
            colvarIdade4SexoM.IsForeignKey = False
            colvarIdade4SexoM.IsReadOnly = False

            tblSchema.Columns.Add(colvarIdade4SexoM)

            Dim colvarIdade5SexoM As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarIdade5SexoM.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.Idade5SexoM
            colvarIdade5SexoM.DataType = DbType.Int32
            colvarIdade5SexoM.MaxLength = 0
            colvarIdade5SexoM.AutoIncrement = False
            colvarIdade5SexoM.IsNullable = True
            colvarIdade5SexoM.IsPrimaryKey = False
            colvarIdade5SexoM.IsForeignKey = False
            colvarIdade5SexoM.IsReadOnly = False

            tblSchema.Columns.Add(colvarIdade5SexoM)

            Dim colvarIdade6SexoM As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarIdade6SexoM.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.Idade6SexoM
            colvarIdade6SexoM.DataType = DbType.Int32
            colvarIdade6SexoM.MaxLength = 0
            colvarIdade6SexoM.AutoIncrement = False
            colvarIdade6SexoM.IsNullable = True
            colvarIdade6SexoM.IsPrimaryKey = False
            colvarIdade6SexoM.IsForeignKey = False
            colvarIdade6SexoM.IsReadOnly = False

            tblSchema.Columns.Add(colvarIdade6SexoM)

            Dim colvarIdade3SexoF As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarIdade3SexoF.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.Idade3SexoF
            colvarIdade3SexoF.DataType = DbType.Int32
            colvarIdade3SexoF.MaxLength = 0
            colvarIdade3SexoF.AutoIncrement = False
            colvarIdade3SexoF.IsNullable = True
            colvarIdade3SexoF.IsPrimaryKey = False
            colvarIdade3SexoF.IsForeignKey = False
            colvarIdade3SexoF.IsReadOnly = False

            tblSchema.Columns.Add(colvarIdade3SexoF)

            Dim colvarIdade4SexoF As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarIdade4SexoF.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.Idade4SexoF
            colvarIdade4SexoF.DataType = DbType.Int32
            colvarIdade4SexoF.MaxLength = 0
            colvarIdade4SexoF.AutoIncrement = False
            colvarIdade4SexoF.IsNullable = True
            colvarIdade4SexoF.IsPrimaryKey = False
            colvarIdade4SexoF.IsForeignKey = False
            colvarIdade4SexoF.IsReadOnly = False

            tblSchema.Columns.Add(colvarIdade4SexoF)

            Dim colvarIdade5SexoF As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarIdade5SexoF.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.Idade5SexoF
            colvarIdade5SexoF.DataType = DbType.Int32
            colvarIdade5SexoF.MaxLength = 0
            colvarIdade5SexoF.AutoIncrement = False
            colvarIdade5SexoF.IsNullable = True
            colvarIdade5SexoF.IsPrimaryKey = False
            colvarIdade5SexoF.IsForeignKey = False
            colvarIdade5SexoF.IsReadOnly = False

            tblSchema.Columns.Add(colvarIdade5SexoF)

            Dim colvarIdade6SexoF As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarIdade6SexoF.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.Idade6SexoF
            colvarIdade6SexoF.DataType = DbType.Int32
            colvarIdade6SexoF.MaxLength = 0
            colvarIdade6SexoF.AutoIncrement = False
            colvarIdade6SexoF.IsNullable = True
            colvarIdade6SexoF.IsPrimaryKey = False
            colvarIdade6SexoF.IsForeignKey = False
            colvarIdade6SexoF.IsReadOnly = False

            tblSchema.Columns.Add(colvarIdade6SexoF)

            ' Positions 14 and 16 are DateTime. Their getters turn null into a fixed fallback
            ' DateTime rather than the type default.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.CreatedOn
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            tblSchema.Columns.Add(colvarCreatedOn)

            ' Positions 15 and 17 are the only AnsiString columns, each declared with a length of
            ' 50, so values stored in CreatedBy or ModifiedBy are non-Unicode text up to that
            ' size.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.CreatedBy
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.ModifiedOn
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = ExportacaoMISIDadosPreEscolar.Columns.ModifiedBy
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            tblSchema.Columns.Add(colvarModifiedBy)


            ' BaseSchema is assigned before the provider registration, so from here on the Schema
            ' property returns this table without rebuilding it.
            BaseSchema = tblSchema
            'add this schema to the provider
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_ExportacaoMISIDadosPreEscolar", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Starts a SubSonic Query over this table. Reading Schema triggers the lazy build, so a query
    ''' can be created before any instance exists.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' The key column is not nullable, so it is read as a plain Integer with no HasValue companion.
    ''' Update sets it by hand to address an existing row, while Insert leaves it for the identity
    ''' column to assign.
    ''' </summary>
    <XmlAttribute("Pk_ExportacaoMISIDadosPreEscolar")> _
    Public Property Pk_ExportacaoMISIDadosPreEscolar() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ExportacaoMISIDadosPreEscolar)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ExportacaoMISIDadosPreEscolar, value)
        End Set
    End Property


    ''' <summary>
    ''' Reads through Integer?. In VB, Return Nothing from an Integer property yields 0, so a null
    ''' AnoLectivo and a stored 0 both read as 0. AnoLectivoHasValue is the only way to tell them
    ''' apart.
    ''' </summary>
    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            ' Any Integer written here, 0 included, makes the column non-null. To store null, set
            ' AnoLectivoHasValue to False.
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property
    ''' <summary>
    ''' Exposes and controls nullness. Setting False writes Nothing, which leaves the column null.
    ''' Setting True on a null column writes CType(Nothing, Integer), which is 0. Setting True on a
    ''' column already holding 7 leaves the 7 untouched. XmlIgnore keeps this property out of XML,
    ''' so after an XML round trip a null AnoLectivo comes back as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
            If Not value Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.AnoLectivo, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same null-to-0 reading as AnoLectivo. A row with Momento null and a row with
    ''' Momento 0 both return 0, while MomentoHasValue returns False for the first and True for the
    ''' second.
    ''' </summary>
    <XmlAttribute("Momento")> _
    Public Property Momento() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Momento)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Momento, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null Momento stores 0 rather than leaving it null, so the column then
    ''' holds a real 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MomentoHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Momento)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Momento)
            If Not value Then
                SetColumnValue(Columns.Momento, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Momento, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null reference reads as 0 here. Code that filters or looks up on this value should check
    ''' Fk_EscolaHasValue first, since this getter cannot tell 0 from null.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False clears the reference to null. Setting True only produces 0 when the column was
    ''' null, and leaves an existing value such as 42 as it is.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Fk_Escola, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Schema position 4, also reachable as Fk_EscolaAgrupamentoColumn. A null reads as 0, just as
    ''' with Fk_Escola.
    ''' </summary>
    <XmlAttribute("Fk_EscolaAgrupamento")> _
    Public Property Fk_EscolaAgrupamento() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_EscolaAgrupamento)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_EscolaAgrupamento, value)
        End Set
    End Property
    ''' <summary>
    ''' The getter checks the stored Integer? directly, so it is True even when the stored value is
    ''' 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaAgrupamentoHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_EscolaAgrupamento)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_EscolaAgrupamento)
            If Not value Then
                SetColumnValue(Columns.Fk_EscolaAgrupamento, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Fk_EscolaAgrupamento, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Tracing a null column: GetColumnValue returns an Integer? without a value, the HasValue test
    ''' fails, and Return Nothing converts to 0 for the Integer result.
    ''' </summary>
    <XmlAttribute("TotalTurmas")> _
    Public Property TotalTurmas() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.TotalTurmas)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TotalTurmas, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True, then False, then True on a null TotalTurmas gives 0, then null, then 0 again.
    ''' Each True step writes 0 only because the column was null at that moment.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalTurmasHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.TotalTurmas)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.TotalTurmas)
            If Not value Then
                SetColumnValue(Columns.TotalTurmas, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.TotalTurmas, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The eight Idade properties from here to Idade6SexoF follow one pattern. A null reads as 0,
    ''' any assignment makes the column non-null, and the HasValue companion is the only way to see
    ''' or restore null. This one is schema position 6.
    ''' </summary>
    <XmlAttribute("Idade3SexoM")> _
    Public Property Idade3SexoM() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade3SexoM)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Idade3SexoM, value)
        End Set
    End Property
    ''' <summary>
    ''' Reads the same column as Idade3SexoM, so a value of 0 from that getter together with False
    ''' here means the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Idade3SexoMHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade3SexoM)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade3SexoM)
            If Not value Then
                SetColumnValue(Columns.Idade3SexoM, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Idade3SexoM, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Schema position 7, also reachable as Idade4SexoMColumn.
    ''' </summary>
    <XmlAttribute("Idade4SexoM")> _
    Public Property Idade4SexoM() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade4SexoM)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Idade4SexoM, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False after the setter above has stored 5 turns the column back to null, and the
    ''' Idade4SexoM getter then reads 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Idade4SexoMHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade4SexoM)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade4SexoM)
            If Not value Then
                SetColumnValue(Columns.Idade4SexoM, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Idade4SexoM, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Schema position 8, also reachable as Idade5SexoMColumn.
    ''' </summary>
    <XmlAttribute("Idade5SexoM")> _
    Public Property Idade5SexoM() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade5SexoM)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Idade5SexoM, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Idade5SexoMHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade5SexoM)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade5SexoM)
            If Not value Then
                SetColumnValue(Columns.Idade5SexoM, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Idade5SexoM, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Schema position 9, the last of the SexoM group.
    ''' </summary>
    <XmlAttribute("Idade6SexoM")> _
    Public Property Idade6SexoM() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade6SexoM)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Idade6SexoM, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Idade6SexoMHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade6SexoM)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade6SexoM)
            If Not value Then
                SetColumnValue(Columns.Idade6SexoM, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Idade6SexoM, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Schema position 10, the first of the SexoF group, which mirrors the SexoM order.
    ''' </summary>
    <XmlAttribute("Idade3SexoF")> _
    Public Property Idade3SexoF() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade3SexoF)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Idade3SexoF, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Idade3SexoFHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade3SexoF)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade3SexoF)
            If Not value Then
                SetColumnValue(Columns.Idade3SexoF, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Idade3SexoF, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Schema position 11, also reachable as Idade4SexoFColumn.
    ''' </summary>
    <XmlAttribute("Idade4SexoF")> _
    Public Property Idade4SexoF() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade4SexoF)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Idade4SexoF, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Idade4SexoFHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade4SexoF)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade4SexoF)
            If Not value Then
                SetColumnValue(Columns.Idade4SexoF, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Idade4SexoF, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Schema position 12, also reachable as Idade5SexoFColumn.
    ''' </summary>
    <XmlAttribute("Idade5SexoF")> _
    Public Property Idade5SexoF() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade5SexoF)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Idade5SexoF, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Idade5SexoFHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade5SexoF)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade5SexoF)
            If Not value Then
                SetColumnValue(Columns.Idade5SexoF, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Idade5SexoF, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Schema position 13, the last integer column.
    ''' </summary>
    <XmlAttribute("Idade6SexoF")> _
    Public Property Idade6SexoF() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade6SexoF)
            If Not columnValue.HasValue Then Return Nothing
            Return columnValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Idade6SexoF, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Idade6SexoFHasValue() As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade6SexoF)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Idade6SexoF)
            If Not value Then
                SetColumnValue(Columns.Idade6SexoF, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Idade6SexoF, CType(Nothing, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the integer properties, a null date does not read as the type default. The getter
    ''' returns the fixed DateTime built by New DateTime(1900, 1, 1), so a check against
    ''' DateTime.MinValue will not detect null.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not columnValue.HasValue Then Return New DateTime(1900, 1, 1) Else Return columnValue.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null CreatedOn stores that same fallback DateTime. The getter's output is
    ''' unchanged, but CreatedOnHasValue then reports True and the column is no longer null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns need no HasValue companion. The getter passes a null column through as
    ''' Nothing, so nullness is visible directly.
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
    ''' Follows the same fallback DateTime rule as CreatedOn, at schema position 16.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not columnValue.HasValue Then Return New DateTime(1900, 1, 1) Else Return columnValue.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If columnValue.HasValue Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Schema position 17, the last column. Like CreatedBy, it returns Nothing when null.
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
#End Region


#Region "ColumnNames"
    ''' <summary>
    ''' Holds the database column names used by the schema build, the property accessors and
    ''' LoadByParam. These names differ from the property names in places: the property Fk_Escola
    ''' maps to "FK_Escola". They are Public Shared fields, not constants, so assigning one at run
    ''' time would change the name that every later lookup uses.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' VB requires a Structure to declare at least one instance field, and x fills that
        ''' requirement.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' In the database the key column name starts with PK_, while the field and property use
        ''' Pk_.
        ''' </summary>
        Public Shared Pk_ExportacaoMISIDadosPreEscolar As String = "PK_ExportacaoMISIDadosPreEscolar"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared Momento As String = "Momento"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Fk_EscolaAgrupamento As String = "FK_EscolaAgrupamento"
        Public Shared TotalTurmas As String = "TotalTurmas"
        Public Shared Idade3SexoM As String = "Idade3SexoM"
        Public Shared Idade4SexoM As String = "Idade4SexoM"
        Public Shared Idade5SexoM As String = "Idade5SexoM"
        Public Shared Idade6SexoM As String = "Idade6SexoM"
        Public Shared Idade3SexoF As String = "Idade3SexoF"
        Public Shared Idade4SexoF As String = "Idade4SexoF"
        Public Shared Idade5SexoF As String = "Idade5SexoF"
        Public Shared Idade6SexoF As String = "Idade6SexoF"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region


#Region "Update PK Collections"

#End Region

#Region "Deep Save"

#End Region

#Region "Helper Methods"
#Region "ActiveRecord overload (new()"
    ''' <summary>
    ''' Creates a new record, assigns every column including the audit columns, and saves it. Each
    ''' value goes through a typed setter, so no column can be left null through this helper:
    ''' passing 0 stores 0, not null. The key is not assigned, leaving it to the identity column.
    ''' </summary>
    Public Shared Sub Insert(ByVal varAnoLectivo As Integer, ByVal varMomento As Integer, ByVal varFk_Escola As Integer, ByVal varFk_EscolaAgrupamento As Integer, ByVal varTotalTurmas As Integer, ByVal varIdade3SexoM As Integer, ByVal varIdade4SexoM As Integer, ByVal varIdade5SexoM As Integer, ByVal varIdade6SexoM As Integer, ByVal varIdade3SexoF As Integer, ByVal varIdade4SexoF As Integer, ByVal varIdade5SexoF As Integer, ByVal varIdade6SexoF As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New ExportacaoMISIDadosPreEscolar()
        item.AnoLectivo = varAnoLectivo
        item.Momento = varMomento
        item.Fk_Escola = varFk_Escola
        item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
        item.TotalTurmas = varTotalTurmas
        item.Idade3SexoM = varIdade3SexoM
        item.Idade4SexoM = varIdade4SexoM
        item.Idade5SexoM = varIdade5SexoM
        item.Idade6SexoM = varIdade6SexoM
        item.Idade3SexoF = varIdade3SexoF
        item.Idade4SexoF = varIdade4SexoF
        item.Idade5SexoF = varIdade5SexoF
        item.Idade6SexoF = varIdade6SexoF
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Chooses the user name passed to Save. Outside a web request, where HttpContext.Current
        ' is Nothing, it takes the thread principal's identity name; inside a request it takes the
        ' request user's identity name.
        If System.Web.HttpContext.Current Is Nothing Then item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name) Else item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    End Sub

#End Region

#Region "ActiveRecord overload (new(bool))"

#End Region

#Region "ActiveRecord overload (Update(varPk_ExportacaoMISIDadosPreEscolar, varAnoLectivo, varMomento, varFk_Escola, varFk_EscolaAgrupamento, varTotalTurmas, varIdade3SexoM, varIdade4SexoM, varIdade5SexoM, varIdade6SexoM, varIdade3SexoF, varIdade4SexoF, varIdade5SexoF, varIdade6SexoF, varCreatedOn, varCreatedBy, varModifiedOn, varModifiedBy))"
    ''' <summary>
    ''' Writes a full row over an existing key without reading it first. A fresh instance receives
    ''' the key and all seventeen other values, and every column is overwritten, including CreatedOn
    ''' and CreatedBy. Callers must pass the original creation values to keep them, and a column
    ''' cannot be set to null through this helper.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ExportacaoMISIDadosPreEscolar As Integer, ByVal varAnoLectivo As Integer, ByVal varMomento As Integer, ByVal varFk_Escola As Integer, ByVal varFk_EscolaAgrupamento As Integer, ByVal varTotalTurmas As Integer, ByVal varIdade3SexoM As Integer, ByVal varIdade4SexoM As Integer, ByVal varIdade5SexoM As Integer, ByVal varIdade6SexoM As Integer, ByVal varIdade3SexoF As Integer, ByVal varIdade4SexoF As Integer, ByVal varIdade5SexoF As Integer, ByVal varIdade6SexoF As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New ExportacaoMISIDadosPreEscolar()
        item.Pk_ExportacaoMISIDadosPreEscolar = varPk_ExportacaoMISIDadosPreEscolar
        item.AnoLectivo = varAnoLectivo
        item.Momento = varMomento
        item.Fk_Escola = varFk_Escola
        item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
        item.TotalTurmas = varTotalTurmas
        item.Idade3SexoM = varIdade3SexoM
        item.Idade4SexoM = varIdade4SexoM
        item.Idade5SexoM = varIdade5SexoM
        item.Idade6SexoM = varIdade6SexoM
        item.Idade3SexoF = varIdade3SexoF
        item.Idade4SexoF = varIdade4SexoF
        item.Idade5SexoF = varIdade5SexoF
        item.Idade6SexoF = varIdade6SexoF
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' The parameterless constructor called MarkNew. Without this line, Save would treat the
        ' record as new and insert it instead of updating the row the given key identifies.
        item.IsNew = False
        ' Uses the same user-name choice as Insert: the thread principal outside a web request,
        ' the request user inside one.
        If System.Web.HttpContext.Current Is Nothing Then item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name) Else item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    End Sub
#End Region

#End Region

#Region "Schema Accessor"
    ''' <summary>
    ''' Each accessor returns a column by its position in the schema built by GetTableSchema, not by
    ''' name. Reading any of them triggers the lazy build through Schema. Index 0 is the key.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ExportacaoMISIDadosPreEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            ' Index 1 matches the second Add call, the AnoLectivo column.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property MomentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            ' Index 3 stays correct only while FK_Escola remains the fourth column added in
            ' GetTableSchema.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaAgrupamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property TotalTurmasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Idade3SexoMColumn() As TableSchema.TableColumn
        Get
            ' Indices 6 to 9 run through the SexoM columns in numeric order.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Idade4SexoMColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Idade5SexoMColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Idade6SexoMColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Idade3SexoFColumn() As TableSchema.TableColumn
        Get
            ' Indices 10 to 13 run through the SexoF columns in the same order.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Idade4SexoFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Idade5SexoFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Idade6SexoFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 14 is the first of the four audit columns: CreatedOn, CreatedBy, ModifiedOn,
            ' ModifiedBy.
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 17 is the last position. After the build, Schema.Columns holds exactly
            ' eighteen entries, so any index above 17 would be out of range.
            Return Schema.Columns(17)
        End Get
    End Property

#End Region
#Region "Versioning"

#Region "Copy Instances"
#End Region

#End Region
End Class
End Namespace
