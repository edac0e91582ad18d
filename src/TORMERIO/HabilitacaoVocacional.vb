' Maps rows of the dbo table D_HabilitacaoVocacional, reached through the data provider named
' SubSonicProviderIdentificacao, onto a SubSonic ActiveRecord object. GetTableSchema builds the
' table description once, stores it in the shared BaseSchema and registers it with the provider.
' Every constructor, the Schema property and CreateQuery pass through that setup before any column
' is touched. The typed properties read and write values in the base class's column store, using
' the names held in the Columns structure. The positional column accessors rely on the order in
' which the schema adds its columns, and the shared Insert and Update methods fill every column
' from their arguments and save under the current web or thread user name.
Imports System.Data.SqlClient
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
''' <summary>
''' The XmlAttribute markers on the value properties give XmlSerializer its attribute names, while
''' every HasValue companion is XmlIgnore. A null column is therefore written out as its getter's
''' fallback (0, False or 1900-01-01), and a reader cannot tell it apart from a stored value of the
''' same kind.
''' </summary>
<Serializable()> _
Public Class HabilitacaoVocacional
    Inherits ActiveRecord(Of HabilitacaoVocacional)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Blank record for a new row. SetSQLProps runs first, as in every constructor, so the shared
    ''' schema exists before any base-class call that works from the columns. MarkNew comes last so
    ''' that the next Save treats the object as a row to insert; the shared Update method has to
    ''' undo this with IsNew = False.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults runs instead of the SetDefaults path used by the parameterless
    ''' constructor. With False, neither defaults routine is called before MarkNew, so the record
    ''' starts from whatever the base class holds without defaults applied.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Gives the constructors a single call into the base class's SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key, the PK_HabilitacaoVocacional column. Defaults are
    ''' applied before LoadByKey, so the load comes after them. MarkNew is not called here, which
    ''' keeps the object on the existing-row path for Save.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching one column against columnValue. The name should be one of the strings in
    ''' the Columns structure, for example Columns.Fk_Aluno, which holds FK_Aluno, because those
    ''' match the ColumnName values set in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Can be called as often as needed: GetTableSchema returns at once when the schema is already
    ''' initialized, so repeated construction does not rebuild it.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' Lazy shared accessor. The first read that finds BaseSchema empty triggers GetTableSchema,
    ''' and every later read returns the same object. The positional column accessors and
    ''' CreateQuery read through here, so they work without any instance having been constructed
    ''' first.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema is assigned only at the end of GetTableSchema, so this check and the
            ' IsSchemaInitialized guard together keep the build to a single pass.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Describes the 26 columns of the table, indexes 0 to 25, and publishes the result. Each
    ''' column gets its name, DbType, maximum length and flags. Only the primary key is
    ''' auto-increment and not nullable; every other column is nullable, and that is why most value
    ''' properties have a HasValue companion.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Without this guard, every constructor call would build a new schema and register it with
        ' the provider again.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("D_HabilitacaoVocacional", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            ' The collection starts empty and is filled in a fixed order. That order becomes the
            ' index used by the ...Column accessors near the end of the class, so moving or
            ' inserting a block here shifts those indexes.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Sets the owner schema name, so the table is addressed as
            ' dbo.D_HabilitacaoVocacional.
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkHabilitacaoVocacional As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkHabilitacaoVocacional.ColumnName = "PK_HabilitacaoVocacional"
            colvarPkHabilitacaoVocacional.DataType = DbType.Int32
            colvarPkHabilitacaoVocacional.MaxLength = 0
            colvarPkHabilitacaoVocacional.AutoIncrement = True
            colvarPkHabilitacaoVocacional.IsNullable = False
            colvarPkHabilitacaoVocacional.IsPrimaryKey = True
            colvarPkHabilitacaoVocacional.IsForeignKey = False
            colvarPkHabilitacaoVocacional.IsReadOnly = False
            schema.Columns.Add(colvarPkHabilitacaoVocacional)
            ' FK_Aluno, FK_NivelEnsino and FK_Curso are nullable Int32 columns. IsForeignKey is
            ' False on all three, so this schema itself declares no link from them to another
            ' table.
            Dim colvarFkAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkAluno.ColumnName = "FK_Aluno"
            colvarFkAluno.DataType = DbType.Int32
            colvarFkAluno.MaxLength = 0
            colvarFkAluno.AutoIncrement = False
            colvarFkAluno.IsNullable = True
            colvarFkAluno.IsPrimaryKey = False
            colvarFkAluno.IsForeignKey = False
            colvarFkAluno.IsReadOnly = False
            schema.Columns.Add(colvarFkAluno)
            Dim colvarFkNivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkNivelEnsino.ColumnName = "FK_NivelEnsino"
            colvarFkNivelEnsino.DataType = DbType.Int32
            colvarFkNivelEnsino.MaxLength = 0
            colvarFkNivelEnsino.AutoIncrement = False
            colvarFkNivelEnsino.IsNullable = True
            colvarFkNivelEnsino.IsPrimaryKey = False
            colvarFkNivelEnsino.IsForeignKey = False
            colvarFkNivelEnsino.IsReadOnly = False
            schema.Columns.Add(colvarFkNivelEnsino)
            Dim colvarFkCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkCurso.ColumnName = "FK_Curso"
            colvarFkCurso.DataType = DbType.Int32
            colvarFkCurso.MaxLength = 0
            colvarFkCurso.AutoIncrement = False
            colvarFkCurso.IsNullable = True
            colvarFkCurso.IsPrimaryKey = False
            colvarFkCurso.IsForeignKey = False
            colvarFkCurso.IsReadOnly = False
            schema.Columns.Add(colvarFkCurso)
            ' Curso is a nullable AnsiString with MaxLength 255, the same size given to Livro and
            ' Folha. The CreatedBy, ModifiedBy and DeletedBy columns further down get 250.
            Dim colvarCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCurso.ColumnName = "Curso"
            colvarCurso.DataType = DbType.AnsiString
            colvarCurso.MaxLength = 255
            colvarCurso.AutoIncrement = False
            colvarCurso.IsNullable = True
            colvarCurso.IsPrimaryKey = False
            colvarCurso.IsForeignKey = False
            colvarCurso.IsReadOnly = False
            schema.Columns.Add(colvarCurso)
            ' AnoLectivoConclusaoInicio and AnoLectivoConclusaoTermo are nullable Int32 columns.
            ' Their properties read a null as 0.
            Dim colvarAnoLectivoConclusaoInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivoConclusaoInicio.ColumnName = "AnoLectivoConclusaoInicio"
            colvarAnoLectivoConclusaoInicio.DataType = DbType.Int32
            colvarAnoLectivoConclusaoInicio.MaxLength = 0
            colvarAnoLectivoConclusaoInicio.AutoIncrement = False
            colvarAnoLectivoConclusaoInicio.IsNullable = True
            colvarAnoLectivoConclusaoInicio.IsPrimaryKey = False
            colvarAnoLectivoConclusaoInicio.IsForeignKey = False
            colvarAnoLectivoConclusaoInicio.IsReadOnly = False
            schema.Columns.Add(colvarAnoLectivoConclusaoInicio)
            Dim colvarAnoLectivoConclusaoTermo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivoConclusaoTermo.ColumnName = "AnoLectivoConclusaoTermo"
            colvarAnoLectivoConclusaoTermo.DataType = DbType.Int32
            colvarAnoLectivoConclusaoTermo.MaxLength = 0
            colvarAnoLectivoConclusaoTermo.AutoIncrement = False
            colvarAnoLectivoConclusaoTermo.IsNullable = True
            colvarAnoLectivoConclusaoTermo.IsPrimaryKey = False
            colvarAnoLectivoConclusaoTermo.IsForeignKey = False
            colvarAnoLectivoConclusaoTermo.IsReadOnly = False
            schema.Columns.Add(colvarAnoLectivoConclusaoTermo)
            ' The database name is upper-case PAF while the property is Paf. The Columns structure
            ' carries the exact spelling the properties use.
            Dim colvarPaf As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPaf.ColumnName = "PAF"
            colvarPaf.DataType = DbType.Double
            colvarPaf.MaxLength = 0
            colvarPaf.AutoIncrement = False
            colvarPaf.IsNullable = True
            colvarPaf.IsPrimaryKey = False
            colvarPaf.IsForeignKey = False
            colvarPaf.IsReadOnly = False
            schema.Columns.Add(colvarPaf)
            ' DataDiploma and DataConclusao are nullable DateTime columns. Their getters
            ' substitute 1900-01-01 for null rather than DateTime.MinValue.
            Dim colvarDataDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataDiploma.ColumnName = "DataDiploma"
            colvarDataDiploma.DataType = DbType.DateTime
            colvarDataDiploma.MaxLength = 0
            colvarDataDiploma.AutoIncrement = False
            colvarDataDiploma.IsNullable = True
            colvarDataDiploma.IsPrimaryKey = False
            colvarDataDiploma.IsForeignKey = False
            colvarDataDiploma.IsReadOnly = False
            schema.Columns.Add(colvarDataDiploma)
            Dim colvarDataConclusao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataConclusao.ColumnName = "DataConclusao"
            colvarDataConclusao.DataType = DbType.DateTime
            colvarDataConclusao.MaxLength = 0
            colvarDataConclusao.AutoIncrement = False
            colvarDataConclusao.IsNullable = True
            colvarDataConclusao.IsPrimaryKey = False
            colvarDataConclusao.IsForeignKey = False
            colvarDataConclusao.IsReadOnly = False
            schema.Columns.Add(colvarDataConclusao)
            Dim colvarMediaCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMediaCurso.ColumnName = "MediaCurso"
            colvarMediaCurso.DataType = DbType.Double
            colvarMediaCurso.MaxLength = 0
            colvarMediaCurso.AutoIncrement = False
            colvarMediaCurso.IsNullable = True
            colvarMediaCurso.IsPrimaryKey = False
            colvarMediaCurso.IsForeignKey = False
            colvarMediaCurso.IsReadOnly = False
            schema.Columns.Add(colvarMediaCurso)
            ' Nullable Boolean. The RegistoManual property reads null as False, so only
            ' RegistoManualHasValue shows whether a value was stored.
            Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRegistoManual.ColumnName = "RegistoManual"
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            schema.Columns.Add(colvarRegistoManual)
            Dim colvarLivro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLivro.ColumnName = "Livro"
            colvarLivro.DataType = DbType.AnsiString
            colvarLivro.MaxLength = 255
            colvarLivro.AutoIncrement = False
            colvarLivro.IsNullable = True
            colvarLivro.IsPrimaryKey = False
            colvarLivro.IsForeignKey = False
            colvarLivro.IsReadOnly = False
            schema.Columns.Add(colvarLivro)
            Dim colvarFolha As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFolha.ColumnName = "Folha"
            colvarFolha.DataType = DbType.AnsiString
            colvarFolha.MaxLength = 255
            colvarFolha.AutoIncrement = False
            colvarFolha.IsNullable = True
            colvarFolha.IsPrimaryKey = False
            colvarFolha.IsForeignKey = False
            colvarFolha.IsReadOnly = False
            schema.Columns.Add(colvarFolha)
            ' CreatedOn through DeletedBy are the audit columns: three DateTime and three
            ' AnsiString(250), all nullable. Insert and Update write each of them from their
            ' arguments.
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
            ' MCFD and MUFCD are nullable Double columns whose database names are fully upper
            ' case, unlike the Mcfd and Mufcd property names.
            Dim colvarMcfd As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMcfd.ColumnName = "MCFD"
            colvarMcfd.DataType = DbType.Double
            colvarMcfd.MaxLength = 0
            colvarMcfd.AutoIncrement = False
            colvarMcfd.IsNullable = True
            colvarMcfd.IsPrimaryKey = False
            colvarMcfd.IsForeignKey = False
            colvarMcfd.IsReadOnly = False
            schema.Columns.Add(colvarMcfd)
            Dim colvarMufcd As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMufcd.ColumnName = "MUFCD"
            colvarMufcd.DataType = DbType.Double
            colvarMufcd.MaxLength = 0
            colvarMufcd.AutoIncrement = False
            colvarMufcd.IsNullable = True
            colvarMufcd.IsPrimaryKey = False
            colvarMufcd.IsForeignKey = False
            colvarMufcd.IsReadOnly = False
            schema.Columns.Add(colvarMufcd)
            ' MediaCursoEmPontos, MediaCursoDL139, MediaCursoDL139EmPontos and EstagioFormativo
            ' are further nullable Double columns. They are added last and occupy indexes 22 to
            ' 25.
            Dim colvarMediaCursoEmPontos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMediaCursoEmPontos.ColumnName = "MediaCursoEmPontos"
            colvarMediaCursoEmPontos.DataType = DbType.Double
            colvarMediaCursoEmPontos.MaxLength = 0
            colvarMediaCursoEmPontos.AutoIncrement = False
            colvarMediaCursoEmPontos.IsNullable = True
            colvarMediaCursoEmPontos.IsPrimaryKey = False
            colvarMediaCursoEmPontos.IsForeignKey = False
            colvarMediaCursoEmPontos.IsReadOnly = False
            schema.Columns.Add(colvarMediaCursoEmPontos)
            Dim colvarMediaCursoDL139 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMediaCursoDL139.ColumnName = "MediaCursoDL139"
            colvarMediaCursoDL139.DataType = DbType.Double
            colvarMediaCursoDL139.MaxLength = 0
            colvarMediaCursoDL139.AutoIncrement = False
            colvarMediaCursoDL139.IsNullable = True
            colvarMediaCursoDL139.IsPrimaryKey = False
            colvarMediaCursoDL139.IsForeignKey = False
            colvarMediaCursoDL139.IsReadOnly = False
            schema.Columns.Add(colvarMediaCursoDL139)
            Dim colvarMediaCursoDL139EmPontos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMediaCursoDL139EmPontos.ColumnName = "MediaCursoDL139EmPontos"
            colvarMediaCursoDL139EmPontos.DataType = DbType.Double
            colvarMediaCursoDL139EmPontos.MaxLength = 0
            colvarMediaCursoDL139EmPontos.AutoIncrement = False
            colvarMediaCursoDL139EmPontos.IsNullable = True
            colvarMediaCursoDL139EmPontos.IsPrimaryKey = False
            colvarMediaCursoDL139EmPontos.IsForeignKey = False
            colvarMediaCursoDL139EmPontos.IsReadOnly = False
            schema.Columns.Add(colvarMediaCursoDL139EmPontos)
            Dim colvarEstagioFormativo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarEstagioFormativo.ColumnName = "EstagioFormativo"
            colvarEstagioFormativo.DataType = DbType.Double
            colvarEstagioFormativo.MaxLength = 0
            colvarEstagioFormativo.AutoIncrement = False
            colvarEstagioFormativo.IsNullable = True
            colvarEstagioFormativo.IsPrimaryKey = False
            colvarEstagioFormativo.IsForeignKey = False
            colvarEstagioFormativo.IsReadOnly = False
            schema.Columns.Add(colvarEstagioFormativo)
            ' From here on, Schema returns this object. Registering it with the provider under the
            ' table name then lets queries built later against D_HabilitacaoVocacional find the
            ' same column definitions.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacaoVocacional", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' Starting point for ad hoc queries on this table. It goes through Schema, so calling it
    ''' before any instance exists still initializes the schema first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' No null check here, because the schema declares the key not nullable. Update assigns this
    ''' property before saving so the write reaches the intended row.
    ''' </summary>
    <XmlAttribute("Pk_HabilitacaoVocacional")> _
    Public Property Pk_HabilitacaoVocacional() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacaoVocacional)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_HabilitacaoVocacional, value)
        End Set
    End Property

    ''' <summary>
    ''' Returning Nothing from an Integer property yields 0, so a null FK_Aluno and a stored 0 both
    ''' read as 0; use Fk_AlunoHasValue to tell them apart. The setter always stores a non-null
    ''' value, so assigning 0 records 0 rather than clearing the column.
    ''' </summary>
    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Aluno) Is Nothing Then
                Return Nothing
            Else
                ' The column is known to be non-null on this branch, so the Integer? read is
                ' narrowed to Integer without loss.
                Return GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    ''' <summary>
    ''' Get is True exactly when FK_Aluno holds a value. Set False writes null. Set True writes 0
    ''' only when the column is null and leaves a present value alone. Examples: null, set True,
    ''' becomes 0; 7, set True, stays 7; 7, set False, becomes null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Aluno) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
            If Not value Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Fk_Aluno: a null FK_NivelEnsino reads as 0, and any assignment, including 0,
    ''' stores a value.
    ''' </summary>
    <XmlAttribute("Fk_NivelEnsino")> _
    Public Property Fk_NivelEnsino() As Integer
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_NivelEnsino, value)
        End Set
    End Property

    ''' <summary>
    ''' Set False clears FK_NivelEnsino to null. Set True fills a null column with 0 and keeps an
    ''' existing value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_NivelEnsinoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino)
            If Not value Then
                SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.Fk_NivelEnsino, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for FK_Curso: null reads as 0, so Fk_CursoHasValue is the only way to see that
    ''' no value is stored.
    ''' </summary>
    <XmlAttribute("Fk_Curso")> _
    Public Property Fk_Curso() As Integer
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Curso) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Integer?)(Columns.Fk_Curso)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Curso, value)
        End Set
    End Property

    ''' <summary>
    ''' Example: FK_Curso null, set True, becomes 0; FK_Curso 12, set False, becomes null; FK_Curso
    ''' 12, set True, stays 12.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_CursoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Curso) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curso)
            If Not value Then
                SetColumnValue(Columns.Fk_Curso, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.Fk_Curso, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns are returned as stored, with no fallback. A null Curso comes back as Nothing,
    ''' and the string properties have no HasValue companion.
    ''' </summary>
    <XmlAttribute("Curso")> _
    Public Property Curso() As String
        Get
            Return GetColumnValue(Of String)(Columns.Curso)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Curso, value)
        End Set
    End Property

    ''' <summary>
    ''' A null start year reads as 0. The start and end year properties do not check each other, so
    ''' any pair of years can be stored.
    ''' </summary>
    <XmlAttribute("AnoLectivoConclusaoInicio")> _
    Public Property AnoLectivoConclusaoInicio() As Integer
        Get
            If GetColumnValue(Of Integer?)(Columns.AnoLectivoConclusaoInicio) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Integer?)(Columns.AnoLectivoConclusaoInicio)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivoConclusaoInicio, value)
        End Set
    End Property

    ''' <summary>
    ''' Set True on a null start year stores 0, the same number the getter already shows, so the
    ''' visible value does not change, only HasValue does.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoLectivoConclusaoInicioHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.AnoLectivoConclusaoInicio) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivoConclusaoInicio)
            If Not value Then
                SetColumnValue(Columns.AnoLectivoConclusaoInicio, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.AnoLectivoConclusaoInicio, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for AnoLectivoConclusaoTermo: null reads as 0 and any assignment stores a
    ''' value.
    ''' </summary>
    <XmlAttribute("AnoLectivoConclusaoTermo")> _
    Public Property AnoLectivoConclusaoTermo() As Integer
        Get
            If GetColumnValue(Of Integer?)(Columns.AnoLectivoConclusaoTermo) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Integer?)(Columns.AnoLectivoConclusaoTermo)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivoConclusaoTermo, value)
        End Set
    End Property

    ''' <summary>
    ''' Set False clears the end year to null; set True fills a null end year with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoLectivoConclusaoTermoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.AnoLectivoConclusaoTermo) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivoConclusaoTermo)
            If Not value Then
                SetColumnValue(Columns.AnoLectivoConclusaoTermo, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.AnoLectivoConclusaoTermo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' For a Double property, Returning Nothing yields 0.0. A null PAF and a stored 0.0 therefore
    ''' look identical through Paf.
    ''' </summary>
    <XmlAttribute("Paf")> _
    Public Property Paf() As Double
        Get
            If GetColumnValue(Of Double?)(Columns.Paf) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Double?)(Columns.Paf)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Paf, value)
        End Set
    End Property

    ''' <summary>
    ''' Set True on a null PAF stores 0; a stored value is kept. Set False writes null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property PafHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Paf) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Double? = GetColumnValue(Of Double?)(Columns.Paf)
            If Not value Then
                SetColumnValue(Columns.Paf, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.Paf, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null DataDiploma reads as 1 January 1900 rather than DateTime.MinValue. A stored
    ''' 1900-01-01 and a null column thus give the same result, and only DataDiplomaHasValue
    ''' separates them.
    ''' </summary>
    <XmlAttribute("DataDiploma")> _
    Public Property DataDiploma() As DateTime
        Get
            If GetColumnValue(Of DateTime?)(Columns.DataDiploma) Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return GetColumnValue(Of DateTime?)(Columns.DataDiploma)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataDiploma, value)
        End Set
    End Property

    ''' <summary>
    ''' Set True on a null column writes the same 1900-01-01 the getter substitutes, so the date
    ''' read back is the same before and after; only the stored state changes.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataDiplomaHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DataDiploma) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataDiploma)
            If Not value Then
                SetColumnValue(Columns.DataDiploma, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.DataDiploma, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same fallback as DataDiploma: a null DataConclusao reads as 1900-01-01.
    ''' </summary>
    <XmlAttribute("DataConclusao")> _
    Public Property DataConclusao() As DateTime
        Get
            If GetColumnValue(Of DateTime?)(Columns.DataConclusao) Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return GetColumnValue(Of DateTime?)(Columns.DataConclusao)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataConclusao, value)
        End Set
    End Property

    ''' <summary>
    ''' Set False clears DataConclusao. Set True writes 1900-01-01 into a null column and leaves a
    ''' present date untouched.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataConclusaoHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DataConclusao) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataConclusao)
            If Not value Then
                SetColumnValue(Columns.DataConclusao, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.DataConclusao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null MediaCurso reads as 0.0, so averages of 0 and missing averages look alike unless
    ''' MediaCursoHasValue is checked.
    ''' </summary>
    <XmlAttribute("MediaCurso")> _
    Public Property MediaCurso() As Double
        Get
            If GetColumnValue(Of Double?)(Columns.MediaCurso) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Double?)(Columns.MediaCurso)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.MediaCurso, value)
        End Set
    End Property

    ''' <summary>
    ''' Example: MediaCurso null, set True, becomes 0; MediaCurso 14.5, set True, stays 14.5; set
    ''' False, becomes null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaCursoHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.MediaCurso) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Double? = GetColumnValue(Of Double?)(Columns.MediaCurso)
            If Not value Then
                SetColumnValue(Columns.MediaCurso, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.MediaCurso, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A Boolean property returning Nothing yields False, so a null RegistoManual reads the same as
    ''' a stored False.
    ''' </summary>
    <XmlAttribute("RegistoManual")> _
    Public Property RegistoManual() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.RegistoManual) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Boolean?)(Columns.RegistoManual)
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property

    ''' <summary>
    ''' Set True on a null column stores False, not True: HasValue being True says a value exists,
    ''' not what it is. Example: null, set HasValue True, then RegistoManual reads False and
    ''' HasValue reads True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RegistoManualHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.RegistoManual) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
            If Not value Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.RegistoManual, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned as stored; a null Livro gives Nothing.
    ''' </summary>
    <XmlAttribute("Livro")> _
    Public Property Livro() As String
        Get
            Return GetColumnValue(Of String)(Columns.Livro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Livro, value)
        End Set
    End Property

    ''' <summary>
    ''' Returned as stored; a null Folha gives Nothing.
    ''' </summary>
    <XmlAttribute("Folha")> _
    Public Property Folha() As String
        Get
            Return GetColumnValue(Of String)(Columns.Folha)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Folha, value)
        End Set
    End Property

    ''' <summary>
    ''' A null CreatedOn reads as 1900-01-01, the same sentinel used by every DateTime property in
    ''' this class.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Set True on a null CreatedOn writes 1900-01-01; set False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned as stored; Insert and Update fill this column from varCreatedBy.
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
    ''' A null ModifiedOn reads as 1900-01-01.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same HasValue rules as the other date columns: False clears, True fills a null with
    ''' 1900-01-01 and keeps an existing date.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned as stored; a null ModifiedBy gives Nothing.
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
    ''' A null DeletedOn reads as 1900-01-01, so code that needs to know whether a date is stored
    ''' must read DeletedOnHasValue rather than compare this value.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            If GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Set False writes null to DeletedOn; set True on a null column writes 1900-01-01.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DeletedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned as stored; a null DeletedBy gives Nothing.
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
    ''' Maps to the MCFD column; null reads as 0.0.
    ''' </summary>
    <XmlAttribute("Mcfd")> _
    Public Property Mcfd() As Double
        Get
            If GetColumnValue(Of Double?)(Columns.Mcfd) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Double?)(Columns.Mcfd)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Mcfd, value)
        End Set
    End Property

    ''' <summary>
    ''' Set True on a null MCFD stores 0; set False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property McfdHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Mcfd) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Double? = GetColumnValue(Of Double?)(Columns.Mcfd)
            If Not value Then
                SetColumnValue(Columns.Mcfd, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.Mcfd, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to the MUFCD column; null reads as 0.0.
    ''' </summary>
    <XmlAttribute("Mufcd")> _
    Public Property Mufcd() As Double
        Get
            If GetColumnValue(Of Double?)(Columns.Mufcd) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Double?)(Columns.Mufcd)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Mufcd, value)
        End Set
    End Property

    ''' <summary>
    ''' Set True on a null MUFCD stores 0; an existing value is kept.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MufcdHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Mufcd) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Double? = GetColumnValue(Of Double?)(Columns.Mufcd)
            If Not value Then
                SetColumnValue(Columns.Mufcd, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.Mufcd, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0.0, as for every Double property here.
    ''' </summary>
    <XmlAttribute("MediaCursoEmPontos")> _
    Public Property MediaCursoEmPontos() As Double
        Get
            If GetColumnValue(Of Double?)(Columns.MediaCursoEmPontos) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Double?)(Columns.MediaCursoEmPontos)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.MediaCursoEmPontos, value)
        End Set
    End Property

    ''' <summary>
    ''' Set False clears MediaCursoEmPontos; set True fills a null with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaCursoEmPontosHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.MediaCursoEmPontos) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Double? = GetColumnValue(Of Double?)(Columns.MediaCursoEmPontos)
            If Not value Then
                SetColumnValue(Columns.MediaCursoEmPontos, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.MediaCursoEmPontos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0.0.
    ''' </summary>
    <XmlAttribute("MediaCursoDL139")> _
    Public Property MediaCursoDL139() As Double
        Get
            If GetColumnValue(Of Double?)(Columns.MediaCursoDL139) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Double?)(Columns.MediaCursoDL139)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.MediaCursoDL139, value)
        End Set
    End Property

    ''' <summary>
    ''' Set True on a null MediaCursoDL139 stores 0; set False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaCursoDL139HasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.MediaCursoDL139) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Double? = GetColumnValue(Of Double?)(Columns.MediaCursoDL139)
            If Not value Then
                SetColumnValue(Columns.MediaCursoDL139, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.MediaCursoDL139, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0.0.
    ''' </summary>
    <XmlAttribute("MediaCursoDL139EmPontos")> _
    Public Property MediaCursoDL139EmPontos() As Double
        Get
            If GetColumnValue(Of Double?)(Columns.MediaCursoDL139EmPontos) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Double?)(Columns.MediaCursoDL139EmPontos)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.MediaCursoDL139EmPontos, value)
        End Set
    End Property

    ''' <summary>
    ''' Set False clears MediaCursoDL139EmPontos; set True fills a null with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaCursoDL139EmPontosHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.MediaCursoDL139EmPontos) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Double? = GetColumnValue(Of Double?)(Columns.MediaCursoDL139EmPontos)
            If Not value Then
                SetColumnValue(Columns.MediaCursoDL139EmPontos, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.MediaCursoDL139EmPontos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last column, index 25; null reads as 0.0.
    ''' </summary>
    <XmlAttribute("EstagioFormativo")> _
    Public Property EstagioFormativo() As Double
        Get
            If GetColumnValue(Of Double?)(Columns.EstagioFormativo) Is Nothing Then
                Return Nothing
            Else
                Return GetColumnValue(Of Double?)(Columns.EstagioFormativo)
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.EstagioFormativo, value)
        End Set
    End Property

    ''' <summary>
    ''' Set True on a null EstagioFormativo stores 0; set False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EstagioFormativoHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.EstagioFormativo) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim curr As Double? = GetColumnValue(Of Double?)(Columns.EstagioFormativo)
            If Not value Then
                SetColumnValue(Columns.EstagioFormativo, Nothing)
            ElseIf value And curr Is Nothing Then
                SetColumnValue(Columns.EstagioFormativo, 0)
            End If
        End Set
    End Property


