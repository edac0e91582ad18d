' Maps rows of the D_PercursoEscolarAluno table onto a SubSonic ActiveRecord object that has one
' typed property per column. The table schema is built once in code and registered with the
' "SubSonicProviderIdentificacao" provider. Every constructor, the Schema property and CreateQuery
' go through SetSQLProps, so the schema exists before any column is read or written. Property
' getters and setters reach column values by the names in the nested Columns structure, while the
' typed column accessors pick schema columns by position. Both therefore depend on the spelling
' and order used when the schema is built. The shared Insert and Update methods fill a fresh
' instance from their arguments and save it under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
''' <summary>
''' ActiveRecord class which wraps the D_PercursoEscolarAluno table.
''' </summary>
<Serializable()> _
Public Class PercursoEscolarAluno
    Inherits ActiveRecord(Of PercursoEscolarAluno)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an empty record meant for insertion. The schema is prepared first, then the in-code
    ''' defaults are applied through InitSetDefaults, and MarkNew comes last so that a later Save
    ''' treats the object as a new row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so columns
    ''' start unset. When it is True, ForceDefaults is used in place of the defaults that the
    ''' parameterless constructor applies. In both cases the instance is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper so that each constructor that applies defaults makes the same single call to
    ''' the base SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are set first and then overwritten by
    ''' whatever LoadByKey reads. Unlike the two constructors above, this one does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Works like the key constructor but loads by matching columnName against columnValue.
    ''' columnName should be one of the strings held in the Columns structure, because those are the
    ''' names the schema declares.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub

    ''' <summary>
    ''' Called at the start of every constructor and lazily from Schema. The IsSchemaInitialized
    ''' check in GetTableSchema turns every call after the first into a no-op.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first access if no instance has done so yet. This lets shared helpers
    ''' such as CreateQuery and the typed column properties work before any PercursoEscolarAluno
    ''' object has been constructed.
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
    ''' Builds the table description one column at a time and runs only while IsSchemaInitialized is
    ''' False. The order of the Columns.Add calls sets the indexes used by the typed column
    ''' properties further down: PK_PercursoEscolarAluno is 0 and Averbamento is 18. Inserting or
    ''' reordering a column here shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("D_PercursoEscolarAluno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            ' Starts from an empty collection; the nineteen columns added below are the whole
            ' definition the provider will know for this table.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            '   columns

            Dim colvarPk_PercursoEscolarAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The primary key is the only auto-increment, non-nullable column. The database
            ' supplies its value on insert, which is why Insert never assigns
            ' Pk_PercursoEscolarAluno.
            colvarPk_PercursoEscolarAluno.ColumnName = "PK_PercursoEscolarAluno"
            colvarPk_PercursoEscolarAluno.DataType = DbType.Int32
            colvarPk_PercursoEscolarAluno.MaxLength = 0
            colvarPk_PercursoEscolarAluno.AutoIncrement = True
            colvarPk_PercursoEscolarAluno.IsNullable = False
            colvarPk_PercursoEscolarAluno.IsPrimaryKey = True
            colvarPk_PercursoEscolarAluno.IsForeignKey = False
            colvarPk_PercursoEscolarAluno.IsReadOnly = False

            schema.Columns.Add(colvarPk_PercursoEscolarAluno)

            Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Every column other than the key is declared nullable. For value-type columns such as
            ' this one, the matching HasValue property is the only way to tell a stored NULL from
            ' a stored 0.
            colvarFk_Aluno.ColumnName = "FK_Aluno"
            colvarFk_Aluno.DataType = DbType.Int32
            colvarFk_Aluno.MaxLength = 0
            colvarFk_Aluno.AutoIncrement = False
            colvarFk_Aluno.IsNullable = True
            colvarFk_Aluno.IsPrimaryKey = False
            ' IsForeignKey is False here and on the other FK_ columns, so this schema declares no
            ' relationships between tables.
            colvarFk_Aluno.IsForeignKey = False
            colvarFk_Aluno.IsReadOnly = False

            schema.Columns.Add(colvarFk_Aluno)

            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False

            schema.Columns.Add(colvarAnoLectivo)

            Dim colvarAnoLectivoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivoTexto.ColumnName = "AnoLectivoTexto"
            ' String columns are AnsiString and carry their width in MaxLength: 50 here, 255 for
            ' NomeEscola and Averbamento, and 250 for NomeTurma. Numeric, boolean and date columns
            ' use 0.
            colvarAnoLectivoTexto.DataType = DbType.AnsiString
            colvarAnoLectivoTexto.MaxLength = 50
            colvarAnoLectivoTexto.AutoIncrement = False
            colvarAnoLectivoTexto.IsNullable = True
            colvarAnoLectivoTexto.IsPrimaryKey = False
            colvarAnoLectivoTexto.IsForeignKey = False
            colvarAnoLectivoTexto.IsReadOnly = False

            schema.Columns.Add(colvarAnoLectivoTexto)

            Dim colvarNomeEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNomeEscola.ColumnName = "NomeEscola"
            colvarNomeEscola.DataType = DbType.AnsiString
            colvarNomeEscola.MaxLength = 255
            colvarNomeEscola.AutoIncrement = False
            colvarNomeEscola.IsNullable = True
            colvarNomeEscola.IsPrimaryKey = False
            colvarNomeEscola.IsForeignKey = False
            colvarNomeEscola.IsReadOnly = False

            schema.Columns.Add(colvarNomeEscola)

            Dim colvarFk_AnoEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_AnoEscolar.ColumnName = "FK_AnoEscolar"
            colvarFk_AnoEscolar.DataType = DbType.Int32
            colvarFk_AnoEscolar.MaxLength = 0
            colvarFk_AnoEscolar.AutoIncrement = False
            colvarFk_AnoEscolar.IsNullable = True
            colvarFk_AnoEscolar.IsPrimaryKey = False
            colvarFk_AnoEscolar.IsForeignKey = False
            colvarFk_AnoEscolar.IsReadOnly = False

            schema.Columns.Add(colvarFk_AnoEscolar)

            Dim colvarNomeAnoEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNomeAnoEscolar.ColumnName = "NomeAnoEscolar"
            colvarNomeAnoEscolar.DataType = DbType.AnsiString
            colvarNomeAnoEscolar.MaxLength = 50
            colvarNomeAnoEscolar.AutoIncrement = False
            colvarNomeAnoEscolar.IsNullable = True
            colvarNomeAnoEscolar.IsPrimaryKey = False
            colvarNomeAnoEscolar.IsForeignKey = False
            colvarNomeAnoEscolar.IsReadOnly = False

            schema.Columns.Add(colvarNomeAnoEscolar)

            Dim colvarFk_NivelEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_NivelEscolar.ColumnName = "FK_NivelEscolar"
            colvarFk_NivelEscolar.DataType = DbType.Int32
            colvarFk_NivelEscolar.MaxLength = 0
            colvarFk_NivelEscolar.AutoIncrement = False
            colvarFk_NivelEscolar.IsNullable = True
            colvarFk_NivelEscolar.IsPrimaryKey = False
            colvarFk_NivelEscolar.IsForeignKey = False
            colvarFk_NivelEscolar.IsReadOnly = False

            schema.Columns.Add(colvarFk_NivelEscolar)

            Dim colvarNomeNivelEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNomeNivelEscolar.ColumnName = "NomeNivelEscolar"
            colvarNomeNivelEscolar.DataType = DbType.AnsiString
            colvarNomeNivelEscolar.MaxLength = 50
            colvarNomeNivelEscolar.AutoIncrement = False
            colvarNomeNivelEscolar.IsNullable = True
            colvarNomeNivelEscolar.IsPrimaryKey = False
            colvarNomeNivelEscolar.IsForeignKey = False
            colvarNomeNivelEscolar.IsReadOnly = False

            schema.Columns.Add(colvarNomeNivelEscolar)

            Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRegistoManual.ColumnName = "RegistoManual"
            ' A nullable Boolean can hold three states. The RegistoManual property collapses NULL
            ' to False, and RegistoManualHasValue keeps the distinction.
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False

            schema.Columns.Add(colvarRegistoManual)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' A nullable DateTime column. The CreatedOn getter returns 1900-01-01 in place of
            ' NULL.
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

            Dim colvarNomeTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNomeTurma.ColumnName = "NomeTurma"
            colvarNomeTurma.DataType = DbType.AnsiString
            colvarNomeTurma.MaxLength = 250
            colvarNomeTurma.AutoIncrement = False
            colvarNomeTurma.IsNullable = True
            colvarNomeTurma.IsPrimaryKey = False
            colvarNomeTurma.IsForeignKey = False
            colvarNomeTurma.IsReadOnly = False

            schema.Columns.Add(colvarNomeTurma)

            Dim colvarMedia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMedia.ColumnName = "Media"
            ' The only floating-point column. The Media property reads NULL as 0.
            colvarMedia.DataType = DbType.Double
            colvarMedia.MaxLength = 0
            colvarMedia.AutoIncrement = False
            colvarMedia.IsNullable = True
            colvarMedia.IsPrimaryKey = False
            colvarMedia.IsForeignKey = False
            colvarMedia.IsReadOnly = False

            schema.Columns.Add(colvarMedia)

            Dim colvarNumeroNegativas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroNegativas.ColumnName = "NumeroNegativas"
            colvarNumeroNegativas.DataType = DbType.Int32
            colvarNumeroNegativas.MaxLength = 0
            colvarNumeroNegativas.AutoIncrement = False
            colvarNumeroNegativas.IsNullable = True
            colvarNumeroNegativas.IsPrimaryKey = False
            colvarNumeroNegativas.IsForeignKey = False
            colvarNumeroNegativas.IsReadOnly = False

            schema.Columns.Add(colvarNumeroNegativas)

            Dim colvarGrelhaNotasExterna As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarGrelhaNotasExterna.ColumnName = "GrelhaNotasExterna"
            colvarGrelhaNotasExterna.DataType = DbType.AnsiString
            ' GrelhaNotasExterna is the only column with a negative MaxLength; every other string
            ' column has a fixed positive width.
            colvarGrelhaNotasExterna.MaxLength = - 1
            colvarGrelhaNotasExterna.AutoIncrement = False
            colvarGrelhaNotasExterna.IsNullable = True
            colvarGrelhaNotasExterna.IsPrimaryKey = False
            colvarGrelhaNotasExterna.IsForeignKey = False
            colvarGrelhaNotasExterna.IsReadOnly = False

            schema.Columns.Add(colvarGrelhaNotasExterna)

            Dim colvarAverbamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAverbamento.ColumnName = "Averbamento"
            colvarAverbamento.DataType = DbType.AnsiString
            colvarAverbamento.MaxLength = 255
            colvarAverbamento.AutoIncrement = False
            colvarAverbamento.IsNullable = True
            colvarAverbamento.IsPrimaryKey = False
            colvarAverbamento.IsForeignKey = False
            colvarAverbamento.IsReadOnly = False

            schema.Columns.Add(colvarAverbamento)

            ' The finished schema is stored in BaseSchema, which is what the Schema property
            ' returns from then on. The following step registers the same object with the provider
            ' under the table name.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_PercursoEscolarAluno", schema)
        End If
    End Sub
#End Region

#Region "Query  Accessor"
    Public Shared Function CreateQuery() As Query
        ' Reading Schema here triggers lazy initialization when needed, so the returned query is
        ' bound to the registered D_PercursoEscolarAluno definition.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"


    ''' <summary>
    ''' The key column is non-nullable, so it is read directly as Integer with no HasValue fallback.
    ''' Among the shared methods, only Update assigns it.
    ''' </summary>
    <XmlAttribute("Pk_PercursoEscolarAluno")> _
    Public Property Pk_PercursoEscolarAluno() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_PercursoEscolarAluno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_PercursoEscolarAluno, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL FK_Aluno is returned as 0, so a result of 0 may mean either NULL or a stored zero.
    ''' Check Fk_AlunoHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If varResult.HasValue Then
                Return varResult.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    ''' <summary>
    ''' The HasValue flags are excluded from XML serialization. A serialized NULL therefore appears
    ''' as the main property's fallback value, here 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If varResult.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first so that setting True never overwrites data. Setting
            ' False writes NULL whatever was there. Setting True writes 0 only when the column is
            ' NULL: a row with FK_Aluno 42 keeps 42, while a NULL becomes 0.
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If Not value Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as Fk_Aluno: a NULL AnoLectivo is returned as 0, so use AnoLectivoHasValue when
    ''' the difference matters.
    ''' </summary>
    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If varResult.HasValue Then
                Return varResult.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If varResult.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears AnoLectivo to NULL. True turns a NULL into 0 and leaves any existing
            ' year untouched.
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If Not value Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.AnoLectivo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue companion; the value from GetColumnValue is returned as is.
    ''' </summary>
    <XmlAttribute("AnoLectivoTexto")> _
    Public Property AnoLectivoTexto() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoLectivoTexto)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoLectivoTexto, value)
        End Set
    End Property

    <XmlAttribute("NomeEscola")> _
    Public Property NomeEscola() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeEscola)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeEscola, value)
        End Set
    End Property

    <XmlAttribute("Fk_AnoEscolar")> _
    Public Property Fk_AnoEscolar() As Integer
        Get
            ' A NULL FK_AnoEscolar is returned as 0; Fk_AnoEscolarHasValue distinguishes the two
            ' cases.
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEscolar)
            If varResult.HasValue Then
                Return varResult.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_AnoEscolar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AnoEscolarHasValue() As Boolean
        Get
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEscolar)
            If varResult.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same three outcomes as the other HasValue setters. False gives NULL, True on NULL
            ' gives 0, and True on a set value changes nothing.
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEscolar)
            If Not value Then
                SetColumnValue(Columns.Fk_AnoEscolar, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.Fk_AnoEscolar, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NomeAnoEscolar")> _
    Public Property NomeAnoEscolar() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeAnoEscolar)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeAnoEscolar, value)
        End Set
    End Property

    <XmlAttribute("Fk_NivelEscolar")> _
    Public Property Fk_NivelEscolar() As Integer
        Get
            ' A NULL FK_NivelEscolar is returned as 0.
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEscolar)
            If varResult.HasValue Then
                Return varResult.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_NivelEscolar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_NivelEscolarHasValue() As Boolean
        Get
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEscolar)
            If varResult.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Clearing or seeding FK_NivelEscolar follows the same read-then-write rule as
            ' Fk_AlunoHasValue.
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEscolar)
            If Not value Then
                SetColumnValue(Columns.Fk_NivelEscolar, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.Fk_NivelEscolar, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NomeNivelEscolar")> _
    Public Property NomeNivelEscolar() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeNivelEscolar)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeNivelEscolar, value)
        End Set
    End Property

    ''' <summary>
    ''' NULL is returned as False, so False from this getter is ambiguous between NULL and a stored
    ''' False.
    ''' </summary>
    <XmlAttribute("RegistoManual")> _
    Public Property RegistoManual() As Boolean
        Get
            Dim varResult As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
            If varResult.HasValue Then
                Return varResult.Value
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RegistoManualHasValue() As Boolean
        Get
            Dim varResult As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
            If varResult.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL column stores False rather than True, because the seed value
            ' is the type's fallback and not the flag itself. Setting the real value is done
            ' through RegistoManual.
            Dim varResult As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
            If Not value Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.RegistoManual, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL comes back as 1900-01-01. Code that compares or sorts by creation date should check
    ''' CreatedOnHasValue first, or it will treat missing dates as very old ones.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As System.DateTime
        Get
            Dim varResult As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.CreatedOn)
            If varResult.HasValue Then
                Return varResult.Value
            Else
                Return New System.DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As System.DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim varResult As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.CreatedOn)
            If varResult.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL CreatedOn stores 1900-01-01, the same placeholder the getter
            ' returns. Once written, it is indistinguishable from a real date of that value.
            Dim varResult As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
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

    ''' <summary>
    ''' Same 1900-01-01 fallback as CreatedOn. ModifiedOnHasValue separates a missing date from that
    ''' placeholder.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As System.DateTime
        Get
            Dim varResult As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.ModifiedOn)
            If varResult.HasValue Then
                Return varResult.Value
            Else
                Return New System.DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As System.DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim varResult As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.ModifiedOn)
            If varResult.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears ModifiedOn; True on NULL stores 1900-01-01; True on an existing date
            ' keeps it.
            Dim varResult As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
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

    <XmlAttribute("NomeTurma")> _
    Public Property NomeTurma() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeTurma)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeTurma, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL Media is returned as 0, which cannot be told apart from a real average of 0 without
    ''' MediaHasValue.
    ''' </summary>
    <XmlAttribute("Media")> _
    Public Property Media() As Double
        Get
            Dim varResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
            If varResult.HasValue Then
                Return varResult.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Media, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MediaHasValue() As Boolean
        Get
            Dim varResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
            If varResult.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Seeding a NULL Media on True stores 0; any existing average is left as it is.
            Dim varResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
            If Not value Then
                SetColumnValue(Columns.Media, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.Media, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NumeroNegativas")> _
    Public Property NumeroNegativas() As Integer
        Get
            ' A NULL NumeroNegativas is returned as 0.
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroNegativas)
            If varResult.HasValue Then
                Return varResult.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroNegativas, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeroNegativasHasValue() As Boolean
        Get
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroNegativas)
            If varResult.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL to NumeroNegativas. True writes 0 only when the column is
            ' currently NULL.
            Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroNegativas)
            If Not value Then
                SetColumnValue(Columns.NumeroNegativas, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.NumeroNegativas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to the column declared with a negative MaxLength in GetTableSchema; the property itself
    ''' applies no length check.
    ''' </summary>
    <XmlAttribute("GrelhaNotasExterna")> _
    Public Property GrelhaNotasExterna() As String
        Get
            Return GetColumnValue(Of String)(Columns.GrelhaNotasExterna)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.GrelhaNotasExterna, value)
        End Set
    End Property

    ''' <summary>
    ''' Last mapped column; it corresponds to index 18 in the schema and AverbamentoColumn.
    ''' </summary>
    <XmlAttribute("Averbamento")> _
    Public Property Averbamento() As String
        Get
            Return GetColumnValue(Of String)(Columns.Averbamento)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Averbamento, value)
        End Set
    End Property

