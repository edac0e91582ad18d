' Maps one row of the dbo.C_AreaParametroCurriculoModulo table to an object through SubSonic's
' ActiveRecord base: a school, a code, an area abbreviation and description, a teaching level, a
' school year and audit columns. Every constructor and the shared Schema accessor first make sure
' the table schema has been built once and registered with the SubSonicProviderEnsinoBasico
' provider, so loading, saving and queries can resolve columns by name. Typed properties read and
' write through the base column store; nullable integer and date columns return placeholder values
' when null, and companion HasValue properties tell a real value from a missing one. The shared
' Insert and Update methods build a record from loose values and save it under the caller's
' identity.
Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.DataService

Namespace LorroTix.DALENSINOBASICO
    '''<summary>
    ''' This is an ActiveRecord class which wraps the C_AreaParametroCurriculoModulo table.
    ''' </summary>
    <Serializable()> _
    Public Class AreaParametroCurriculoModulo
        Inherits ActiveRecord(Of AreaParametroCurriculoModulo)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds an empty record that will be inserted on save: the schema is ensured first,
        ''' code-side defaults are applied, and the record is flagged as new so Save issues an
        ''' INSERT.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Alternative to the default constructor: when the flag is True the defaults come from the
        ''' database column definitions through ForceDefaults; when it is False no defaults are
        ''' applied at all, not even the code-side ones. Either way the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Single place where the constructors apply code-side defaults; the keyed and column-value
        ''' constructors call it before loading, so loaded values replace these defaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key value, here PK_AreaParametroCurriculoModulo. The
        ''' record is not marked new, so a later Save targets the loaded row.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row matched by a single column name and value. The name must be one of the
        ''' schema column names, such as those in the Columns structure.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Called at the start of every constructor and by Schema so nothing reads BaseSchema
        ''' before GetTableSchema has run.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Lazily builds the schema the first time a shared member needs it, which lets CreateQuery
        ''' and the typed column accessors work before any instance exists.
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
        ''' Builds the column metadata in a fixed order and publishes it. The order of the
        ''' Columns.Add calls sets the positions that the typed column accessors read by index, so
        ''' inserting, removing or reordering a column here shifts every accessor below it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Guard so the schema is built and registered only once; later calls from constructors
            ' return without doing anything.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("C_AreaParametroCurriculoModulo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns
                Dim colvarPk_AreaParametroCurriculoModulo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Identity key: AutoIncrement means the database assigns it on insert, which is
                ' why Insert never sets it.
                colvarPk_AreaParametroCurriculoModulo.ColumnName = "PK_AreaParametroCurriculoModulo"
                colvarPk_AreaParametroCurriculoModulo.DataType = DbType.Int32
                colvarPk_AreaParametroCurriculoModulo.MaxLength = 0
                colvarPk_AreaParametroCurriculoModulo.AutoIncrement = True
                colvarPk_AreaParametroCurriculoModulo.IsNullable = False
                colvarPk_AreaParametroCurriculoModulo.IsPrimaryKey = True
                colvarPk_AreaParametroCurriculoModulo.IsForeignKey = False
                colvarPk_AreaParametroCurriculoModulo.IsReadOnly = False
                schemaTable.Columns.Add(colvarPk_AreaParametroCurriculoModulo)

                Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Nullable and not flagged as a foreign key in this schema, so no related-record
                ' navigation is generated from it; the property returns 0 when it is null.
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_Escola)

                Dim colvarCodigo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCodigo.ColumnName = "Codigo"
                ' AnsiString maps to a non-Unicode column; MaxLength 50 is the declared column
                ' size that values are expected to fit.
                colvarCodigo.DataType = DbType.AnsiString
                colvarCodigo.MaxLength = 50
                colvarCodigo.AutoIncrement = False
                colvarCodigo.IsNullable = True
                colvarCodigo.IsPrimaryKey = False
                colvarCodigo.IsForeignKey = False
                colvarCodigo.IsReadOnly = False
                schemaTable.Columns.Add(colvarCodigo)

                Dim colvarAbreviaturaArea As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAbreviaturaArea.ColumnName = "AbreviaturaArea"
                colvarAbreviaturaArea.DataType = DbType.AnsiString
                colvarAbreviaturaArea.MaxLength = 50
                colvarAbreviaturaArea.AutoIncrement = False
                colvarAbreviaturaArea.IsNullable = True
                colvarAbreviaturaArea.IsPrimaryKey = False
                colvarAbreviaturaArea.IsForeignKey = False
                colvarAbreviaturaArea.IsReadOnly = False
                schemaTable.Columns.Add(colvarAbreviaturaArea)

                Dim colvarDescricaoArea As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDescricaoArea.ColumnName = "DescricaoArea"
                colvarDescricaoArea.DataType = DbType.AnsiString
                ' Description allows up to 255 characters, larger than the 50 used by the other
                ' text columns.
                colvarDescricaoArea.MaxLength = 255
                colvarDescricaoArea.AutoIncrement = False
                colvarDescricaoArea.IsNullable = True
                colvarDescricaoArea.IsPrimaryKey = False
                colvarDescricaoArea.IsForeignKey = False
                colvarDescricaoArea.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescricaoArea)

                Dim colvarFk_NivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_NivelEnsino.ColumnName = "FK_NivelEnsino"
                colvarFk_NivelEnsino.DataType = DbType.Int32
                colvarFk_NivelEnsino.MaxLength = 0
                colvarFk_NivelEnsino.AutoIncrement = False
                colvarFk_NivelEnsino.IsNullable = True
                colvarFk_NivelEnsino.IsPrimaryKey = False
                colvarFk_NivelEnsino.IsForeignKey = False
                colvarFk_NivelEnsino.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_NivelEnsino)

                Dim colvarAnoLectivoAreaParametro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAnoLectivoAreaParametro.ColumnName = "AnoLectivoAreaParametro"
                colvarAnoLectivoAreaParametro.DataType = DbType.Int32
                colvarAnoLectivoAreaParametro.MaxLength = 0
                colvarAnoLectivoAreaParametro.AutoIncrement = False
                colvarAnoLectivoAreaParametro.IsNullable = True
                colvarAnoLectivoAreaParametro.IsPrimaryKey = False
                colvarAnoLectivoAreaParametro.IsForeignKey = False
                colvarAnoLectivoAreaParametro.IsReadOnly = False
                schemaTable.Columns.Add(colvarAnoLectivoAreaParametro)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' The audit date columns are nullable DateTime; their properties substitute 1
                ' January 1900 when they are null.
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

                ' Stored in BaseSchema before registration, so Schema and the typed accessors see
                ' it even if the provider lookup below throws.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_AreaParametroCurriculoModulo", schemaTable)
            End If
        End Sub
#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Returns a SubSonic Query bound to this table's schema, letting callers add conditions by
        ''' column name without creating an instance.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Properties"

        ''' <summary>
        ''' Primary key as an attribute when the object is XML-serialized. Update sets it to choose
        ''' the row it overwrites.
        ''' </summary>
        <XmlAttribute("Pk_AreaParametroCurriculoModulo")> _
        Public Property Pk_AreaParametroCurriculoModulo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_AreaParametroCurriculoModulo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_AreaParametroCurriculoModulo, value)
            End Set
        End Property


        ''' <summary>
        ''' Reads the nullable column and returns 0 when it is null, so a caller cannot tell null
        ''' from a stored 0 here; use Fk_EscolaHasValue for that.
        ''' </summary>
        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                Dim stored As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                If Not stored.HasValue Then
                    Return 0
                Else
                    Return stored.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores a non-null integer; assigning 0 writes 0, not NULL. Only
                ' Fk_EscolaHasValue = False can clear the column.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML so only the value is serialized; a null column therefore serializes as
        ''' 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim initalized As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                ' False clears the column to NULL whatever it held before.
                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And Not initalized.HasValue Then
                    ' True only fills a NULL column with 0 and leaves an existing value untouched;
                    ' for example, a stored 7 stays 7, while a NULL becomes 0 and HasValue then
                    ' reads True.
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property


        <XmlAttribute("Codigo")> _
        Public Property Codigo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Codigo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Codigo, value)
            End Set
        End Property


        <XmlAttribute("AbreviaturaArea")> _
        Public Property AbreviaturaArea() As String
            Get
                Return GetColumnValue(Of String)(Columns.AbreviaturaArea)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.AbreviaturaArea, value)
            End Set
        End Property


        <XmlAttribute("DescricaoArea")> _
        Public Property DescricaoArea() As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoArea)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoArea, value)
            End Set
        End Property


        <XmlAttribute("Fk_NivelEnsino")> _
        Public Property Fk_NivelEnsino() As Integer
            Get
                ' Same null-to-0 mapping as Fk_Escola; a NULL level reads as 0.
                Dim stored As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
                If Not stored.HasValue Then
                    Return 0
                Else
                    Return stored.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_NivelEnsino, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as Fk_EscolaHasValue: False clears to NULL, True sets 0 only when the column
        ''' is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_NivelEnsinoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim initalized As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
                If Not value Then
                    SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
                ElseIf value And Not initalized.HasValue Then
                    SetColumnValue(Columns.Fk_NivelEnsino, 0)
                End If
            End Set
        End Property


        <XmlAttribute("AnoLectivoAreaParametro")> _
        Public Property AnoLectivoAreaParametro() As Integer
            Get
                ' School year reads 0 when NULL, so code comparing years should check
                ' AnoLectivoAreaParametroHasValue before trusting a 0.
                Dim stored As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoAreaParametro)
                If Not stored.HasValue Then
                    Return 0
                Else
                    Return stored.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivoAreaParametro, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoLectivoAreaParametroHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoAreaParametro) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Reads the current value first so that setting True keeps an existing year
                ' instead of overwriting it with 0.
                Dim initalized As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoAreaParametro)
                If Not value Then
                    SetColumnValue(Columns.AnoLectivoAreaParametro, Nothing)
                ElseIf value And Not initalized.HasValue Then
                    SetColumnValue(Columns.AnoLectivoAreaParametro, 0)
                End If
            End Set
        End Property


        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                ' A NULL creation date reads as 1 January 1900; the setter always stores the given
                ' DateTime, so assigning that placeholder writes a real 1900 date.
                Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not stored.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = stored.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Distinguishes a real creation date from the 1900 placeholder returned when the column is
        ''' NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim initalized As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not initalized.HasValue Then
                    ' Setting True on a NULL column stores the same 1 January 1900 placeholder
                    ' that the getter returns, so the value read does not change, only HasValue
                    ' does.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime
                ' Same placeholder rule as CreatedOn: NULL reads as 1 January 1900.
                Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not stored.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = stored.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Same rules as CreatedOnHasValue, applied to the modification date column.
                Dim initalized As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not initalized.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Plain string pass-through; NULL in the database reads as Nothing, and nothing
                ' here checks the 50-character size.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
#End Region


        '------------------------------------------------------------------------
        '------------------------- CLASS METHODS --------------------------------
        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varCodigo As String, ByVal varAbreviaturaArea As String, ByVal varDescricaoArea As String, ByVal varFk_NivelEnsino As Integer, ByVal varAnoLectivoAreaParametro As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' Builds a new record through the default constructor, copies every argument in and
            ' saves. Integer and date arguments always become non-null values, so passing 0 stores
            ' 0 rather than NULL. The key is assigned by the database.
            Dim item As New AreaParametroCurriculoModulo()

            item.Fk_Escola = varFk_Escola

            item.Codigo = varCodigo

            item.AbreviaturaArea = varAbreviaturaArea

            item.DescricaoArea = varDescricaoArea

            item.Fk_NivelEnsino = varFk_NivelEnsino

            item.AnoLectivoAreaParametro = varAnoLectivoAreaParametro

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Outside a web request HttpContext.Current is Nothing, so the thread principal's
            ' identity name is passed to Save instead of the web user's name.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '------------------------------------------------------------------------
        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Shared Sub Update(ByVal varPk_AreaParametroCurriculoModulo As Integer, ByVal varFk_Escola As Integer, ByVal varCodigo As String, ByVal varAbreviaturaArea As String, ByVal varDescricaoArea As String, ByVal varFk_NivelEnsino As Integer, ByVal varAnoLectivoAreaParametro As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' Overwrites every column of the row with the given key using the supplied values
            ' without loading it first, so any argument left at its default, such as an empty
            ' string or 0, replaces what was stored.
            Dim item As New AreaParametroCurriculoModulo()

            item.Pk_AreaParametroCurriculoModulo = varPk_AreaParametroCurriculoModulo

            item.Fk_Escola = varFk_Escola

            item.Codigo = varCodigo

            item.AbreviaturaArea = varAbreviaturaArea

            item.DescricaoArea = varDescricaoArea

            item.Fk_NivelEnsino = varFk_NivelEnsino

            item.AnoLectivoAreaParametro = varAnoLectivoAreaParametro

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The default constructor marked the record new; clearing IsNew makes Save issue an
            ' UPDATE keyed on varPk_AreaParametroCurriculoModulo instead of an INSERT.
            item.IsNew = False

            ' Same identity selection as in Insert, so both paths save under the web user or the
            ' thread principal.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#Region "Typed Columns"

        Public Shared ReadOnly Property Pk_AreaParametroCurriculoModuloColumn() As TableSchema.TableColumn
            Get
                ' Index 0 matches the first column added in GetTableSchema; each accessor below
                ' relies on that same order.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property AbreviaturaAreaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoAreaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is FK_NivelEnsino because it was the sixth column added.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoAreaParametroColumn() As TableSchema.TableColumn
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
                ' Index 10 is the last column added, ModifiedBy; a column added to the schema
                ' after it would take index 11.
                Return Schema.Columns(10)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Shared column-name strings used by the property accessors and usable in queries and
        ''' LoadByParam; each must equal the ColumnName set in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            Public x As Integer

            ''' <summary>
            ''' The database name uses an upper-case "PK_" prefix while the property is spelled Pk_;
            ''' the string must keep the schema spelling.
            ''' </summary>
            Public Shared Pk_AreaParametroCurriculoModulo As String = "PK_AreaParametroCurriculoModulo"

            ''' <summary>
            ''' Likewise "FK_Escola" follows the schema spelling, not the property name Fk_Escola.
            ''' </summary>
            Public Shared Fk_Escola As String = "FK_Escola"

            Public Shared Codigo As String = "Codigo"

            Public Shared AbreviaturaArea As String = "AbreviaturaArea"

            Public Shared DescricaoArea As String = "DescricaoArea"

            Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"

            Public Shared AnoLectivoAreaParametro As String = "AnoLectivoAreaParametro"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region

    End Class

End Namespace
