' Maps the dbo.M_Matricula table, reached through the data provider named SubSonicProviderEFA,
' onto a SubSonic ActiveRecord class, so each instance is one enrolment row that can be loaded,
' edited and saved. The table definition is built in code and shared by all instances. Every
' constructor, the Schema property and the positional column accessors go through SetSQLProps,
' which builds and registers that definition on first use. Typed properties read and write the row
' through GetColumnValue and SetColumnValue, using the names held in the Columns structure. Each
' nullable non-text column gets a property that returns a fallback value for null, plus a HasValue
' twin that reports or clears the null. Shared Insert and Update helpers fill a fresh instance
' from a full parameter list and save it under the current web or thread user, and a few methods
' follow the Turma, AccaoUfcd and LinhaMatricula links.
Option Strict On
Option Explicit On


Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Web
Imports System.Xml.Serialization


Namespace LorroTix.DALEducacaoFormacaoAdultos

    ''' <summary>
    ''' ActiveRecord class which wraps the M_Matricula table.
    ''' </summary>
    <Serializable()> _
    Public Class Matricula
        Inherits ActiveRecord(Of Matricula)
#Region " Default Settings "

        ''' <summary>
        ''' Creates an unsaved row. The schema is ensured first so that SetDefaults has a table
        ''' definition to work from. SetDefaults then fills the in-memory defaults, and MarkNew
        ''' flags the instance so that Save inserts it rather than updating.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults True, ForceDefaults runs in place of SetDefaults. With False,
        ''' neither default step runs, so the columns start unset, unlike with the parameterless
        ''' constructor. The instance is marked new in both cases.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Used by the parameterless, key and column-value constructors; the Boolean constructor
        ''' calls ForceDefaults instead or skips defaults entirely.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key, Pk_Matricula. Defaults are set before
        ''' LoadByKey runs, so the loaded values are written over them. MarkNew is not called, which
        ''' leaves the loaded row to be saved as an update.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by a single column match rather than by key. columnName should be a real column
        ''' name, such as a value from the Columns structure, as in New
        ''' Matricula(Matricula.Columns.Fk_Aluno, 12).
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region
#Region " Schema and Query Accessor  "

        ''' <summary>
        ''' Called by every constructor and by the Schema getter. It delegates to GetTableSchema,
        ''' whose IsSchemaInitialized check turns every call after the first into a no-op.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub


        ''' <summary>
        ''' Lazily returns the shared table definition: on first access BaseSchema is still Nothing,
        ''' so the schema is built before it is returned. CreateQuery and the ...Column accessors
        ''' rely on this to work before any Matricula has been constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema is Nothing only until GetTableSchema has assigned it, so this branch
                ' runs at most until the first build succeeds.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the table definition once. Later calls see IsSchemaInitialized as True and return
        ''' without touching BaseSchema or the provider registration.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' Everything from here to the registration sits inside this guard, so the column
            ' objects are created once and shared by every instance afterwards.
            If Not IsSchemaInitialized Then
                'Build a new table using our provided settings

                Dim tbl As New TableSchema.Table("M_Matricula", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                ' The table is bound to the SubSonicProviderEFA provider; the same provider name
                ' is used when the finished schema is registered at the end of this block.
                tbl.Columns = New TableSchema.TableColumnCollection
                tbl.SchemaName = "dbo"
                'columns

                Dim colvarPkMatricula As New TableSchema.TableColumn(tbl)
                ' Columns are added in a fixed order, and that order matters: the ...Column
                ' accessors near the end of the class fetch columns by position, with Pk_Matricula
                ' at index 0 and EscalaoASE at index 28. Inserting or reordering a column here
                ' shifts every later index and silently changes what those accessors return.
                With colvarPkMatricula
                    .ColumnName = "Pk_Matricula"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    ' AutoIncrement marks the key as generated by the database. This is why Insert
                    ' never assigns Pk_Matricula, while Update must be given it.
                    .AutoIncrement = True
                    .IsNullable = False
                    .IsPrimaryKey = True
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarPkMatricula)
                End With

                ' Fk_Aluno is required (IsNullable False) but carries no foreign-key metadata.
                ' This class therefore exposes no related-record accessor for it; Fk_Turma is the
                ' only column flagged as a foreign key.
                Dim colvarFkAluno As New TableSchema.TableColumn(tbl)
                With colvarFkAluno
                    .ColumnName = "Fk_Aluno"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = False
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarFkAluno)
                End With

                ' Required integer reference; its property below reads it as a plain Integer with
                ' no null fallback.
                Dim colvarFkTurma As New TableSchema.TableColumn(tbl)
                With colvarFkTurma
                    .ColumnName = "Fk_Turma"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = False
                    .IsPrimaryKey = False
                    .IsForeignKey = True
                    .IsReadOnly = False

                    ' The only ForeignKeyTableName in this table points at M_Turma; the Turma
                    ' property resolves this column through Turma.FetchByID.
                    .ForeignKeyTableName = "M_Turma"
                    tbl.Columns.Add(colvarFkTurma)
                End With

                ' Required ANSI (non-Unicode) text of up to 2000 characters. Nothing in this class
                ' checks that length; oversized values are left for the database to reject.
                Dim colvarAvaliacaoDisciplinaExtra As New TableSchema.TableColumn(tbl)
                With colvarAvaliacaoDisciplinaExtra
                    .ColumnName = "AvaliacaoDisciplinaExtra"
                    .DataType = DbType.AnsiString
                    .MaxLength = 2000
                    .AutoIncrement = False
                    .IsNullable = False
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarAvaliacaoDisciplinaExtra)
                End With

                Dim colvarHorasLeccionadasDisciplinaExtra As New TableSchema.TableColumn(tbl)
                With colvarHorasLeccionadasDisciplinaExtra
                    .ColumnName = "HorasLeccionadasDisciplinaExtra"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = False
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    ' The only column here with a DefaultSetting. The value is the database
                    ' default expression ((0)), kept as text in the schema metadata rather than
                    ' applied by this class directly.
                    .DefaultSetting = "((0))"
                    tbl.Columns.Add(colvarHorasLeccionadasDisciplinaExtra)
                End With

                ' From this column onward every column is nullable. Non-text ones get a
                ' fallback-returning property and a HasValue twin; text ones pass Nothing straight
                ' through.
                Dim colvarInformacoesComInteresse As New TableSchema.TableColumn(tbl)
                With colvarInformacoesComInteresse
                    .ColumnName = "InformacoesComInteresse"
                    .DataType = DbType.AnsiString
                    .MaxLength = 500
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarInformacoesComInteresse)
                End With

                ' Nullable DateTime columns (Data, DataSituacao, DataFinalizacaoCurso, Inicio,
                ' Validade, CreatedOn, ModifiedOn) all read back as New DateTime(1900, 1, 1)
                ' through their properties when the stored value is null.
                Dim colvarData As New TableSchema.TableColumn(tbl)
                With colvarData
                    .ColumnName = "Data"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarData)
                End With

                Dim colvarDataSituacao As New TableSchema.TableColumn(tbl)
                With colvarDataSituacao
                    .ColumnName = "DataSituacao"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarDataSituacao)
                End With

                ' Nullable integer reference with no foreign-key metadata; its property reports
                ' null as 0.
                Dim colvarFkSituacao As New TableSchema.TableColumn(tbl)
                With colvarFkSituacao
                    .ColumnName = "Fk_Situacao"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarFkSituacao)
                End With

                Dim colvarDataFinalizacaoCurso As New TableSchema.TableColumn(tbl)
                With colvarDataFinalizacaoCurso
                    .ColumnName = "DataFinalizacaoCurso"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarDataFinalizacaoCurso)
                End With

                Dim colvarTemComputador As New TableSchema.TableColumn(tbl)
                With colvarTemComputador
                    .ColumnName = "TemComputador"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarTemComputador)
                End With

                Dim colvarTemInternet As New TableSchema.TableColumn(tbl)
                With colvarTemInternet
                    .ColumnName = "TemInternet"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarTemInternet)
                End With

                ' The database column is spelled FK_EncarregadoEduc with a capital K.
                ' Columns.Fk_EncarregadoEduc holds that exact spelling, while the property and its
                ' XML attribute use Fk_EncarregadoEduc.
                Dim colvarFkEncarregadoEduc As New TableSchema.TableColumn(tbl)
                With colvarFkEncarregadoEduc
                    .ColumnName = "FK_EncarregadoEduc"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarFkEncarregadoEduc)
                End With

                Dim colvarAlunoComNEE As New TableSchema.TableColumn(tbl)
                With colvarAlunoComNEE
                    .ColumnName = "AlunoComNEE"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarAlunoComNEE)
                End With

                Dim colvarTipoContratoME As New TableSchema.TableColumn(tbl)
                With colvarTipoContratoME
                    .ColumnName = "TipoContratoME"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarTipoContratoME)
                End With

                ' Stored as a Double; a null reads back through CapitacaoAgregadoFamiliar as 0.
                Dim colvarCapitacaoAgregadoFamiliar As New TableSchema.TableColumn(tbl)
                With colvarCapitacaoAgregadoFamiliar
                    .ColumnName = "CapitacaoAgregadoFamiliar"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarCapitacaoAgregadoFamiliar)
                End With

                Dim colvarEncaminhadoOrganismoEstatal As New TableSchema.TableColumn(tbl)
                With colvarEncaminhadoOrganismoEstatal
                    .ColumnName = "EncaminhadoOrganismoEstatal"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarEncaminhadoOrganismoEstatal)
                End With

                Dim colvarEncaminhadoEncEdu As New TableSchema.TableColumn(tbl)
                With colvarEncaminhadoEncEdu
                    .ColumnName = "EncaminhadoEncEdu"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarEncaminhadoEncEdu)
                End With

                Dim colvarInicio As New TableSchema.TableColumn(tbl)
                With colvarInicio
                    .ColumnName = "Inicio"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarInicio)
                End With

                Dim colvarValidade As New TableSchema.TableColumn(tbl)
                With colvarValidade
                    .ColumnName = "Validade"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarValidade)
                End With

                ' Optional ANSI text of up to 500 characters, the same limit as
                ' InformacoesComInteresse.
                Dim colvarPercursoAluno As New TableSchema.TableColumn(tbl)
                With colvarPercursoAluno
                    .ColumnName = "PercursoAluno"
                    .DataType = DbType.AnsiString
                    .MaxLength = 500
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarPercursoAluno)
                End With

                Dim colvarNumOrdem As New TableSchema.TableColumn(tbl)
                With colvarNumOrdem
                    .ColumnName = "NumOrdem"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarNumOrdem)
                End With

                Dim colvarExportarMISI As New TableSchema.TableColumn(tbl)
                With colvarExportarMISI
                    .ColumnName = "ExportarMISI"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarExportarMISI)
                End With

                Dim colvarTrabEstudante As New TableSchema.TableColumn(tbl)
                With colvarTrabEstudante
                    .ColumnName = "TrabEstudante"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarTrabEstudante)
                End With

                ' The CreatedOn, CreatedBy, ModifiedOn and ModifiedBy columns are ordinary
                ' nullable columns in this schema; Insert and Update write whatever values callers
                ' pass for them.
                Dim colvarCreatedOn As New TableSchema.TableColumn(tbl)
                With colvarCreatedOn
                    .ColumnName = "CreatedOn"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarCreatedOn)
                End With

                Dim colvarCreatedBy As New TableSchema.TableColumn(tbl)
                With colvarCreatedBy
                    .ColumnName = "CreatedBy"
                    .DataType = DbType.AnsiString
                    .MaxLength = 250
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarCreatedBy)
                End With

                Dim colvarModifiedOn As New TableSchema.TableColumn(tbl)
                With colvarModifiedOn
                    .ColumnName = "ModifiedOn"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarModifiedOn)
                End With

                Dim colvarModifiedBy As New TableSchema.TableColumn(tbl)
                With colvarModifiedBy
                    .ColumnName = "ModifiedBy"
                    .DataType = DbType.AnsiString
                    .MaxLength = 250
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarModifiedBy)
                End With

                ' The last column added, so it sits at index 28, which is the index
                ' EscalaoASEColumn reads.
                Dim colvarEscalaoASE As New TableSchema.TableColumn(tbl)
                With colvarEscalaoASE
                    .ColumnName = "EscalaoASE"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                    tbl.Columns.Add(colvarEscalaoASE)
                End With

                ' BaseSchema is assigned before the provider registration. Both happen only inside
                ' the IsSchemaInitialized guard, so later Schema reads return this same table
                ' object.
                BaseSchema = tbl
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("M_Matricula", tbl)
            End If
        End Sub

        ''' <summary>
        ''' Returns a SubSonic Query over this table. Because it goes through Schema, it works even
        ''' when no Matricula instance exists yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region " Properties "

        ''' <summary>
        ''' Read as a plain Integer because the key column is non-nullable. Setting it on a fresh
        ''' object is what lets Update aim its save at an existing row.
        ''' </summary>
        <XmlAttribute("Pk_Matricula")> _
        Public Property Pk_Matricula() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Matricula)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Matricula, value)
            End Set
        End Property


        ''' <summary>
        ''' Fk_Aluno and Fk_Turma are required columns, so both are read directly as Integer, with
        ''' no null fallback and no HasValue twin.
        ''' </summary>
        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Aluno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property


        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property


        ''' <summary>
        ''' Text columns pass Nothing through unchanged in both directions; unlike the value-type
        ''' columns, there is no fallback for null strings.
        ''' </summary>
        <XmlAttribute("AvaliacaoDisciplinaExtra")> _
        Public Property AvaliacaoDisciplinaExtra() As String
            Get
                Return GetColumnValue(Of String)(Columns.AvaliacaoDisciplinaExtra)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.AvaliacaoDisciplinaExtra, value)
            End Set
        End Property


        ''' <summary>
        ''' Non-nullable integer, read without a fallback; the schema also records ((0)) as its
        ''' database default.
        ''' </summary>
        <XmlAttribute("HorasLeccionadasDisciplinaExtra")> _
        Public Property HorasLeccionadasDisciplinaExtra() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.HorasLeccionadasDisciplinaExtra)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.HorasLeccionadasDisciplinaExtra, value)
            End Set
        End Property


        <XmlAttribute("InformacoesComInteresse")> _
        Public Property InformacoesComInteresse() As String
            Get
                Return GetColumnValue(Of String)(Columns.InformacoesComInteresse)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.InformacoesComInteresse, value)
            End Set
        End Property


        ''' <summary>
        ''' A nullable DateTime exposed as non-nullable. A null column reads as New DateTime(1900,
        ''' 1, 1), so a stored 1900-01-01 and a null look the same here; use DataHasValue to tell
        ''' them apart. Assigning this property always stores a non-null value.
        ''' </summary>
        <XmlAttribute("Data")> _
        Public Property Data() As DateTime
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.Data).GetValueOrDefault(New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.Data, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports and controls whether Data is null. Setting it to False stores Nothing. Setting
        ''' it to True stores the sentinel only if the column is currently null, so an existing date
        ''' is kept. Example: with Data null, DataHasValue = True makes Data read 1900-01-01 and
        ''' DataHasValue read True; setting it back to False nulls the column again. XmlIgnore keeps
        ''' it out of XML, so serialized output carries only the Data attribute.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.Data) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Passing Nothing to SetColumnValue is the only path in this class that returns
                ' Data to null.
                If Not value Then
                    SetColumnValue(Columns.Data, Nothing)
                Else
                    ' Only a column that is currently null gets the sentinel; a column already
                    ' holding a date is left untouched.
                    If value And GetColumnValue(Of Nullable(Of DateTime))(Columns.Data) Is Nothing Then
                        SetColumnValue(Columns.Data, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null mapping as Data: a null reads as New DateTime(1900, 1, 1), and
        ''' DataSituacaoHasValue distinguishes that from a stored value.
        ''' </summary>
        <XmlAttribute("DataSituacao")> _
        Public Property DataSituacao() As DateTime
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSituacao).GetValueOrDefault(New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataSituacao, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore means a serialized row carries DataSituacao's value but not whether it was
        ''' null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataSituacaoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSituacao) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.DataSituacao, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSituacao) Is Nothing Then
                        SetColumnValue(Columns.DataSituacao, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable integer read with a fallback of 0, so a row with a null Fk_Situacao and one
        ''' storing 0 read identically here. Only Fk_SituacaoHasValue tells them apart.
        ''' </summary>
        <XmlAttribute("Fk_Situacao")> _
        Public Property Fk_Situacao() As Integer
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Situacao).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Situacao, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores 0, which becomes a real value in the row; setting
        ''' False stores Nothing.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_SituacaoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Situacao) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Fk_Situacao, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Situacao) Is Nothing Then
                        SetColumnValue(Columns.Fk_Situacao, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable date read with the same 1900 sentinel fallback as the other date columns.
        ''' </summary>
        <XmlAttribute("DataFinalizacaoCurso")> _
        Public Property DataFinalizacaoCurso() As DateTime
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFinalizacaoCurso).GetValueOrDefault(New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataFinalizacaoCurso, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DataFinalizacaoCursoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFinalizacaoCurso) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.DataFinalizacaoCurso, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFinalizacaoCurso) Is Nothing Then
                        SetColumnValue(Columns.DataFinalizacaoCurso, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Boolean read with a fallback of False, so a null and a stored False both read
        ''' as False. Example: a row saved without a TemComputador value reads False here, and
        ''' TemComputadorHasValue also reads False.
        ''' </summary>
        <XmlAttribute("TemComputador")> _
        Public Property TemComputador() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.TemComputador).GetValueOrDefault(False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.TemComputador, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this to True on a null column stores False, which makes the flag a known False
        ''' rather than True. To record True, assign TemComputador itself.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TemComputadorHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.TemComputador) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.TemComputador, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of Boolean))(Columns.TemComputador) Is Nothing Then
                        SetColumnValue(Columns.TemComputador, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same Boolean mapping as TemComputador: null reads as False, and TemInternetHasValue
        ''' separates null from a stored False.
        ''' </summary>
        <XmlAttribute("TemInternet")> _
        Public Property TemInternet() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.TemInternet).GetValueOrDefault(False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.TemInternet, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TemInternetHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.TemInternet) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.TemInternet, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of Boolean))(Columns.TemInternet) Is Nothing Then
                        SetColumnValue(Columns.TemInternet, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads the FK_EncarregadoEduc column through the Columns constant of the same spelling; a
        ''' null reads as 0.
        ''' </summary>
        <XmlAttribute("Fk_EncarregadoEduc")> _
        Public Property Fk_EncarregadoEduc() As Integer
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EncarregadoEduc).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_EncarregadoEduc, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_EncarregadoEducHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EncarregadoEduc) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Fk_EncarregadoEduc, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EncarregadoEduc) Is Nothing Then
                        SetColumnValue(Columns.Fk_EncarregadoEduc, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Boolean; null reads as False, and AlunoComNEEHasValue = True on a null column
        ''' stores False.
        ''' </summary>
        <XmlAttribute("AlunoComNEE")> _
        Public Property AlunoComNEE() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.AlunoComNEE).GetValueOrDefault(False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.AlunoComNEE, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AlunoComNEEHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.AlunoComNEE) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.AlunoComNEE, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of Boolean))(Columns.AlunoComNEE) Is Nothing Then
                        SetColumnValue(Columns.AlunoComNEE, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable integer; null reads as 0, the same value TipoContratoMEHasValue = True stores
        ''' when the column is null.
        ''' </summary>
        <XmlAttribute("TipoContratoME")> _
        Public Property TipoContratoME() As Integer
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.TipoContratoME).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.TipoContratoME, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TipoContratoMEHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.TipoContratoME) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.TipoContratoME, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of Integer))(Columns.TipoContratoME) Is Nothing Then
                        SetColumnValue(Columns.TipoContratoME, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Double; the fallback literal 0 is an Integer that Option Strict allows to widen
        ''' to Double here. A null therefore reads as 0.0.
        ''' </summary>
        <XmlAttribute("CapitacaoAgregadoFamiliar")> _
        Public Property CapitacaoAgregadoFamiliar() As Double
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.CapitacaoAgregadoFamiliar).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.CapitacaoAgregadoFamiliar, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CapitacaoAgregadoFamiliarHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.CapitacaoAgregadoFamiliar) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.CapitacaoAgregadoFamiliar, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of Double))(Columns.CapitacaoAgregadoFamiliar) Is Nothing Then
                        SetColumnValue(Columns.CapitacaoAgregadoFamiliar, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Boolean with the same False fallback as the other flag columns.
        ''' </summary>
        <XmlAttribute("EncaminhadoOrganismoEstatal")> _
        Public Property EncaminhadoOrganismoEstatal() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.EncaminhadoOrganismoEstatal).GetValueOrDefault(False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.EncaminhadoOrganismoEstatal, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property EncaminhadoOrganismoEstatalHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.EncaminhadoOrganismoEstatal) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.EncaminhadoOrganismoEstatal, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of Boolean))(Columns.EncaminhadoOrganismoEstatal) Is Nothing Then
                        SetColumnValue(Columns.EncaminhadoOrganismoEstatal, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Boolean; null and a stored False are indistinguishable without
        ''' EncaminhadoEncEduHasValue.
        ''' </summary>
        <XmlAttribute("EncaminhadoEncEdu")> _
        Public Property EncaminhadoEncEdu() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.EncaminhadoEncEdu).GetValueOrDefault(False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.EncaminhadoEncEdu, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property EncaminhadoEncEduHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.EncaminhadoEncEdu) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.EncaminhadoEncEdu, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of Boolean))(Columns.EncaminhadoEncEdu) Is Nothing Then
                        SetColumnValue(Columns.EncaminhadoEncEdu, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Inicio and Validade are independent nullable dates; nothing in this class checks that
        ''' Validade falls after Inicio.
        ''' </summary>
        <XmlAttribute("Inicio")> _
        Public Property Inicio() As DateTime
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.Inicio).GetValueOrDefault(New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.Inicio, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property InicioHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.Inicio) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Inicio, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of DateTime))(Columns.Inicio) Is Nothing Then
                        SetColumnValue(Columns.Inicio, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null reads as New DateTime(1900, 1, 1), so comparing Validade against the current date
        ''' reports an unset value as long past.
        ''' </summary>
        <XmlAttribute("Validade")> _
        Public Property Validade() As DateTime
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.Validade).GetValueOrDefault(New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.Validade, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValidadeHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.Validade) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Validade, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of DateTime))(Columns.Validade) Is Nothing Then
                        SetColumnValue(Columns.Validade, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Optional text, 500 characters at most per the schema; Nothing is stored and returned as
        ''' is.
        ''' </summary>
        <XmlAttribute("PercursoAluno")> _
        Public Property PercursoAluno() As String
            Get
                Return GetColumnValue(Of String)(Columns.PercursoAluno)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.PercursoAluno, value)
            End Set
        End Property


        ''' <summary>
        ''' Nullable integer read with a fallback of 0; NumOrdemHasValue separates a null from an
        ''' explicit 0.
        ''' </summary>
        <XmlAttribute("NumOrdem")> _
        Public Property NumOrdem() As Integer
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.NumOrdem).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumOrdem, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumOrdemHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.NumOrdem) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.NumOrdem, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of Integer))(Columns.NumOrdem) Is Nothing Then
                        SetColumnValue(Columns.NumOrdem, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Boolean with a False fallback; a null ExportarMISI reads the same as an
        ''' explicit False.
        ''' </summary>
        <XmlAttribute("ExportarMISI")> _
        Public Property ExportarMISI() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportarMISI).GetValueOrDefault(False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.ExportarMISI, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ExportarMISIHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportarMISI) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ExportarMISI, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportarMISI) Is Nothing Then
                        SetColumnValue(Columns.ExportarMISI, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Boolean with a False fallback; TrabEstudanteHasValue = True on a null column
        ''' stores False.
        ''' </summary>
        <XmlAttribute("TrabEstudante")> _
        Public Property TrabEstudante() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.TrabEstudante).GetValueOrDefault(False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.TrabEstudante, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TrabEstudanteHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.TrabEstudante) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.TrabEstudante, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of Boolean))(Columns.TrabEstudante) Is Nothing Then
                        SetColumnValue(Columns.TrabEstudante, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Audit timestamp stored like any other nullable date; a null reads as the 1900 sentinel.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Optional text; the schema declares 250 characters, and nothing in this class trims or
        ''' checks that limit.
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
        ''' Nullable date with the 1900 sentinel fallback, read and written exactly like CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If value And GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Optional text with a 250-character schema limit, passed through as is.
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
        ''' Optional text, up to 50 characters per the schema. It has no HasValue twin because
        ''' Nothing is returned directly.
        ''' </summary>
        <XmlAttribute("EscalaoASE")> _
        Public Property EscalaoASE() As String
            Get
                Return GetColumnValue(Of String)(Columns.EscalaoASE)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.EscalaoASE, value)
            End Set
        End Property

#End Region


#Region " ForeignKey Properties "

        ''' <summary>
        ''' Runs a query on each call for the AccaoUfcd rows whose Fk_Matricula equals this row's
        ''' key. Results are not cached, so callers that read them repeatedly should keep the
        ''' returned collection.
        ''' </summary>
        Public Function AccaoUfcdRecords() As AccaoUfcdCollection
            Return New AccaoUfcdCollection().Where(AccaoUfcd.Columns.Fk_Matricula, Pk_Matricula).Load()
        End Function


        ''' <summary>
        ''' Same pattern for LinhaMatricula rows: a fresh query filtered on Fk_Matricula =
        ''' Pk_Matricula every time the method is called.
        ''' </summary>
        Public Function LinhaMatriculaRecords() As LinhaMatriculaCollection
            Return New LinhaMatriculaCollection().Where(LinhaMatricula.Columns.Fk_Matricula, Pk_Matricula).Load()
        End Function

        ''' <summary>
        ''' The getter looks up the Turma whose key is Fk_Turma through Turma.FetchByID on every
        ''' read, so two reads make two lookups. The setter only copies value.Pk_Turma into the
        ''' Fk_Turma column and does not save.
        ''' </summary>
        Public Property Turma() As Turma
            Get
                ' The value comes from the current Fk_Turma, so changing Fk_Turma changes what the
                ' next read returns.
                Return Turma.FetchByID(Fk_Turma)
            End Get
            Set(ByVal value As Turma)
                ' Uses the literal column name instead of Columns.Fk_Turma; both spell Fk_Turma.
                ' Passing Nothing throws NullReferenceException because Pk_Turma is read from it.
                SetColumnValue("Fk_Turma", value.Pk_Turma)
            End Set
        End Property

#End Region

#Region " Helpers "


        ''' <summary>
        ''' Creates and saves a new row in one call. Every non-key column is assigned from the
        ''' parameters, and Pk_Matricula is left for the database to generate. The nullable columns'
        ''' parameters are value types, so none of those columns can be saved as null here: passing
        ''' 0, False or New DateTime(1900, 1, 1) stores that value. String parameters may be
        ''' Nothing.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_Turma As Integer, ByVal varAvaliacaoDisciplinaExtra As String, ByVal varHorasLeccionadasDisciplinaExtra As Integer, ByVal varInformacoesComInteresse As String, ByVal varData As DateTime, ByVal varDataSituacao As DateTime, ByVal varFk_Situacao As Integer, ByVal varDataFinalizacaoCurso As DateTime, ByVal varTemComputador As Boolean, ByVal varTemInternet As Boolean, ByVal varFk_EncarregadoEduc As Integer, ByVal varAlunoComNEE As Boolean, ByVal varTipoContratoME As Integer, ByVal varCapitacaoAgregadoFamiliar As Double, ByVal varEncaminhadoOrganismoEstatal As Boolean, ByVal varEncaminhadoEncEdu As Boolean, ByVal varInicio As DateTime, ByVal varValidade As DateTime, ByVal varPercursoAluno As String, ByVal varNumOrdem As Integer, ByVal varExportarMISI As Boolean, ByVal varTrabEstudante As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, varEscalaoASE As String)
            ' The parameterless constructor runs SetDefaults and MarkNew, so the Save below
            ' inserts a row.
            Dim item As New Matricula()

            item.Fk_Aluno = varFk_Aluno
            item.Fk_Turma = varFk_Turma
            item.AvaliacaoDisciplinaExtra = varAvaliacaoDisciplinaExtra
            item.HorasLeccionadasDisciplinaExtra = varHorasLeccionadasDisciplinaExtra
            item.InformacoesComInteresse = varInformacoesComInteresse
            item.Data = varData
            item.DataSituacao = varDataSituacao
            item.Fk_Situacao = varFk_Situacao
            item.DataFinalizacaoCurso = varDataFinalizacaoCurso
            item.TemComputador = varTemComputador
            item.TemInternet = varTemInternet
            item.Fk_EncarregadoEduc = varFk_EncarregadoEduc
            item.AlunoComNEE = varAlunoComNEE
            item.TipoContratoME = varTipoContratoME
            item.CapitacaoAgregadoFamiliar = varCapitacaoAgregadoFamiliar
            item.EncaminhadoOrganismoEstatal = varEncaminhadoOrganismoEstatal
            item.EncaminhadoEncEdu = varEncaminhadoEncEdu
            item.Inicio = varInicio
            item.Validade = varValidade
            item.PercursoAluno = varPercursoAluno
            item.NumOrdem = varNumOrdem
            item.ExportarMISI = varExportarMISI
            item.TrabEstudante = varTrabEstudante
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' The assignments have no order dependency on one another; all of them land in the
            ' in-memory row before the single Save.
            item.EscalaoASE = varEscalaoASE

            ' Picks the user name passed to Save. Inside an ASP.NET request it uses the request's
            ' user; otherwise, for example in a background or console run, it uses the current
            ' thread's principal.
            If HttpContext.Current Is Nothing Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(HttpContext.Current.User.Identity.Name)
            End If

        End Sub


        ''' <summary>
        ''' Overwrites the row identified by varPk_Matricula with every given value, without loading
        ''' it first. Every column is replaced, including those the caller did not mean to change,
        ''' so callers must supply the full current row. As with Insert, the nullable columns cannot
        ''' be set to null through this helper.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Matricula As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_Turma As Integer, ByVal varAvaliacaoDisciplinaExtra As String, ByVal varHorasLeccionadasDisciplinaExtra As Integer, ByVal varInformacoesComInteresse As String, ByVal varData As DateTime, ByVal varDataSituacao As DateTime, ByVal varFk_Situacao As Integer, ByVal varDataFinalizacaoCurso As DateTime, ByVal varTemComputador As Boolean, ByVal varTemInternet As Boolean, ByVal varFk_EncarregadoEduc As Integer, ByVal varAlunoComNEE As Boolean, ByVal varTipoContratoME As Integer, ByVal varCapitacaoAgregadoFamiliar As Double, ByVal varEncaminhadoOrganismoEstatal As Boolean, ByVal varEncaminhadoEncEdu As Boolean, ByVal varInicio As DateTime, ByVal varValidade As DateTime, ByVal varPercursoAluno As String, ByVal varNumOrdem As Integer, ByVal varExportarMISI As Boolean, ByVal varTrabEstudante As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, varEscalaoASE As String)
            ' Built fresh rather than loaded, so there are no stored values to compare against;
            ' the IsNew = False step below is what makes the save an update.
            Dim item As New Matricula()

            ' This key decides which row the update hits; a value that matches no row leaves the
            ' table unchanged.
            item.Pk_Matricula = varPk_Matricula
            item.Fk_Aluno = varFk_Aluno
            item.Fk_Turma = varFk_Turma
            item.AvaliacaoDisciplinaExtra = varAvaliacaoDisciplinaExtra
            item.HorasLeccionadasDisciplinaExtra = varHorasLeccionadasDisciplinaExtra
            item.InformacoesComInteresse = varInformacoesComInteresse
            item.Data = varData
            item.DataSituacao = varDataSituacao
            item.Fk_Situacao = varFk_Situacao
            item.DataFinalizacaoCurso = varDataFinalizacaoCurso
            item.TemComputador = varTemComputador
            item.TemInternet = varTemInternet
            item.Fk_EncarregadoEduc = varFk_EncarregadoEduc
            item.AlunoComNEE = varAlunoComNEE
            item.TipoContratoME = varTipoContratoME
            item.CapitacaoAgregadoFamiliar = varCapitacaoAgregadoFamiliar
            item.EncaminhadoOrganismoEstatal = varEncaminhadoOrganismoEstatal
            item.EncaminhadoEncEdu = varEncaminhadoEncEdu
            item.Inicio = varInicio
            item.Validade = varValidade
            item.PercursoAluno = varPercursoAluno
            item.NumOrdem = varNumOrdem
            item.ExportarMISI = varExportarMISI
            item.TrabEstudante = varTrabEstudante
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.EscalaoASE = varEscalaoASE
            ' Without this step the instance would still be marked new by the constructor, and
            ' Save would insert a second row instead of updating the row keyed by Pk_Matricula.
            item.IsNew = False

            ' Chooses the user name the same way Insert does: request user when
            ' HttpContext.Current exists, thread principal otherwise.
            If HttpContext.Current Is Nothing Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(HttpContext.Current.User.Identity.Name)
            End If

        End Sub


