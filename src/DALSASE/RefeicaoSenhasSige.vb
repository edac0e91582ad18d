Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the R_RefeicaoSenhasSige table.
''' </summary>
<Serializable()> _
Partial Public Class RefeicaoSenhasSige
    Inherits ActiveRecord(Of RefeicaoSenhasSige)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' A blank ticket. Defaults are applied after the schema exists, and MarkNew makes the first
    ''' Save an insert.
    ''' </summary>
    Public Sub New()
        ' The base constructor runs first, then SetSQLProps, so the shared column list exists
        ' before InitSetDefaults reads it and before MarkNew flags the record.
        MyBase.New()
        ' After the first object is built, this call only reaches the IsSchemaInitialized test in
        ' GetTableSchema and returns without building anything.
        SetSQLProps()
        InitSetDefaults()
        ' MarkNew comes after the defaults. Insert depends on this, because it builds its record
        ' with this constructor and expects Save to insert.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Passing False skips both SetDefaults and ForceDefaults, so the columns start without any
    ''' default values. Passing True takes the defaults from the database instead of from
    ''' SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' This constructor never calls InitSetDefaults, unlike the other three. SetDefaults does
        ' not run here for either value of useDatabaseDefaults.
        MyBase.New()
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        ' MarkNew runs in both branches. Either form of this constructor therefore gives a record
        ' that Save treats as new.
        MarkNew()
    End Sub


    ''' <summary>
    ''' This is the single place where three of the four constructors reach SetDefaults. The
    ''' useDatabaseDefaults constructor does not call it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose PK_RefeicaoSenhaSige equals keyID. MarkNew is not called here, so the
    ''' load decides whether the record counts as existing.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        MyBase.New()
        SetSQLProps()
        ' Defaults are applied before the load, so a value loaded for a column replaces the
        ' default set for that column.
        InitSetDefaults()
        ' keyID is matched against PK_RefeicaoSenhaSige, which GetTableSchema declares as a
        ' non-nullable Int32 primary key.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName is a database column name, such as Columns.Fk_Aluno ("FK_Aluno"), not a property
    ''' name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        ' For example, New RefeicaoSenhasSige(Columns.Fk_Aluno, 42) passes "FK_Aluno" and 42. The
        ' load then looks for a row whose FK_Aluno is 42.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Builds the shared table description only the first time. Every constructor calls this before
    ''' loading or defaulting, because those steps work from the column list.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' GetTableSchema returns nothing. It fills the shared BaseSchema, and Schema, CreateQuery
        ' and the Column accessors all read that value.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first access, so shared members that use it work even before any
    ''' instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema assigns tbl near its end. The first
            ' read of Schema, from shared or instance code, therefore starts the build.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            ' Later reads return the same shared table object. Every column accessor therefore
            ' indexes into one common column list.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Every column added here must also have a matching string in the Columns structure and a
    ''' matching index in the Column accessors below.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The shared flag means the table and its columns are declared once per application
        ' domain. Later calls reuse BaseSchema.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tbl As New TableSchema.Table("R_RefeicaoSenhasSige", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' The collection is created empty before any column exists. Each TableColumn below is
            ' built with tbl as its owner and then appended in the order written.
            tbl.Columns = New TableSchema.TableColumnCollection()
            ' All SQL for this record is qualified as dbo.R_RefeicaoSenhasSige.
            tbl.SchemaName = "dbo"
            'columns

            Dim colvarPkRefeicaoSenhaSige As New TableSchema.TableColumn(tbl)
            ' This first column added becomes index 0, the position Pk_RefeicaoSenhaSigeColumn
            ' reads.
            colvarPkRefeicaoSenhaSige.ColumnName = "PK_RefeicaoSenhaSige"
            colvarPkRefeicaoSenhaSige.DataType = DbType.Int32
            ' MaxLength is 0 for every Int32, Boolean, Double and DateTime column in this schema.
            ' Only the AnsiString columns carry a real length.
            colvarPkRefeicaoSenhaSige.MaxLength = 0
            ' The database assigns this value, which is why Insert takes no key argument.
            colvarPkRefeicaoSenhaSige.AutoIncrement = True
            ' Of the 22 columns, this is the only one declared not nullable. It is also the only
            ' integer property without a HasValue companion.
            colvarPkRefeicaoSenhaSige.IsNullable = False
            colvarPkRefeicaoSenhaSige.IsPrimaryKey = True
            colvarPkRefeicaoSenhaSige.IsForeignKey = False
            ' IsReadOnly is False on all 22 columns, the key included.
            colvarPkRefeicaoSenhaSige.IsReadOnly = False
            tbl.Columns.Add(colvarPkRefeicaoSenhaSige)

            ' This is index 1. It is an Int32 like FK_Aluno, FK_Ano, FK_Candidatura, FK_Escalao
            ' and FK_NivelEnsino, and each of these is nullable with AutoIncrement off.
            Dim colvarFkRefeicaoDia As New TableSchema.TableColumn(tbl)
            colvarFkRefeicaoDia.ColumnName = "FK_RefeicaoDia"
            colvarFkRefeicaoDia.DataType = DbType.Int32
            colvarFkRefeicaoDia.MaxLength = 0
            colvarFkRefeicaoDia.AutoIncrement = False
            colvarFkRefeicaoDia.IsNullable = True
            colvarFkRefeicaoDia.IsPrimaryKey = False
            ' None of the FK_ columns are declared as foreign keys, so no related-record
            ' properties exist for them. The ForeignKey Properties region is empty for that
            ' reason.
            colvarFkRefeicaoDia.IsForeignKey = False
            colvarFkRefeicaoDia.IsReadOnly = False
            tbl.Columns.Add(colvarFkRefeicaoDia)

            Dim colvarFkRefeicaoExterno As New TableSchema.TableColumn(tbl)
            colvarFkRefeicaoExterno.ColumnName = "FK_RefeicaoExterno"
            ' AnsiString is non-Unicode text. Characters outside the database code page are not
            ' guaranteed to round-trip.
            colvarFkRefeicaoExterno.DataType = DbType.AnsiString
            ' The declared limit is 50 characters. A 60-character string is 10 characters over the
            ' width this schema gives the column.
            colvarFkRefeicaoExterno.MaxLength = 50
            colvarFkRefeicaoExterno.AutoIncrement = False
            colvarFkRefeicaoExterno.IsNullable = True
            colvarFkRefeicaoExterno.IsPrimaryKey = False
            colvarFkRefeicaoExterno.IsForeignKey = False
            colvarFkRefeicaoExterno.IsReadOnly = False
            tbl.Columns.Add(colvarFkRefeicaoExterno)

            Dim colvarTipoUtilizador As New TableSchema.TableColumn(tbl)
            ' This is index 3. At 25 characters it is the narrowest text column in the table.
            colvarTipoUtilizador.ColumnName = "TipoUtilizador"
            colvarTipoUtilizador.DataType = DbType.AnsiString
            colvarTipoUtilizador.MaxLength = 25
            colvarTipoUtilizador.AutoIncrement = False
            colvarTipoUtilizador.IsNullable = True
            colvarTipoUtilizador.IsPrimaryKey = False
            colvarTipoUtilizador.IsForeignKey = False
            colvarTipoUtilizador.IsReadOnly = False
            tbl.Columns.Add(colvarTipoUtilizador)

            Dim colvarFkUtilizadorExterno As New TableSchema.TableColumn(tbl)
            ' This is index 4, text with 50 characters, although its name has the FK_ prefix.
            colvarFkUtilizadorExterno.ColumnName = "FK_UtilizadorExterno"
            colvarFkUtilizadorExterno.DataType = DbType.AnsiString
            colvarFkUtilizadorExterno.MaxLength = 50
            colvarFkUtilizadorExterno.AutoIncrement = False
            colvarFkUtilizadorExterno.IsNullable = True
            colvarFkUtilizadorExterno.IsPrimaryKey = False
            colvarFkUtilizadorExterno.IsForeignKey = False
            colvarFkUtilizadorExterno.IsReadOnly = False
            tbl.Columns.Add(colvarFkUtilizadorExterno)

            Dim colvarNomeUtilizadorExterno As New TableSchema.TableColumn(tbl)
            colvarNomeUtilizadorExterno.ColumnName = "NomeUtilizadorExterno"
            colvarNomeUtilizadorExterno.DataType = DbType.AnsiString
            ' This is index 5. At 255 characters it shares the widest text size with
            ' EscalaoExterno.
            colvarNomeUtilizadorExterno.MaxLength = 255
            colvarNomeUtilizadorExterno.AutoIncrement = False
            colvarNomeUtilizadorExterno.IsNullable = True
            colvarNomeUtilizadorExterno.IsPrimaryKey = False
            colvarNomeUtilizadorExterno.IsForeignKey = False
            colvarNomeUtilizadorExterno.IsReadOnly = False
            tbl.Columns.Add(colvarNomeUtilizadorExterno)

            Dim colvarFkAluno As New TableSchema.TableColumn(tbl)
            ' This is index 6. Its Integer property reads NULL as 0, and Fk_AlunoHasValue reports
            ' the difference.
            colvarFkAluno.ColumnName = "FK_Aluno"
            colvarFkAluno.DataType = DbType.Int32
            colvarFkAluno.MaxLength = 0
            colvarFkAluno.AutoIncrement = False
            colvarFkAluno.IsNullable = True
            colvarFkAluno.IsPrimaryKey = False
            colvarFkAluno.IsForeignKey = False
            colvarFkAluno.IsReadOnly = False
            tbl.Columns.Add(colvarFkAluno)

            Dim colvarAnoExterno As New TableSchema.TableColumn(tbl)
            ' This is index 7, a text column that sits next to the Int32 FK_Ano at index 8.
            ' Nothing in this class keeps the two in agreement.
            colvarAnoExterno.ColumnName = "AnoExterno"
            colvarAnoExterno.DataType = DbType.AnsiString
            colvarAnoExterno.MaxLength = 50
            colvarAnoExterno.AutoIncrement = False
            colvarAnoExterno.IsNullable = True
            colvarAnoExterno.IsPrimaryKey = False
            colvarAnoExterno.IsForeignKey = False
            colvarAnoExterno.IsReadOnly = False
            tbl.Columns.Add(colvarAnoExterno)

            Dim colvarFkAno As New TableSchema.TableColumn(tbl)
            colvarFkAno.ColumnName = "FK_Ano"
            colvarFkAno.DataType = DbType.Int32
            colvarFkAno.MaxLength = 0
            colvarFkAno.AutoIncrement = False
            colvarFkAno.IsNullable = True
            colvarFkAno.IsPrimaryKey = False
            colvarFkAno.IsForeignKey = False
            colvarFkAno.IsReadOnly = False
            tbl.Columns.Add(colvarFkAno)

            Dim colvarFkCandidatura As New TableSchema.TableColumn(tbl)
            ' This is index 9, a nullable Int32 with a HasValue companion property.
            colvarFkCandidatura.ColumnName = "FK_Candidatura"
            colvarFkCandidatura.DataType = DbType.Int32
            colvarFkCandidatura.MaxLength = 0
            colvarFkCandidatura.AutoIncrement = False
            colvarFkCandidatura.IsNullable = True
            colvarFkCandidatura.IsPrimaryKey = False
            colvarFkCandidatura.IsForeignKey = False
            colvarFkCandidatura.IsReadOnly = False
            tbl.Columns.Add(colvarFkCandidatura)

            Dim colvarFkEscalaoExterno As New TableSchema.TableColumn(tbl)
            ' This is index 10, an AnsiString despite the FK_ prefix. Its property is therefore a
            ' String and has no HasValue companion.
            colvarFkEscalaoExterno.ColumnName = "FK_EscalaoExterno"
            colvarFkEscalaoExterno.DataType = DbType.AnsiString
            colvarFkEscalaoExterno.MaxLength = 50
            colvarFkEscalaoExterno.AutoIncrement = False
            colvarFkEscalaoExterno.IsNullable = True
            colvarFkEscalaoExterno.IsPrimaryKey = False
            colvarFkEscalaoExterno.IsForeignKey = False
            colvarFkEscalaoExterno.IsReadOnly = False
            tbl.Columns.Add(colvarFkEscalaoExterno)

            Dim colvarEscalaoExterno As New TableSchema.TableColumn(tbl)
            ' This is index 11, a 255-character text column kept separate from the Int32
            ' FK_Escalao at index 12.
            colvarEscalaoExterno.ColumnName = "EscalaoExterno"
            colvarEscalaoExterno.DataType = DbType.AnsiString
            colvarEscalaoExterno.MaxLength = 255
            colvarEscalaoExterno.AutoIncrement = False
            colvarEscalaoExterno.IsNullable = True
            colvarEscalaoExterno.IsPrimaryKey = False
            colvarEscalaoExterno.IsForeignKey = False
            colvarEscalaoExterno.IsReadOnly = False
            tbl.Columns.Add(colvarEscalaoExterno)

            Dim colvarFkEscalao As New TableSchema.TableColumn(tbl)
            colvarFkEscalao.ColumnName = "FK_Escalao"
            colvarFkEscalao.DataType = DbType.Int32
            colvarFkEscalao.MaxLength = 0
            colvarFkEscalao.AutoIncrement = False
            colvarFkEscalao.IsNullable = True
            colvarFkEscalao.IsPrimaryKey = False
            colvarFkEscalao.IsForeignKey = False
            colvarFkEscalao.IsReadOnly = False
            tbl.Columns.Add(colvarFkEscalao)

            Dim colvarRefeicaoServida As New TableSchema.TableColumn(tbl)
            colvarRefeicaoServida.ColumnName = "RefeicaoServida"
            ' This is index 13. Being a nullable Boolean, it has three stored states (True, False
            ' and NULL), while the Boolean property shows only two.
            colvarRefeicaoServida.DataType = DbType.Boolean
            colvarRefeicaoServida.MaxLength = 0
            colvarRefeicaoServida.AutoIncrement = False
            colvarRefeicaoServida.IsNullable = True
            colvarRefeicaoServida.IsPrimaryKey = False
            colvarRefeicaoServida.IsForeignKey = False
            colvarRefeicaoServida.IsReadOnly = False
            tbl.Columns.Add(colvarRefeicaoServida)

            Dim colvarPrecoSenha As New TableSchema.TableColumn(tbl)
            ' Money amounts use DbType.Double, so they are binary floating-point values, not
            ' fixed-point decimals.
            colvarPrecoSenha.ColumnName = "PrecoSenha"
            ' This is index 14. For example, 0.1 plus 0.2 in Double gives 0.30000000000000004, so
            ' totals built from these prices can differ from exact decimal sums.
            colvarPrecoSenha.DataType = DbType.Double
            colvarPrecoSenha.MaxLength = 0
            colvarPrecoSenha.AutoIncrement = False
            colvarPrecoSenha.IsNullable = True
            colvarPrecoSenha.IsPrimaryKey = False
            colvarPrecoSenha.IsForeignKey = False
            colvarPrecoSenha.IsReadOnly = False
            tbl.Columns.Add(colvarPrecoSenha)

            Dim colvarSenhaComMulta As New TableSchema.TableColumn(tbl)
            colvarSenhaComMulta.ColumnName = "SenhaComMulta"
            ' This is index 15, a nullable Boolean handled like RefeicaoServida.
            colvarSenhaComMulta.DataType = DbType.Boolean
            colvarSenhaComMulta.MaxLength = 0
            colvarSenhaComMulta.AutoIncrement = False
            colvarSenhaComMulta.IsNullable = True
            colvarSenhaComMulta.IsPrimaryKey = False
            colvarSenhaComMulta.IsForeignKey = False
            colvarSenhaComMulta.IsReadOnly = False
            tbl.Columns.Add(colvarSenhaComMulta)

            Dim colvarValorMulta As New TableSchema.TableColumn(tbl)
            colvarValorMulta.ColumnName = "ValorMulta"
            ' This is index 16, another nullable Double money column.
            colvarValorMulta.DataType = DbType.Double
            colvarValorMulta.MaxLength = 0
            colvarValorMulta.AutoIncrement = False
            colvarValorMulta.IsNullable = True
            colvarValorMulta.IsPrimaryKey = False
            colvarValorMulta.IsForeignKey = False
            colvarValorMulta.IsReadOnly = False
            tbl.Columns.Add(colvarValorMulta)

            ' The four audit columns are plain nullable columns here. They are written from
            ' whatever Insert or Update is given.
            Dim colvarCreatedOn As New TableSchema.TableColumn(tbl)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' This is index 17, the first of the four audit columns at indexes 17 to 20.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tbl.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(tbl)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' This is index 18. Fifty characters is the room for the name stored here.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tbl.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(tbl)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            ' This is index 19, a nullable DateTime read through the same 1900-01-01 rule as
            ' CreatedOn.
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tbl.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(tbl)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            ' This is index 20, the last audit column.
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tbl.Columns.Add(colvarModifiedBy)

            Dim colvarFkNivelEnsino As New TableSchema.TableColumn(tbl)
            ' This is index 21 and the last column added. A column appended after it would become
            ' index 22 and would need its own Columns string and accessor.
            colvarFkNivelEnsino.ColumnName = "FK_NivelEnsino"
            colvarFkNivelEnsino.DataType = DbType.Int32
            colvarFkNivelEnsino.MaxLength = 0
            colvarFkNivelEnsino.AutoIncrement = False
            colvarFkNivelEnsino.IsNullable = True
            colvarFkNivelEnsino.IsPrimaryKey = False
            colvarFkNivelEnsino.IsForeignKey = False
            colvarFkNivelEnsino.IsReadOnly = False
            tbl.Columns.Add(colvarFkNivelEnsino)


            ' The class keeps its own reference before registering the schema with the provider
            ' under the table name.
            BaseSchema = tbl
            'add this schema to the provider
            DataService.Providers("SubSonicProviderGallerex").AddSchema("R_RefeicaoSenhasSige", tbl)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query bound to this table. It goes through Schema, so the schema is built if
    ''' needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call returns a new Query object over the shared schema, so conditions placed on one
        ' query stay with that query.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' XML names follow the property spelling (Pk_), not the database spelling (PK_).
    ''' </summary>
    <XmlAttribute("Pk_RefeicaoSenhaSige")> _
    Public Property Pk_RefeicaoSenhaSige() As Integer
        Get
            ' The key column is not nullable, so it is read directly as Integer with no NULL
            ' fallback.
            Return GetColumnValue(Of Integer)(Columns.Pk_RefeicaoSenhaSige)
        End Get
        Set(ByVal value As Integer)
            ' Update relies on this setter to aim its Save at an existing row.
            SetColumnValue(Columns.Pk_RefeicaoSenhaSige, value)
        End Set
    End Property

    ''' <summary>
    ''' NULL in FK_RefeicaoDia reads as 0, the same as a stored 0. Fk_RefeicaoDiaHasValue tells the
    ''' two apart.
    ''' </summary>
    <XmlAttribute("Fk_RefeicaoDia")> _
    Public Property Fk_RefeicaoDia() As Integer
        Get
            ' Reads as a nullable value so that a NULL column does not fail the conversion to
            ' Integer.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_RefeicaoDia)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The parameter is a plain Integer, so this setter can never write NULL. Only
            ' Fk_RefeicaoDiaHasValue = False clears the column.
            SetColumnValue(Columns.Fk_RefeicaoDia, value)
        End Set
    End Property

    ''' <summary>
    ''' Not serialized. It only reports or changes whether FK_RefeicaoDia is NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_RefeicaoDiaHasValue() As Boolean
        Get
            ' This tests the nullable read, not Fk_RefeicaoDia, because that property turns NULL
            ' into 0.
            If GetColumnValue(Of Integer?)(Columns.Fk_RefeicaoDia) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to NULL. True fills in 0 only when the column is NULL, so an
            ' existing value such as 12 stays 12.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_RefeicaoDia)
            If Not value Then
                SetColumnValue(Columns.Fk_RefeicaoDia, Nothing)
            ElseIf value = True And val Is Nothing Then
                SetColumnValue(Columns.Fk_RefeicaoDia, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_RefeicaoExterno")> _
    Public Property Fk_RefeicaoExterno() As String
        Get
            ' Text columns are read directly as String and have no HasValue companion.
            Return GetColumnValue(Of String)(Columns.Fk_RefeicaoExterno)
        End Get
        Set(ByVal value As String)
            ' This setter does not check the 50-character width declared in GetTableSchema.
            SetColumnValue(Columns.Fk_RefeicaoExterno, value)
        End Set
    End Property

    <XmlAttribute("TipoUtilizador")> _
    Public Property TipoUtilizador() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoUtilizador)
        End Get
        Set(ByVal value As String)
            ' The width declared for this column is 25 characters, the smallest in the table.
            SetColumnValue(Columns.TipoUtilizador, value)
        End Set
    End Property

    <XmlAttribute("Fk_UtilizadorExterno")> _
    Public Property Fk_UtilizadorExterno() As String
        Get
            Return GetColumnValue(Of String)(Columns.Fk_UtilizadorExterno)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Fk_UtilizadorExterno, value)
        End Set
    End Property

    <XmlAttribute("NomeUtilizadorExterno")> _
    Public Property NomeUtilizadorExterno() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeUtilizadorExterno)
        End Get
        Set(ByVal value As String)
            ' The declared width here is 255 characters.
            SetColumnValue(Columns.NomeUtilizadorExterno, value)
        End Set
    End Property

    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            ' A NULL FK_Aluno reads as 0. Use Fk_AlunoHasValue when 0 and "no student" must be
            ' told apart.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The value is stored as given. After Fk_Aluno = 0 the column holds 0, not NULL, and
            ' Fk_AlunoHasValue then reads True.
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Aluno) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before branching so that the True case can leave a stored
            ' value alone. For example, 42 stays 42, while NULL becomes 0.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
            If Not value Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value = True And val Is Nothing Then
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AnoExterno")> _
    Public Property AnoExterno() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoExterno)
        End Get
        Set(ByVal value As String)
            ' This is text. Setting it does not touch Fk_Ano, and setting Fk_Ano does not touch
            ' this.
            SetColumnValue(Columns.AnoExterno, value)
        End Set
    End Property

    <XmlAttribute("Fk_Ano")> _
    Public Property Fk_Ano() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Ano)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The parameter is a plain Integer, so this setter never stores NULL. Use
            ' Fk_AnoHasValue = False for that.
            SetColumnValue(Columns.Fk_Ano, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Ano) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears FK_Ano to NULL. True changes the column only when it is NULL, and then
            ' stores 0.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Ano)
            If Not value Then
                SetColumnValue(Columns.Fk_Ano, Nothing)
            ElseIf value = True And val Is Nothing Then
                SetColumnValue(Columns.Fk_Ano, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Candidatura")> _
    Public Property Fk_Candidatura() As Integer
        Get
            ' A NULL FK_Candidatura reads as 0, the same as a stored 0.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Candidatura)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Candidatura, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_CandidaturaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Candidatura) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The same three outcomes as the other HasValue setters apply: False gives NULL, True
            ' on NULL gives 0, and True on a value leaves it unchanged.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Candidatura)
            If Not value Then
                SetColumnValue(Columns.Fk_Candidatura, Nothing)
            ElseIf value = True And val Is Nothing Then
                SetColumnValue(Columns.Fk_Candidatura, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_EscalaoExterno")> _
    Public Property Fk_EscalaoExterno() As String
        Get
            ' This is a String like the other external fields, despite the Fk_ prefix.
            Return GetColumnValue(Of String)(Columns.Fk_EscalaoExterno)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Fk_EscalaoExterno, value)
        End Set
    End Property

    <XmlAttribute("EscalaoExterno")> _
    Public Property EscalaoExterno() As String
        Get
            Return GetColumnValue(Of String)(Columns.EscalaoExterno)
        End Get
        Set(ByVal value As String)
            ' The declared width here is 255 characters.
            SetColumnValue(Columns.EscalaoExterno, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escalao")> _
    Public Property Fk_Escalao() As Integer
        Get
            ' A NULL FK_Escalao reads as 0. Fk_EscalaoHasValue tells the two apart.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escalao)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escalao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_EscalaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Escalao) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' If FK_Escalao holds 7, setting True leaves 7 and setting False stores NULL.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escalao)
            If Not value Then
                SetColumnValue(Columns.Fk_Escalao, Nothing)
            ElseIf value = True And val Is Nothing Then
                SetColumnValue(Columns.Fk_Escalao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as False, so "not served" and "not recorded" look the same. Check
    ''' RefeicaoServidaHasValue.
    ''' </summary>
    <XmlAttribute("RefeicaoServida")> _
    Public Property RefeicaoServida() As Boolean
        Get
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.RefeicaoServida)
            If Not result.HasValue Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Assigning False stores a real False. RefeicaoServidaHasValue then reads True, unlike
            ' the NULL state.
            SetColumnValue(Columns.RefeicaoServida, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RefeicaoServidaHasValue() As Boolean
        Get
            ' This checks the nullable read because the Boolean property cannot show NULL.
            If GetColumnValue(Of Boolean?)(Columns.RefeicaoServida) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL column stores False, not True. It only makes the column
            ' non-NULL.
            Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.RefeicaoServida)
            If Not value Then
                SetColumnValue(Columns.RefeicaoServida, Nothing)
            ElseIf value = True And val Is Nothing Then
                SetColumnValue(Columns.RefeicaoServida, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0.0, the same as a price of zero. PrecoSenhaHasValue distinguishes them.
    ''' </summary>
    <XmlAttribute("PrecoSenha")> _
    Public Property PrecoSenha() As Double
        Get
            Dim result As Double? = GetColumnValue(Of Double?)(Columns.PrecoSenha)
            If Not result.HasValue Then
                Return 0.0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' This setter has no range check, so a negative value such as -2.5 is written as
            ' given.
            SetColumnValue(Columns.PrecoSenha, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PrecoSenhaHasValue() As Boolean
        Get
            ' A stored 0.0 gives True here, while a NULL gives False, even though PrecoSenha reads
            ' 0.0 in both cases.
            If GetColumnValue(Of Double?)(Columns.PrecoSenha) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.PrecoSenha)
            If Not value Then
                SetColumnValue(Columns.PrecoSenha, Nothing)
            ElseIf value = True And val Is Nothing Then
                ' Fills in a zero price only when the column is NULL. An existing price is left
                ' untouched.
                SetColumnValue(Columns.PrecoSenha, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as False, so "no fine" and "unknown" look the same. SenhaComMultaHasValue
    ''' distinguishes them.
    ''' </summary>
    <XmlAttribute("SenhaComMulta")> _
    Public Property SenhaComMulta() As Boolean
        Get
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.SenhaComMulta)
            If Not result.HasValue Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' This setter can only store True or False. SenhaComMultaHasValue = False is the only
            ' way to return the column to NULL.
            SetColumnValue(Columns.SenhaComMulta, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SenhaComMultaHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.SenhaComMulta) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.SenhaComMulta)
            If Not value Then
                SetColumnValue(Columns.SenhaComMulta, Nothing)
            ElseIf value = True And val Is Nothing Then
                ' As with RefeicaoServidaHasValue, True on a NULL column stores False.
                SetColumnValue(Columns.SenhaComMulta, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0.0, the same as a fine of zero.
    ''' </summary>
    <XmlAttribute("ValorMulta")> _
    Public Property ValorMulta() As Double
        Get
            ' Nothing ties this value to SenhaComMulta. A fine of 3.5 can be stored while
            ' SenhaComMulta is False or NULL.
            Dim result As Double? = GetColumnValue(Of Double?)(Columns.ValorMulta)
            If Not result.HasValue Then
                Return 0.0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorMulta, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorMultaHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.ValorMulta) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorMulta)
            If Not value Then
                SetColumnValue(Columns.ValorMulta, Nothing)
            ElseIf value = True And val Is Nothing Then
                ' A NULL fine becomes 0. An existing amount such as 3.5 is left untouched.
                SetColumnValue(Columns.ValorMulta, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL CreatedOn reads as 1 January 1900, not as an exception or DateTime.MinValue. A stored
    ''' 1900-01-01 looks the same, so check CreatedOnHasValue.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim result As Date
            Dim stored As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not stored.HasValue Then
                result = New Date(1900, 1, 1)
            Else
                result = stored.Value
            End If
            Return result
        End Get
        Set(ByVal value As Date)
            ' The parameter is a plain Date, so this setter cannot store NULL. CreatedOnHasValue =
            ' False does that.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' This is the only reliable way to tell a NULL column from a stored 1900-01-01,
            ' because CreatedOn reads both the same.
            If GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value = True And val Is Nothing Then
                ' Fills in the same 1900-01-01 value the getter returns for NULL.
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' This column is filled from arguments or property assignments. It is separate from
            ' the identity name that Insert and Update pass to Save.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL ModifiedOn reads as 1 January 1900. Check ModifiedOnHasValue to tell NULL from a
    ''' stored date.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim result As Date
            Dim stored As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not stored.HasValue Then
                result = New Date(1900, 1, 1)
            Else
                result = stored.Value
            End If
            Return result
        End Get
        Set(ByVal value As Date)
            ' Any Date is stored as given. Passing New Date(1900, 1, 1) stores a value the getter
            ' cannot tell apart from NULL.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value = True And val Is Nothing Then
                ' Because this is the same date the getter returns for NULL, turning HasValue on
                ' from NULL does not change what ModifiedOn reads.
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
            ' This setter is independent of Save's user-name argument. Insert and Update fill it
            ' only from their varModifiedBy parameter.
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("Fk_NivelEnsino")> _
    Public Property Fk_NivelEnsino() As Integer
        Get
            ' A NULL FK_NivelEnsino reads as 0. Fk_NivelEnsinoHasValue distinguishes the two.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_NivelEnsino, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_NivelEnsinoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino)
            If Not value Then
                SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
            ElseIf value = True And val Is Nothing Then
                ' This is the same fill rule as the other integer HasValue setters: 0 only when
                ' the column is NULL.
                SetColumnValue(Columns.Fk_NivelEnsino, 0)
            End If
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "ActiveRecord Methods"

#Region "ALWAYS Use These Methods For Saving"

    ''' <summary>
    ''' Adds one ticket row. The setters take non-nullable types, so this always writes a value to
    ''' every column: 0, False and the given dates instead of NULL. A row that needs NULLs must be
    ''' built through the instance and the HasValue properties.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_RefeicaoDia As Integer, ByVal varFk_RefeicaoExterno As String, ByVal varTipoUtilizador As String, ByVal varFk_UtilizadorExterno As String, ByVal varNomeUtilizadorExterno As String, ByVal varFk_Aluno As Integer, ByVal varAnoExterno As String, ByVal varFk_Ano As Integer, ByVal varFk_Candidatura As Integer, ByVal varFk_EscalaoExterno As String, ByVal varEscalaoExterno As String, ByVal varFk_Escalao As Integer, ByVal varRefeicaoServida As Boolean, ByVal varPrecoSenha As Double, ByVal varSenhaComMulta As Boolean, ByVal varValorMulta As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varFk_NivelEnsino As Integer)
        ' The parameterless constructor applies SetDefaults and marks the item new, so Save
        ' inserts. The key comes back from the database.
        Dim item As New RefeicaoSenhasSige()

        ' Each assignment targets its own column by name, so the order of these lines does not
        ' change the row written. The key is not assigned because it is AutoIncrement.
        item.Fk_RefeicaoDia = varFk_RefeicaoDia

        item.Fk_RefeicaoExterno = varFk_RefeicaoExterno

        item.TipoUtilizador = varTipoUtilizador

        item.Fk_UtilizadorExterno = varFk_UtilizadorExterno

        item.NomeUtilizadorExterno = varNomeUtilizadorExterno

        item.Fk_Aluno = varFk_Aluno

        item.AnoExterno = varAnoExterno

        item.Fk_Ano = varFk_Ano

        item.Fk_Candidatura = varFk_Candidatura

        item.Fk_EscalaoExterno = varFk_EscalaoExterno

        item.EscalaoExterno = varEscalaoExterno

        item.Fk_Escalao = varFk_Escalao

        item.RefeicaoServida = varRefeicaoServida

        item.PrecoSenha = varPrecoSenha

        item.SenhaComMulta = varSenhaComMulta

        item.ValorMulta = varValorMulta

        ' The dates are stored exactly as passed. Passing DateTime.MinValue stores that value, and
        ' passing 1900-01-01 stores a date the getter cannot distinguish from NULL.
        item.CreatedOn = varCreatedOn

        ' CreatedBy and ModifiedBy come only from the arguments. The name given to Save below is a
        ' separate value.
        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Fk_NivelEnsino = varFk_NivelEnsino

        ' Inside a web request, the saving user is the request user. Elsewhere, such as in a
        ' service or batch import, it is the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row with the given key. The existing row is never read, so every column,
    ''' including CreatedOn and CreatedBy, takes the value passed in. Callers must pass the current
    ''' values for anything that should not change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_RefeicaoSenhaSige As Integer, ByVal varFk_RefeicaoDia As Integer, ByVal varFk_RefeicaoExterno As String, ByVal varTipoUtilizador As String, ByVal varFk_UtilizadorExterno As String, ByVal varNomeUtilizadorExterno As String, ByVal varFk_Aluno As Integer, ByVal varAnoExterno As String, ByVal varFk_Ano As Integer, ByVal varFk_Candidatura As Integer, ByVal varFk_EscalaoExterno As String, ByVal varEscalaoExterno As String, ByVal varFk_Escalao As Integer, ByVal varRefeicaoServida As Boolean, ByVal varPrecoSenha As Double, ByVal varSenhaComMulta As Boolean, ByVal varValorMulta As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varFk_NivelEnsino As Integer)
        ' This is a fresh, unloaded object. Its constructor runs SetDefaults and MarkNew, and the
        ' IsNew assignment further down reverses the new flag.
        Dim item As New RefeicaoSenhasSige()

        ' The key must name an existing row. Nothing here checks that it does.
        item.Pk_RefeicaoSenhaSige = varPk_RefeicaoSenhaSige

        ' Every column is assigned from an argument. No value from the stored row survives unless
        ' the caller passes it back in.
        item.Fk_RefeicaoDia = varFk_RefeicaoDia

        item.Fk_RefeicaoExterno = varFk_RefeicaoExterno

        item.TipoUtilizador = varTipoUtilizador

        item.Fk_UtilizadorExterno = varFk_UtilizadorExterno

        item.NomeUtilizadorExterno = varNomeUtilizadorExterno

        item.Fk_Aluno = varFk_Aluno

        item.AnoExterno = varAnoExterno

        item.Fk_Ano = varFk_Ano

        item.Fk_Candidatura = varFk_Candidatura

        item.Fk_EscalaoExterno = varFk_EscalaoExterno

        item.EscalaoExterno = varEscalaoExterno

        item.Fk_Escalao = varFk_Escalao

        item.RefeicaoServida = varRefeicaoServida

        item.PrecoSenha = varPrecoSenha

        item.SenhaComMulta = varSenhaComMulta

        item.ValorMulta = varValorMulta

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Fk_NivelEnsino = varFk_NivelEnsino

        ' Flagging the fresh item as not new makes Save issue an update keyed on
        ' Pk_RefeicaoSenhaSige instead of an insert.
        item.IsNew = False

        ' The saving user is chosen the same way as in Insert: the request user inside a web
        ' request, the thread principal otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each accessor returns a column by position, so it depends on the order in GetTableSchema.
    ''' Index 0 is the key, 13 is RefeicaoServida and 21 is FK_NivelEnsino.
    ''' </summary>
    Public Shared ReadOnly Property Pk_RefeicaoSenhaSigeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_RefeicaoDiaColumn() As TableSchema.TableColumn
        Get
            ' Index 1 must stay FK_RefeicaoDia. Adding a column earlier in GetTableSchema would
            ' shift this index and every index after it.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_RefeicaoExternoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property TipoUtilizadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_UtilizadorExternoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property NomeUtilizadorExternoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            ' Index 6 matches FK_Aluno only while the six columns before it keep their order in
            ' GetTableSchema.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property AnoExternoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_CandidaturaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscalaoExternoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoExternoColumn() As TableSchema.TableColumn
        Get
            ' Index 11 is the text EscalaoExterno. The next accessor, at index 12, is the Int32
            ' FK_Escalao.
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscalaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property RefeicaoServidaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property PrecoSenhaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property SenhaComMultaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property ValorMultaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Indexes 17 to 20 are the audit columns, in the order CreatedOn, CreatedBy,
            ' ModifiedOn, ModifiedBy.
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
        Get
            ' With 22 columns added, 21 is the highest valid index in Schema.Columns.
            Return Schema.Columns(21)
        End Get
    End Property

    ''' <summary>
    ''' Column-name strings used by the property getters and setters and by queries. Each value must
    ''' equal the ColumnName given in GetTableSchema, including its capitals.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member, and the field x is
        ''' this structure's only one beside the shared strings.
        ''' </summary>
        Public x As Integer

        ''' <summary>
        ''' Property names use Pk_ and Fk_, but the stored names use PK_ and FK_. The string on the
        ''' right is what reaches the database.
        ''' </summary>
        Public Shared Pk_RefeicaoSenhaSige As String = "PK_RefeicaoSenhaSige"
        ''' <summary>
        ''' The value uses FK_ while the field name uses Fk_. The quoted string is what the getters
        ''' and setters pass to GetColumnValue and SetColumnValue.
        ''' </summary>
        Public Shared Fk_RefeicaoDia As String = "FK_RefeicaoDia"
        Public Shared Fk_RefeicaoExterno As String = "FK_RefeicaoExterno"
        ''' <summary>
        ''' Names without a prefix are spelled the same in the field and the column.
        ''' </summary>
        Public Shared TipoUtilizador As String = "TipoUtilizador"
        Public Shared Fk_UtilizadorExterno As String = "FK_UtilizadorExterno"
        Public Shared NomeUtilizadorExterno As String = "NomeUtilizadorExterno"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared AnoExterno As String = "AnoExterno"
        Public Shared Fk_Ano As String = "FK_Ano"
        Public Shared Fk_Candidatura As String = "FK_Candidatura"
        Public Shared Fk_EscalaoExterno As String = "FK_EscalaoExterno"
        Public Shared EscalaoExterno As String = "EscalaoExterno"
        Public Shared Fk_Escalao As String = "FK_Escalao"
        Public Shared RefeicaoServida As String = "RefeicaoServida"
        ''' <summary>
        ''' This string must match ColumnName "PrecoSenha" in GetTableSchema, or the PrecoSenha
        ''' property would address a column the schema does not declare.
        ''' </summary>
        Public Shared PrecoSenha As String = "PrecoSenha"
        Public Shared SenhaComMulta As String = "SenhaComMulta"
        Public Shared ValorMulta As String = "ValorMulta"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' This is the last entry, matching index 21 and the Fk_NivelEnsinoColumn accessor.
        ''' </summary>
        Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"
    End Structure

#End Region
End Class
End Namespace
