' Maps rows of the CA_DescritorMetaTempoLetivoRecurso table in the dbo schema to objects through
' SubSonic's ActiveRecord base, using the provider registered as SubSonicProviderEnsinoBasico.
' Every constructor first calls SetSQLProps, which builds the column list once, stores it in the
' shared BaseSchema and registers it with the provider, so queries and column lookups can find it
' later. Typed properties read and write column values by name through the Columns structure. They
' turn database nulls into 0 or a fixed fallback date, and HasValue flags sit beside them. The
' shared Insert and Update methods fill a fresh object from plain arguments and save it under the
' current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the CA_DescritorMetaTempoLetivoRecurso table.
''' </summary>
<Serializable()> _
Public Class DescritorMetaTempoLetivoRecurso
    Inherits ActiveRecord(Of DescritorMetaTempoLetivoRecurso)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record. SetSQLProps runs first so the shared schema exists before
    ''' SetDefaults applies defaults. MarkNew then flags the object as new, which Update below
    ''' overrides by clearing IsNew so that Save updates instead of inserting.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults True, ForceDefaults is called. With False no defaults are applied
    ''' at all, unlike the parameterless constructor, which always calls SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Gives the parameterless, key and column/value constructors one shared call to SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Applies defaults and then fills the object through LoadByKey from the row whose primary key
    ''' matches keyID. The object is not marked new here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads through LoadByParam the row where columnName equals columnValue. columnName is a
    ''' database column name, such as the strings held in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called at the start of every constructor and by the Schema property. The work inside
    ''' GetTableSchema is guarded by IsSchemaInitialized, so repeated calls build nothing more.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema on demand when BaseSchema is still Nothing, so shared members such as
    ''' CreateQuery and the column accessors work before any instance has been constructed.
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
    ''' Runs only while IsSchemaInitialized is False. The order of the Columns.Add calls fixes the
    ''' positions that the column accessor properties read. Inserting a column in the middle would
    ''' shift every later index and make those accessors return the wrong column.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("CA_DescritorMetaTempoLetivoRecurso", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_DescritorMetaTempoLetivoRecurso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The primary key is AutoIncrement, so the database fills it on insert. Insert below
            ' never assigns it, while Update assigns it so the saved row is the one it identifies.
            colvarPk_DescritorMetaTempoLetivoRecurso.ColumnName = "PK_DescritorMetaTempoLetivoRecurso"
            colvarPk_DescritorMetaTempoLetivoRecurso.DataType = DbType.Int32
            colvarPk_DescritorMetaTempoLetivoRecurso.MaxLength = 0
            colvarPk_DescritorMetaTempoLetivoRecurso.AutoIncrement = True
            colvarPk_DescritorMetaTempoLetivoRecurso.IsNullable = False
            colvarPk_DescritorMetaTempoLetivoRecurso.IsPrimaryKey = True
            colvarPk_DescritorMetaTempoLetivoRecurso.IsForeignKey = False
            colvarPk_DescritorMetaTempoLetivoRecurso.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_DescritorMetaTempoLetivoRecurso)

            ' A nullable integer, declared here as a plain column and not as a foreign key, so
            ' this schema defines no relation for it. The property wrapper reports null as 0.
            Dim colvarFk_Recurso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Recurso.ColumnName = "FK_Recurso"
            colvarFk_Recurso.DataType = DbType.Int32
            colvarFk_Recurso.MaxLength = 0
            colvarFk_Recurso.AutoIncrement = False
            colvarFk_Recurso.IsNullable = True
            colvarFk_Recurso.IsPrimaryKey = False
            colvarFk_Recurso.IsForeignKey = False
            colvarFk_Recurso.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Recurso)

            ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are ordinary nullable columns in
            ' this schema. Insert and Update write whatever values their callers pass for them.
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

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' AnsiString with MaxLength 50 describes a non-Unicode text column of up to 50
            ' characters. The properties in this class pass strings through without trimming them.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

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

            ' FK_Turma follows the same pattern as FK_Recurso: a nullable Int32 that is not
            ' declared as a foreign key.
            Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Turma.ColumnName = "FK_Turma"
            colvarFk_Turma.DataType = DbType.Int32
            colvarFk_Turma.MaxLength = 0
            colvarFk_Turma.AutoIncrement = False
            colvarFk_Turma.IsNullable = True
            colvarFk_Turma.IsPrimaryKey = False
            colvarFk_Turma.IsForeignKey = False
            colvarFk_Turma.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Turma)

            ' DiaDoAno is a DateTime column and TempoLetivo an integer. HoraInicio and HoraTermo,
            ' below, hold times as 50-character text, so this class does no time parsing and no
            ' start-before-end check.
            Dim colvarDiaDoAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDiaDoAno.ColumnName = "DiaDoAno"
            colvarDiaDoAno.DataType = DbType.DateTime
            colvarDiaDoAno.MaxLength = 0
            colvarDiaDoAno.AutoIncrement = False
            colvarDiaDoAno.IsNullable = True
            colvarDiaDoAno.IsPrimaryKey = False
            colvarDiaDoAno.IsForeignKey = False
            colvarDiaDoAno.IsReadOnly = False
            schemaTable.Columns.Add(colvarDiaDoAno)

            Dim colvarTempoLetivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTempoLetivo.ColumnName = "TempoLetivo"
            colvarTempoLetivo.DataType = DbType.Int32
            colvarTempoLetivo.MaxLength = 0
            colvarTempoLetivo.AutoIncrement = False
            colvarTempoLetivo.IsNullable = True
            colvarTempoLetivo.IsPrimaryKey = False
            colvarTempoLetivo.IsForeignKey = False
            colvarTempoLetivo.IsReadOnly = False
            schemaTable.Columns.Add(colvarTempoLetivo)

            Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarHoraInicio.ColumnName = "HoraInicio"
            colvarHoraInicio.DataType = DbType.AnsiString
            colvarHoraInicio.MaxLength = 50
            colvarHoraInicio.AutoIncrement = False
            colvarHoraInicio.IsNullable = True
            colvarHoraInicio.IsPrimaryKey = False
            colvarHoraInicio.IsForeignKey = False
            colvarHoraInicio.IsReadOnly = False
            schemaTable.Columns.Add(colvarHoraInicio)

            Dim colvarHoraTermo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarHoraTermo.ColumnName = "HoraTermo"
            colvarHoraTermo.DataType = DbType.AnsiString
            colvarHoraTermo.MaxLength = 50
            colvarHoraTermo.AutoIncrement = False
            colvarHoraTermo.IsNullable = True
            colvarHoraTermo.IsPrimaryKey = False
            colvarHoraTermo.IsForeignKey = False
            colvarHoraTermo.IsReadOnly = False
            schemaTable.Columns.Add(colvarHoraTermo)

            ' The schema is published only after all eleven columns are added. Registering it with
            ' the provider under the table name lets queries built from the table name resolve
            ' these column definitions.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_DescritorMetaTempoLetivoRecurso", schemaTable)
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Goes through Schema rather than BaseSchema, so the table definition is built before the
    ''' Query uses it even when no instance exists yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Properties"

    ''' <summary>
    ''' Each column property carries an XmlAttribute, while every HasValue flag is XmlIgnore. XML
    ''' serialization therefore writes a null integer as 0 and a null date as the fallback date, and
    ''' reading it back yields a non-null value.
    ''' </summary>
    <XmlAttribute("Pk_DescritorMetaTempoLetivoRecurso")> _
    Public Property [Pk_DescritorMetaTempoLetivoRecurso] As Int32
        Get
            Return GetColumnValue(Of Int32)(Columns.Pk_DescritorMetaTempoLetivoRecurso)
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Pk_DescritorMetaTempoLetivoRecurso, value)
        End Set
    End Property

    <XmlAttribute("Fk_Recurso")> _
    Public Property [Fk_Recurso] As Int32
        Get
            ' A null FK_Recurso reads as 0, so only Fk_RecursoHasValue tells a null column apart
            ' from a stored 0.
            Dim ret As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Recurso)
            Return If(Not ret.HasValue, 0, ret.Value)
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_Recurso, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False writes Nothing, making the column null. Setting True on a null column stores
    ''' 0, and setting True on a column that already has a value changes nothing. For example, a
    ''' loaded row has null FK_Recurso and the flag is set to True: Fk_Recurso then reads 0 and the
    ''' flag reads True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_RecursoHasValue As Boolean
        Get
            Return If((GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Recurso)).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Recurso)
            If Not value Then
                SetColumnValue(Columns.Fk_Recurso, Nothing)
            ElseIf value And Not ret.HasValue Then
                SetColumnValue(Columns.Fk_Recurso, If(ret.HasValue, ret.Value, CType(0, Int32)))
            End If
        End Set
    End Property


    ''' <summary>
    ''' A null CreatedOn reads as the fixed fallback date built in the getter, so callers must check
    ''' CreatedOnHasValue to tell null apart from that date.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property [CreatedOn] As DateTime
        Get
            Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            Return If(Not ret.HasValue, New DateTime(1900, 1, 1), ret.Value)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores the same fallback date the getter already returns. The
    ''' visible CreatedOn value stays the same, but the column stops being null when saved.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            Return If((GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not ret.HasValue Then
                SetColumnValue(Columns.CreatedOn, If(ret.HasValue, ret.Value, CType(New DateTime(1900, 1, 1), DateTime)))
            End If
        End Set
    End Property


    ''' <summary>
    ''' String columns pass Nothing straight through, which is why they have no HasValue flag.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property [CreatedBy] As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads null as the same fallback date as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property [ModifiedOn] As DateTime
        Get
            Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            Return If(Not ret.HasValue, New DateTime(1900, 1, 1), ret.Value)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rules as CreatedOnHasValue, applied to ModifiedOn.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return If((GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not ret.HasValue Then
                SetColumnValue(Columns.ModifiedOn, If(ret.HasValue, ret.Value, CType(New DateTime(1900, 1, 1), DateTime)))
            End If
        End Set
    End Property


    <XmlAttribute("ModifiedBy")> _
    Public Property [ModifiedBy] As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' A null FK_Turma reads as 0. Use Fk_TurmaHasValue to tell it apart.
    ''' </summary>
    <XmlAttribute("Fk_Turma")> _
    Public Property [Fk_Turma] As Int32
        Get
            Dim ret As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Turma)
            Return If(Not ret.HasValue, 0, ret.Value)
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    ''' <summary>
    ''' False nulls the column. True stores 0 only when it was null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TurmaHasValue As Boolean
        Get
            Return If((GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Turma)).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Turma)
            If Not value Then
                SetColumnValue(Columns.Fk_Turma, Nothing)
            ElseIf value And Not ret.HasValue Then
                SetColumnValue(Columns.Fk_Turma, If(ret.HasValue, ret.Value, CType(0, Int32)))
            End If
        End Set
    End Property


    ''' <summary>
    ''' A null DiaDoAno reads as the fallback date.
    ''' </summary>
    <XmlAttribute("DiaDoAno")> _
    Public Property [DiaDoAno] As DateTime
        Get
            Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DiaDoAno)
            Return If(Not ret.HasValue, New DateTime(1900, 1, 1), ret.Value)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DiaDoAno, value)
        End Set
    End Property

    ''' <summary>
    ''' True on a null DiaDoAno stores the fallback date. False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DiaDoAnoHasValue As Boolean
        Get
            Return If((GetColumnValue(Of Nullable(Of DateTime))(Columns.DiaDoAno)).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DiaDoAno)
            If Not value Then
                SetColumnValue(Columns.DiaDoAno, Nothing)
            ElseIf value And Not ret.HasValue Then
                SetColumnValue(Columns.DiaDoAno, If(ret.HasValue, ret.Value, CType(New DateTime(1900, 1, 1), DateTime)))
            End If
        End Set
    End Property


    ''' <summary>
    ''' A null TempoLetivo reads as 0, the same as a stored 0.
    ''' </summary>
    <XmlAttribute("TempoLetivo")> _
    Public Property [TempoLetivo] As Int32
        Get
            Dim ret As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.TempoLetivo)
            Return If(Not ret.HasValue, 0, ret.Value)
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.TempoLetivo, value)
        End Set
    End Property

    ''' <summary>
    ''' False nulls TempoLetivo. True stores 0 only when the column was null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TempoLetivoHasValue As Boolean
        Get
            Return If((GetColumnValue(Of Nullable(Of Int32))(Columns.TempoLetivo)).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.TempoLetivo)
            If Not value Then
                SetColumnValue(Columns.TempoLetivo, Nothing)
            ElseIf value And Not ret.HasValue Then
                SetColumnValue(Columns.TempoLetivo, If(ret.HasValue, ret.Value, CType(0, Int32)))
            End If
        End Set
    End Property


    ''' <summary>
    ''' Start time kept as free text with no format check.
    ''' </summary>
    <XmlAttribute("HoraInicio")> _
    Public Property [HoraInicio] As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraInicio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraInicio, value)
        End Set
    End Property

    ''' <summary>
    ''' End time kept as free text with no relation to HoraInicio enforced.
    ''' </summary>
    <XmlAttribute("HoraTermo")> _
    Public Property [HoraTermo] As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraTermo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraTermo, value)
        End Set
    End Property

#End Region

#Region "ObjectDataSource support"


    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Recurso As Int32, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_Turma As Int32, ByVal varDiaDoAno As DateTime, ByVal varTempoLetivo As Int32, ByVal varHoraInicio As String, ByVal varHoraTermo As String)
        ' Every typed argument is assigned through its property, so the saved row has no null
        ' integer or date columns. Callers cannot insert a null FK_Recurso, FK_Turma or date
        ' through this method. The primary key is left for the database to generate.
        Dim item As DescritorMetaTempoLetivoRecurso = New DescritorMetaTempoLetivoRecurso()

        item.Fk_Recurso = varFk_Recurso

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Fk_Turma = varFk_Turma

        item.DiaDoAno = varDiaDoAno

        item.TempoLetivo = varTempoLetivo

        item.HoraInicio = varHoraInicio

        item.HoraTermo = varHoraTermo

        ' The user name passed to Save comes from the web request's user when an HttpContext
        ' exists. Otherwise it comes from Thread.CurrentPrincipal, which serves callers that run
        ' outside a request.
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DescritorMetaTempoLetivoRecurso As Int32, ByVal varFk_Recurso As Int32, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_Turma As Int32, ByVal varDiaDoAno As DateTime, ByVal varTempoLetivo As Int32, ByVal varHoraInicio As String, ByVal varHoraTermo As String)
        ' Builds a fresh object instead of loading the stored row. Every column, including
        ' CreatedOn and CreatedBy, is overwritten with the arguments, and nothing from the
        ' existing row is kept.
        Dim item As DescritorMetaTempoLetivoRecurso = New DescritorMetaTempoLetivoRecurso()

        item.Pk_DescritorMetaTempoLetivoRecurso = varPk_DescritorMetaTempoLetivoRecurso

        item.Fk_Recurso = varFk_Recurso

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Fk_Turma = varFk_Turma

        item.DiaDoAno = varDiaDoAno

        item.TempoLetivo = varTempoLetivo

        item.HoraInicio = varHoraInicio

        item.HoraTermo = varHoraTermo

        ' The constructor marked the object new. Clearing IsNew makes Save treat it as an existing
        ' row identified by the assigned primary key, rather than inserting a duplicate.
        item.IsNew = False
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each accessor returns a column by its position in Schema.Columns, which follows the add
    ''' order in GetTableSchema. Index 0 is the primary key and index 10 is HoraTermo.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DescritorMetaTempoLetivoRecursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_RecursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property DiaDoAnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property TempoLetivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' Holds the database column names used as keys by GetColumnValue and SetColumnValue. Some
    ''' differ in case from the property names, for example Columns.Fk_Recurso holds FK_Recurso.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        Public Shared Pk_DescritorMetaTempoLetivoRecurso As String = "PK_DescritorMetaTempoLetivoRecurso"
        Public Shared Fk_Recurso As String = "FK_Recurso"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Fk_Turma As String = "FK_Turma"
        Public Shared DiaDoAno As String = "DiaDoAno"
        Public Shared TempoLetivo As String = "TempoLetivo"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraTermo As String = "HoraTermo"

    End Structure

#End Region

End Class
End Namespace
