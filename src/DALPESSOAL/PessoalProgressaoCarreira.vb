' Maps one row of the dbo.PessoalProgressaoCarreira table onto a SubSonic ActiveRecord object,
' reached through the SubSonicProviderInovarPessoal data provider. A shared table schema is built
' lazily and lists 21 columns in a fixed order. Every constructor, the Schema property and
' CreateQuery go through SetSQLProps, so that schema exists and is registered with the provider
' before any row is read, written or queried. Typed properties read and write row values by the
' column-name strings in the Columns structure, and companion HasValue properties expose and
' control whether a nullable column is null. The shared Insert and Update helpers fill a fresh
' instance from arguments and save it under the current web or thread user name, while the typed
' column accessors pick schema columns by position.
Option Explicit On
Option Strict Off

Imports System
Imports System.Xml.Serialization
Imports LorroTix
Imports SubSonic
Imports SubSonic.DataService

Namespace LorroTix.DALPESSOAL
''' <summary>
''' ActiveRecord class which wraps the PessoalProgressaoCarreira table.
''' </summary>
<Serializable()> _
Public Class PessoalProgressaoCarreira
    Inherits ActiveRecord(Of PessoalProgressaoCarreira)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an empty record meant for insertion. SetSQLProps runs first in every constructor so
    ''' the shared schema exists before defaults or loads touch any column. Defaults are then
    ''' applied, and MarkNew flags the object so a later Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True the database defaults are forced onto the columns. With False no defaults are
    ''' applied at all, unlike the parameterless constructor, so every column starts unset. In both
    ''' cases the object is marked new.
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

    ''' <summary>
    ''' Fills the record from the existing row whose primary key equals keyID. MarkNew is not
    ''' called, so the loaded record is treated as an existing row rather than a new one.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column equality; columnName should be one of the Columns strings, for example
    ''' Columns.Fk_Pessoal with the value 42.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema getter share this entry point. It only delegates to
    ''' GetTableSchema, whose guard makes repeat calls cheap.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' Builds the shared table definition on first access. Shared members such as CreateQuery and
    ''' the typed column accessors therefore work even before any instance has been constructed.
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
    ''' Builds the definition only once, because the IsSchemaInitialized check skips the whole body
    ''' on later calls. Columns are added in a fixed order, and the typed column accessors depend on
    ''' that order by index. A new column must be appended at the end, or every later index shifts.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("PessoalProgressaoCarreira", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            ' The owner schema dbo is kept apart from the table name given in the constructor
            ' above.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkPessoalProgressaoCarreira As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkPessoalProgressaoCarreira.ColumnName = "PK_PessoalProgressaoCarreira"
            colvarPkPessoalProgressaoCarreira.DataType = DbType.Int32
            colvarPkPessoalProgressaoCarreira.MaxLength = 0
            ' The key is an auto-increment Int32, so the database assigns it on insert. For that
            ' reason the shared Insert helper never sets it.
            colvarPkPessoalProgressaoCarreira.AutoIncrement = True
            colvarPkPessoalProgressaoCarreira.IsNullable = False
            colvarPkPessoalProgressaoCarreira.IsPrimaryKey = True
            colvarPkPessoalProgressaoCarreira.IsForeignKey = False
            colvarPkPessoalProgressaoCarreira.IsReadOnly = False
            schema.Columns.Add(colvarPkPessoalProgressaoCarreira)

            Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            ' Although its name looks like a key into another table, FK_Escola is declared
            ' nullable and not as a foreign key, so no relation is modelled by this schema.
            ' FK_Pessoal below is declared the same way.
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            schema.Columns.Add(colvarFkEscola)

            Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkPessoal.ColumnName = "FK_Pessoal"
            colvarFkPessoal.DataType = DbType.Int32
            colvarFkPessoal.MaxLength = 0
            colvarFkPessoal.AutoIncrement = False
            colvarFkPessoal.IsNullable = True
            colvarFkPessoal.IsPrimaryKey = False
            colvarFkPessoal.IsForeignKey = False
            colvarFkPessoal.IsReadOnly = False
            schema.Columns.Add(colvarFkPessoal)

            ' The columns from IndiceAtual to DataEscalaoNovo form two parallel groups, each made
            ' of an Int32, a Double and a DateTime, and all of them nullable.
            Dim colvarIndiceAtual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIndiceAtual.ColumnName = "IndiceAtual"
            colvarIndiceAtual.DataType = DbType.Int32
            colvarIndiceAtual.MaxLength = 0
            colvarIndiceAtual.AutoIncrement = False
            colvarIndiceAtual.IsNullable = True
            colvarIndiceAtual.IsPrimaryKey = False
            colvarIndiceAtual.IsForeignKey = False
            colvarIndiceAtual.IsReadOnly = False
            schema.Columns.Add(colvarIndiceAtual)

            Dim colvarVencimentoBaseAtual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarVencimentoBaseAtual.ColumnName = "VencimentoBaseAtual"
            ' Amounts are declared as DbType.Double, so they are held as binary floating point
            ' rather than as fixed decimals.
            colvarVencimentoBaseAtual.DataType = DbType.Double
            colvarVencimentoBaseAtual.MaxLength = 0
            colvarVencimentoBaseAtual.AutoIncrement = False
            colvarVencimentoBaseAtual.IsNullable = True
            colvarVencimentoBaseAtual.IsPrimaryKey = False
            colvarVencimentoBaseAtual.IsForeignKey = False
            colvarVencimentoBaseAtual.IsReadOnly = False
            schema.Columns.Add(colvarVencimentoBaseAtual)

            Dim colvarDataEscalaoAtual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataEscalaoAtual.ColumnName = "DataEscalaoAtual"
            colvarDataEscalaoAtual.DataType = DbType.DateTime
            colvarDataEscalaoAtual.MaxLength = 0
            colvarDataEscalaoAtual.AutoIncrement = False
            colvarDataEscalaoAtual.IsNullable = True
            colvarDataEscalaoAtual.IsPrimaryKey = False
            colvarDataEscalaoAtual.IsForeignKey = False
            colvarDataEscalaoAtual.IsReadOnly = False
            schema.Columns.Add(colvarDataEscalaoAtual)

            Dim colvarIndiceNovo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIndiceNovo.ColumnName = "IndiceNovo"
            colvarIndiceNovo.DataType = DbType.Int32
            colvarIndiceNovo.MaxLength = 0
            colvarIndiceNovo.AutoIncrement = False
            colvarIndiceNovo.IsNullable = True
            colvarIndiceNovo.IsPrimaryKey = False
            colvarIndiceNovo.IsForeignKey = False
            colvarIndiceNovo.IsReadOnly = False
            schema.Columns.Add(colvarIndiceNovo)

            Dim colvarVencimentoBaseNovo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarVencimentoBaseNovo.ColumnName = "VencimentoBaseNovo"
            colvarVencimentoBaseNovo.DataType = DbType.Double
            colvarVencimentoBaseNovo.MaxLength = 0
            colvarVencimentoBaseNovo.AutoIncrement = False
            colvarVencimentoBaseNovo.IsNullable = True
            colvarVencimentoBaseNovo.IsPrimaryKey = False
            colvarVencimentoBaseNovo.IsForeignKey = False
            colvarVencimentoBaseNovo.IsReadOnly = False
            schema.Columns.Add(colvarVencimentoBaseNovo)

            Dim colvarDataEscalaoNovo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataEscalaoNovo.ColumnName = "DataEscalaoNovo"
            colvarDataEscalaoNovo.DataType = DbType.DateTime
            colvarDataEscalaoNovo.MaxLength = 0
            colvarDataEscalaoNovo.AutoIncrement = False
            colvarDataEscalaoNovo.IsNullable = True
            colvarDataEscalaoNovo.IsPrimaryKey = False
            colvarDataEscalaoNovo.IsForeignKey = False
            colvarDataEscalaoNovo.IsReadOnly = False
            schema.Columns.Add(colvarDataEscalaoNovo)

            ' Each monthly value has its own nullable Double column. ValorDezembro is added later,
            ' after the audit columns, so its position is 18 rather than next to ValorMaio.
            Dim colvarValorJaneiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorJaneiro.ColumnName = "ValorJaneiro"
            colvarValorJaneiro.DataType = DbType.Double
            colvarValorJaneiro.MaxLength = 0
            colvarValorJaneiro.AutoIncrement = False
            colvarValorJaneiro.IsNullable = True
            colvarValorJaneiro.IsPrimaryKey = False
            colvarValorJaneiro.IsForeignKey = False
            colvarValorJaneiro.IsReadOnly = False
            schema.Columns.Add(colvarValorJaneiro)

            Dim colvarValorSetembro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorSetembro.ColumnName = "ValorSetembro"
            colvarValorSetembro.DataType = DbType.Double
            colvarValorSetembro.MaxLength = 0
            colvarValorSetembro.AutoIncrement = False
            colvarValorSetembro.IsNullable = True
            colvarValorSetembro.IsPrimaryKey = False
            colvarValorSetembro.IsForeignKey = False
            colvarValorSetembro.IsReadOnly = False
            schema.Columns.Add(colvarValorSetembro)

            Dim colvarValorMaio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorMaio.ColumnName = "ValorMaio"
            colvarValorMaio.DataType = DbType.Double
            colvarValorMaio.MaxLength = 0
            colvarValorMaio.AutoIncrement = False
            colvarValorMaio.IsNullable = True
            colvarValorMaio.IsPrimaryKey = False
            colvarValorMaio.IsForeignKey = False
            colvarValorMaio.IsReadOnly = False
            schema.Columns.Add(colvarValorMaio)

            ' Audit columns follow: the dates are DateTime and the user names are AnsiString, each
            ' user name with a declared maximum of 250 characters.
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
            ' MaxLength matters only for the string columns; the numeric, date and Boolean columns
            ' all declare 0.
            colvarCreatedBy.MaxLength = 250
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
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            Dim colvarValorDezembro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorDezembro.ColumnName = "ValorDezembro"
            colvarValorDezembro.DataType = DbType.Double
            colvarValorDezembro.MaxLength = 0
            colvarValorDezembro.AutoIncrement = False
            colvarValorDezembro.IsNullable = True
            colvarValorDezembro.IsPrimaryKey = False
            colvarValorDezembro.IsForeignKey = False
            colvarValorDezembro.IsReadOnly = False
            schema.Columns.Add(colvarValorDezembro)

            ' The two Boolean columns are nullable, so each can hold three states: True, False or
            ' null.
            Dim colvarAtivoParaVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAtivoParaVencimento.ColumnName = "AtivoParaVencimento"
            colvarAtivoParaVencimento.DataType = DbType.Boolean
            colvarAtivoParaVencimento.MaxLength = 0
            colvarAtivoParaVencimento.AutoIncrement = False
            colvarAtivoParaVencimento.IsNullable = True
            colvarAtivoParaVencimento.IsPrimaryKey = False
            colvarAtivoParaVencimento.IsForeignKey = False
            colvarAtivoParaVencimento.IsReadOnly = False
            schema.Columns.Add(colvarAtivoParaVencimento)

            Dim colvarEstatutoCarreiraDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarEstatutoCarreiraDocente.ColumnName = "EstatutoCarreiraDocente"
            colvarEstatutoCarreiraDocente.DataType = DbType.Boolean
            colvarEstatutoCarreiraDocente.MaxLength = 0
            colvarEstatutoCarreiraDocente.AutoIncrement = False
            colvarEstatutoCarreiraDocente.IsNullable = True
            colvarEstatutoCarreiraDocente.IsPrimaryKey = False
            colvarEstatutoCarreiraDocente.IsForeignKey = False
            colvarEstatutoCarreiraDocente.IsReadOnly = False
            schema.Columns.Add(colvarEstatutoCarreiraDocente)

            ' BaseSchema is assigned before the provider registration, so the Schema getter finds
            ' it on its next call and no longer rebuilds it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("PessoalProgressaoCarreira", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a new query bound to the shared schema; reading Schema builds that schema first if
    ''' no instance or shared member has done so yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' The key is read as a plain Integer, not Integer?, because the column is declared
    ''' non-nullable.
    ''' </summary>
    <XmlAttribute("Pk_PessoalProgressaoCarreira")> _
    Public Property Pk_PessoalProgressaoCarreira() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_PessoalProgressaoCarreira)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_PessoalProgressaoCarreira, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' A null column reads as 0 through GetValueOrDefault, so this getter cannot tell 0
            ' from null; Fk_EscolaHasValue makes that distinction.
            Return GetColumnValue(Of Integer?)(Columns.Fk_Escola).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' Reading returns whether the stored value is non-null. Setting False stores null. Setting
    ''' True acts only when the column is null, writing the Integer default 0; an existing value is
    ''' left as it is. XmlIgnore keeps this flag out of XML output.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_Escola, New Integer?(CType(Nothing, Integer)))
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            ' A null FK_Pessoal reads as 0, like FK_Escola above.
            Return GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Worked example: if the column holds 7, setting True leaves 7 in place. If the column
            ' is null, setting True stores 0. Setting False stores null whatever the column held.
            Dim hasValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_Pessoal, New Integer?(CType(Nothing, Integer)))
            End If
        End Set
    End Property

    <XmlAttribute("IndiceAtual")> _
    Public Property IndiceAtual() As Integer
        Get
            ' A null IndiceAtual reads as 0. Because XML serialization uses this property and
            ' ignores IndiceAtualHasValue, the XML output also carries 0 for a null, with no null
            ' marker.
            Return GetColumnValue(Of Integer?)(Columns.IndiceAtual).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IndiceAtual, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IndiceAtualHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.IndiceAtual).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Integer? = GetColumnValue(Of Integer?)(Columns.IndiceAtual)
            If Not value Then
                ' Passing Nothing stores a null value for the column.
                SetColumnValue(Columns.IndiceAtual, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.IndiceAtual, New Integer?(CType(Nothing, Integer)))
            End If
        End Set
    End Property

    <XmlAttribute("VencimentoBaseAtual")> _
    Public Property VencimentoBaseAtual() As Double
        Get
            ' A null amount reads as 0.0; VencimentoBaseAtualHasValue tells a stored 0 apart from
            ' null.
            Return GetColumnValue(Of Double?)(Columns.VencimentoBaseAtual).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.VencimentoBaseAtual, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property VencimentoBaseAtualHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.VencimentoBaseAtual).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Double? = GetColumnValue(Of Double?)(Columns.VencimentoBaseAtual)
            If Not value Then
                SetColumnValue(Columns.VencimentoBaseAtual, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                ' For Double columns the placeholder written on True is the literal 0.
                SetColumnValue(Columns.VencimentoBaseAtual, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DataEscalaoAtual")> _
    Public Property DataEscalaoAtual() As DateTime
        Get
            ' A null date reads as 1 January 1900 rather than DateTime.MinValue. That is the same
            ' date the HasValue setter writes as a placeholder, so through this getter a
            ' placeholder and a null look identical.
            Return GetColumnValue(Of DateTime?)(Columns.DataEscalaoAtual).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataEscalaoAtual, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataEscalaoAtualHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DataEscalaoAtual).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEscalaoAtual)
            If Not value Then
                SetColumnValue(Columns.DataEscalaoAtual, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                ' Setting True on a null date stores 1 January 1900, matching what the getter
                ' returns for null.
                SetColumnValue(Columns.DataEscalaoAtual, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("IndiceNovo")> _
    Public Property IndiceNovo() As Integer
        Get
            ' A null IndiceNovo reads as 0, like IndiceAtual.
            Return GetColumnValue(Of Integer?)(Columns.IndiceNovo).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IndiceNovo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IndiceNovoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.IndiceNovo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Integer? = GetColumnValue(Of Integer?)(Columns.IndiceNovo)
            If Not value Then
                SetColumnValue(Columns.IndiceNovo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                ' The new index uses the same placeholder as the current one: 0, written only when
                ' the column was null.
                SetColumnValue(Columns.IndiceNovo, New Integer?(CType(Nothing, Integer)))
            End If
        End Set
    End Property

    <XmlAttribute("VencimentoBaseNovo")> _
    Public Property VencimentoBaseNovo() As Double
        Get
            ' A null VencimentoBaseNovo reads as 0.0; its HasValue companion distinguishes the
            ' two.
            Return GetColumnValue(Of Double?)(Columns.VencimentoBaseNovo).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.VencimentoBaseNovo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property VencimentoBaseNovoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.VencimentoBaseNovo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Double? = GetColumnValue(Of Double?)(Columns.VencimentoBaseNovo)
            If Not value Then
                SetColumnValue(Columns.VencimentoBaseNovo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.VencimentoBaseNovo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DataEscalaoNovo")> _
    Public Property DataEscalaoNovo() As DateTime
        Get
            ' A null DataEscalaoNovo reads as 1 January 1900, like DataEscalaoAtual.
            Return GetColumnValue(Of DateTime?)(Columns.DataEscalaoNovo).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataEscalaoNovo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataEscalaoNovoHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DataEscalaoNovo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEscalaoNovo)
            If Not value Then
                SetColumnValue(Columns.DataEscalaoNovo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.DataEscalaoNovo, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ValorJaneiro")> _
    Public Property ValorJaneiro() As Double
        Get
            ' The monthly amounts follow the same pattern as the other Double columns: null reads
            ' as 0.0, and the HasValue companion reports the null.
            Return GetColumnValue(Of Double?)(Columns.ValorJaneiro).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorJaneiro, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorJaneiroHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorJaneiro).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Double? = GetColumnValue(Of Double?)(Columns.ValorJaneiro)
            If Not value Then
                SetColumnValue(Columns.ValorJaneiro, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                ' Setting True on a null ValorJaneiro stores 0; an existing amount is kept.
                SetColumnValue(Columns.ValorJaneiro, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorSetembro")> _
    Public Property ValorSetembro() As Double
        Get
            ' A null ValorSetembro reads as 0.0.
            Return GetColumnValue(Of Double?)(Columns.ValorSetembro).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorSetembro, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorSetembroHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorSetembro).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Double? = GetColumnValue(Of Double?)(Columns.ValorSetembro)
            If Not value Then
                SetColumnValue(Columns.ValorSetembro, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.ValorSetembro, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorMaio")> _
    Public Property ValorMaio() As Double
        Get
            ' A null ValorMaio reads as 0.0.
            Return GetColumnValue(Of Double?)(Columns.ValorMaio).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorMaio, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorMaioHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorMaio).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Double? = GetColumnValue(Of Double?)(Columns.ValorMaio)
            If Not value Then
                SetColumnValue(Columns.ValorMaio, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.ValorMaio, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn reads as 1 January 1900, the same as the placeholder.
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' String columns have no HasValue companion, because the String type can itself carry
            ' Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' A null ModifiedOn reads as 1 January 1900.
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' ModifiedBy reads and writes the column directly, with no default substituted.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' A null DeletedOn reads as 1 January 1900, so a record with no deletion date and one
            ' stamped with the placeholder look the same here. Check DeletedOnHasValue to tell
            ' them apart.
            Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            ' DeletedBy reads and writes the column directly, with no default substituted.
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

    <XmlAttribute("ValorDezembro")> _
    Public Property ValorDezembro() As Double
        Get
            ' A null ValorDezembro reads as 0.0, like the other monthly amounts.
            Return GetColumnValue(Of Double?)(Columns.ValorDezembro).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorDezembro, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorDezembroHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorDezembro).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Double? = GetColumnValue(Of Double?)(Columns.ValorDezembro)
            If Not value Then
                SetColumnValue(Columns.ValorDezembro, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.ValorDezembro, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AtivoParaVencimento")> _
    Public Property AtivoParaVencimento() As Boolean
        Get
            ' A null flag reads as False; AtivoParaVencimentoHasValue reveals whether it was
            ' actually null.
            Return GetColumnValue(Of Boolean?)(Columns.AtivoParaVencimento).GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.AtivoParaVencimento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AtivoParaVencimentoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.AtivoParaVencimento).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.AtivoParaVencimento)
            If Not value Then
                SetColumnValue(Columns.AtivoParaVencimento, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                ' The Boolean placeholder is False, so setting True on a null column stores False,
                ' not True.
                SetColumnValue(Columns.AtivoParaVencimento, New Boolean?(CType(Nothing, Boolean)))
            End If
        End Set
    End Property

    <XmlAttribute("EstatutoCarreiraDocente")> _
    Public Property EstatutoCarreiraDocente() As Boolean
        Get
            ' A null EstatutoCarreiraDocente reads as False.
            Return GetColumnValue(Of Boolean?)(Columns.EstatutoCarreiraDocente).GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.EstatutoCarreiraDocente, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property EstatutoCarreiraDocenteHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.EstatutoCarreiraDocente).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.EstatutoCarreiraDocente)
            If Not value Then
                SetColumnValue(Columns.EstatutoCarreiraDocente, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                ' As with AtivoParaVencimento, marking a null flag as present stores False.
                SetColumnValue(Columns.EstatutoCarreiraDocente, New Boolean?(CType(Nothing, Boolean)))
            End If
        End Set
    End Property

#End Region

#Region "Shared Methods"

    ''' <summary>
    ''' Builds a new record from every column except the auto-increment key and saves it as an
    ''' insert. Each typed setter stores a non-null value, so every numeric, date and Boolean column
    ''' is written as non-null. Only the three string columns can end up null, when Nothing is
    ''' passed for them. To keep another column null, use an instance and its HasValue setter before
    ''' saving.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varFk_Pessoal As Integer, ByVal varIndiceAtual As Integer, ByVal varVencimentoBaseAtual As Double, ByVal varDataEscalaoAtual As DateTime, ByVal varIndiceNovo As Integer, ByVal varVencimentoBaseNovo As Double, ByVal varDataEscalaoNovo As DateTime, ByVal varValorJaneiro As Double, ByVal varValorSetembro As Double, ByVal varValorMaio As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varValorDezembro As Double, ByVal varAtivoParaVencimento As Boolean, ByVal varEstatutoCarreiraDocente As Boolean)
        Dim item As New PessoalProgressaoCarreira()

        item.Fk_Escola = varFk_Escola
        item.Fk_Pessoal = varFk_Pessoal
        item.IndiceAtual = varIndiceAtual
        item.VencimentoBaseAtual = varVencimentoBaseAtual
        item.DataEscalaoAtual = varDataEscalaoAtual
        item.IndiceNovo = varIndiceNovo
        item.VencimentoBaseNovo = varVencimentoBaseNovo
        item.DataEscalaoNovo = varDataEscalaoNovo
        item.ValorJaneiro = varValorJaneiro
        item.ValorSetembro = varValorSetembro
        item.ValorMaio = varValorMaio
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.ValorDezembro = varValorDezembro
        item.AtivoParaVencimento = varAtivoParaVencimento
        item.EstatutoCarreiraDocente = varEstatutoCarreiraDocente

        ' Inside a web request, the request user's name is passed to Save. Outside a request, the
        ' current thread principal's name is used instead.
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes every column of the row with the given key without reading that row first. A fresh
    ''' instance is filled from the arguments, and IsNew is cleared so Save updates rather than
    ''' inserts. All columns are overwritten with the values passed, including CreatedOn and
    ''' CreatedBy, so callers must pass the current values of any column they want to keep.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PessoalProgressaoCarreira As Integer, ByVal varFk_Escola As Integer, ByVal varFk_Pessoal As Integer, ByVal varIndiceAtual As Integer, ByVal varVencimentoBaseAtual As Double, ByVal varDataEscalaoAtual As DateTime, ByVal varIndiceNovo As Integer, ByVal varVencimentoBaseNovo As Double, ByVal varDataEscalaoNovo As DateTime, ByVal varValorJaneiro As Double, ByVal varValorSetembro As Double, ByVal varValorMaio As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varValorDezembro As Double, ByVal varAtivoParaVencimento As Boolean, ByVal varEstatutoCarreiraDocente As Boolean)
        Dim item As New PessoalProgressaoCarreira()

        item.Pk_PessoalProgressaoCarreira = varPk_PessoalProgressaoCarreira
        item.Fk_Escola = varFk_Escola
        item.Fk_Pessoal = varFk_Pessoal
        item.IndiceAtual = varIndiceAtual
        item.VencimentoBaseAtual = varVencimentoBaseAtual
        item.DataEscalaoAtual = varDataEscalaoAtual
        item.IndiceNovo = varIndiceNovo
        item.VencimentoBaseNovo = varVencimentoBaseNovo
        item.DataEscalaoNovo = varDataEscalaoNovo
        item.ValorJaneiro = varValorJaneiro
        item.ValorSetembro = varValorSetembro
        item.ValorMaio = varValorMaio
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.ValorDezembro = varValorDezembro
        item.AtivoParaVencimento = varAtivoParaVencimento
        item.EstatutoCarreiraDocente = varEstatutoCarreiraDocente

        ' The parameterless constructor marked this instance as new, so without this line the Save
        ' below would insert a new row instead of updating the given key.
        item.IsNew = False

        ' The acting user name is chosen as in Insert: the web request user if present, otherwise
        ' the thread principal.
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"
    ''' <summary>
    ''' Each accessor returns the schema column at a fixed position that matches the Add order in
    ''' GetTableSchema: 0 is the key, 1 is FK_Escola, and so on up to 20. Reading Schema builds the
    ''' definition first if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PessoalProgressaoCarreiraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    Public Shared ReadOnly Property IndiceAtualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    Public Shared ReadOnly Property VencimentoBaseAtualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    Public Shared ReadOnly Property DataEscalaoAtualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    Public Shared ReadOnly Property IndiceNovoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    Public Shared ReadOnly Property VencimentoBaseNovoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    Public Shared ReadOnly Property DataEscalaoNovoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    Public Shared ReadOnly Property ValorJaneiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    Public Shared ReadOnly Property ValorSetembroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    Public Shared ReadOnly Property ValorMaioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    ''' <summary>
    ''' Positions 12 to 17 are the six audit columns, in the order CreatedOn, CreatedBy, ModifiedOn,
    ''' ModifiedBy, DeletedOn, DeletedBy.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    ''' <summary>
    ''' Position 18 belongs to ValorDezembro because it was added after DeletedBy, not next to the
    ''' other monthly columns.
    ''' </summary>
    Public Shared ReadOnly Property ValorDezembroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    Public Shared ReadOnly Property AtivoParaVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    ''' <summary>
    ''' Position 20 is the last of the 21 columns added to the schema.
    ''' </summary>
    Public Shared ReadOnly Property EstatutoCarreiraDocenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column-name strings used by the properties for GetColumnValue and SetColumnValue,
    ''' and available to callers building queries. Each string must equal the ColumnName given in
    ''' GetTableSchema. For example, the key's string is PK_PessoalProgressaoCarreira with a capital
    ''' PK, even though the property is spelled Pk_.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member, and this field is
        ''' the only one here, since every column name is Shared.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_PessoalProgressaoCarreira As String = "PK_PessoalProgressaoCarreira"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared IndiceAtual As String = "IndiceAtual"
        Public Shared VencimentoBaseAtual As String = "VencimentoBaseAtual"
        Public Shared DataEscalaoAtual As String = "DataEscalaoAtual"
        Public Shared IndiceNovo As String = "IndiceNovo"
        Public Shared VencimentoBaseNovo As String = "VencimentoBaseNovo"
        Public Shared DataEscalaoNovo As String = "DataEscalaoNovo"
        Public Shared ValorJaneiro As String = "ValorJaneiro"
        Public Shared ValorSetembro As String = "ValorSetembro"
        Public Shared ValorMaio As String = "ValorMaio"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared ValorDezembro As String = "ValorDezembro"
        Public Shared AtivoParaVencimento As String = "AtivoParaVencimento"
        Public Shared EstatutoCarreiraDocente As String = "EstatutoCarreiraDocente"
    End Structure
#End Region

End Class
End Namespace
