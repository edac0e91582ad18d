' Maps one row of the dbo.D_Habilitacoes2CicloCEF table onto a SubSonic ActiveRecord object. It
' provides typed properties for each column, two shared helpers that build and save a whole row in
' one call, and shared accessors for the column metadata. Every constructor first makes sure the
' table schema exists; it is built once, held in the shared BaseSchema and registered with the
' SubSonicProviderIdentificacao provider, so defaults, loads and queries have column definitions
' to work from. Getters and setters address columns by the name strings in the Columns structure,
' which must match the names given in GetTableSchema. Nullable numeric, boolean and date columns
' appear as plain value types with a companion HasValue flag, so a database null reads as 0, False
' or 1 January 1900, and only the flag tells it apart from a stored value.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
''' <summary>
''' The properties carry XmlAttribute names while every HasValue flag is XmlIgnore. After an XML
''' round trip, a column that was null therefore comes back as 0, False or 1900-01-01, with its flag
''' set, because the deserializer calls the ordinary setter.
''' </summary>
<Serializable()> _
Public Class Habilitacoes2CicloCEF
    Inherits ActiveRecord(Of Habilitacoes2CicloCEF)

#Region " Constructors "


    ''' <summary>
    ''' Creates an empty record meant for insertion. The schema is ensured before SetDefaults runs
    ''' so the defaults have the table's columns to work from, and MarkNew comes last so a later
    ''' Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Variant of the parameterless constructor: True applies ForceDefaults, while False skips
    ''' default setting entirely and leaves every column unset. In both cases the record is marked
    ''' new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Single route through which the constructors apply the base class's SetDefaults; the Boolean
    ''' constructor bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value. MarkNew is not called here, so the record's
    ''' state after construction depends on what LoadByKey finds.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose named column equals the given value. The name should be one of the
    ''' Columns strings, for example Columns.Fk_Curso, so it matches a column defined in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' Called at the start of every constructor and by Schema. It only delegates to GetTableSchema,
    ''' which does nothing once the schema has been built.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Returns the shared table definition and builds it on first access. This lets shared callers
    ''' such as CreateQuery and the ...Column accessors work even before any instance has been
    ''' constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Fast path for every call after the first: the cached definition is returned without
            ' touching the provider.
            If Not BaseSchema Is Nothing Then
                Return BaseSchema
            End If

            SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Adds the sixteen columns in a fixed order: PK_Habilitacoes2CicloCEF at position 0, FK_Aluno
    ''' at 1 and so on through DataConclusao at 15. The ...Column properties further down read
    ''' columns by these positions, so inserting or reordering a column here must be mirrored there.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The base class flag guards the build, so the schema is created and registered once for
        ' the type rather than once per instance.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("D_Habilitacoes2CicloCEF", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkHabilitacoes2CicloCEF As New TableSchema.TableColumn(schema)
            colvarPkHabilitacoes2CicloCEF.ColumnName = "PK_Habilitacoes2CicloCEF"
            colvarPkHabilitacoes2CicloCEF.DataType = DbType.Int32
            colvarPkHabilitacoes2CicloCEF.MaxLength = 0
            ' The key is generated by the database, which is why Insert never sets
            ' Pk_Habilitacoes2CicloCEF and only Update passes it in.
            colvarPkHabilitacoes2CicloCEF.AutoIncrement = True
            colvarPkHabilitacoes2CicloCEF.IsNullable = False
            colvarPkHabilitacoes2CicloCEF.IsPrimaryKey = True
            colvarPkHabilitacoes2CicloCEF.IsForeignKey = False
            colvarPkHabilitacoes2CicloCEF.IsReadOnly = False
            schema.Columns.Add(colvarPkHabilitacoes2CicloCEF)

            Dim colvarFkAluno As New TableSchema.TableColumn(schema)
            colvarFkAluno.ColumnName = "FK_Aluno"
            colvarFkAluno.DataType = DbType.Int32
            colvarFkAluno.MaxLength = 0
            colvarFkAluno.AutoIncrement = False
            ' FK_Aluno and FK_Curso are declared as nullable integers with IsForeignKey False. The
            ' schema therefore records no relation to any other table, and nothing here checks the
            ' values against one.
            colvarFkAluno.IsNullable = True
            colvarFkAluno.IsPrimaryKey = False
            colvarFkAluno.IsForeignKey = False
            colvarFkAluno.IsReadOnly = False
            schema.Columns.Add(colvarFkAluno)

            Dim colvarFkCurso As New TableSchema.TableColumn(schema)
            colvarFkCurso.ColumnName = "FK_Curso"
            colvarFkCurso.DataType = DbType.Int32
            colvarFkCurso.MaxLength = 0
            colvarFkCurso.AutoIncrement = False
            colvarFkCurso.IsNullable = True
            colvarFkCurso.IsPrimaryKey = False
            colvarFkCurso.IsForeignKey = False
            colvarFkCurso.IsReadOnly = False
            schema.Columns.Add(colvarFkCurso)

            Dim colvarNomeCurso As New TableSchema.TableColumn(schema)
            colvarNomeCurso.ColumnName = "NomeCurso"
            colvarNomeCurso.DataType = DbType.AnsiString
            ' NomeCurso is an AnsiString limited to 255 characters; CreatedBy and ModifiedBy below
            ' are limited to 50.
            colvarNomeCurso.MaxLength = 255
            colvarNomeCurso.AutoIncrement = False
            colvarNomeCurso.IsNullable = True
            colvarNomeCurso.IsPrimaryKey = False
            colvarNomeCurso.IsForeignKey = False
            colvarNomeCurso.IsReadOnly = False
            schema.Columns.Add(colvarNomeCurso)

            Dim colvarRegistoManual As New TableSchema.TableColumn(schema)
            colvarRegistoManual.ColumnName = "RegistoManual"
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            schema.Columns.Add(colvarRegistoManual)

            Dim colvarEct As New TableSchema.TableColumn(schema)
            colvarEct.ColumnName = "ECT"
            ' ECT, PAF and the three Media columns are all Double, so their properties return
            ' Double and read a null as 0.0.
            colvarEct.DataType = DbType.Double
            colvarEct.MaxLength = 0
            colvarEct.AutoIncrement = False
            colvarEct.IsNullable = True
            colvarEct.IsPrimaryKey = False
            colvarEct.IsForeignKey = False
            colvarEct.IsReadOnly = False
            schema.Columns.Add(colvarEct)

            Dim colvarPaf As New TableSchema.TableColumn(schema)
            colvarPaf.ColumnName = "PAF"
            colvarPaf.DataType = DbType.Double
            colvarPaf.MaxLength = 0
            colvarPaf.AutoIncrement = False
            colvarPaf.IsNullable = True
            colvarPaf.IsPrimaryKey = False
            colvarPaf.IsForeignKey = False
            colvarPaf.IsReadOnly = False
            schema.Columns.Add(colvarPaf)

            Dim colvarDataDiploma As New TableSchema.TableColumn(schema)
            colvarDataDiploma.ColumnName = "DataDiploma"
            ' DataDiploma, CreatedOn, ModifiedOn and DataConclusao are the four DateTime columns,
            ' each read back as 1 January 1900 when null.
            colvarDataDiploma.DataType = DbType.DateTime
            colvarDataDiploma.MaxLength = 0
            colvarDataDiploma.AutoIncrement = False
            colvarDataDiploma.IsNullable = True
            colvarDataDiploma.IsPrimaryKey = False
            colvarDataDiploma.IsForeignKey = False
            colvarDataDiploma.IsReadOnly = False
            schema.Columns.Add(colvarDataDiploma)

            Dim colvarMediaSociocultural As New TableSchema.TableColumn(schema)
            colvarMediaSociocultural.ColumnName = "MediaSociocultural"
            colvarMediaSociocultural.DataType = DbType.Double
            colvarMediaSociocultural.MaxLength = 0
            colvarMediaSociocultural.AutoIncrement = False
            colvarMediaSociocultural.IsNullable = True
            colvarMediaSociocultural.IsPrimaryKey = False
            colvarMediaSociocultural.IsForeignKey = False
            colvarMediaSociocultural.IsReadOnly = False
            schema.Columns.Add(colvarMediaSociocultural)

            Dim colvarMediaCientifica As New TableSchema.TableColumn(schema)
            colvarMediaCientifica.ColumnName = "MediaCientifica"
            colvarMediaCientifica.DataType = DbType.Double
            colvarMediaCientifica.MaxLength = 0
            colvarMediaCientifica.AutoIncrement = False
            colvarMediaCientifica.IsNullable = True
            colvarMediaCientifica.IsPrimaryKey = False
            colvarMediaCientifica.IsForeignKey = False
            colvarMediaCientifica.IsReadOnly = False
            schema.Columns.Add(colvarMediaCientifica)

            Dim colvarMediaTecnologica As New TableSchema.TableColumn(schema)
            colvarMediaTecnologica.ColumnName = "MediaTecnologica"
            colvarMediaTecnologica.DataType = DbType.Double
            colvarMediaTecnologica.MaxLength = 0
            colvarMediaTecnologica.AutoIncrement = False
            colvarMediaTecnologica.IsNullable = True
            colvarMediaTecnologica.IsPrimaryKey = False
            colvarMediaTecnologica.IsForeignKey = False
            colvarMediaTecnologica.IsReadOnly = False
            schema.Columns.Add(colvarMediaTecnologica)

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
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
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
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDataConclusao As New TableSchema.TableColumn(schema)
            colvarDataConclusao.ColumnName = "DataConclusao"
            colvarDataConclusao.DataType = DbType.DateTime
            colvarDataConclusao.MaxLength = 0
            colvarDataConclusao.AutoIncrement = False
            colvarDataConclusao.IsNullable = True
            colvarDataConclusao.IsPrimaryKey = False
            colvarDataConclusao.IsForeignKey = False
            colvarDataConclusao.IsReadOnly = False
            schema.Columns.Add(colvarDataConclusao)

            ' The finished definition goes into the shared BaseSchema, which the Schema property
            ' returns on every later call.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Habilitacoes2CicloCEF", schema)
        End If
    End Sub

    ''' <summary>
    ''' Starts a SubSonic Query against this table. Going through Schema rather than BaseSchema
    ''' guarantees the table definition is built first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region " Properties "


    ''' <summary>
    ''' The key is read as a plain Integer with no HasValue companion, because the schema declares
    ''' this column not nullable.
    ''' </summary>
    <XmlAttribute("Pk_Habilitacoes2CicloCEF")> _
    Public Property Pk_Habilitacoes2CicloCEF() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Habilitacoes2CicloCEF)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Habilitacoes2CicloCEF, value)
        End Set
    End Property


    ''' <summary>
    ''' Reads through Integer? so a null is recognised and mapped to 0. For example, a row with
    ''' FK_Aluno null and a row with FK_Aluno 0 both return 0 here; only Fk_AlunoHasValue tells them
    ''' apart.
    ''' </summary>
    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Writing any value, including 0, makes the column non-null; the only way back to null
            ' is setting Fk_AlunoHasValue to False.
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property


    ''' <summary>
    ''' Reading reports whether FK_Aluno is null. Writing False clears the column to null. Writing
    ''' True stores 0 only if the column was null and leaves an existing value untouched.
    ''' </summary>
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
            ' Example: with FK_Aluno at 42, setting True changes nothing and setting False makes
            ' it null. Setting True again after that stores 0, not 42.
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
            If Not value Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null handling as Fk_Aluno: a null FK_Curso reads as 0, and Fk_CursoHasValue separates
    ''' that from a stored 0.
    ''' </summary>
    <XmlAttribute("Fk_Curso")> _
    Public Property Fk_Curso() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curso)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Curso, value)
        End Set
    End Property


    ''' <summary>
    ''' Writing False nulls FK_Curso. Writing True fills in 0 only when the column is currently
    ''' null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_CursoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Curso) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curso)
            If Not value Then
                SetColumnValue(Columns.Fk_Curso, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Fk_Curso, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the value-typed columns, the string columns have no HasValue flag and no substituted
    ''' value. Callers see the value exactly as GetColumnValue returns it for a String.
    ''' </summary>
    <XmlAttribute("NomeCurso")> _
    Public Property NomeCurso() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeCurso)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeCurso, value)
        End Set
    End Property


    ''' <summary>
    ''' A null RegistoManual reads as False, the same as a stored False; RegistoManualHasValue is
    ''' the only way to tell the two apart.
    ''' </summary>
    <XmlAttribute("RegistoManual")> _
    Public Property RegistoManual() As Boolean
        Get
            Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
            If Not columnValue.HasValue Then
                Return False
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property


    ''' <summary>
    ''' Same flag rules as the other nullable columns, applied to the Boolean RegistoManual.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RegistoManualHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.RegistoManual) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
            If Not value Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                ' Turning the flag on for a null column stores False, which matches what the
                ' getter already showed, so RegistoManual reads the same before and after.
                SetColumnValue(Columns.RegistoManual, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null ECT reads as 0.0. Assigning any Double, 0.0 included, makes the column non-null.
    ''' </summary>
    <XmlAttribute("Ect")> _
    Public Property Ect() As Double
        Get
            Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Ect)
            If Not columnValue.HasValue Then
                Return 0.0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Ect, value)
        End Set
    End Property


    ''' <summary>
    ''' Writing False nulls ECT. Writing True stores 0 only when the column is null, so an existing
    ''' ECT value survives.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EctHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Ect) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Ect)
            If Not value Then
                SetColumnValue(Columns.Ect, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Ect, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Ect: a null PAF reads as 0.0, and PafHasValue reveals whether the 0.0 is
    ''' stored or null.
    ''' </summary>
    <XmlAttribute("Paf")> _
    Public Property Paf() As Double
        Get
            Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Paf)
            If Not columnValue.HasValue Then
                Return 0.0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Paf, value)
        End Set
    End Property


    ''' <summary>
    ''' Writing True on a null PAF stores 0; writing False clears it to null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property PafHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Paf) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Paf)
            If Not value Then
                SetColumnValue(Columns.Paf, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Paf, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date columns read 1 January 1900 in place of null. A row that really stores that date looks
    ''' identical to a null one, except through DataDiplomaHasValue.
    ''' </summary>
    <XmlAttribute("DataDiploma")> _
    Public Property DataDiploma() As DateTime
        Get
            Dim columnValue As Date? = GetColumnValue(Of Date?)(Columns.DataDiploma)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataDiploma, value)
        End Set
    End Property


    ''' <summary>
    ''' Reports and controls whether DataDiploma is null. Turning it on for a null column writes the
    ''' same 1900 date the getter already returns.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataDiplomaHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.DataDiploma) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Date? = GetColumnValue(Of Date?)(Columns.DataDiploma)
            If Not value Then
                SetColumnValue(Columns.DataDiploma, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                ' Using the getter's own null placeholder means switching the flag on does not
                ' change what DataDiploma reads.
                SetColumnValue(Columns.DataDiploma, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null MediaSociocultural reads as 0.0, so an average of zero and a missing average look
    ''' alike without the HasValue flag.
    ''' </summary>
    <XmlAttribute("MediaSociocultural")> _
    Public Property MediaSociocultural() As Double
        Get
            Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.MediaSociocultural)
            If Not columnValue.HasValue Then
                Return 0.0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.MediaSociocultural, value)
        End Set
    End Property


    ''' <summary>
    ''' Writing True stores 0 only when MediaSociocultural is null; writing False nulls it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaSocioculturalHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.MediaSociocultural) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.MediaSociocultural)
            If Not value Then
                SetColumnValue(Columns.MediaSociocultural, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.MediaSociocultural, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null handling as the other Double columns: null reads as 0.0.
    ''' </summary>
    <XmlAttribute("MediaCientifica")> _
    Public Property MediaCientifica() As Double
        Get
            Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.MediaCientifica)
            If Not columnValue.HasValue Then
                Return 0.0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.MediaCientifica, value)
        End Set
    End Property


    ''' <summary>
    ''' Flag for MediaCientifica: False clears to null, True fills 0 only if null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaCientificaHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.MediaCientifica) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.MediaCientifica)
            If Not value Then
                SetColumnValue(Columns.MediaCientifica, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.MediaCientifica, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0.0; MediaTecnologicaHasValue distinguishes it from a stored zero.
    ''' </summary>
    <XmlAttribute("MediaTecnologica")> _
    Public Property MediaTecnologica() As Double
        Get
            Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.MediaTecnologica)
            If Not columnValue.HasValue Then
                Return 0.0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.MediaTecnologica, value)
        End Set
    End Property


    ''' <summary>
    ''' Flag for MediaTecnologica, with the same rules as the other Double columns.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaTecnologicaHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.MediaTecnologica) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.MediaTecnologica)
            If Not value Then
                SetColumnValue(Columns.MediaTecnologica, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.MediaTecnologica, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreatedOn follows the date pattern: a null column reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim columnValue As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property


    ''' <summary>
    ''' Turning the flag on for a null CreatedOn writes 1 January 1900; turning it off nulls the
    ''' column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain string with no null substitution; the schema allows up to 50 characters.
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
    ''' ModifiedOn follows the date pattern: a null column reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim columnValue As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property


    ''' <summary>
    ''' Same flag rules as CreatedOnHasValue, applied to ModifiedOn.
    ''' </summary>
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
            Dim columnValue As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain string with no null substitution; the schema allows up to 50 characters.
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
    ''' DataConclusao follows the date pattern: a null column reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("DataConclusao")> _
    Public Property DataConclusao() As DateTime
        Get
            Dim columnValue As Date? = GetColumnValue(Of Date?)(Columns.DataConclusao)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataConclusao, value)
        End Set
    End Property


    ''' <summary>
    ''' Writing True on a null DataConclusao stores 1 January 1900; writing False nulls it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataConclusaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.DataConclusao) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Date? = GetColumnValue(Of Date?)(Columns.DataConclusao)
            If Not value Then
                SetColumnValue(Columns.DataConclusao, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.DataConclusao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

#End Region

#Region " Shared Methods "


    ''' <summary>
    ''' Builds and saves a new row in one call. Every nullable column is written through its
    ''' property, so none stays null, and 0, False or 1900-01-01 are stored as real values. The key
    ''' is left to the database.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_Curso As Integer, ByVal varNomeCurso As String, ByVal varRegistoManual As Boolean, ByVal varEct As Double, ByVal varPaf As Double, ByVal varDataDiploma As DateTime, ByVal varMediaSociocultural As Double, ByVal varMediaCientifica As Double, ByVal varMediaTecnologica As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDataConclusao As DateTime)
        ' The parameterless constructor applies defaults and marks the item new, so Save performs
        ' an insert.
        Dim item As New Habilitacoes2CicloCEF()

        item.Fk_Aluno = varFk_Aluno
        item.Fk_Curso = varFk_Curso
        item.NomeCurso = varNomeCurso
        item.RegistoManual = varRegistoManual
        item.Ect = varEct
        item.Paf = varPaf
        item.DataDiploma = varDataDiploma
        item.MediaSociocultural = varMediaSociocultural
        item.MediaCientifica = varMediaCientifica
        item.MediaTecnologica = varMediaTecnologica
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DataConclusao = varDataConclusao

        ' HttpContext.Current is Nothing outside an ASP.NET request, for example in a background
        ' thread or a test. There the thread's principal supplies the user name passed to Save.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

    ''' <summary>
    ''' Writes a whole row by key without reading it first. A fresh object receives every column
    ''' from the arguments, so all sixteen columns are overwritten. A caller changing one field must
    ''' pass the current values of the others, and no column can be set to null this way.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Habilitacoes2CicloCEF As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_Curso As Integer, ByVal varNomeCurso As String, ByVal varRegistoManual As Boolean, ByVal varEct As Double, ByVal varPaf As Double, ByVal varDataDiploma As DateTime, ByVal varMediaSociocultural As Double, ByVal varMediaCientifica As Double, ByVal varMediaTecnologica As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDataConclusao As DateTime)
        ' The constructor marks this object new; the IsNew line below reverses that once all
        ' values are in place.
        Dim item As New Habilitacoes2CicloCEF()

        item.Pk_Habilitacoes2CicloCEF = varPk_Habilitacoes2CicloCEF
        item.Fk_Aluno = varFk_Aluno
        item.Fk_Curso = varFk_Curso
        item.NomeCurso = varNomeCurso
        item.RegistoManual = varRegistoManual
        item.Ect = varEct
        item.Paf = varPaf
        item.DataDiploma = varDataDiploma
        item.MediaSociocultural = varMediaSociocultural
        item.MediaCientifica = varMediaCientifica
        item.MediaTecnologica = varMediaTecnologica
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DataConclusao = varDataConclusao
        ' Must come before Save. Left out, the object stays marked new from the constructor, and
        ' Save would insert a further row with a database-generated key instead of updating the
        ' given one.
        item.IsNew = False

        ' Same choice of user name as in Insert: the web request's user when there is one,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

#End Region

#Region " Columns Struct "
    ''' <summary>
    ''' These accessors index Schema.Columns by position, so they rely on the order in which
    ''' GetTableSchema adds columns: 0 is the key and 15 is DataConclusao.
    ''' </summary>
    Public Shared ReadOnly Property Pk_Habilitacoes2CicloCEFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            ' Position 1, the second column added, is FK_Aluno.
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property


    Public Shared ReadOnly Property NomeCursoColumn() As TableSchema.TableColumn
        Get
            ' Position 3 is NomeCurso, added after the two integer columns.
            Return Schema.Columns(3)
        End Get
    End Property


    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property


    Public Shared ReadOnly Property EctColumn() As TableSchema.TableColumn
        Get
            ' Position 5 is ECT; PAF follows at 6.
            Return Schema.Columns(5)
        End Get
    End Property


    Public Shared ReadOnly Property PafColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property


    Public Shared ReadOnly Property DataDiplomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property


    Public Shared ReadOnly Property MediaSocioculturalColumn() As TableSchema.TableColumn
        Get
            ' Positions 8 to 10 hold the three Media columns in the order they were added.
            Return Schema.Columns(8)
        End Get
    End Property


    Public Shared ReadOnly Property MediaCientificaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property


    Public Shared ReadOnly Property MediaTecnologicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Positions 11 to 14 are the CreatedOn, CreatedBy, ModifiedOn and ModifiedBy columns,
            ' in that order.
            Return Schema.Columns(11)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property


    Public Shared ReadOnly Property DataConclusaoColumn() As TableSchema.TableColumn
        Get
            ' Position 15, the last column added, is DataConclusao.
            Return Schema.Columns(15)
        End Get
    End Property


#End Region
#Region "Columns Struct"
    ''' <summary>
    ''' Column names used by every getter and setter above and by LoadByParam callers. Each must be
    ''' spelled exactly as a ColumnName in GetTableSchema, or GetColumnValue and SetColumnValue
    ''' would address a column the schema does not have.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure needs at least one non-shared member to compile.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_Habilitacoes2CicloCEF As String = "PK_Habilitacoes2CicloCEF"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared Fk_Curso As String = "FK_Curso"
        Public Shared NomeCurso As String = "NomeCurso"
        Public Shared RegistoManual As String = "RegistoManual"
        ''' <summary>
        ''' The table columns are named ECT and PAF in capitals, while these members keep the Ect
        ''' and Paf spelling of the properties.
        ''' </summary>
        Public Shared Ect As String = "ECT"
        Public Shared Paf As String = "PAF"
        Public Shared DataDiploma As String = "DataDiploma"
        Public Shared MediaSociocultural As String = "MediaSociocultural"
        Public Shared MediaCientifica As String = "MediaCientifica"
        Public Shared MediaTecnologica As String = "MediaTecnologica"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DataConclusao As String = "DataConclusao"

    End Structure

#End Region
End Class
End Namespace