#End Region

#Region "Methods"

    ''' <summary>
    ''' Creates and saves a new row in one call. The parameterless constructor marks the item new,
    ''' the arguments are copied through the typed setters, and Save inserts it. The key is left out
    ''' because the database generates it. Every non-string setter stores the value passed, so no
    ''' nullable number, date or flag column can be left null this way: passing 0 for varFk_Aluno
    ''' stores 0, and so does passing 0 for varPaf.
    ''' </summary>
    Public Overloads Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_NivelEnsino As Integer, ByVal varFk_Curso As Integer, ByVal varCurso As String, ByVal varAnoLectivoConclusaoInicio As Integer, ByVal varAnoLectivoConclusaoTermo As Integer, ByVal varPaf As Double, ByVal varDataDiploma As DateTime, ByVal varDataConclusao As DateTime, ByVal varMediaCurso As Double, ByVal varRegistoManual As Boolean, ByVal varLivro As String, ByVal varFolha As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varMcfd As Double, ByVal varMufcd As Double, ByVal varMediaCursoEmPontos As Double, ByVal varMediaCursoDL139 As Double, ByVal varMediaCursoDL139EmPontos As Double, ByVal varEstagioFormativo As Double)
        Dim item As New HabilitacaoVocacional()

        ' Each assignment writes a separate column, so the order of these lines does not affect
        ' the result.
        item.Fk_Aluno = varFk_Aluno
        item.Fk_NivelEnsino = varFk_NivelEnsino
        item.Fk_Curso = varFk_Curso
        item.Curso = varCurso
        item.AnoLectivoConclusaoInicio = varAnoLectivoConclusaoInicio
        item.AnoLectivoConclusaoTermo = varAnoLectivoConclusaoTermo
        item.Paf = varPaf
        item.DataDiploma = varDataDiploma
        item.DataConclusao = varDataConclusao
        item.MediaCurso = varMediaCurso
        item.RegistoManual = varRegistoManual
        item.Livro = varLivro
        item.Folha = varFolha
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.Mcfd = varMcfd
        item.Mufcd = varMufcd
        item.MediaCursoEmPontos = varMediaCursoEmPontos
        item.MediaCursoDL139 = varMediaCursoDL139
        item.MediaCursoDL139EmPontos = varMediaCursoDL139EmPontos
        item.EstagioFormativo = varEstagioFormativo

        ' The user name passed to Save comes from the web request when an HttpContext exists.
        ' Otherwise it comes from the current thread's principal, so the method can also run
        ' outside a web request.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row keyed by varPk_HabilitacaoVocacional without reading it
    ''' first. A fresh item is filled from the arguments and switched off the insert path. A column
    ''' cannot be set to null through this method, and any column the caller does not mean to change
    ''' must be passed its current value, or it is replaced.
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal varPk_HabilitacaoVocacional As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_NivelEnsino As Integer, ByVal varFk_Curso As Integer, ByVal varCurso As String, ByVal varAnoLectivoConclusaoInicio As Integer, ByVal varAnoLectivoConclusaoTermo As Integer, ByVal varPaf As Double, ByVal varDataDiploma As DateTime, ByVal varDataConclusao As DateTime, ByVal varMediaCurso As Double, ByVal varRegistoManual As Boolean, ByVal varLivro As String, ByVal varFolha As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varMcfd As Double, ByVal varMufcd As Double, ByVal varMediaCursoEmPontos As Double, ByVal varMediaCursoDL139 As Double, ByVal varMediaCursoDL139EmPontos As Double, ByVal varEstagioFormativo As Double)
        Dim item As New HabilitacaoVocacional()

        ' Setting the key is what ties this unsaved object to an existing row; the other
        ' assignments only supply the new column values.
        item.Pk_HabilitacaoVocacional = varPk_HabilitacaoVocacional
        item.Fk_Aluno = varFk_Aluno
        item.Fk_NivelEnsino = varFk_NivelEnsino
        item.Fk_Curso = varFk_Curso
        item.Curso = varCurso
        item.AnoLectivoConclusaoInicio = varAnoLectivoConclusaoInicio
        item.AnoLectivoConclusaoTermo = varAnoLectivoConclusaoTermo
        item.Paf = varPaf
        item.DataDiploma = varDataDiploma
        item.DataConclusao = varDataConclusao
        item.MediaCurso = varMediaCurso
        item.RegistoManual = varRegistoManual
        item.Livro = varLivro
        item.Folha = varFolha
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.Mcfd = varMcfd
        item.Mufcd = varMufcd
        item.MediaCursoEmPontos = varMediaCursoEmPontos
        item.MediaCursoDL139 = varMediaCursoDL139
        item.MediaCursoDL139EmPontos = varMediaCursoDL139EmPontos
        item.EstagioFormativo = varEstagioFormativo
        ' Must come after construction, because the parameterless constructor called MarkNew.
        ' Without this line, Save would treat the item as a new row and try an insert.
        item.IsNew = False

        ' Same choice of user name as in Insert: the web request's user when there is an
        ' HttpContext, otherwise the thread principal.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Positional accessors for query building. Each index must match the order of the blocks in
    ''' GetTableSchema: index 0 is the key because it is added first. Reordering or inserting a
    ''' column there shifts every later index and makes these properties return the wrong column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_HabilitacaoVocacionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is the second column added, FK_Aluno.
    ''' </summary>
    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4 is Curso, the first string column added.
    ''' </summary>
    Public Shared ReadOnly Property CursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoConclusaoInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoConclusaoTermoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    ''' <summary>
    ''' Index 7 is the eighth column added, PAF.
    ''' </summary>
    Public Shared ReadOnly Property PafColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property DataDiplomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property DataConclusaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property MediaCursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' Index 11 is RegistoManual, the only Boolean column.
    ''' </summary>
    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property LivroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property FolhaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 14 to 19 are the audit columns, in the order CreatedOn, CreatedBy, ModifiedOn,
    ''' ModifiedBy, DeletedOn, DeletedBy.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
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
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    ''' <summary>
    ''' Index 20 is MCFD, the first of the six columns added after the audit block.
    ''' </summary>
    Public Shared ReadOnly Property McfdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property MufcdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property MediaCursoEmPontosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property MediaCursoDL139Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property MediaCursoDL139EmPontosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    ''' <summary>
    ''' Index 25 is the last of the 26 columns. A column appended at the end of GetTableSchema would
    ''' take index 26.
    ''' </summary>
    Public Shared ReadOnly Property EstagioFormativoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    ''' <summary>
    ''' Holds the database column names used by every property getter and setter, and suited as the
    ''' columnName argument of the two-argument constructor. Each value must be spelled exactly as
    ''' the ColumnName set in GetTableSchema, which matters where the field and column names differ
    ''' in case, such as Paf and PAF.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member. This field meets
        ''' that rule, and the column names themselves are all in the shared fields below.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' Names the primary key column; the casing differs from the field name in the PK and FK
        ''' prefixes.
        ''' </summary>
        Public Shared Pk_HabilitacaoVocacional As String = "PK_HabilitacaoVocacional"

        Public Shared Fk_Aluno As String = "FK_Aluno"

        Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"

        Public Shared Fk_Curso As String = "FK_Curso"

        Public Shared Curso As String = "Curso"

        Public Shared AnoLectivoConclusaoInicio As String = "AnoLectivoConclusaoInicio"

        Public Shared AnoLectivoConclusaoTermo As String = "AnoLectivoConclusaoTermo"

        ''' <summary>
        ''' Field Paf holds PAF, the upper-case name the schema uses.
        ''' </summary>
        Public Shared Paf As String = "PAF"

        Public Shared DataDiploma As String = "DataDiploma"

        Public Shared DataConclusao As String = "DataConclusao"

        Public Shared MediaCurso As String = "MediaCurso"

        Public Shared RegistoManual As String = "RegistoManual"

        Public Shared Livro As String = "Livro"

        Public Shared Folha As String = "Folha"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

        Public Shared DeletedOn As String = "DeletedOn"

        Public Shared DeletedBy As String = "DeletedBy"

        ''' <summary>
        ''' Fields Mcfd and Mufcd hold the upper-case names MCFD and MUFCD used in the schema.
        ''' </summary>
        Public Shared Mcfd As String = "MCFD"

        Public Shared Mufcd As String = "MUFCD"

        Public Shared MediaCursoEmPontos As String = "MediaCursoEmPontos"

        Public Shared MediaCursoDL139 As String = "MediaCursoDL139"

        Public Shared MediaCursoDL139EmPontos As String = "MediaCursoDL139EmPontos"

        ''' <summary>
        ''' Must stay in step with the last column added in GetTableSchema and with
        ''' EstagioFormativoColumn at index 25.
        ''' </summary>
        Public Shared EstagioFormativo As String = "EstagioFormativo"

    End Structure

#End Region

End Class

End Namespace