#End Region


#Region "PrimaryKey Methods"

#End Region




#Region "Inserts and Updates"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Aluno As Integer, _
                             ByVal varAnoLectivo As Integer, _
                             ByVal varAnoLectivoTexto As String, _
                             ByVal varNomeEscola As String, _
                             ByVal varFk_AnoEscolar As Integer, _
                             ByVal varNomeAnoEscolar As String, _
                             ByVal varFk_NivelEscolar As Integer, _
                             ByVal varNomeNivelEscolar As String, _
                             ByVal varRegistoManual As Boolean, _
                             ByVal varCreatedOn As DateTime, _
                             ByVal varCreatedBy As String, _
                             ByVal varModifiedOn As DateTime, _
                             ByVal varModifiedBy As String, _
                             ByVal varNomeTurma As String, _
                             ByVal varMedia As Double, _
                             ByVal varNumeroNegativas As Integer, _
                             ByVal varGrelhaNotasExterna As String, _
                             ByVal varAverbamento As String)
        ' The parameterless constructor applies defaults and marks the item new, so the Save below
        ' inserts a row.
        Dim item As New PercursoEscolarAluno()

        ' Each value-type property gets a concrete value, so this method never writes NULL to
        ' FK_Aluno, AnoLectivo, FK_AnoEscolar, FK_NivelEscolar, RegistoManual, Media or
        ' NumeroNegativas. Passing 0 stores 0, not NULL.
        item.Fk_Aluno = varFk_Aluno
        item.AnoLectivo = varAnoLectivo
        item.AnoLectivoTexto = varAnoLectivoTexto
        item.NomeEscola = varNomeEscola
        item.Fk_AnoEscolar = varFk_AnoEscolar
        item.NomeAnoEscolar = varNomeAnoEscolar
        item.Fk_NivelEscolar = varFk_NivelEscolar
        item.NomeNivelEscolar = varNomeNivelEscolar
        item.RegistoManual = varRegistoManual
        ' CreatedOn and ModifiedOn come from the caller; this method does not stamp them itself.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.NomeTurma = varNomeTurma
        item.Media = varMedia
        item.NumeroNegativas = varNumeroNegativas
        item.GrelhaNotasExterna = varGrelhaNotasExterna
        item.Averbamento = varAverbamento
        ' The user name passed to Save is the web request's user when an HTTP context exists, and
        ' the current thread principal's name otherwise. Both come from Identity.Name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PercursoEscolarAluno As Integer, _
                             ByVal varFk_Aluno As Integer, _
                             ByVal varAnoLectivo As Integer, _
                             ByVal varAnoLectivoTexto As String, _
                             ByVal varNomeEscola As String, _
                             ByVal varFk_AnoEscolar As Integer, _
                             ByVal varNomeAnoEscolar As String, _
                             ByVal varFk_NivelEscolar As Integer, _
                             ByVal varNomeNivelEscolar As String, _
                             ByVal varRegistoManual As Boolean, _
                             ByVal varCreatedOn As DateTime, _
                             ByVal varCreatedBy As String, _
                             ByVal varModifiedOn As DateTime, _
                             ByVal varModifiedBy As String, _
                             ByVal varNomeTurma As String, _
                             ByVal varMedia As Double, _
                             ByVal varNumeroNegativas As Integer, _
                             ByVal varGrelhaNotasExterna As String, _
                             ByVal varAverbamento As String)
        ' Starts from a new-marked instance with defaults applied; the marking is cleared further
        ' down before saving.
        Dim item As New PercursoEscolarAluno()

        ' The key picks which existing row the save will target, and every other column is then
        ' assigned from the arguments.
        item.Pk_PercursoEscolarAluno = varPk_PercursoEscolarAluno
        item.Fk_Aluno = varFk_Aluno
        item.AnoLectivo = varAnoLectivo
        item.AnoLectivoTexto = varAnoLectivoTexto
        item.NomeEscola = varNomeEscola
        item.Fk_AnoEscolar = varFk_AnoEscolar
        item.NomeAnoEscolar = varNomeAnoEscolar
        item.Fk_NivelEscolar = varFk_NivelEscolar
        item.NomeNivelEscolar = varNomeNivelEscolar
        item.RegistoManual = varRegistoManual
        ' CreatedOn and CreatedBy are assigned like any other column. Callers must pass the row's
        ' original values if those should be kept.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.NomeTurma = varNomeTurma
        item.Media = varMedia
        item.NumeroNegativas = varNumeroNegativas
        item.GrelhaNotasExterna = varGrelhaNotasExterna
        item.Averbamento = varAverbamento
        ' Clearing IsNew after the assignments makes Save treat the object as an existing row
        ' identified by varPk_PercursoEscolarAluno. Without it, the constructor's MarkNew would
        ' make Save attempt an insert.
        item.IsNew = False
        ' Same user-name choice as Insert: HTTP context user when present, thread principal
        ' otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If


    End Sub
