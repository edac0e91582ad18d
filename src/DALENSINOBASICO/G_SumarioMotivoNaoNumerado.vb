' Maps one database table to an active-record class whose column values are read and written
' through the base record's column store, and adds a list class that can drop items locally by
' property value. The shared schema is built once on first use and registered with the named
' provider, and every constructor, typed property, query and column accessor then reads that same
' schema. Shared Insert and Update fill a fresh record from arguments and save it under the
' current web or thread user. A list filters its own items against its where conditions, using
' reflection to read each property.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
#Region " Partial Class "

<System.Serializable()> _
Partial Public Class SumarioFaltaApoioIndividual
    Inherits ActiveRecord(Of SumarioFaltaApoioIndividual)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record. The schema is set before defaults so that SetDefaults has column
    ''' definitions to work from, and MarkNew makes the next Save insert rather than update.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When the flag is False, no default values are applied at all, so columns stay unset until
    ''' assigned. When it is True, ForceDefaults supplies them. Either way the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps SetDefaults so the constructors share one call point for applying defaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied first and then overwritten by the loaded row. The record is not marked
    ''' new, so after a successful load a Save goes out as an update.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the record whose column, named by its database name (see Columns), equals the given
    ''' value. As with the key constructor, defaults are applied before the load replaces them.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Every constructor calls this first, so the shared schema exists before any column value is
    ''' read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazy accessor. If the base schema has not been set yet, it is built on demand, so callers
    ''' such as CreateQuery and the typed column properties can use Schema without constructing a
    ''' record first.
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
    ''' Runs its body only while the schema is not yet initialised, so repeated constructor calls do
    ''' not rebuild or re-register it. Columns are added in a fixed order, and that order is what
    ''' the index-based column accessors further down depend on.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("A_SumarioFaltaApoioIndividual", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' The collection starts empty on each build. Every column below is appended to it in
            ' turn, giving positions 0 through 13.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Tables built here are qualified with the dbo schema owner when SubSonic writes SQL
            ' against them.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_SumarioFaltaApoioIndividual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_SumarioFaltaApoioIndividual.ColumnName = "PK_SumarioFaltaApoioIndividual"
            colvarPk_SumarioFaltaApoioIndividual.DataType = DbType.Int32
            colvarPk_SumarioFaltaApoioIndividual.MaxLength = 0
            ' The key is generated by the database, so Insert never sets it. Only Update assigns
            ' it, to say which row to overwrite.
            colvarPk_SumarioFaltaApoioIndividual.AutoIncrement = True
            colvarPk_SumarioFaltaApoioIndividual.IsNullable = False
            colvarPk_SumarioFaltaApoioIndividual.IsPrimaryKey = True
            colvarPk_SumarioFaltaApoioIndividual.IsForeignKey = False
            colvarPk_SumarioFaltaApoioIndividual.IsReadOnly = False
            schema.Columns.Add(colvarPk_SumarioFaltaApoioIndividual)

            Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Aluno.ColumnName = "FK_Aluno"
            colvarFk_Aluno.DataType = DbType.Int32
            colvarFk_Aluno.MaxLength = 0
            colvarFk_Aluno.AutoIncrement = False
            colvarFk_Aluno.IsNullable = False
            colvarFk_Aluno.IsPrimaryKey = False
            ' As on every column here, IsForeignKey is False, so the library records no
            ' relationship for this column even though its name suggests one.
            colvarFk_Aluno.IsForeignKey = False
            colvarFk_Aluno.IsReadOnly = False
            schema.Columns.Add(colvarFk_Aluno)

            Dim colvarFk_TipoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_TipoFalta.ColumnName = "FK_TipoFalta"
            colvarFk_TipoFalta.DataType = DbType.Int32
            colvarFk_TipoFalta.MaxLength = 0
            colvarFk_TipoFalta.AutoIncrement = False
            colvarFk_TipoFalta.IsNullable = False
            colvarFk_TipoFalta.IsPrimaryKey = False
            colvarFk_TipoFalta.IsForeignKey = False
            colvarFk_TipoFalta.IsReadOnly = False
            schema.Columns.Add(colvarFk_TipoFalta)

            Dim colvarFk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Disciplina.ColumnName = "FK_Disciplina"
            colvarFk_Disciplina.DataType = DbType.Int32
            colvarFk_Disciplina.MaxLength = 0
            colvarFk_Disciplina.AutoIncrement = False
            colvarFk_Disciplina.IsNullable = False
            colvarFk_Disciplina.IsPrimaryKey = False
            colvarFk_Disciplina.IsForeignKey = False
            colvarFk_Disciplina.IsReadOnly = False
            schema.Columns.Add(colvarFk_Disciplina)

            Dim colvarFk_TempoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_TempoLectivo.ColumnName = "FK_TempoLectivo"
            colvarFk_TempoLectivo.DataType = DbType.Int32
            colvarFk_TempoLectivo.MaxLength = 0
            colvarFk_TempoLectivo.AutoIncrement = False
            colvarFk_TempoLectivo.IsNullable = False
            colvarFk_TempoLectivo.IsPrimaryKey = False
            colvarFk_TempoLectivo.IsForeignKey = False
            colvarFk_TempoLectivo.IsReadOnly = False
            schema.Columns.Add(colvarFk_TempoLectivo)

            Dim colvarDataFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataFalta.ColumnName = "DataFalta"
            colvarDataFalta.DataType = DbType.DateTime
            colvarDataFalta.MaxLength = 0
            colvarDataFalta.AutoIncrement = False
            ' DataFalta is non-nullable and typed as a date, so its property reads a plain Date
            ' with no null fallback, unlike CreatedOn and ModifiedOn.
            colvarDataFalta.IsNullable = False
            colvarDataFalta.IsPrimaryKey = False
            colvarDataFalta.IsForeignKey = False
            colvarDataFalta.IsReadOnly = False
            schema.Columns.Add(colvarDataFalta)

            Dim colvarFk_SumarioApoio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_SumarioApoio.ColumnName = "FK_SumarioApoio"
            colvarFk_SumarioApoio.DataType = DbType.Int32
            colvarFk_SumarioApoio.MaxLength = 0
            colvarFk_SumarioApoio.AutoIncrement = False
            colvarFk_SumarioApoio.IsNullable = False
            colvarFk_SumarioApoio.IsPrimaryKey = False
            colvarFk_SumarioApoio.IsForeignKey = False
            colvarFk_SumarioApoio.IsReadOnly = False
            schema.Columns.Add(colvarFk_SumarioApoio)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            ' From here the audit columns and the two time-of-day text columns are nullable. Only
            ' the two date audit columns and FK_MotivoJustificacaoFalta get a HasValue companion
            ' property, because only they map to value types.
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

            Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHoraInicio.ColumnName = "HoraInicio"
            ' The start and end times are stored as text of up to 50 characters, not as dates, so
            ' no time parsing or validation happens in this class.
            colvarHoraInicio.DataType = DbType.AnsiString
            colvarHoraInicio.MaxLength = 50
            colvarHoraInicio.AutoIncrement = False
            colvarHoraInicio.IsNullable = True
            colvarHoraInicio.IsPrimaryKey = False
            colvarHoraInicio.IsForeignKey = False
            colvarHoraInicio.IsReadOnly = False
            schema.Columns.Add(colvarHoraInicio)

            Dim colvarHoraTermo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHoraTermo.ColumnName = "HoraTermo"
            colvarHoraTermo.DataType = DbType.AnsiString
            colvarHoraTermo.MaxLength = 50
            colvarHoraTermo.AutoIncrement = False
            colvarHoraTermo.IsNullable = True
            colvarHoraTermo.IsPrimaryKey = False
            colvarHoraTermo.IsForeignKey = False
            colvarHoraTermo.IsReadOnly = False
            schema.Columns.Add(colvarHoraTermo)

            Dim colvarFk_MotivoJustificacaoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_MotivoJustificacaoFalta.ColumnName = "FK_MotivoJustificacaoFalta"
            colvarFk_MotivoJustificacaoFalta.DataType = DbType.Int32
            colvarFk_MotivoJustificacaoFalta.MaxLength = 0
            colvarFk_MotivoJustificacaoFalta.AutoIncrement = False
            colvarFk_MotivoJustificacaoFalta.IsNullable = True
            colvarFk_MotivoJustificacaoFalta.IsPrimaryKey = False
            colvarFk_MotivoJustificacaoFalta.IsForeignKey = False
            colvarFk_MotivoJustificacaoFalta.IsReadOnly = False
            schema.Columns.Add(colvarFk_MotivoJustificacaoFalta)

            ' The schema becomes visible through Schema only once it is fully built, and it is
            ' then added to the provider under the table name so that queries built elsewhere can
            ' look it up by name.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_SumarioFaltaApoioIndividual", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query bound to this table's schema. Going through Schema guarantees the schema is
    ''' built even if no record has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Each mapped property is serialised as an XML attribute named after it, and reads and writes
    ''' go through the base record's column store using the database column names held in Columns.
    ''' </summary>
    <XmlAttribute("Pk_SumarioFaltaApoioIndividual")> _
    Public Property Pk_SumarioFaltaApoioIndividual() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_SumarioFaltaApoioIndividual)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_SumarioFaltaApoioIndividual, value)

        End Set
    End Property

    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Aluno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)

        End Set
    End Property

    <XmlAttribute("Fk_TipoFalta")> _
    Public Property Fk_TipoFalta() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_TipoFalta)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TipoFalta, value)

        End Set
    End Property

    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Disciplina)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Disciplina, value)

        End Set
    End Property

    <XmlAttribute("Fk_TempoLectivo")> _
    Public Property Fk_TempoLectivo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_TempoLectivo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TempoLectivo, value)

        End Set
    End Property

    <XmlAttribute("DataFalta")> _
    Public Property DataFalta() As Date
        Get
            ' Reads the value as a plain Date. The column is declared non-nullable, so no fallback
            ' is supplied here.
            Return GetColumnValue(Of Date)(Columns.DataFalta)
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DataFalta, value)

        End Set
    End Property

    <XmlAttribute("Fk_SumarioApoio")> _
   Public Property Fk_SumarioApoio() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_SumarioApoio)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_SumarioApoio, value)

        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' A missing CreatedOn reads back as a fixed early fallback date rather than Nothing.
            ' Callers that must tell "unset" apart from that date should check CreatedOnHasValue
            ' instead of comparing dates.
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn), New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)

        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML so that serialisation carries only the date itself. This flag exists to
    ''' tell a null column apart from the fallback date the getter returns.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim variable As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            ' Setting False clears the column to Nothing. Setting True fills in the same fallback
            ' date the getter uses, and only when the column is empty, so an existing date is
            ' never overwritten. For example, with CreatedOn null, setting True stores the
            ' fallback date, and the getter then returns that same date.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not variable.HasValue Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)

        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn), New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)

        End Set
    End Property
    ''' <summary>
    ''' Works like CreatedOnHasValue, applied to ModifiedOn: False nulls the column, and True fills
    ''' in the fallback date only when it is empty.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim variable As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not variable.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)

        End Set
    End Property

    <XmlAttribute("HoraInicio")> _
    Public Property HoraInicio() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraInicio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraInicio, value)

        End Set
    End Property

    <XmlAttribute("HoraTermo")> _
    Public Property HoraTermo() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraTermo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraTermo, value)

        End Set
    End Property

    <XmlAttribute("Fk_MotivoJustificacaoFalta")> _
    Public Property Fk_MotivoJustificacaoFalta() As Integer
        Get
            ' A null reason reads back as 0, so a 0 here may mean either a stored 0 or no value.
            ' Fk_MotivoJustificacaoFaltaHasValue separates the two cases.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MotivoJustificacaoFalta), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_MotivoJustificacaoFalta, value)

        End Set
    End Property
    ''' <summary>
    ''' False stores Nothing in the column. True stores 0 only if the column is currently null,
    ''' leaving any existing reason untouched. So for a null column, setting True makes the property
    ''' read 0 with HasValue True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_MotivoJustificacaoFaltaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MotivoJustificacaoFalta).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim variable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MotivoJustificacaoFalta)
            If Not value Then
                SetColumnValue(Columns.Fk_MotivoJustificacaoFalta, Nothing)
            ElseIf value And Not variable.HasValue Then
                SetColumnValue(Columns.Fk_MotivoJustificacaoFalta, 0)
            End If
        End Set
    End Property
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Creates and saves a new row from every non-key column. The primary key is left to the
    ''' database's auto-increment. Nullable columns cannot be left null through this method, because
    ''' every argument is written, including CreatedOn and ModifiedOn as plain dates.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_TipoFalta As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_TempoLectivo As Integer, ByVal varDataFalta As Date, ByVal varFk_SumarioApoio As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varFk_MotivoJustificacaoFalta As Integer)
        ' The parameterless constructor applies defaults and marks the record new, so the Save
        ' below issues an insert.
        Dim item As New SumarioFaltaApoioIndividual()
        item.Fk_Aluno = varFk_Aluno
        item.Fk_TipoFalta = varFk_TipoFalta
        item.Fk_Disciplina = varFk_Disciplina
        item.Fk_TempoLectivo = varFk_TempoLectivo
        item.DataFalta = varDataFalta
        item.Fk_SumarioApoio = varFk_SumarioApoio
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.HoraInicio = varHoraInicio
        item.HoraTermo = varHoraTermo
        item.Fk_MotivoJustificacaoFalta = varFk_MotivoJustificacaoFalta
        ' The saving user's name comes from the web request's user when running inside ASP.NET.
        ' Otherwise it comes from the thread's current principal, so the method also works outside
        ' a web request.
        If Not HttpContext.Current Is Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row identified by the key with all given values. Every column is assigned, so
    ''' fields the caller does not mean to change, such as CreatedOn and CreatedBy, must be passed
    ''' in with their current values or they will be replaced.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_SumarioFaltaApoioIndividual As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_TipoFalta As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_TempoLectivo As Integer, ByVal varDataFalta As Date, ByVal varFk_SumarioApoio As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varFk_MotivoJustificacaoFalta As Integer)
        Dim item As New SumarioFaltaApoioIndividual()
        ' The record is built from scratch rather than loaded, so the key set here is the only
        ' thing that ties it to an existing row.
        item.Pk_SumarioFaltaApoioIndividual = varPk_SumarioFaltaApoioIndividual
        item.Fk_Aluno = varFk_Aluno
        item.Fk_TipoFalta = varFk_TipoFalta
        item.Fk_Disciplina = varFk_Disciplina
        item.Fk_TempoLectivo = varFk_TempoLectivo
        item.DataFalta = varDataFalta
        item.Fk_SumarioApoio = varFk_SumarioApoio
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.HoraInicio = varHoraInicio
        item.HoraTermo = varHoraTermo
        item.Fk_MotivoJustificacaoFalta = varFk_MotivoJustificacaoFalta
        ' Clearing IsNew turns the Save below into an update of the row with the given key instead
        ' of an insert. Without this line, MarkNew from the constructor would cause a new row to
        ' be created.
        item.IsNew = False
        If Not HttpContext.Current Is Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    ''' <summary>
    ''' Returns the column by position. Position 0 matches the first column added in GetTableSchema,
    ''' so reordering those Add calls would make these accessors return the wrong columns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_SumarioFaltaApoioIndividualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TempoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DataFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_SumarioApoioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' HoraInicio was the twelfth column added, so its zero-based index is 11.
    ''' </summary>
    Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    ''' <summary>
    ''' The last column added, at index 13. A new column appended to the schema would take index 14
    ''' and would need its own accessor.
    ''' </summary>
    Public Shared ReadOnly Property Fk_MotivoJustificacaoFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

#End Region

#Region "ColumnNames"

    ''' <summary>
    ''' Holds the database column names that the properties pass to GetColumnValue and
    ''' SetColumnValue. Note the case of the names, such as FK_Aluno against the property Fk_Aluno.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member. This field fills
        ''' that rule, since every other member is shared.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_SumarioFaltaApoioIndividual As String = "PK_SumarioFaltaApoioIndividual"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared Fk_TipoFalta As String = "FK_TipoFalta"
        Public Shared Fk_Disciplina As String = "FK_Disciplina"
        Public Shared Fk_TempoLectivo As String = "FK_TempoLectivo"
        Public Shared DataFalta As String = "DataFalta"
        Public Shared Fk_SumarioApoio As String = "FK_SumarioApoio"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraTermo As String = "HoraTermo"
        Public Shared Fk_MotivoJustificacaoFalta As String = "FK_MotivoJustificacaoFalta"
    End Structure

#End Region


End Class

<System.Serializable()> _
Partial Public Class SumarioMotivoNaoNumeradoCollection
    Inherits ActiveList(Of SumarioMotivoNaoNumerado, SumarioMotivoNaoNumeradoCollection)


#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Starts as an empty list. Items and where conditions are supplied through the inherited
    ''' ActiveList members.
    ''' </summary>
    Public Sub New()
    End Sub
#End Region


#Region " Object Model Mapping"

#Region "Methods"

    ''' <summary>
    ''' Removes, in place, every item that fails any where condition in the inherited list, then
    ''' returns the same list so calls can be chained. It works on items already in memory and does
    ''' not query the database.
    ''' </summary>
    Public Shadows Function Filter() As SumarioMotivoNaoNumeradoCollection
        Dim o As SumarioMotivoNaoNumerado
        ' Walks from the last index down to 0, so removing the current item only shifts items that
        ' have already been checked. For example, with three items, removing the one at index 2
        ' leaves indices 0 and 1 unchanged for the next passes.
        For i As Integer = Me.Count - 1 To 0 Step -1
            o = Me(i)
            ' The conditions are checked one after another. An item is removed as soon as any
            ' single condition fails, so together they act as an AND.
            For Each LoopWhere As Where In wheres
                Dim remove As Boolean = False

                ' The property is found by reflection, using a name equal to the condition's
                ' column name, on the item's runtime type.
                Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(LoopWhere.ColumnName)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(o, Nothing)
                    ' Only equality conditions are evaluated. A condition with any other
                    ' comparison leaves remove False and never causes an item to be dropped.
                    Select Case LoopWhere.Comparison
                        Case Comparison.Equals
                            ' Object.Equals is used so that two Nothing values count as equal, and
                            ' a boxed value compares by value. For example, a property value 3
                            ' against a parameter of 3 keeps the item, while 5 against 3 removes
                            ' it.
                            If Not Object.Equals(value, LoopWhere.ParameterValue) Then remove = True
                    End Select
                End If

                If remove Then
                    Me.Remove(o)
                    ' Once the item has been removed, its remaining conditions are skipped. This
                    ' avoids reading properties of an item that is no longer in the list and
                    ' removing it a second time.
                    Exit For
                End If
            Next
        Next
        ' Returns this same instance, now possibly smaller, rather than a filtered copy.
        Return Me
    End Function

#End Region

#End Region

End Class
#End Region
End Namespace