#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Positional accessors: each returns Schema.Columns(n), so n must match the order in which
        ''' columns are added in GetTableSchema, from 0 for Pk_Matricula to 28 for EscalaoASE.
        ''' Reading any of them builds the schema first if needed.
        ''' </summary>
        Public Shared ReadOnly Property Pk_MatriculaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property AvaliacaoDisciplinaExtraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property HorasLeccionadasDisciplinaExtraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property InformacoesComInteresseColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property DataSituacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_SituacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property DataFinalizacaoCursoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property TemComputadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property TemInternetColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        ''' <summary>
        ''' Index 12 is the column named FK_EncarregadoEduc in the schema.
        ''' </summary>
        Public Shared ReadOnly Property Fk_EncarregadoEducColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property AlunoComNEEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property TipoContratoMEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property CapitacaoAgregadoFamiliarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property EncaminhadoOrganismoEstatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property EncaminhadoEncEduColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property InicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property ValidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property PercursoAlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property NumOrdemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property ExportarMISIColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property TrabEstudanteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property

        ''' <summary>
        ''' Index 28 is the last column; a column appended after EscalaoASE would need a new
        ''' accessor at index 29.
        ''' </summary>
        Public Shared ReadOnly Property EscalaoASEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(28)
            End Get
        End Property

