' Maps the dbo.M_MatriculaFaltasApagadas table of the SubSonicProviderEnsinoBasico provider onto
' an active-record class, so each instance holds one row that can be loaded, changed and saved.
' The table layout is built once into a shared schema the first time a constructor, the Schema
' property or CreateQuery needs it, and is then registered with that provider. The value
' properties read and write columns through the base class, using the name strings in the Columns
' structure. The ...Column properties return the same columns by their position in the schema.
' Nullable integer and date columns are exposed as plain values that read back as 0 or 1 January
' 1900 when null, with HasValue companions to test or clear the null. The shared Insert and Update
' methods fill every column from their arguments and save under the current web or thread user
' name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Serializable and the XmlAttribute marks on the value properties let a row be serialized. The
''' HasValue properties carry XmlIgnore, so a null integer or date column is serialized as the 0 or
''' 1900 value its getter returns, not as an absent value.
''' </summary>
<Serializable> _
Public Class MatriculaFaltasApagada
    Inherits SubSonic.ActiveRecord(Of MatriculaFaltasApagada)
#Region "      Constructors      "
    ''' <summary>
    ''' Builds an empty row for insertion. The schema is ensured first so the column definitions
    ''' exist before defaults are applied, and MarkNew flags the object so a later Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' Variant for new rows in which defaults come from ForceDefaults only when useDatabaseDefaults
    ''' is True. When it is False, no default-setting call is made here, and the object is still
    ''' marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    ''' <summary>
    ''' Thin wrapper over the base SetDefaults, called by the parameterless, key and column/value
    ''' constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    ''' <summary>
    ''' Loads the row whose primary key PK_MatriculaFaltasApagadas equals keyID. Defaults are
    ''' applied before the load runs, and unlike the two constructors above this one does not call
    ''' MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    ''' <summary>
    ''' Loads by an arbitrary column. columnName is expected as a database column name, such as the
    ''' value of Columns.Fk_Ano, which is "FK_Ano" with the upper-case prefix rather than the
    ''' property spelling.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
#End Region
    ''' <summary>
    ''' Shared entry point that every constructor and the Schema getter call before touching
    ''' columns. It only delegates to GetTableSchema, whose IsSchemaInitialized guard turns repeat
    ''' calls into no-ops.
    ''' </summary>
    Protected  Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Returns a TableSchema.Table object based on the columns associated with SubSonic GeneratedClass.
    ''' </summary>
    ''' <value>TableSchema.Table</value>
    Public Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
        Get
            ' Lazy build: a first access with no BaseSchema runs the table definition, so Schema,
            ' CreateQuery and the typed ...Column properties work even before any instance exists.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table definition only while IsSchemaInitialized is False. Column order here
    ''' matters: the ...Column properties read Schema.Columns(0) through Schema.Columns(18) by
    ''' position, so inserting or reordering a column shifts every index after it.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("M_MatriculaFaltasApagadas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' With this schema name, the table is addressed as dbo.M_MatriculaFaltasApagadas.
            schemaTable.SchemaName = "dbo"
            'columns
            Dim colvarPk_MatriculaFaltasApagadas As New TableSchema.TableColumn(schemaTable)
            ' Index 0, the identity key. AutoIncrement True means the database assigns it, which
            ' is why Insert never sets Pk_MatriculaFaltasApagadas and Update must.
            colvarPk_MatriculaFaltasApagadas.ColumnName = "PK_MatriculaFaltasApagadas"
            colvarPk_MatriculaFaltasApagadas.DataType = DbType.Int32
            colvarPk_MatriculaFaltasApagadas.MaxLength = 0
            colvarPk_MatriculaFaltasApagadas.AutoIncrement = True
            colvarPk_MatriculaFaltasApagadas.IsNullable = False
            colvarPk_MatriculaFaltasApagadas.IsPrimaryKey = True
            colvarPk_MatriculaFaltasApagadas.IsForeignKey = False
            colvarPk_MatriculaFaltasApagadas.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_MatriculaFaltasApagadas)
            
            Dim colvarFk_AlunoFaltasNotasApagadas As New TableSchema.TableColumn(schemaTable)
            ' Index 1. This and the other FK_ integer columns are nullable, but their properties
            ' return 0 for null, so a 0 read back only tells null from a stored 0 through the
            ' matching HasValue property.
            colvarFk_AlunoFaltasNotasApagadas.ColumnName = "FK_AlunoFaltasNotasApagadas"
            colvarFk_AlunoFaltasNotasApagadas.DataType = DbType.Int32
            colvarFk_AlunoFaltasNotasApagadas.MaxLength = 0
            colvarFk_AlunoFaltasNotasApagadas.AutoIncrement = False
            colvarFk_AlunoFaltasNotasApagadas.IsNullable = True
            colvarFk_AlunoFaltasNotasApagadas.IsPrimaryKey = False
            colvarFk_AlunoFaltasNotasApagadas.IsForeignKey = False
            colvarFk_AlunoFaltasNotasApagadas.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_AlunoFaltasNotasApagadas)
            
            Dim colvarFk_MatrizCurricular As New TableSchema.TableColumn(schemaTable)
            ' Index 2; same nullable-integer handling as index 1.
            colvarFk_MatrizCurricular.ColumnName = "FK_MatrizCurricular"
            colvarFk_MatrizCurricular.DataType = DbType.Int32
            colvarFk_MatrizCurricular.MaxLength = 0
            colvarFk_MatrizCurricular.AutoIncrement = False
            colvarFk_MatrizCurricular.IsNullable = True
            colvarFk_MatrizCurricular.IsPrimaryKey = False
            colvarFk_MatrizCurricular.IsForeignKey = False
            colvarFk_MatrizCurricular.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_MatrizCurricular)
            
            Dim colvarNomeTurma As New TableSchema.TableColumn(schemaTable)
            ' Index 3, the only text column allowing 255 characters; every other text column is
            ' capped at 50. AnsiString is a non-Unicode string type.
            colvarNomeTurma.ColumnName = "NomeTurma"
            colvarNomeTurma.DataType = DbType.AnsiString
            colvarNomeTurma.MaxLength = 255
            colvarNomeTurma.AutoIncrement = False
            colvarNomeTurma.IsNullable = True
            colvarNomeTurma.IsPrimaryKey = False
            colvarNomeTurma.IsForeignKey = False
            colvarNomeTurma.IsReadOnly = False
            schemaTable.Columns.Add(colvarNomeTurma)
            
            Dim colvarFk_Ano As New TableSchema.TableColumn(schemaTable)
            ' Index 4; FK_TempoLectivo and FK_TipoFalta follow at 5 and 6 with identical
            ' nullable-integer settings.
            colvarFk_Ano.ColumnName = "FK_Ano"
            colvarFk_Ano.DataType = DbType.Int32
            colvarFk_Ano.MaxLength = 0
            colvarFk_Ano.AutoIncrement = False
            colvarFk_Ano.IsNullable = True
            colvarFk_Ano.IsPrimaryKey = False
            colvarFk_Ano.IsForeignKey = False
            colvarFk_Ano.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Ano)
            
            Dim colvarFk_TempoLectivo As New TableSchema.TableColumn(schemaTable)
            colvarFk_TempoLectivo.ColumnName = "FK_TempoLectivo"
            colvarFk_TempoLectivo.DataType = DbType.Int32
            colvarFk_TempoLectivo.MaxLength = 0
            colvarFk_TempoLectivo.AutoIncrement = False
            colvarFk_TempoLectivo.IsNullable = True
            colvarFk_TempoLectivo.IsPrimaryKey = False
            colvarFk_TempoLectivo.IsForeignKey = False
            colvarFk_TempoLectivo.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_TempoLectivo)
            
            Dim colvarFk_TipoFalta As New TableSchema.TableColumn(schemaTable)
            colvarFk_TipoFalta.ColumnName = "FK_TipoFalta"
            colvarFk_TipoFalta.DataType = DbType.Int32
            colvarFk_TipoFalta.MaxLength = 0
            colvarFk_TipoFalta.AutoIncrement = False
            colvarFk_TipoFalta.IsNullable = True
            colvarFk_TipoFalta.IsPrimaryKey = False
            colvarFk_TipoFalta.IsForeignKey = False
            colvarFk_TipoFalta.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_TipoFalta)
            
            Dim colvarData As New TableSchema.TableColumn(schemaTable)
            ' Index 7, a nullable DateTime. Its property returns 1 January 1900 when null, which
            ' is also the value DataHasValue writes when set to True on a null column.
            colvarData.ColumnName = "Data"
            colvarData.DataType = DbType.DateTime
            colvarData.MaxLength = 0
            colvarData.AutoIncrement = False
            colvarData.IsNullable = True
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schemaTable.Columns.Add(colvarData)
            
            Dim colvarCreatedOnMFalta As New TableSchema.TableColumn(schemaTable)
            ' Indexes 8 to 11 hold a second created/modified pair with the MFalta suffix, kept
            ' apart from the plain CreatedOn, CreatedBy, ModifiedOn and ModifiedBy at 12 to 15.
            ' Insert and Update write both sets, each from its own argument.
            colvarCreatedOnMFalta.ColumnName = "CreatedOnMFalta"
            colvarCreatedOnMFalta.DataType = DbType.DateTime
            colvarCreatedOnMFalta.MaxLength = 0
            colvarCreatedOnMFalta.AutoIncrement = False
            colvarCreatedOnMFalta.IsNullable = True
            colvarCreatedOnMFalta.IsPrimaryKey = False
            colvarCreatedOnMFalta.IsForeignKey = False
            colvarCreatedOnMFalta.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOnMFalta)
            
            Dim colvarCreatedByMFalta As New TableSchema.TableColumn(schemaTable)
            colvarCreatedByMFalta.ColumnName = "CreatedByMFalta"
            colvarCreatedByMFalta.DataType = DbType.AnsiString
            colvarCreatedByMFalta.MaxLength = 50
            colvarCreatedByMFalta.AutoIncrement = False
            colvarCreatedByMFalta.IsNullable = True
            colvarCreatedByMFalta.IsPrimaryKey = False
            colvarCreatedByMFalta.IsForeignKey = False
            colvarCreatedByMFalta.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedByMFalta)
            
            Dim colvarModifiedOnMFalta As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOnMFalta.ColumnName = "ModifiedOnMFalta"
            colvarModifiedOnMFalta.DataType = DbType.DateTime
            colvarModifiedOnMFalta.MaxLength = 0
            colvarModifiedOnMFalta.AutoIncrement = False
            colvarModifiedOnMFalta.IsNullable = True
            colvarModifiedOnMFalta.IsPrimaryKey = False
            colvarModifiedOnMFalta.IsForeignKey = False
            colvarModifiedOnMFalta.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOnMFalta)
            
            Dim colvarModifiedByMFalta As New TableSchema.TableColumn(schemaTable)
            colvarModifiedByMFalta.ColumnName = "ModifiedByMFalta"
            colvarModifiedByMFalta.DataType = DbType.AnsiString
            colvarModifiedByMFalta.MaxLength = 50
            colvarModifiedByMFalta.AutoIncrement = False
            colvarModifiedByMFalta.IsNullable = True
            colvarModifiedByMFalta.IsPrimaryKey = False
            colvarModifiedByMFalta.IsForeignKey = False
            colvarModifiedByMFalta.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedByMFalta)
            
            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            ' Index 12. The audit columns are ordinary nullable columns in this schema, with no
            ' read-only flag.
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)
            
            Dim colvarHoraInicio As New TableSchema.TableColumn(schemaTable)
            ' Index 16, with HoraTermo at 17. Both hold times as text of up to 50 characters
            ' rather than DateTime, so the schema enforces no time format.
            colvarHoraInicio.ColumnName = "HoraInicio"
            colvarHoraInicio.DataType = DbType.AnsiString
            colvarHoraInicio.MaxLength = 50
            colvarHoraInicio.AutoIncrement = False
            colvarHoraInicio.IsNullable = True
            colvarHoraInicio.IsPrimaryKey = False
            colvarHoraInicio.IsForeignKey = False
            colvarHoraInicio.IsReadOnly = False
            schemaTable.Columns.Add(colvarHoraInicio)
            
            Dim colvarHoraTermo As New TableSchema.TableColumn(schemaTable)
            colvarHoraTermo.ColumnName = "HoraTermo"
            colvarHoraTermo.DataType = DbType.AnsiString
            colvarHoraTermo.MaxLength = 50
            colvarHoraTermo.AutoIncrement = False
            colvarHoraTermo.IsNullable = True
            colvarHoraTermo.IsPrimaryKey = False
            colvarHoraTermo.IsForeignKey = False
            colvarHoraTermo.IsReadOnly = False
            schemaTable.Columns.Add(colvarHoraTermo)
            
            Dim colvarFk_MotivoJustificacaoFalta As New TableSchema.TableColumn(schemaTable)
            ' Index 18, the last column. Its ColumnName must stay equal to
            ' Columns.Fk_MotivoJustificacaoFalta, or the property would address a column the
            ' schema does not define.
            colvarFk_MotivoJustificacaoFalta.ColumnName = "FK_MotivoJustificacaoFalta"
            colvarFk_MotivoJustificacaoFalta.DataType = DbType.Int32
            colvarFk_MotivoJustificacaoFalta.MaxLength = 0
            colvarFk_MotivoJustificacaoFalta.AutoIncrement = False
            colvarFk_MotivoJustificacaoFalta.IsNullable = True
            colvarFk_MotivoJustificacaoFalta.IsPrimaryKey = False
            colvarFk_MotivoJustificacaoFalta.IsForeignKey = False
            colvarFk_MotivoJustificacaoFalta.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_MotivoJustificacaoFalta)
            
            ' Storing the built table in BaseSchema is what later lets the Schema getter return it
            ' without rebuilding.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_MatriculaFaltasApagadas", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Returns a Query bound to this table; reading Schema here builds the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    ''' <summary>
    ''' Gets or sets the Pk_MatriculaFaltasApagadas column value
    ''' </summary>
    ''' <value>System.Int32</value>
    <XmlAttribute("Pk_MatriculaFaltasApagadas")> _
    Public Property Pk_MatriculaFaltasApagadas() As Integer
        Get
            ' Read as a plain Integer with no null fallback, because the key column is declared
            ' non-nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaFaltasApagadas)
        End Get
        Set(ByVal value As Integer)
            ' Setting the key is how Update targets an existing row; Insert leaves it to the
            ' database.
            SetColumnValue(Columns.Pk_MatriculaFaltasApagadas, value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Fk_AlunoFaltasNotasApagadas column value
    ''' </summary>
    ''' <value>System.Int32</value>
    <XmlAttribute("Fk_AlunoFaltasNotasApagadas")> _
    Public Property Fk_AlunoFaltasNotasApagadas() As Integer
        Get
            ' Read as Integer? and coalesced, so a null column yields 0. The setter takes a
            ' non-nullable Integer, so this property alone can never write null.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_AlunoFaltasNotasApagadas), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_AlunoFaltasNotasApagadas, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Determines if the Fk_AlunoFaltasNotasApagadas has been set (has a value that is not DBNull or Nothing)
    ''' </summary>
    ''' <value>System.Boolean</value>
    <XmlIgnore()>
    Public Property Fk_AlunoFaltasNotasApagadasHasValue() As Boolean
        Get
            ' True only when the column holds a non-null value; the If(..., True, False) just
            ' passes HasValue through.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_AlunoFaltasNotasApagadas).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Setter rules: False clears the column to Nothing; True on a null column writes 0;
            ' True on a column that already has a value leaves it alone. Example: with 7 stored,
            ' setting True keeps 7, and setting False makes the column null, after which the
            ' getter returns 0.
            Dim hasVal As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_AlunoFaltasNotasApagadas).HasValue
            If Not value Then
                SetColumnValue(Columns.Fk_AlunoFaltasNotasApagadas, Nothing)
            ElseIf value And Not hasVal Then
                SetColumnValue(Columns.Fk_AlunoFaltasNotasApagadas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Fk_MatrizCurricular column value
    ''' </summary>
    ''' <value>System.Int32</value>
    <XmlAttribute("Fk_MatrizCurricular")> _
    Public Property Fk_MatrizCurricular() As Integer
        Get
            ' A null FK_MatrizCurricular reads as 0, following the same coalescing as
            ' Fk_AlunoFaltasNotasApagadas.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_MatrizCurricular), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_MatrizCurricular, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Determines if the Fk_MatrizCurricular has been set (has a value that is not DBNull or Nothing)
    ''' </summary>
    ''' <value>System.Boolean</value>
    <XmlIgnore()>
    Public Property Fk_MatrizCurricularHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_MatrizCurricular).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way setter as Fk_AlunoFaltasNotasApagadasHasValue: False nulls, True on
            ' null writes 0, and True on a value keeps it.
            Dim hasVal As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_MatrizCurricular).HasValue
            If Not value Then
                SetColumnValue(Columns.Fk_MatrizCurricular, Nothing)
            ElseIf value And Not hasVal Then
                SetColumnValue(Columns.Fk_MatrizCurricular, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the NomeTurma column value
    ''' </summary>
    ''' <value>System.String</value>
    <XmlAttribute("NomeTurma")> _
    Public Property NomeTurma() As String
        Get
            ' String columns get no substituted default and no HasValue companion, so whatever
            ' GetColumnValue returns for this column reaches the caller unchanged.
            Return GetColumnValue(Of String)(Columns.NomeTurma)
        End Get
        Set(ByVal value As String)
            ' No length check happens here; the schema allows 255 characters.
            SetColumnValue(Columns.NomeTurma, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Gets or sets the Fk_Ano column value
    ''' </summary>
    ''' <value>System.Int32</value>
    <XmlAttribute("Fk_Ano")> _
    Public Property Fk_Ano() As Integer
        Get
            ' A null FK_Ano reads as 0.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Ano), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Ano, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Determines if the Fk_Ano has been set (has a value that is not DBNull or Nothing)
    ''' </summary>
    ''' <value>System.Boolean</value>
    <XmlIgnore()>
    Public Property Fk_AnoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Ano).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False nulls FK_Ano; True writes 0 only if the column was null.
            Dim hasVal As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_Ano).HasValue
            If Not value Then
                SetColumnValue(Columns.Fk_Ano, Nothing)
            ElseIf value And Not hasVal Then
                SetColumnValue(Columns.Fk_Ano, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Fk_TempoLectivo column value
    ''' </summary>
    ''' <value>System.Int32</value>
    <XmlAttribute("Fk_TempoLectivo")> _
    Public Property Fk_TempoLectivo() As Integer
        Get
            ' A null FK_TempoLectivo reads as 0.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivo), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TempoLectivo, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Determines if the Fk_TempoLectivo has been set (has a value that is not DBNull or Nothing)
    ''' </summary>
    ''' <value>System.Boolean</value>
    <XmlIgnore()>
    Public Property Fk_TempoLectivoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivo).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False nulls FK_TempoLectivo; True writes 0 only if the column was null.
            Dim hasVal As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivo).HasValue
            If Not value Then
                SetColumnValue(Columns.Fk_TempoLectivo, Nothing)
            ElseIf value And Not hasVal Then
                SetColumnValue(Columns.Fk_TempoLectivo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Fk_TipoFalta column value
    ''' </summary>
    ''' <value>System.Int32</value>
    <XmlAttribute("Fk_TipoFalta")> _
    Public Property Fk_TipoFalta() As Integer
        Get
            ' A null FK_TipoFalta reads as 0.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_TipoFalta), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TipoFalta, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Determines if the Fk_TipoFalta has been set (has a value that is not DBNull or Nothing)
    ''' </summary>
    ''' <value>System.Boolean</value>
    <XmlIgnore()>
    Public Property Fk_TipoFaltaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_TipoFalta).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False nulls FK_TipoFalta; True writes 0 only if the column was null.
            Dim hasVal As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_TipoFalta).HasValue
            If Not value Then
                SetColumnValue(Columns.Fk_TipoFalta, Nothing)
            ElseIf value And Not hasVal Then
                SetColumnValue(Columns.Fk_TipoFalta, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Data column value
    ''' </summary>
    ''' <value>System.DateTime</value>
    <XmlAttribute("Data")> _
    Public Property Data() As DateTime
        Get
            ' A null Data reads as 1 January 1900. Because the setter stores whatever it is given,
            ' reading this property and assigning the result back turns a null column into a
            ' stored 1900-01-01 date.
            Return If(GetColumnValue(Of DateTime?)(Columns.Data), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Determines if the Data has been set (has a value that is not DBNull or Nothing)
    ''' </summary>
    ''' <value>System.Boolean</value>
    <XmlIgnore()>
    Public Property DataHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.Data).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null Data writes 1900-01-01, so the getter's result does not
            ' change but DataHasValue becomes True. Setting False stores Nothing.
            Dim hasVal As Boolean = GetColumnValue(Of DateTime?)(Columns.Data).HasValue
            If Not value Then
                SetColumnValue(Columns.Data, Nothing)
            ElseIf value And Not hasVal Then
                SetColumnValue(Columns.Data, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the CreatedOnMFalta column value
    ''' </summary>
    ''' <value>System.DateTime</value>
    <XmlAttribute("CreatedOnMFalta")> _
    Public Property CreatedOnMFalta() As DateTime
        Get
            ' Same 1900-01-01 fallback for a null CreatedOnMFalta.
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOnMFalta), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOnMFalta, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Determines if the CreatedOnMFalta has been set (has a value that is not DBNull or Nothing)
    ''' </summary>
    ''' <value>System.Boolean</value>
    <XmlIgnore()>
    Public Property CreatedOnMFaltaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOnMFalta).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False nulls CreatedOnMFalta; True writes 1900-01-01 only if it was null.
            Dim hasVal As Boolean = GetColumnValue(Of DateTime?)(Columns.CreatedOnMFalta).HasValue
            If Not value Then
                SetColumnValue(Columns.CreatedOnMFalta, Nothing)
            ElseIf value And Not hasVal Then
                SetColumnValue(Columns.CreatedOnMFalta, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the CreatedByMFalta column value
    ''' </summary>
    ''' <value>System.String</value>
    <XmlAttribute("CreatedByMFalta")> _
    Public Property CreatedByMFalta() As String
        Get
            ' Text up to 50 characters in the schema; returned as read, with no default.
            Return GetColumnValue(Of String)(Columns.CreatedByMFalta)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedByMFalta, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Gets or sets the ModifiedOnMFalta column value
    ''' </summary>
    ''' <value>System.DateTime</value>
    <XmlAttribute("ModifiedOnMFalta")> _
    Public Property ModifiedOnMFalta() As DateTime
        Get
            ' Same 1900-01-01 fallback for a null ModifiedOnMFalta.
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOnMFalta), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOnMFalta, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Determines if the ModifiedOnMFalta has been set (has a value that is not DBNull or Nothing)
    ''' </summary>
    ''' <value>System.Boolean</value>
    <XmlIgnore()>
    Public Property ModifiedOnMFaltaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOnMFalta).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False nulls ModifiedOnMFalta; True writes 1900-01-01 only if it was null.
            Dim hasVal As Boolean = GetColumnValue(Of DateTime?)(Columns.ModifiedOnMFalta).HasValue
            If Not value Then
                SetColumnValue(Columns.ModifiedOnMFalta, Nothing)
            ElseIf value And Not hasVal Then
                SetColumnValue(Columns.ModifiedOnMFalta, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the ModifiedByMFalta column value
    ''' </summary>
    ''' <value>System.String</value>
    <XmlAttribute("ModifiedByMFalta")> _
    Public Property ModifiedByMFalta() As String
        Get
            ' Text up to 50 characters; returned as read.
            Return GetColumnValue(Of String)(Columns.ModifiedByMFalta)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedByMFalta, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Gets or sets the CreatedOn column value
    ''' </summary>
    ''' <value>System.DateTime</value>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' Same 1900-01-01 fallback for a null CreatedOn.
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Determines if the CreatedOn has been set (has a value that is not DBNull or Nothing)
    ''' </summary>
    ''' <value>System.Boolean</value>
    <XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False nulls CreatedOn; True writes 1900-01-01 only if it was null.
            Dim hasVal As Boolean = GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not hasVal Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the CreatedBy column value
    ''' </summary>
    ''' <value>System.String</value>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Text up to 50 characters; returned as read.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Gets or sets the ModifiedOn column value
    ''' </summary>
    ''' <value>System.DateTime</value>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Same 1900-01-01 fallback for a null ModifiedOn.
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Determines if the ModifiedOn has been set (has a value that is not DBNull or Nothing)
    ''' </summary>
    ''' <value>System.Boolean</value>
    <XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False nulls ModifiedOn; True writes 1900-01-01 only if it was null.
            Dim hasVal As Boolean = GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not hasVal Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the ModifiedBy column value
    ''' </summary>
    ''' <value>System.String</value>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' Text up to 50 characters; returned as read.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Gets or sets the HoraInicio column value
    ''' </summary>
    ''' <value>System.String</value>
    <XmlAttribute("HoraInicio")> _
    Public Property HoraInicio() As String
        Get
            ' Time kept as free text; whatever string is stored comes back unparsed.
            Return GetColumnValue(Of String)(Columns.HoraInicio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraInicio, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Gets or sets the HoraTermo column value
    ''' </summary>
    ''' <value>System.String</value>
    <XmlAttribute("HoraTermo")> _
    Public Property HoraTermo() As String
        Get
            ' Same free-text handling as HoraInicio.
            Return GetColumnValue(Of String)(Columns.HoraTermo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraTermo, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Gets or sets the Fk_MotivoJustificacaoFalta column value
    ''' </summary>
    ''' <value>System.Int32</value>
    <XmlAttribute("Fk_MotivoJustificacaoFalta")> _
    Public Property Fk_MotivoJustificacaoFalta() As Integer
        Get
            ' A null FK_MotivoJustificacaoFalta reads as 0.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_MotivoJustificacaoFalta), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_MotivoJustificacaoFalta, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Determines if the Fk_MotivoJustificacaoFalta has been set (has a value that is not DBNull or Nothing)
    ''' </summary>
    ''' <value>System.Boolean</value>
    <XmlIgnore()>
    Public Property Fk_MotivoJustificacaoFaltaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_MotivoJustificacaoFalta).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False nulls FK_MotivoJustificacaoFalta; True writes 0 only if the column was null.
            Dim hasVal As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_MotivoJustificacaoFalta).HasValue
            If Not value Then
                SetColumnValue(Columns.Fk_MotivoJustificacaoFalta, Nothing)
            ElseIf value And Not hasVal Then
                SetColumnValue(Columns.Fk_MotivoJustificacaoFalta, 0)
            End If
        End Set
    End Property
    
    '/ <summary>
    '/ Inserts a record, can be used with the Object Query Builder
    '/ </summary>
    Public Shared Sub Insert(varFk_AlunoFaltasNotasApagadas As Integer,varFk_MatrizCurricular As Integer,varNomeTurma As String,varFk_Ano As Integer,varFk_TempoLectivo As Integer,varFk_TipoFalta As Integer,varData As DateTime,varCreatedOnMFalta As DateTime,varCreatedByMFalta As String,varModifiedOnMFalta As DateTime,varModifiedByMFalta As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varHoraInicio As String,varHoraTermo As String,varFk_MotivoJustificacaoFalta As Integer) 
        ' The parameterless constructor gives a defaulted row marked new, so the Save below
        ' inserts it. The key is not assigned because the database generates it.
        Dim item As New MatriculaFaltasApagada()
        
        ' All parameters are non-nullable value types or strings, so every integer and date column
        ' gets a concrete value, and an inserted row never has null in them. Null in those columns
        ' can only be written through an instance's HasValue setters.
        item.Fk_AlunoFaltasNotasApagadas = varFk_AlunoFaltasNotasApagadas
        item.Fk_MatrizCurricular = varFk_MatrizCurricular
        item.NomeTurma = varNomeTurma
        item.Fk_Ano = varFk_Ano
        item.Fk_TempoLectivo = varFk_TempoLectivo
        item.Fk_TipoFalta = varFk_TipoFalta
        item.Data = varData
        item.CreatedOnMFalta = varCreatedOnMFalta
        item.CreatedByMFalta = varCreatedByMFalta
        item.ModifiedOnMFalta = varModifiedOnMFalta
        item.ModifiedByMFalta = varModifiedByMFalta
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.HoraInicio = varHoraInicio
        item.HoraTermo = varHoraTermo
        item.Fk_MotivoJustificacaoFalta = varFk_MotivoJustificacaoFalta
    
    ' HttpContext.Current is Nothing outside a web request. Inside one, the request user's name is
    ' passed to Save; otherwise the current thread principal's name is used.
    If System.Web.HttpContext.Current IsNot Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    Else 
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End If
    End Sub

    '/ <summary>
    '/ Updates a record, can be used with the Object Query Builder
    '/ </summary>
    Public Shared Sub Update(varPk_MatriculaFaltasApagadas As Integer,varFk_AlunoFaltasNotasApagadas As Integer,varFk_MatrizCurricular As Integer,varNomeTurma As String,varFk_Ano As Integer,varFk_TempoLectivo As Integer,varFk_TipoFalta As Integer,varData As DateTime,varCreatedOnMFalta As DateTime,varCreatedByMFalta As String,varModifiedOnMFalta As DateTime,varModifiedByMFalta As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varHoraInicio As String,varHoraTermo As String,varFk_MotivoJustificacaoFalta As Integer) 
        ' Builds a fresh object instead of loading the row, so no read happens first. Every
        ' column, including both sets of audit columns, is overwritten from the arguments.
        Dim item As New MatriculaFaltasApagada()
        
        ' The key chosen here decides which existing row the save below changes.
        item.Pk_MatriculaFaltasApagadas = varPk_MatriculaFaltasApagadas
        
        item.Fk_AlunoFaltasNotasApagadas = varFk_AlunoFaltasNotasApagadas
        
        item.Fk_MatrizCurricular = varFk_MatrizCurricular
        
        item.NomeTurma = varNomeTurma
        
        item.Fk_Ano = varFk_Ano
        
        item.Fk_TempoLectivo = varFk_TempoLectivo
        
        item.Fk_TipoFalta = varFk_TipoFalta
        
        item.Data = varData
        
        item.CreatedOnMFalta = varCreatedOnMFalta
        
        item.CreatedByMFalta = varCreatedByMFalta
        
        item.ModifiedOnMFalta = varModifiedOnMFalta
        
        item.ModifiedByMFalta = varModifiedByMFalta
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.HoraInicio = varHoraInicio
        
        item.HoraTermo = varHoraTermo
        
        item.Fk_MotivoJustificacaoFalta = varFk_MotivoJustificacaoFalta
        
        ' Clearing IsNew after the assignments makes Save treat the object as an existing row with
        ' this key. Without it, the object would stay marked new from its constructor.
        item.IsNew = False
    ' Same user-name choice as in Insert: the web request user if present, else the thread
    ' principal.
    If System.Web.HttpContext.Current IsNot Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    Else 
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End If
    End Sub

#Region "Typed Columns"
    ''' <summary>
    ''' Positional lookup: index 0 is the first column added in GetTableSchema, and each accessor
    ''' below depends on that order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MatriculaFaltasApagadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AlunoFaltasNotasApagadasColumn() As TableSchema.TableColumn
        Get
            ' Index 1 matches FK_AlunoFaltasNotasApagadas, the second column added.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MatrizCurricularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NomeTurmaColumn() As TableSchema.TableColumn
        Get
            ' Index 3 matches NomeTurma, the fourth column added.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TempoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            ' Index 7 matches Data, the eighth column added.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnMFaltaColumn() As TableSchema.TableColumn
        Get
            ' Index 8 begins the MFalta audit columns; the plain audit columns follow at 12 to 15.
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByMFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnMFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByMFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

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

    Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
        Get
            ' Index 16 matches HoraInicio; HoraTermo follows at 17.
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MotivoJustificacaoFaltaColumn() As TableSchema.TableColumn
        Get
            ' Index 18 is the 19th and last column; a column appended in GetTableSchema would take
            ' index 19.
            Return Schema.Columns(18)
        End Get
    End Property
