' Maps rows of the dbo table TabelaDadosGeraisVencimentos, reached through the
' SubSonicProviderGalmelioPessoal data provider, onto SubSonic ActiveRecord objects with one typed
' property per column. Every constructor first builds the shared table schema once through
' SetSQLProps and GetTableSchema. The ordinal ...Column accessors and the Columns name constants
' both depend on that fixed list of 24 columns. Each nullable column has a typed property that
' reads a database null as 0 or 1900-01-01. A companion ...HasValue property is the only way to
' detect or store a real null. The shared Insert and Update helpers fill a fresh instance from
' their arguments and save it under the name of the current web or thread user.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Serializable allows binary serialization. XmlAttribute makes XmlSerializer write each column
''' property as an attribute, while the ...HasValue flags are XmlIgnore. As a result, a null column
''' is written as the getter's placeholder (0 or 1900-01-01), and after a round trip through XML it
''' comes back as a real value rather than null.
''' </summary>
<Serializable()> _
Public Class TabelaDadosGeraisVencimento
    Inherits ActiveRecord(Of TabelaDadosGeraisVencimento)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record for inserting. The schema must exist before SetDefaults can assign
    ''' column values. MarkNew comes last so the object is flagged as new for the next Save, which
    ''' then takes the insert path.
    ''' </summary>
    Public Sub New()
        ' Ensures the shared schema is built before any column value on this instance is touched.
        SetSQLProps()
        ' Applies the base class defaults before the object is marked new.
        InitSetDefaults()
        ' Flags the object as new. Without this flag, Save would not treat the record as an
        ' insert.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Alternative blank constructor. SetDefaults is not called here. Database-side defaults are
    ''' forced only when useDatabaseDefaults is True, so passing False leaves the columns without
    ''' any defaults from this constructor.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ' ForceDefaults comes from the base class and is reached only on the True branch.
            ForceDefaults()
        End If
        ' As in the parameterless constructor, the record is marked new after the schema and
        ' defaults are in place, so a later Save inserts it.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper over the base SetDefaults. It is shared by the three constructors that apply
    ''' defaults before marking new or loading.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are applied first, then LoadByKey fills the
    ''' columns from the stored row. MarkNew is not called, so the loaded object is not flagged for
    ''' insertion by this constructor.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row where the named column equals the given value. The name should be a stored
    ''' column name such as Columns.Fk_Escola, which is "FK_Escola". Property names do not always
    ''' match: the Coef_Nd_ properties map to Coef_ND_ columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub

    ''' <summary>
    ''' Called first by every constructor and by Schema when BaseSchema is still Nothing. It only
    ''' builds the schema, guarded against rebuilding by GetTableSchema itself.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Shared entry point to the table schema. It builds the schema lazily when BaseSchema is
    ''' Nothing, so CreateQuery and the ...Column accessors work even before any instance has been
    ''' constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' First access from a shared member with no prior instance lands here and triggers the
            ' one-time build.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the schema once, guarded by the inherited IsSchemaInitialized flag. Columns are added
    ''' in a fixed order, and that order is their index: Pk_TabelaDadosGeraisVencimento is 0 and
    ''' HorarioNaoDocente is 23. Reordering or inserting a column here shifts every
    ''' Schema.Columns(n) accessor below.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("TabelaDadosGeraisVencimentos", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' The collection starts empty, so the order of the following Add calls alone decides
            ' each column's ordinal.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' Qualifies the table with the dbo schema when the provider builds SQL.
            schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_TabelaDadosGeraisVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 0: the primary key, Int32, non-null and auto-increment. Insert never assigns
            ' it, and Update assigns it to select which row to change.
            colvarPk_TabelaDadosGeraisVencimento.ColumnName = "Pk_TabelaDadosGeraisVencimento"
            colvarPk_TabelaDadosGeraisVencimento.DataType = DbType.Int32
            colvarPk_TabelaDadosGeraisVencimento.MaxLength = 0
            colvarPk_TabelaDadosGeraisVencimento.AutoIncrement = True
            colvarPk_TabelaDadosGeraisVencimento.IsNullable = False
            colvarPk_TabelaDadosGeraisVencimento.IsPrimaryKey = True
            colvarPk_TabelaDadosGeraisVencimento.IsForeignKey = False
            colvarPk_TabelaDadosGeraisVencimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_TabelaDadosGeraisVencimento)
            
            ' Index 1. The stored name is upper-case FK_Escola, which is why Columns.Fk_Escola
            ' holds "FK_Escola" and not the property name. It is nullable Int32 and IsForeignKey
            ' is False.
            Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Escola.ColumnName = "FK_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            colvarFk_Escola.IsNullable = True
            colvarFk_Escola.IsPrimaryKey = False
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Escola)
            
            ' Index 2, a nullable Int32. MaxLength 0 is used for every non-string column here.
            Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAnoCivil.ColumnName = "AnoCivil"
            colvarAnoCivil.DataType = DbType.Int32
            colvarAnoCivil.MaxLength = 0
            colvarAnoCivil.AutoIncrement = False
            colvarAnoCivil.IsNullable = True
            colvarAnoCivil.IsPrimaryKey = False
            colvarAnoCivil.IsForeignKey = False
            colvarAnoCivil.IsReadOnly = False
            schemaTable.Columns.Add(colvarAnoCivil)
            
            ' Index 3, the first of the nullable Double columns. Every Double column below follows
            ' the same nullable pattern.
            Dim colvarSubsidioRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSubsidioRefeicao.ColumnName = "SubsidioRefeicao"
            colvarSubsidioRefeicao.DataType = DbType.Double
            colvarSubsidioRefeicao.MaxLength = 0
            colvarSubsidioRefeicao.AutoIncrement = False
            colvarSubsidioRefeicao.IsNullable = True
            colvarSubsidioRefeicao.IsPrimaryKey = False
            colvarSubsidioRefeicao.IsForeignKey = False
            colvarSubsidioRefeicao.IsReadOnly = False
            schemaTable.Columns.Add(colvarSubsidioRefeicao)
            
            ' Index 4, a nullable Double.
            Dim colvarIndice100Docentes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIndice100Docentes.ColumnName = "Indice100Docentes"
            colvarIndice100Docentes.DataType = DbType.Double
            colvarIndice100Docentes.MaxLength = 0
            colvarIndice100Docentes.AutoIncrement = False
            colvarIndice100Docentes.IsNullable = True
            colvarIndice100Docentes.IsPrimaryKey = False
            colvarIndice100Docentes.IsForeignKey = False
            colvarIndice100Docentes.IsReadOnly = False
            schemaTable.Columns.Add(colvarIndice100Docentes)
            
            ' Index 5, a nullable Double.
            Dim colvarIndice100NDocentes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIndice100NDocentes.ColumnName = "Indice100NDocentes"
            colvarIndice100NDocentes.DataType = DbType.Double
            colvarIndice100NDocentes.MaxLength = 0
            colvarIndice100NDocentes.AutoIncrement = False
            colvarIndice100NDocentes.IsNullable = True
            colvarIndice100NDocentes.IsPrimaryKey = False
            colvarIndice100NDocentes.IsForeignKey = False
            colvarIndice100NDocentes.IsReadOnly = False
            schemaTable.Columns.Add(colvarIndice100NDocentes)
            
            ' Index 6, a nullable Double.
            Dim colvarIndice100HorasExtras As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIndice100HorasExtras.ColumnName = "Indice100HorasExtras"
            colvarIndice100HorasExtras.DataType = DbType.Double
            colvarIndice100HorasExtras.MaxLength = 0
            colvarIndice100HorasExtras.AutoIncrement = False
            colvarIndice100HorasExtras.IsNullable = True
            colvarIndice100HorasExtras.IsPrimaryKey = False
            colvarIndice100HorasExtras.IsForeignKey = False
            colvarIndice100HorasExtras.IsReadOnly = False
            schemaTable.Columns.Add(colvarIndice100HorasExtras)
            
            ' Index 7, a nullable Double. It is distinct from ValorAbonoFalhasIsencaoIRS, which is
            ' appended much later at index 22.
            Dim colvarValorAbonoFalhas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValorAbonoFalhas.ColumnName = "ValorAbonoFalhas"
            colvarValorAbonoFalhas.DataType = DbType.Double
            colvarValorAbonoFalhas.MaxLength = 0
            colvarValorAbonoFalhas.AutoIncrement = False
            colvarValorAbonoFalhas.IsNullable = True
            colvarValorAbonoFalhas.IsPrimaryKey = False
            colvarValorAbonoFalhas.IsForeignKey = False
            colvarValorAbonoFalhas.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorAbonoFalhas)
            
            ' Index 8, the first of eight Coef_ columns occupying indexes 8 to 15, in the order D
            ' then ND.
            Dim colvarCoef_D_1Diurno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCoef_D_1Diurno.ColumnName = "Coef_D_1Diurno"
            colvarCoef_D_1Diurno.DataType = DbType.Double
            colvarCoef_D_1Diurno.MaxLength = 0
            colvarCoef_D_1Diurno.AutoIncrement = False
            colvarCoef_D_1Diurno.IsNullable = True
            colvarCoef_D_1Diurno.IsPrimaryKey = False
            colvarCoef_D_1Diurno.IsForeignKey = False
            colvarCoef_D_1Diurno.IsReadOnly = False
            schemaTable.Columns.Add(colvarCoef_D_1Diurno)
            
            ' Index 9, a nullable Double.
            Dim colvarCoef_D_2Diurno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCoef_D_2Diurno.ColumnName = "Coef_D_2Diurno"
            colvarCoef_D_2Diurno.DataType = DbType.Double
            colvarCoef_D_2Diurno.MaxLength = 0
            colvarCoef_D_2Diurno.AutoIncrement = False
            colvarCoef_D_2Diurno.IsNullable = True
            colvarCoef_D_2Diurno.IsPrimaryKey = False
            colvarCoef_D_2Diurno.IsForeignKey = False
            colvarCoef_D_2Diurno.IsReadOnly = False
            schemaTable.Columns.Add(colvarCoef_D_2Diurno)
            
            ' Index 10, a nullable Double.
            Dim colvarCoef_D_1Noct As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCoef_D_1Noct.ColumnName = "Coef_D_1Noct"
            colvarCoef_D_1Noct.DataType = DbType.Double
            colvarCoef_D_1Noct.MaxLength = 0
            colvarCoef_D_1Noct.AutoIncrement = False
            colvarCoef_D_1Noct.IsNullable = True
            colvarCoef_D_1Noct.IsPrimaryKey = False
            colvarCoef_D_1Noct.IsForeignKey = False
            colvarCoef_D_1Noct.IsReadOnly = False
            schemaTable.Columns.Add(colvarCoef_D_1Noct)
            
            ' Index 11, the last of the Coef_D_ columns.
            Dim colvarCoef_D_2Noct As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCoef_D_2Noct.ColumnName = "Coef_D_2Noct"
            colvarCoef_D_2Noct.DataType = DbType.Double
            colvarCoef_D_2Noct.MaxLength = 0
            colvarCoef_D_2Noct.AutoIncrement = False
            colvarCoef_D_2Noct.IsNullable = True
            colvarCoef_D_2Noct.IsPrimaryKey = False
            colvarCoef_D_2Noct.IsForeignKey = False
            colvarCoef_D_2Noct.IsReadOnly = False
            schemaTable.Columns.Add(colvarCoef_D_2Noct)
            
            ' Index 12. The stored name uses upper-case ND (Coef_ND_1Diurno) while the property
            ' and variable use Nd. Queries must use the string held in Columns.Coef_Nd_1Diurno.
            Dim colvarCoef_Nd_1Diurno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCoef_Nd_1Diurno.ColumnName = "Coef_ND_1Diurno"
            colvarCoef_Nd_1Diurno.DataType = DbType.Double
            colvarCoef_Nd_1Diurno.MaxLength = 0
            colvarCoef_Nd_1Diurno.AutoIncrement = False
            colvarCoef_Nd_1Diurno.IsNullable = True
            colvarCoef_Nd_1Diurno.IsPrimaryKey = False
            colvarCoef_Nd_1Diurno.IsForeignKey = False
            colvarCoef_Nd_1Diurno.IsReadOnly = False
            schemaTable.Columns.Add(colvarCoef_Nd_1Diurno)
            
            ' Index 13, stored as Coef_ND_2Diurno.
            Dim colvarCoef_Nd_2Diurno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCoef_Nd_2Diurno.ColumnName = "Coef_ND_2Diurno"
            colvarCoef_Nd_2Diurno.DataType = DbType.Double
            colvarCoef_Nd_2Diurno.MaxLength = 0
            colvarCoef_Nd_2Diurno.AutoIncrement = False
            colvarCoef_Nd_2Diurno.IsNullable = True
            colvarCoef_Nd_2Diurno.IsPrimaryKey = False
            colvarCoef_Nd_2Diurno.IsForeignKey = False
            colvarCoef_Nd_2Diurno.IsReadOnly = False
            schemaTable.Columns.Add(colvarCoef_Nd_2Diurno)
            
            ' Index 14, stored as Coef_ND_1Noct.
            Dim colvarCoef_Nd_1Noct As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCoef_Nd_1Noct.ColumnName = "Coef_ND_1Noct"
            colvarCoef_Nd_1Noct.DataType = DbType.Double
            colvarCoef_Nd_1Noct.MaxLength = 0
            colvarCoef_Nd_1Noct.AutoIncrement = False
            colvarCoef_Nd_1Noct.IsNullable = True
            colvarCoef_Nd_1Noct.IsPrimaryKey = False
            colvarCoef_Nd_1Noct.IsForeignKey = False
            colvarCoef_Nd_1Noct.IsReadOnly = False
            schemaTable.Columns.Add(colvarCoef_Nd_1Noct)
            
            ' Index 15, stored as Coef_ND_2Noct.
            Dim colvarCoef_Nd_2Noct As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCoef_Nd_2Noct.ColumnName = "Coef_ND_2Noct"
            colvarCoef_Nd_2Noct.DataType = DbType.Double
            colvarCoef_Nd_2Noct.MaxLength = 0
            colvarCoef_Nd_2Noct.AutoIncrement = False
            colvarCoef_Nd_2Noct.IsNullable = True
            colvarCoef_Nd_2Noct.IsPrimaryKey = False
            colvarCoef_Nd_2Noct.IsForeignKey = False
            colvarCoef_Nd_2Noct.IsReadOnly = False
            schemaTable.Columns.Add(colvarCoef_Nd_2Noct)
            
            ' Index 16, a nullable Double.
            Dim colvarHorarioDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarHorarioDocente.ColumnName = "HorarioDocente"
            colvarHorarioDocente.DataType = DbType.Double
            colvarHorarioDocente.MaxLength = 0
            colvarHorarioDocente.AutoIncrement = False
            colvarHorarioDocente.IsNullable = True
            colvarHorarioDocente.IsPrimaryKey = False
            colvarHorarioDocente.IsForeignKey = False
            colvarHorarioDocente.IsReadOnly = False
            schemaTable.Columns.Add(colvarHorarioDocente)
            
            ' Index 17, a nullable Double.
            Dim colvarFamiliasMonoparentais As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFamiliasMonoparentais.ColumnName = "FamiliasMonoparentais"
            colvarFamiliasMonoparentais.DataType = DbType.Double
            colvarFamiliasMonoparentais.MaxLength = 0
            colvarFamiliasMonoparentais.AutoIncrement = False
            colvarFamiliasMonoparentais.IsNullable = True
            colvarFamiliasMonoparentais.IsPrimaryKey = False
            colvarFamiliasMonoparentais.IsForeignKey = False
            colvarFamiliasMonoparentais.IsReadOnly = False
            schemaTable.Columns.Add(colvarFamiliasMonoparentais)
            
            ' Index 18, a nullable DateTime. Its property reads null as 1900-01-01.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)
            
            ' Index 19, a non-Unicode string (AnsiString) of at most 50 characters. It is the only
            ' string type used besides ModifiedBy.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)
            
            ' Index 20, a nullable DateTime handled like CreatedOn.
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)
            
            ' Index 21, an AnsiString of at most 50 characters.
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)
            
            ' Index 22, a nullable Double placed after the audit columns rather than beside
            ' ValorAbonoFalhas.
            Dim colvarValorAbonoFalhasIsencaoIRS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValorAbonoFalhasIsencaoIRS.ColumnName = "ValorAbonoFalhasIsencaoIRS"
            colvarValorAbonoFalhasIsencaoIRS.DataType = DbType.Double
            colvarValorAbonoFalhasIsencaoIRS.MaxLength = 0
            colvarValorAbonoFalhasIsencaoIRS.AutoIncrement = False
            colvarValorAbonoFalhasIsencaoIRS.IsNullable = True
            colvarValorAbonoFalhasIsencaoIRS.IsPrimaryKey = False
            colvarValorAbonoFalhasIsencaoIRS.IsForeignKey = False
            colvarValorAbonoFalhasIsencaoIRS.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorAbonoFalhasIsencaoIRS)
            
            ' Index 23, the last column. HorarioNaoDocenteColumn returns Schema.Columns(23), which
            ' matches the 24 columns added in total.
            Dim colvarHorarioNaoDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarHorarioNaoDocente.ColumnName = "HorarioNaoDocente"
            colvarHorarioNaoDocente.DataType = DbType.Double
            colvarHorarioNaoDocente.MaxLength = 0
            colvarHorarioNaoDocente.AutoIncrement = False
            colvarHorarioNaoDocente.IsNullable = True
            colvarHorarioNaoDocente.IsPrimaryKey = False
            colvarHorarioNaoDocente.IsForeignKey = False
            colvarHorarioNaoDocente.IsReadOnly = False
            schemaTable.Columns.Add(colvarHorarioNaoDocente)

            ' Stores the schema in the shared base field, so Schema stops rebuilding. It then
            ' registers the schema with the named provider under the table name, so queries built
            ' later through that provider can resolve it.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("TabelaDadosGeraisVencimentos",schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Starts a SubSonic Query against this table's schema. It is shared and needs no instance,
    ''' because Schema builds the schema on demand.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Primary key, read straight as Integer with no null handling because the column is non-null.
    ''' XmlAttribute keeps the key in serialized output.
    ''' </summary>
    <XmlAttribute("Pk_TabelaDadosGeraisVencimento")> _
    Public Property Pk_TabelaDadosGeraisVencimento() As Integer
        Get
            ' Reads the value through the Columns constant, so the string in Columns, not the
            ' property name, decides which stored column is used.
            Return GetColumnValue(Of Integer)(Columns.Pk_TabelaDadosGeraisVencimento)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_TabelaDadosGeraisVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable column exposed as a plain Integer. A stored null reads as 0, so a row with no value
    ''' and a row holding 0 look the same here. Use Fk_EscolaHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' Reads as Nullable(Of Integer) so a database null does not fail the conversion before
            ' the 0 fallback applies.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any assignment stores a real value. Null can only be set through Fk_EscolaHasValue.
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports and controls nullness of the FK_Escola column. XmlIgnore keeps it out of XML, so
    ''' nullness is not serialized.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            ' True whenever the stored value is not null, including a stored 0.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first so that setting True can leave an existing value
            ' untouched.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            ' False always clears the column to null, whatever it held.
            If (Not value) Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Int32 exposed as Integer. Null reads as 0, so check AnoCivilHasValue before
    ''' treating 0 as a real value.
    ''' </summary>
    <XmlAttribute("AnoCivil")> _
    Public Property AnoCivil() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoCivil, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AnoCivil with the same rules as Fk_EscolaHasValue: False stores null, and True
    ''' stores 0 only when the column is currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoCivilHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
            If (Not value) Then
                SetColumnValue(Columns.AnoCivil, Nothing)
            ElseIf (value And result Is Nothing) Then
                ' Only reached when the column was null. For example, a null AnoCivil becomes 0
                ' and AnoCivil then reads 0 with AnoCivilHasValue True.
                SetColumnValue(Columns.AnoCivil, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' First nullable Double property. Null reads as 0.0, and the setter always stores a real
    ''' number.
    ''' </summary>
    <XmlAttribute("SubsidioRefeicao")> _
    Public Property SubsidioRefeicao() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SubsidioRefeicao)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SubsidioRefeicao, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False nulls SubsidioRefeicao. Setting True stores 0 only if it was null, so an
    ''' existing 12.5 stays 12.5.
    ''' </summary>
    <XmlIgnore()> _
    Public Property SubsidioRefeicaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.SubsidioRefeicao) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SubsidioRefeicao)
            If (Not value) Then
                SetColumnValue(Columns.SubsidioRefeicao, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.SubsidioRefeicao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double, with null reading as 0.
    ''' </summary>
    <XmlAttribute("Indice100Docentes")> _
    Public Property Indice100Docentes() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Indice100Docentes)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Indice100Docentes, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Indice100Docentes. Getting it is the only way to distinguish a stored 0 from
    ''' null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Indice100DocentesHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Indice100Docentes) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Indice100Docentes)
            If (Not value) Then
                SetColumnValue(Columns.Indice100Docentes, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.Indice100Docentes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double, with null reading as 0. The column name is Indice100NDocentes, which is
    ''' unrelated to the ND case difference in the Coef columns.
    ''' </summary>
    <XmlAttribute("Indice100NDocentes")> _
    Public Property Indice100NDocentes() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Indice100NDocentes)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Indice100NDocentes, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Indice100NDocentes, following the same set and clear rules as the other
    ''' ...HasValue properties.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Indice100NDocentesHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Indice100NDocentes) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Indice100NDocentes)
            If (Not value) Then
                SetColumnValue(Columns.Indice100NDocentes, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.Indice100NDocentes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double, with null reading as 0.
    ''' </summary>
    <XmlAttribute("Indice100HorasExtras")> _
    Public Property Indice100HorasExtras() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Indice100HorasExtras)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Indice100HorasExtras, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Indice100HorasExtras. Setting False stores a database null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Indice100HorasExtrasHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Indice100HorasExtras) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Indice100HorasExtras)
            If (Not value) Then
                SetColumnValue(Columns.Indice100HorasExtras, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.Indice100HorasExtras, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double, with null reading as 0. It is a separate column from
    ''' ValorAbonoFalhasIsencaoIRS.
    ''' </summary>
    <XmlAttribute("ValorAbonoFalhas")> _
    Public Property ValorAbonoFalhas() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAbonoFalhas)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorAbonoFalhas, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for ValorAbonoFalhas. Setting True on a null column writes 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorAbonoFalhasHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorAbonoFalhas) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAbonoFalhas)
            If (Not value) Then
                SetColumnValue(Columns.ValorAbonoFalhas, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.ValorAbonoFalhas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double, with null reading as 0. Its property name matches the stored name exactly.
    ''' </summary>
    <XmlAttribute("Coef_D_1Diurno")> _
    Public Property Coef_D_1Diurno() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_D_1Diurno)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Coef_D_1Diurno, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Coef_D_1Diurno.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef_D_1DiurnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Coef_D_1Diurno) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_D_1Diurno)
            If (Not value) Then
                SetColumnValue(Columns.Coef_D_1Diurno, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.Coef_D_1Diurno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double, with null reading as 0.
    ''' </summary>
    <XmlAttribute("Coef_D_2Diurno")> _
    Public Property Coef_D_2Diurno() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_D_2Diurno)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Coef_D_2Diurno, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Coef_D_2Diurno.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef_D_2DiurnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Coef_D_2Diurno) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_D_2Diurno)
            If (Not value) Then
                SetColumnValue(Columns.Coef_D_2Diurno, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.Coef_D_2Diurno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double, with null reading as 0.
    ''' </summary>
    <XmlAttribute("Coef_D_1Noct")> _
    Public Property Coef_D_1Noct() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_D_1Noct)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Coef_D_1Noct, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Coef_D_1Noct.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef_D_1NoctHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Coef_D_1Noct) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_D_1Noct)
            If (Not value) Then
                SetColumnValue(Columns.Coef_D_1Noct, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.Coef_D_1Noct, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double, with null reading as 0.
    ''' </summary>
    <XmlAttribute("Coef_D_2Noct")> _
    Public Property Coef_D_2Noct() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_D_2Noct)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Coef_D_2Noct, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Coef_D_2Noct.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef_D_2NoctHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Coef_D_2Noct) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_D_2Noct)
            If (Not value) Then
                SetColumnValue(Columns.Coef_D_2Noct, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.Coef_D_2Noct, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double whose XML attribute and property use Nd while the stored column is
    ''' Coef_ND_1Diurno. Only the Columns constant carries the stored spelling.
    ''' </summary>
    <XmlAttribute("Coef_Nd_1Diurno")> _
    Public Property Coef_Nd_1Diurno() As Double
        Get
            ' Goes through Columns.Coef_Nd_1Diurno, which holds "Coef_ND_1Diurno", so the lookup
            ' matches the name registered in the schema.
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_Nd_1Diurno)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Coef_Nd_1Diurno, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Coef_Nd_1Diurno, using the stored Coef_ND_1Diurno column through Columns.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef_Nd_1DiurnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Coef_Nd_1Diurno) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_Nd_1Diurno)
            If (Not value) Then
                SetColumnValue(Columns.Coef_Nd_1Diurno, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.Coef_Nd_1Diurno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double stored as Coef_ND_2Diurno, with null reading as 0.
    ''' </summary>
    <XmlAttribute("Coef_Nd_2Diurno")> _
    Public Property Coef_Nd_2Diurno() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_Nd_2Diurno)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Coef_Nd_2Diurno, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Coef_Nd_2Diurno.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef_Nd_2DiurnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Coef_Nd_2Diurno) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_Nd_2Diurno)
            If (Not value) Then
                SetColumnValue(Columns.Coef_Nd_2Diurno, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.Coef_Nd_2Diurno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double stored as Coef_ND_1Noct, with null reading as 0.
    ''' </summary>
    <XmlAttribute("Coef_Nd_1Noct")> _
    Public Property Coef_Nd_1Noct() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_Nd_1Noct)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Coef_Nd_1Noct, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Coef_Nd_1Noct.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef_Nd_1NoctHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Coef_Nd_1Noct) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_Nd_1Noct)
            If (Not value) Then
                SetColumnValue(Columns.Coef_Nd_1Noct, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.Coef_Nd_1Noct, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double stored as Coef_ND_2Noct, with null reading as 0.
    ''' </summary>
    <XmlAttribute("Coef_Nd_2Noct")> _
    Public Property Coef_Nd_2Noct() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_Nd_2Noct)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Coef_Nd_2Noct, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Coef_Nd_2Noct.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef_Nd_2NoctHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Coef_Nd_2Noct) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Coef_Nd_2Noct)
            If (Not value) Then
                SetColumnValue(Columns.Coef_Nd_2Noct, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.Coef_Nd_2Noct, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double, with null reading as 0.
    ''' </summary>
    <XmlAttribute("HorarioDocente")> _
    Public Property HorarioDocente() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HorarioDocente)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorarioDocente, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for HorarioDocente.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorarioDocenteHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.HorarioDocente) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HorarioDocente)
            If (Not value) Then
                SetColumnValue(Columns.HorarioDocente, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.HorarioDocente, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double, with null reading as 0.
    ''' </summary>
    <XmlAttribute("FamiliasMonoparentais")> _
    Public Property FamiliasMonoparentais() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.FamiliasMonoparentais)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.FamiliasMonoparentais, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FamiliasMonoparentais.
    ''' </summary>
    <XmlIgnore()> _
    Public Property FamiliasMonoparentaisHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.FamiliasMonoparentais) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.FamiliasMonoparentais)
            If (Not value) Then
                SetColumnValue(Columns.FamiliasMonoparentais, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.FamiliasMonoparentais, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable DateTime exposed as DateTime. Null reads as 1900-01-01, so that date cannot be told
    ''' apart from a missing value without CreatedOnHasValue.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not result.HasValue Then
                ' Placeholder date returned only for a database null. Nothing is written back to
                ' the column.
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Any assignment stores a real date, including the default DateTime (year 1) if the
            ' caller passes one.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for CreatedOn. Setting True on a null column writes the 1900-01-01 placeholder as
    ''' an actual stored value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If (Not value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (value And result Is Nothing) Then
                ' Here the placeholder becomes real data. Afterwards, CreatedOnHasValue stays True
                ' and the stored date is 1900-01-01.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Strings need no null mapping, so the getter returns Nothing for a null column and there is
    ''' no HasValue companion. The schema caps the value at 50 non-Unicode characters.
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
    ''' Nullable DateTime, with null reading as 1900-01-01. It follows the same rules as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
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

    ''' <summary>
    ''' Null flag for ModifiedOn. Setting True on a null column stores 1900-01-01.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If (Not value) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String passed through unchanged, with Nothing for null. The schema limits it to 50
    ''' characters.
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
    ''' Nullable Double, with null reading as 0.
    ''' </summary>
    <XmlAttribute("ValorAbonoFalhasIsencaoIRS")> _
    Public Property ValorAbonoFalhasIsencaoIRS() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAbonoFalhasIsencaoIRS)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorAbonoFalhasIsencaoIRS, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for ValorAbonoFalhasIsencaoIRS.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorAbonoFalhasIsencaoIRSHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorAbonoFalhasIsencaoIRS) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAbonoFalhasIsencaoIRS)
            If (Not value) Then
                SetColumnValue(Columns.ValorAbonoFalhasIsencaoIRS, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.ValorAbonoFalhasIsencaoIRS, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double for the last schema column, with null reading as 0.
    ''' </summary>
    <XmlAttribute("HorarioNaoDocente")> _
    Public Property HorarioNaoDocente() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HorarioNaoDocente)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorarioNaoDocente, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for HorarioNaoDocente. Setting False stores a database null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorarioNaoDocenteHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.HorarioNaoDocente) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HorarioNaoDocente)
            If (Not value) Then
                SetColumnValue(Columns.HorarioNaoDocente, Nothing)
            ElseIf (value And result Is Nothing) Then
                SetColumnValue(Columns.HorarioNaoDocente, 0)
            End If
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Inserts one row from positional arguments. Because every parameter is non-nullable, each
    ''' nullable column receives a real value: 0 or a date, never null. To insert nulls, build an
    ''' instance and use the ...HasValue setters instead. The key is not a parameter because the
    ''' column is auto-increment.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varAnoCivil As Integer, ByVal varSubsidioRefeicao As Double, ByVal varIndice100Docentes As Double, ByVal varIndice100NDocentes As Double, ByVal varIndice100HorasExtras As Double, ByVal varValorAbonoFalhas As Double, ByVal varCoef_D_1Diurno As Double, ByVal varCoef_D_2Diurno As Double, ByVal varCoef_D_1Noct As Double, ByVal varCoef_D_2Noct As Double, ByVal varCoef_Nd_1Diurno As Double, ByVal varCoef_Nd_2Diurno As Double, ByVal varCoef_Nd_1Noct As Double, ByVal varCoef_Nd_2Noct As Double, ByVal varHorarioDocente As Double, ByVal varFamiliasMonoparentais As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varValorAbonoFalhasIsencaoIRS As Double, ByVal varHorarioNaoDocente As Double)
        ' The parameterless constructor builds the schema, applies defaults and marks the object
        ' new, so Save performs an insert.
        Dim item As New TabelaDadosGeraisVencimento()
        
        ' The Integer argument is stored as is, so passing 0 writes 0 rather than null.
        item.Fk_Escola = varFk_Escola
        
        item.AnoCivil = varAnoCivil
        
        item.SubsidioRefeicao = varSubsidioRefeicao
        
        item.Indice100Docentes = varIndice100Docentes
        
        item.Indice100NDocentes = varIndice100NDocentes
        
        item.Indice100HorasExtras = varIndice100HorasExtras
        
        item.ValorAbonoFalhas = varValorAbonoFalhas
        
        item.Coef_D_1Diurno = varCoef_D_1Diurno
        
        item.Coef_D_2Diurno = varCoef_D_2Diurno
        
        item.Coef_D_1Noct = varCoef_D_1Noct
        
        item.Coef_D_2Noct = varCoef_D_2Noct
        
        item.Coef_Nd_1Diurno = varCoef_Nd_1Diurno
        
        item.Coef_Nd_2Diurno = varCoef_Nd_2Diurno
        
        item.Coef_Nd_1Noct = varCoef_Nd_1Noct
        
        item.Coef_Nd_2Noct = varCoef_Nd_2Noct
        
        item.HorarioDocente = varHorarioDocente
        
        item.FamiliasMonoparentais = varFamiliasMonoparentais
        
        ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy come from the caller exactly as given.
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.ValorAbonoFalhasIsencaoIRS = varValorAbonoFalhasIsencaoIRS
        
        item.HorarioNaoDocente = varHorarioNaoDocente
        
        ' Chooses the name handed to Save. It uses the web request user when code runs inside an
        ' HttpContext, otherwise the current thread principal, such as in a service or desktop
        ' process.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes a row identified by varPk_TabelaDadosGeraisVencimento from positional arguments.
    ''' Nothing is loaded first, so every column value comes from the arguments rather than from the
    ''' stored row, and nullable columns again receive real values, never null.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_TabelaDadosGeraisVencimento As Integer, ByVal varFk_Escola As Integer, ByVal varAnoCivil As Integer, ByVal varSubsidioRefeicao As Double, ByVal varIndice100Docentes As Double, ByVal varIndice100NDocentes As Double, ByVal varIndice100HorasExtras As Double, ByVal varValorAbonoFalhas As Double, ByVal varCoef_D_1Diurno As Double, ByVal varCoef_D_2Diurno As Double, ByVal varCoef_D_1Noct As Double, ByVal varCoef_D_2Noct As Double, ByVal varCoef_Nd_1Diurno As Double, ByVal varCoef_Nd_2Diurno As Double, ByVal varCoef_Nd_1Noct As Double, ByVal varCoef_Nd_2Noct As Double, ByVal varHorarioDocente As Double, ByVal varFamiliasMonoparentais As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varValorAbonoFalhasIsencaoIRS As Double, ByVal varHorarioNaoDocente As Double)
        ' A fresh, unloaded instance. It is marked new by its constructor, which is why IsNew is
        ' reset below.
        Dim item As New TabelaDadosGeraisVencimento()
        
        ' The key chooses which existing row the save targets. Update does not check whether that
        ' row exists.
        item.Pk_TabelaDadosGeraisVencimento = varPk_TabelaDadosGeraisVencimento
        
        item.Fk_Escola = varFk_Escola
        
        item.AnoCivil = varAnoCivil
        
        item.SubsidioRefeicao = varSubsidioRefeicao
        
        item.Indice100Docentes = varIndice100Docentes
        
        item.Indice100NDocentes = varIndice100NDocentes
        
        item.Indice100HorasExtras = varIndice100HorasExtras
        
        item.ValorAbonoFalhas = varValorAbonoFalhas
        
        item.Coef_D_1Diurno = varCoef_D_1Diurno
        
        item.Coef_D_2Diurno = varCoef_D_2Diurno
        
        item.Coef_D_1Noct = varCoef_D_1Noct
        
        item.Coef_D_2Noct = varCoef_D_2Noct
        
        item.Coef_Nd_1Diurno = varCoef_Nd_1Diurno
        
        item.Coef_Nd_2Diurno = varCoef_Nd_2Diurno
        
        item.Coef_Nd_1Noct = varCoef_Nd_1Noct
        
        item.Coef_Nd_2Noct = varCoef_Nd_2Noct
        
        item.HorarioDocente = varHorarioDocente
        
        item.FamiliasMonoparentais = varFamiliasMonoparentais
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.ValorAbonoFalhasIsencaoIRS = varValorAbonoFalhasIsencaoIRS
        
        item.HorarioNaoDocente = varHorarioNaoDocente
        
        ' Clears the new flag set by the constructor, so Save takes the update path for this key
        ' instead of inserting a new row.
        item.IsNew = False
        ' Chooses the user name for Save the same way as Insert: the web user if an HttpContext
        ' exists, otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Ordinal accessors into the shared schema. Each index is the position at which GetTableSchema
    ''' added the column, starting with the key at 0, so they stay correct only while that Add order
    ''' is unchanged.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TabelaDadosGeraisVencimentoColumn() As TableSchema.TableColumn
        Get
            ' Goes through Schema, which builds the schema on first use, so this accessor works
            ' with no instance.
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is the second column added, the one stored as FK_Escola.
    ''' </summary>
    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property SubsidioRefeicaoColumn() As TableSchema.TableColumn
        Get
            ' Index 3 is SubsidioRefeicao because it is the fourth Add after the key, Fk_Escola
            ' and AnoCivil.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Indice100DocentesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Indice100NDocentesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Indice100HorasExtrasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ValorAbonoFalhasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Coef_D_1DiurnoColumn() As TableSchema.TableColumn
        Get
            ' Index 8 begins the eight Coef_ columns, which run to index 15.
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Coef_D_2DiurnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Coef_D_1NoctColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Coef_D_2NoctColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Coef_Nd_1DiurnoColumn() As TableSchema.TableColumn
        Get
            ' Index 12 returns the column stored as Coef_ND_1Diurno.
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Coef_Nd_2DiurnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property Coef_Nd_1NoctColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Coef_Nd_2NoctColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property HorarioDocenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property FamiliasMonoparentaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 18 is CreatedOn, the first of the four audit columns at indexes 18 to 21.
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

    Public Shared ReadOnly Property ValorAbonoFalhasIsencaoIRSColumn() As TableSchema.TableColumn
        Get
            ' Index 22 is ValorAbonoFalhasIsencaoIRS, added after the audit columns.
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property HorarioNaoDocenteColumn() As TableSchema.TableColumn
        Get
            ' Index 23 is the last of the 24 columns added. Any higher index would be out of
            ' range.
            Return Schema.Columns(23)
        End Get
    End Property

    ''' <summary>
    ''' Holds the stored column names as shared strings for GetColumnValue, SetColumnValue,
    ''' LoadByParam and queries. Several differ from the property names: FK_Escola and the four
    ''' Coef_ND_ columns.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and this otherwise
        ''' unused field meets that requirement.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' Each string must equal the ColumnName set in GetTableSchema. Otherwise, the property
        ''' getters and setters would address a column the schema does not contain.
        ''' </summary>
        Public Shared Pk_TabelaDadosGeraisVencimento As String = "Pk_TabelaDadosGeraisVencimento"
        ''' <summary>
        ''' Upper-case FK here matches the stored column name, even though the property is spelled
        ''' Fk_Escola.
        ''' </summary>
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared AnoCivil As String = "AnoCivil"
        Public Shared SubsidioRefeicao As String = "SubsidioRefeicao"
        Public Shared Indice100Docentes As String = "Indice100Docentes"
        Public Shared Indice100NDocentes As String = "Indice100NDocentes"
        Public Shared Indice100HorasExtras As String = "Indice100HorasExtras"
        Public Shared ValorAbonoFalhas As String = "ValorAbonoFalhas"
        Public Shared Coef_D_1Diurno As String = "Coef_D_1Diurno"
        Public Shared Coef_D_2Diurno As String = "Coef_D_2Diurno"
        Public Shared Coef_D_1Noct As String = "Coef_D_1Noct"
        Public Shared Coef_D_2Noct As String = "Coef_D_2Noct"
        ''' <summary>
        ''' These four fields hold the ND spelling used in the database, while the field names keep
        ''' Nd.
        ''' </summary>
        Public Shared Coef_Nd_1Diurno As String = "Coef_ND_1Diurno"
        Public Shared Coef_Nd_2Diurno As String = "Coef_ND_2Diurno"
        Public Shared Coef_Nd_1Noct As String = "Coef_ND_1Noct"
        Public Shared Coef_Nd_2Noct As String = "Coef_ND_2Noct"
        Public Shared HorarioDocente As String = "HorarioDocente"
        Public Shared FamiliasMonoparentais As String = "FamiliasMonoparentais"
        ''' <summary>
        ''' Audit column names: two DateTime columns and two strings of at most 50 characters.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared ValorAbonoFalhasIsencaoIRS As String = "ValorAbonoFalhasIsencaoIRS"
        ''' <summary>
        ''' The last constant, matching the schema column at index 23.
        ''' </summary>
        Public Shared HorarioNaoDocente As String = "HorarioNaoDocente"
    End Structure
#End Region

End Class
End Namespace