#End Region

#Region " Update PK Collections "

        ''' <summary>
        ''' Has an empty body, so no related rows receive Pk_Matricula from this method.
        ''' </summary>
        Public Sub SetPKValues()
        End Sub

#End Region

#Region " Deep Save "

        ''' <summary>
        ''' Only saves this row, through the parameterless Save, which passes no user name. Rows
        ''' from AccaoUfcdRecords or LinhaMatriculaRecords are not saved by it.
        ''' </summary>
        Public Sub DeepSave()
            Save()


        End Sub

#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Column-name strings used by every property accessor above and usable in queries such as
        ''' Where(Matricula.Columns.Fk_Aluno, id). Each string must equal the column name given in
        ''' GetTableSchema exactly.
        ''' </summary>
        Public Structure Columns

            Public x As Integer
            ''' <summary>
            ''' The fields are Public Shared but neither ReadOnly nor Const, so their values are
            ''' read at call time; reassigning one would redirect every property that uses it.
            ''' </summary>
            Public Shared Pk_Matricula As String = "Pk_Matricula"
            Public Shared Fk_Aluno As String = "Fk_Aluno"
            Public Shared Fk_Turma As String = "Fk_Turma"
            Public Shared AvaliacaoDisciplinaExtra As String = "AvaliacaoDisciplinaExtra"
            Public Shared HorasLeccionadasDisciplinaExtra As String = "HorasLeccionadasDisciplinaExtra"
            Public Shared InformacoesComInteresse As String = "InformacoesComInteresse"
            Public Shared Data As String = "Data"
            Public Shared DataSituacao As String = "DataSituacao"
            Public Shared Fk_Situacao As String = "Fk_Situacao"
            Public Shared DataFinalizacaoCurso As String = "DataFinalizacaoCurso"
            Public Shared TemComputador As String = "TemComputador"
            Public Shared TemInternet As String = "TemInternet"
            ''' <summary>
            ''' Holds FK_ with a capital K to match the schema's column name, even though the field
            ''' itself is named Fk_EncarregadoEduc.
            ''' </summary>
            Public Shared Fk_EncarregadoEduc As String = "FK_EncarregadoEduc"
            Public Shared AlunoComNEE As String = "AlunoComNEE"
            Public Shared TipoContratoME As String = "TipoContratoME"
            Public Shared CapitacaoAgregadoFamiliar As String = "CapitacaoAgregadoFamiliar"
            Public Shared EncaminhadoOrganismoEstatal As String = "EncaminhadoOrganismoEstatal"
            Public Shared EncaminhadoEncEdu As String = "EncaminhadoEncEdu"
            Public Shared Inicio As String = "Inicio"
            Public Shared Validade As String = "Validade"
            Public Shared PercursoAluno As String = "PercursoAluno"
            Public Shared NumOrdem As String = "NumOrdem"
            Public Shared ExportarMISI As String = "ExportarMISI"
            Public Shared TrabEstudante As String = "TrabEstudante"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared EscalaoASE As String = "EscalaoASE"

        End Structure

#End Region
    End Class

End Namespace