#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names as shared strings. The value properties use them with
    ''' GetColumnValue and SetColumnValue, and they suit the column/value constructor. Each string
    ''' must equal the ColumnName given in GetTableSchema. They are assignable Shared fields rather
    ''' than constants, so reassigning one would change the column used by every instance.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' The member is spelled Pk_ but the string is "PK_", following the schema's ColumnName
        ''' rather than the property name; the FK_ entries below do the same.
        ''' </summary>
        Public Shared Pk_MatriculaFaltasApagadas As String = "PK_MatriculaFaltasApagadas"
        Public Shared Fk_AlunoFaltasNotasApagadas As String = "FK_AlunoFaltasNotasApagadas"
        Public Shared Fk_MatrizCurricular As String = "FK_MatrizCurricular"
        Public Shared NomeTurma As String = "NomeTurma"
        Public Shared Fk_Ano As String = "FK_Ano"
        Public Shared Fk_TempoLectivo As String = "FK_TempoLectivo"
        Public Shared Fk_TipoFalta As String = "FK_TipoFalta"
        ''' <summary>
        ''' The plain names here match the schema exactly, with no prefix difference.
        ''' </summary>
        Public Shared Data As String = "Data"
        Public Shared CreatedOnMFalta As String = "CreatedOnMFalta"
        Public Shared CreatedByMFalta As String = "CreatedByMFalta"
        Public Shared ModifiedOnMFalta As String = "ModifiedOnMFalta"
        Public Shared ModifiedByMFalta As String = "ModifiedByMFalta"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraTermo As String = "HoraTermo"
        ''' <summary>
        ''' The last entry, pairing with index 18 in the schema.
        ''' </summary>
        Public Shared Fk_MotivoJustificacaoFalta As String = "FK_MotivoJustificacaoFalta"
    End Structure
#End Region
End Class
End Namespace