#End Region

    
#Region "Typed Columns"

    ''' <summary>
    ''' Index 0 matches the first Columns.Add in GetTableSchema. Each accessor below relies on that
    ''' same order, so they return the wrong column if the schema is reordered.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PercursoEscolarAlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_Aluno, the second column added.
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property


    Public Shared ReadOnly Property AnoLectivoTextoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property


    Public Shared ReadOnly Property NomeEscolaColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is NomeEscola, added after the three AnoLectivo-related columns.
            Return Schema.Columns(4)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_AnoEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property


    Public Shared ReadOnly Property NomeAnoEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_NivelEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property


    Public Shared ReadOnly Property NomeNivelEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property


    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            ' Index 9 is RegistoManual.
            Return Schema.Columns(9)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Indexes 10 to 13 are the four audit columns, in the order CreatedOn, CreatedBy,
            ' ModifiedOn, ModifiedBy.
            Return Schema.Columns(10)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property


    Public Shared ReadOnly Property NomeTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property


    Public Shared ReadOnly Property MediaColumn() As TableSchema.TableColumn
        Get
            ' Index 15 is Media.
            Return Schema.Columns(15)
        End Get
    End Property


    Public Shared ReadOnly Property NumeroNegativasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property


    Public Shared ReadOnly Property GrelhaNotasExternaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property


    Public Shared ReadOnly Property AverbamentoColumn() As TableSchema.TableColumn
        Get
            ' Index 18 is the last column added, so the schema holds 19 columns with indexes 0 to
            ' 18.
            Return Schema.Columns(18)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Holds the column-name strings used by every property getter and setter. Each must match a
    ''' ColumnName from GetTableSchema exactly, or GetColumnValue and SetColumnValue will address a
    ''' column the schema does not declare.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' The field is spelled Pk_ while its value uses the schema's PK_ spelling; the value, not
        ''' the field name, is what reaches the data layer.
        ''' </summary>
        Public Shared Pk_PercursoEscolarAluno As String = "PK_PercursoEscolarAluno"
        ''' <summary>
        ''' The same holds for the FK_ columns: field Fk_Aluno holds "FK_Aluno".
        ''' </summary>
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared AnoLectivoTexto As String = "AnoLectivoTexto"
        Public Shared NomeEscola As String = "NomeEscola"
        Public Shared Fk_AnoEscolar As String = "FK_AnoEscolar"
        Public Shared NomeAnoEscolar As String = "NomeAnoEscolar"
        Public Shared Fk_NivelEscolar As String = "FK_NivelEscolar"
        Public Shared NomeNivelEscolar As String = "NomeNivelEscolar"
        Public Shared RegistoManual As String = "RegistoManual"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared NomeTurma As String = "NomeTurma"
        Public Shared Media As String = "Media"
        Public Shared NumeroNegativas As String = "NumeroNegativas"
        Public Shared GrelhaNotasExterna As String = "GrelhaNotasExterna"
        ''' <summary>
        ''' Last entry; the nineteen names here line up one-to-one with the columns added in
        ''' GetTableSchema.
        ''' </summary>
        Public Shared Averbamento As String = "Averbamento"
    End Structure

End Class
End Namespace
