Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization


Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' ActiveRecord class which wraps the P_SumarioApagadoModulos table.
    ''' </summary>
    <Serializable()> _
    Public Class SumarioApagadoModulo
        Inherits ActiveRecord(Of SumarioApagadoModulo)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Each constructor calls SetSQLProps first, so the table schema exists before defaults are
        ''' applied or a row is loaded.
        ''' </summary>
        Public Sub New()
            ' The schema has to exist before defaults are set, and SetSQLProps is the way into
            ' GetTableSchema. After the first call it only checks IsSchemaInitialized. The
            ' defaults step that follows then works on the 22 columns declared there.
            SetSQLProps()
            ' The key constructor and the column constructor use this same InitSetDefaults step.
            ' So a record made here starts from the same defaults as a loaded record, before any
            ' value is assigned.
            InitSetDefaults()
            ' MarkNew runs last, after the defaults, so Save treats the record as new and inserts
            ' a row. Insert relies on this. Update reverses it by setting IsNew to False before it
            ' saves.
            MarkNew()
        End Sub

        ''' <summary>
        ''' With True the database defaults are forced. With False no defaults are applied at all,
        ''' unlike the parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' The schema is needed whether or not defaults follow, so this constructor begins with
            ' the same step as the others.
            SetSQLProps()
            ' This is the only constructor that never calls InitSetDefaults. New(True) calls
            ' ForceDefaults instead, and New(False) calls neither.
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            ' Both branches end with the record marked new, so a Save on it inserts a row, as it
            ' does after the parameterless constructor.
            MarkNew()
        End Sub

        ''' <summary>
        ''' The parameterless, key and column constructors all apply defaults through this wrapper
        ''' around SetDefaults. New(Boolean) never calls it.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' Defaults run before any load. In the key and column constructors the load comes
            ' afterwards, so it is the last step to touch the columns.
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Not marked new. The record's state comes from the row loaded for this key.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' This constructor never calls MarkNew. Whether the record counts as new is left to
            ' LoadByKey.
            SetSQLProps()
            ' The defaults are applied first so that the load below comes last and its values are
            ' the ones the record keeps for the columns it fills.
            InitSetDefaults()
            ' keyID is matched against PK_SumarioApagadoModulo, the single column marked
            ' IsPrimaryKey in GetTableSchema. For example, New(42) asks for the row whose
            ' PK_SumarioApagadoModulo is 42.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName should be one of the Columns names, which hold the database spelling of each
        ''' column.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' This constructor follows the same order as the key constructor: schema, then
            ' defaults, then the load.
            SetSQLProps()
            InitSetDefaults()
            ' The row is chosen by a column and value pair instead of by the key. For example,
            ' New(SumarioApagadoModulo.Columns.Fk_Turma, 12) passes the string FK_Turma and the
            ' value 12, so the column is named with its database spelling.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Calling this again only costs the IsSchemaInitialized check in GetTableSchema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' SetSQLProps is Protected Shared, so shared members such as Schema can start the
            ' schema build without an instance. It only forwards to the private GetTableSchema.
            GetTableSchema()
        End Sub

#End Region

#Region ".Schema Access"

        ''' <summary>
        ''' Return a TableSchema.Table object based on the model.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Schema can be read before any instance exists. This builds the schema on first
                ' access.
                If BaseSchema Is Nothing Then
                    ' BaseSchema stays Nothing until GetTableSchema assigns it. The first read of
                    ' Schema therefore performs the build, whether it comes directly, through
                    ' CreateQuery or through any of the *Column properties.
                    SetSQLProps()
                End If
                ' After the build, later reads skip the branch and return the same table object
                ' each time.
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' GetTableSchema builds a TableSchema.Table bound to the provider named
        ''' SubSonicProviderEnsinoBasico and declares 22 columns in a fixed order. It stores the
        ''' result in BaseSchema and registers it with that provider under the table name
        ''' P_SumarioApagadoModulos.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The schema is built and registered once per type. Every constructor calls this
            ' method, and without the guard each new instance would rebuild the schema and
            ' register it with the provider again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("P_SumarioApagadoModulos", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' The collection starts empty. Each Add call below appends one column, which gives
                ' indexes 0 to 21 in declaration order.
                schema.Columns = New TableSchema.TableColumnCollection()
                ' The table is addressed under the dbo schema of the database that the named
                ' provider connects to.
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkSumarioApagadoModulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' This string must equal Columns.Pk_SumarioApagadoModulo, which also uses the
                ' capital PK spelling. The property accessors find the column only by that name,
                ' so a mismatch would break reading and writing the key.
                colvarPkSumarioApagadoModulo.ColumnName = "PK_SumarioApagadoModulo"
                ' Int32 matches the Integer type of the Pk_SumarioApagadoModulo property and of
                ' the Update argument that sets it.
                colvarPkSumarioApagadoModulo.DataType = DbType.Int32
                ' Fixed-size types get a MaxLength of 0 throughout this schema. Only the six
                ' AnsiString columns carry a length.
                colvarPkSumarioApagadoModulo.MaxLength = 0
                ' The database generates the key, which is why Insert does not take it as an
                ' argument.
                colvarPkSumarioApagadoModulo.AutoIncrement = True
                ' The key is the only column declared not nullable. Every other column accepts
                ' NULL, which is why each non-string property beside it has a HasValue companion.
                colvarPkSumarioApagadoModulo.IsNullable = False
                ' This is the only primary key in the schema. The key constructor loads by it, and
                ' Update identifies the row to overwrite by it.
                colvarPkSumarioApagadoModulo.IsPrimaryKey = True
                colvarPkSumarioApagadoModulo.IsForeignKey = False
                ' No column in this schema is read-only, so every property below has a setter that
                ' writes its column.
                colvarPkSumarioApagadoModulo.IsReadOnly = False
                ' The order of the Add calls fixes each column's index. The *Column properties
                ' near the end of the class read Schema.Columns(0) to Schema.Columns(21) by
                ' position, so inserting, removing or reordering a column here means renumbering
                ' them.
                schema.Columns.Add(colvarPkSumarioApagadoModulo)

                Dim colvarFkProfessorSumarioModulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 1. The name matches Columns.Fk_ProfessorSumarioModulo and the column
                ' returned by Fk_ProfessorSumarioModuloColumn.
                colvarFkProfessorSumarioModulo.ColumnName = "FK_ProfessorSumarioModulo"
                colvarFkProfessorSumarioModulo.DataType = DbType.Int32
                colvarFkProfessorSumarioModulo.MaxLength = 0
                colvarFkProfessorSumarioModulo.AutoIncrement = False
                ' Like every column after the key, this one is nullable.
                ' Fk_ProfessorSumarioModuloHasValue reports whether it currently holds NULL.
                colvarFkProfessorSumarioModulo.IsNullable = True
                colvarFkProfessorSumarioModulo.IsPrimaryKey = False
                ' Despite the FK_ prefix, none of these columns is declared as a foreign key in
                ' this schema.
                colvarFkProfessorSumarioModulo.IsForeignKey = False
                colvarFkProfessorSumarioModulo.IsReadOnly = False
                schema.Columns.Add(colvarFkProfessorSumarioModulo)

                Dim colvarFkProfessor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 2. FK_Professor and FK_ProfessorSumarioModulo are separate columns with
                ' separate properties, and both are nullable Int32.
                colvarFkProfessor.ColumnName = "FK_Professor"
                colvarFkProfessor.DataType = DbType.Int32
                colvarFkProfessor.MaxLength = 0
                colvarFkProfessor.AutoIncrement = False
                colvarFkProfessor.IsNullable = True
                colvarFkProfessor.IsPrimaryKey = False
                colvarFkProfessor.IsForeignKey = False
                colvarFkProfessor.IsReadOnly = False
                schema.Columns.Add(colvarFkProfessor)

                Dim colvarDataSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 3. This is one of four DateTime columns, together with DataGravacao,
                ' CreatedOn and ModifiedOn.
                colvarDataSumario.ColumnName = "DataSumario"
                ' When the DataSumario property reads a NULL from this column, it returns the
                ' 1900-01-01 placeholder instead.
                colvarDataSumario.DataType = DbType.DateTime
                colvarDataSumario.MaxLength = 0
                colvarDataSumario.AutoIncrement = False
                colvarDataSumario.IsNullable = True
                colvarDataSumario.IsPrimaryKey = False
                colvarDataSumario.IsForeignKey = False
                colvarDataSumario.IsReadOnly = False
                schema.Columns.Add(colvarDataSumario)

                Dim colvarFkTempoLectivoTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 4.
                colvarFkTempoLectivoTurma.ColumnName = "FK_TempoLectivoTurma"
                colvarFkTempoLectivoTurma.DataType = DbType.Int32
                colvarFkTempoLectivoTurma.MaxLength = 0
                colvarFkTempoLectivoTurma.AutoIncrement = False
                colvarFkTempoLectivoTurma.IsNullable = True
                colvarFkTempoLectivoTurma.IsPrimaryKey = False
                colvarFkTempoLectivoTurma.IsForeignKey = False
                colvarFkTempoLectivoTurma.IsReadOnly = False
                schema.Columns.Add(colvarFkTempoLectivoTurma)

                Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 5.
                colvarFkTurma.ColumnName = "FK_Turma"
                colvarFkTurma.DataType = DbType.Int32
                colvarFkTurma.MaxLength = 0
                colvarFkTurma.AutoIncrement = False
                colvarFkTurma.IsNullable = True
                colvarFkTurma.IsPrimaryKey = False
                colvarFkTurma.IsForeignKey = False
                colvarFkTurma.IsReadOnly = False
                schema.Columns.Add(colvarFkTurma)

                Dim colvarFkModulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 6.
                colvarFkModulo.ColumnName = "FK_Modulo"
                colvarFkModulo.DataType = DbType.Int32
                colvarFkModulo.MaxLength = 0
                colvarFkModulo.AutoIncrement = False
                colvarFkModulo.IsNullable = True
                colvarFkModulo.IsPrimaryKey = False
                colvarFkModulo.IsForeignKey = False
                colvarFkModulo.IsReadOnly = False
                schema.Columns.Add(colvarFkModulo)

                Dim colvarNumeroSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 7. NumeroSumario is a plain nullable Int32 like the FK_ columns, so a
                ' missing number reads as 0 through the NumeroSumario property.
                colvarNumeroSumario.ColumnName = "NumeroSumario"
                colvarNumeroSumario.DataType = DbType.Int32
                colvarNumeroSumario.MaxLength = 0
                colvarNumeroSumario.AutoIncrement = False
                colvarNumeroSumario.IsNullable = True
                colvarNumeroSumario.IsPrimaryKey = False
                colvarNumeroSumario.IsForeignKey = False
                colvarNumeroSumario.IsReadOnly = False
                schema.Columns.Add(colvarNumeroSumario)

                Dim colvarDescricaoSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 8. This is the only text column in the schema without a 50-character
                ' limit.
                colvarDescricaoSumario.ColumnName = "DescricaoSumario"
                ' AnsiString is non-Unicode text. MaxLength 2147483647 equals Int32.MaxValue, so
                ' no length limit is set for the summary text.
                colvarDescricaoSumario.DataType = DbType.AnsiString
                colvarDescricaoSumario.MaxLength = 2147483647
                colvarDescricaoSumario.AutoIncrement = False
                colvarDescricaoSumario.IsNullable = True
                colvarDescricaoSumario.IsPrimaryKey = False
                colvarDescricaoSumario.IsForeignKey = False
                colvarDescricaoSumario.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoSumario)

                Dim colvarDataGravacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 9, the second DateTime column. It is read and written with the same
                ' 1900-01-01 rule as DataSumario.
                colvarDataGravacao.ColumnName = "DataGravacao"
                colvarDataGravacao.DataType = DbType.DateTime
                colvarDataGravacao.MaxLength = 0
                colvarDataGravacao.AutoIncrement = False
                colvarDataGravacao.IsNullable = True
                colvarDataGravacao.IsPrimaryKey = False
                colvarDataGravacao.IsForeignKey = False
                colvarDataGravacao.IsReadOnly = False
                schema.Columns.Add(colvarDataGravacao)

                Dim colvarFkOfertaTurno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 10.
                colvarFkOfertaTurno.ColumnName = "FK_OfertaTurno"
                colvarFkOfertaTurno.DataType = DbType.Int32
                colvarFkOfertaTurno.MaxLength = 0
                colvarFkOfertaTurno.AutoIncrement = False
                colvarFkOfertaTurno.IsNullable = True
                colvarFkOfertaTurno.IsPrimaryKey = False
                colvarFkOfertaTurno.IsForeignKey = False
                colvarFkOfertaTurno.IsReadOnly = False
                schema.Columns.Add(colvarFkOfertaTurno)

                Dim colvarMateriaDaDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 11. This is the only Boolean column, and the MateriaDaDisciplina property
                ' reads a NULL here as False.
                colvarMateriaDaDisciplina.ColumnName = "MateriaDaDisciplina"
                colvarMateriaDaDisciplina.DataType = DbType.Boolean
                colvarMateriaDaDisciplina.MaxLength = 0
                colvarMateriaDaDisciplina.AutoIncrement = False
                colvarMateriaDaDisciplina.IsNullable = True
                colvarMateriaDaDisciplina.IsPrimaryKey = False
                colvarMateriaDaDisciplina.IsForeignKey = False
                colvarMateriaDaDisciplina.IsReadOnly = False
                schema.Columns.Add(colvarMateriaDaDisciplina)

                Dim colvarFkProfessorQueFoiSubstituido As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 12. The three columns about what was substituted take indexes 12 to 14.
                ' They are plain nullable Int32 columns, handled like the other FK_ columns.
                colvarFkProfessorQueFoiSubstituido.ColumnName = "FK_ProfessorQueFoiSubstituido"
                colvarFkProfessorQueFoiSubstituido.DataType = DbType.Int32
                colvarFkProfessorQueFoiSubstituido.MaxLength = 0
                colvarFkProfessorQueFoiSubstituido.AutoIncrement = False
                colvarFkProfessorQueFoiSubstituido.IsNullable = True
                colvarFkProfessorQueFoiSubstituido.IsPrimaryKey = False
                colvarFkProfessorQueFoiSubstituido.IsForeignKey = False
                colvarFkProfessorQueFoiSubstituido.IsReadOnly = False
                schema.Columns.Add(colvarFkProfessorQueFoiSubstituido)

                Dim colvarFkModuloQueFoiSubstituido As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 13.
                colvarFkModuloQueFoiSubstituido.ColumnName = "FK_ModuloQueFoiSubstituido"
                colvarFkModuloQueFoiSubstituido.DataType = DbType.Int32
                colvarFkModuloQueFoiSubstituido.MaxLength = 0
                colvarFkModuloQueFoiSubstituido.AutoIncrement = False
                colvarFkModuloQueFoiSubstituido.IsNullable = True
                colvarFkModuloQueFoiSubstituido.IsPrimaryKey = False
                colvarFkModuloQueFoiSubstituido.IsForeignKey = False
                colvarFkModuloQueFoiSubstituido.IsReadOnly = False
                schema.Columns.Add(colvarFkModuloQueFoiSubstituido)

                Dim colvarFkOfertaTurnoModSubstituido As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 14.
                colvarFkOfertaTurnoModSubstituido.ColumnName = "FK_OfertaTurnoModSubstituido"
                colvarFkOfertaTurnoModSubstituido.DataType = DbType.Int32
                colvarFkOfertaTurnoModSubstituido.MaxLength = 0
                colvarFkOfertaTurnoModSubstituido.AutoIncrement = False
                colvarFkOfertaTurnoModSubstituido.IsNullable = True
                colvarFkOfertaTurnoModSubstituido.IsPrimaryKey = False
                colvarFkOfertaTurnoModSubstituido.IsForeignKey = False
                colvarFkOfertaTurnoModSubstituido.IsReadOnly = False
                schema.Columns.Add(colvarFkOfertaTurnoModSubstituido)

                Dim colvarSumarioAulasConjuntas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 15. This text is limited to 50 characters, unlike DescricaoSumario.
                colvarSumarioAulasConjuntas.ColumnName = "SumarioAulasConjuntas"
                colvarSumarioAulasConjuntas.DataType = DbType.AnsiString
                ' The text columns other than DescricaoSumario are limited to 50 characters in the
                ' schema.
                colvarSumarioAulasConjuntas.MaxLength = 50
                colvarSumarioAulasConjuntas.AutoIncrement = False
                colvarSumarioAulasConjuntas.IsNullable = True
                colvarSumarioAulasConjuntas.IsPrimaryKey = False
                colvarSumarioAulasConjuntas.IsForeignKey = False
                colvarSumarioAulasConjuntas.IsReadOnly = False
                schema.Columns.Add(colvarSumarioAulasConjuntas)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 16. The columns CreatedOn, CreatedBy, ModifiedOn and ModifiedBy take
                ' indexes 16 to 19 and are ordinary nullable columns. Insert and Update fill them
                ' from their arguments like any other column.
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
                ' Index 17, a text column limited to 50 characters.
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
                ' Index 18.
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
                ' Index 19.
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
                ' Index 20.
                colvarHoraInicio.ColumnName = "HoraInicio"
                ' Start and end times are kept as text of up to 50 characters. This class applies
                ' no time format to them.
                colvarHoraInicio.DataType = DbType.AnsiString
                colvarHoraInicio.MaxLength = 50
                colvarHoraInicio.AutoIncrement = False
                colvarHoraInicio.IsNullable = True
                colvarHoraInicio.IsPrimaryKey = False
                colvarHoraInicio.IsForeignKey = False
                colvarHoraInicio.IsReadOnly = False
                schema.Columns.Add(colvarHoraInicio)

                Dim colvarHoraTermo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 21, the last column added. HoraTermoColumn reads Schema.Columns(21), so a
                ' column added after this one would take index 22.
                colvarHoraTermo.ColumnName = "HoraTermo"
                colvarHoraTermo.DataType = DbType.AnsiString
                colvarHoraTermo.MaxLength = 50
                colvarHoraTermo.AutoIncrement = False
                colvarHoraTermo.IsNullable = True
                colvarHoraTermo.IsPrimaryKey = False
                colvarHoraTermo.IsForeignKey = False
                colvarHoraTermo.IsReadOnly = False
                schema.Columns.Add(colvarHoraTermo)

                ' BaseSchema is assigned before registration, so Schema returns the same object
                ' that the provider holds.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_SumarioApagadoModulos", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Each call builds a separate Query object, and only the schema it reads is shared between
        ''' calls.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Reading Schema builds the table schema if needed, so a query can be created before
            ' any record exists.
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' XML attribute names follow the property names, not the database column names.
        ''' </summary>
        <XmlAttribute("Pk_SumarioApagadoModulo")> _
        Public Property Pk_SumarioApagadoModulo() As Integer
            Get
                ' The key column is not nullable, so this property has no HasValue companion and
                ' no fallback value.
                Return GetColumnValue(Of Integer)(Columns.Pk_SumarioApagadoModulo)
            End Get
            Set(ByVal value As Integer)
                ' Setting the key is how Update points a record built in memory at an existing
                ' row. Insert never sets it, because the column is AutoIncrement.
                SetColumnValue(Columns.Pk_SumarioApagadoModulo, value)
            End Set
        End Property

        <XmlAttribute("Fk_ProfessorSumarioModulo")> _
        Public Property Fk_ProfessorSumarioModulo() As Integer
            Get
                ' The read goes through Integer?, so a NULL column comes back as Nothing and can
                ' be tested on the next line.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorSumarioModulo)
                ' A NULL column reads as 0, so 0 cannot be told apart from a missing value through
                ' this property. Use Fk_ProfessorSumarioModuloHasValue for that. The same holds
                ' for every nullable Integer property below.
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal value As Integer)
                ' The setter always stores a number and never NULL. For example, assigning 0
                ' stores 0, after which Fk_ProfessorSumarioModuloHasValue reads True even though
                ' this property still reads 0, as it did for NULL.
                SetColumnValue(Columns.Fk_ProfessorSumarioModulo, value)
            End Set
        End Property
        ''' <summary>
        ''' Marked XmlIgnore, so it is not serialized. The XML attribute of the value property
        ''' carries 0 for a NULL column, which loses the NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProfessorSumarioModuloHasValue() As Boolean
            Get
                ' This returns True exactly when the stored column value is not Nothing, so a
                ' stored 0 counts as a value.
                Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ProfessorSumarioModulo) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ProfessorSumarioModulo)
                ' False clears the column to NULL. True writes 0 only when the column is currently
                ' NULL, so an existing value is kept. Every *HasValue setter follows this pattern;
                ' date columns are filled with 1900-01-01 and the Boolean column with False.
                If Not value Then
                    ' Passing Nothing stores NULL. Afterwards Fk_ProfessorSumarioModulo reads 0
                    ' and this property reads False.
                    SetColumnValue(Columns.Fk_ProfessorSumarioModulo, Nothing)
                ElseIf value And colValue Is Nothing Then
                    ' Two cases: if the column holds 7, setting True leaves the 7 in place. If the
                    ' column is NULL, setting True stores 0, so Fk_ProfessorSumarioModulo still
                    ' reads 0 but this property now reads True.
                    SetColumnValue(Columns.Fk_ProfessorSumarioModulo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Professor")> _
        Public Property Fk_Professor() As Integer
            Get
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Professor)
                ' The same NULL-to-0 rule applies as for Fk_ProfessorSumarioModulo.
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal value As Integer)
                ' This setter always stores the given number, so NULL can only be restored by
                ' setting Fk_ProfessorHasValue to False.
                SetColumnValue(Columns.Fk_Professor, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_ProfessorHasValue() As Boolean
            Get
                ' A stored 0 reads True here, while a NULL reads False, even though Fk_Professor
                ' returns 0 in both cases.
                Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Professor) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Professor)
                If Not value Then
                    SetColumnValue(Columns.Fk_Professor, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.Fk_Professor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DataSumario")> _
        Public Property DataSumario() As Date
            Get
                ' The read goes through Date?, so a NULL column can be told apart before the
                ' placeholder is substituted.
                Dim result As Date? = GetColumnValue(Of Date?)(Columns.DataSumario)
                ' A NULL date reads as 1900-01-01. Assigning that value back through the setter
                ' stores 1900-01-01, not NULL; to clear the column, set DataSumarioHasValue to
                ' False. The same holds for DataGravacao, CreatedOn and ModifiedOn.
                Return If(result IsNot Nothing, result, New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                ' For example, reading a NULL DataSumario gives 1900-01-01. Writing that value
                ' straight back stores 1900-01-01, and DataSumarioHasValue then reads True.
                SetColumnValue(Columns.DataSumario, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DataSumarioHasValue() As Boolean
            Get
                ' This tells a stored 1900-01-01 apart from NULL, which the DataSumario getter
                ' alone cannot do.
                Return (GetColumnValue(Of System.Nullable(Of Date))(Columns.DataSumario) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Date? = GetColumnValue(Of System.Nullable(Of Date))(Columns.DataSumario)
                If Not value Then
                    ' After clearing, DataSumario reads 1900-01-01 again, but now as the
                    ' placeholder for NULL rather than as a stored date.
                    SetColumnValue(Columns.DataSumario, Nothing)
                ElseIf value And colValue Is Nothing Then
                    ' Switching on a NULL date stores the 1900-01-01 placeholder as a real value.
                    SetColumnValue(Columns.DataSumario, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_TempoLectivoTurma")> _
        Public Property Fk_TempoLectivoTurma() As Integer
            Get
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivoTurma)
                ' A NULL FK_TempoLectivoTurma reads as 0.
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TempoLectivoTurma, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_TempoLectivoTurmaHasValue() As Boolean
            Get
                Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TempoLectivoTurma) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TempoLectivoTurma)
                If Not value Then
                    SetColumnValue(Columns.Fk_TempoLectivoTurma, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.Fk_TempoLectivoTurma, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma() As Integer
            Get
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
                ' A NULL FK_Turma reads as 0. Fk_TurmaHasValue tells that case apart from a stored
                ' 0.
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_TurmaHasValue() As Boolean
            Get
                Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma)
                If Not value Then
                    SetColumnValue(Columns.Fk_Turma, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.Fk_Turma, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Modulo")> _
        Public Property Fk_Modulo() As Integer
            Get
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Modulo)
                ' A NULL FK_Modulo reads as 0.
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Modulo, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_ModuloHasValue() As Boolean
            Get
                Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Modulo) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Modulo)
                If Not value Then
                    SetColumnValue(Columns.Fk_Modulo, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.Fk_Modulo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NumeroSumario")> _
        Public Property NumeroSumario() As Integer
            Get
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroSumario)
                ' A missing summary number and a stored 0 both read as 0. NumeroSumarioHasValue
                ' tells them apart.
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroSumario, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NumeroSumarioHasValue() As Boolean
            Get
                Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroSumario) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroSumario)
                If Not value Then
                    SetColumnValue(Columns.NumeroSumario, Nothing)
                ElseIf value And colValue Is Nothing Then
                    ' Switching on a NULL number stores 0. This makes HasValue True without giving
                    ' the summary a real number.
                    SetColumnValue(Columns.NumeroSumario, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DescricaoSumario")> _
        Public Property DescricaoSumario() As String
            Get
                ' String columns have no HasValue companion. NULL is returned as Nothing, and
                ' assigning Nothing stores NULL.
                Return GetColumnValue(Of String)(Columns.DescricaoSumario)
            End Get
            Set(ByVal value As String)
                ' The schema sets no length limit for this column, and the setter passes the text
                ' on without checking it.
                SetColumnValue(Columns.DescricaoSumario, value)
            End Set
        End Property

        <XmlAttribute("DataGravacao")> _
        Public Property DataGravacao() As Date
            Get
                Dim result As Date? = GetColumnValue(Of Date?)(Columns.DataGravacao)
                ' DataGravacao uses the same 1900-01-01 placeholder and the same round-trip rule
                ' as DataSumario.
                Return If(result IsNot Nothing, result, New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DataGravacao, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DataGravacaoHasValue() As Boolean
            Get
                Return (GetColumnValue(Of System.Nullable(Of Date))(Columns.DataGravacao) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Date? = GetColumnValue(Of System.Nullable(Of Date))(Columns.DataGravacao)
                If Not value Then
                    SetColumnValue(Columns.DataGravacao, Nothing)
                ElseIf value And colValue Is Nothing Then
                    ' Switching on a NULL DataGravacao stores 1900-01-01 as a real date, just as
                    ' DataSumarioHasValue does.
                    SetColumnValue(Columns.DataGravacao, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_OfertaTurno")> _
        Public Property Fk_OfertaTurno() As Integer
            Get
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurno)
                ' A NULL FK_OfertaTurno reads as 0.
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_OfertaTurno, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_OfertaTurnoHasValue() As Boolean
            Get
                Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_OfertaTurno) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_OfertaTurno)
                If Not value Then
                    SetColumnValue(Columns.Fk_OfertaTurno, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.Fk_OfertaTurno, 0)
                End If
            End Set
        End Property

        <XmlAttribute("MateriaDaDisciplina")> _
        Public Property MateriaDaDisciplina() As Boolean
            Get
                ' The read goes through Boolean?, so a NULL column shows up as Nothing before the
                ' False fallback.
                Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.MateriaDaDisciplina)
                ' NULL and False both read as False. MateriaDaDisciplinaHasValue distinguishes
                ' them.
                Return If(result IsNot Nothing, result, False)
            End Get
            Set(ByVal value As Boolean)
                ' The setter stores True or False and never NULL. After assigning False,
                ' MateriaDaDisciplinaHasValue reads True while this property still reads False.
                SetColumnValue(Columns.MateriaDaDisciplina, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property MateriaDaDisciplinaHasValue() As Boolean
            Get
                Return (GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MateriaDaDisciplina) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Boolean? = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MateriaDaDisciplina)
                If Not value Then
                    SetColumnValue(Columns.MateriaDaDisciplina, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.MateriaDaDisciplina, False)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_ProfessorQueFoiSubstituido")> _
        Public Property Fk_ProfessorQueFoiSubstituido() As Integer
            Get
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorQueFoiSubstituido)
                ' A NULL FK_ProfessorQueFoiSubstituido reads as 0.
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ProfessorQueFoiSubstituido, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_ProfessorQueFoiSubstituidoHasValue() As Boolean
            Get
                Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ProfessorQueFoiSubstituido) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ProfessorQueFoiSubstituido)
                If Not value Then
                    SetColumnValue(Columns.Fk_ProfessorQueFoiSubstituido, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.Fk_ProfessorQueFoiSubstituido, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_ModuloQueFoiSubstituido")> _
        Public Property Fk_ModuloQueFoiSubstituido() As Integer
            Get
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ModuloQueFoiSubstituido)
                ' A NULL FK_ModuloQueFoiSubstituido reads as 0.
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ModuloQueFoiSubstituido, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_ModuloQueFoiSubstituidoHasValue() As Boolean
            Get
                Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ModuloQueFoiSubstituido) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ModuloQueFoiSubstituido)
                If Not value Then
                    SetColumnValue(Columns.Fk_ModuloQueFoiSubstituido, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.Fk_ModuloQueFoiSubstituido, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_OfertaTurnoModSubstituido")> _
        Public Property Fk_OfertaTurnoModSubstituido() As Integer
            Get
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurnoModSubstituido)
                ' A NULL FK_OfertaTurnoModSubstituido reads as 0.
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_OfertaTurnoModSubstituido, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_OfertaTurnoModSubstituidoHasValue() As Boolean
            Get
                Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_OfertaTurnoModSubstituido) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_OfertaTurnoModSubstituido)
                If Not value Then
                    SetColumnValue(Columns.Fk_OfertaTurnoModSubstituido, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.Fk_OfertaTurnoModSubstituido, 0)
                End If
            End Set
        End Property

        <XmlAttribute("SumarioAulasConjuntas")> _
        Public Property SumarioAulasConjuntas() As String
            Get
                ' The schema declares a 50-character limit for this column, but this accessor
                ' neither checks nor trims the text.
                Return GetColumnValue(Of String)(Columns.SumarioAulasConjuntas)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.SumarioAulasConjuntas, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Dim result As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                ' CreatedOn reads NULL as 1900-01-01, like the other date columns.
                Return If(result IsNot Nothing, result, New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return (GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Date? = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' CreatedBy is a string column, so it has no HasValue companion; Nothing stands
                ' for NULL both when reading and when writing.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Dim result As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                ' ModifiedOn reads NULL as 1900-01-01.
                Return If(result IsNot Nothing, result, New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return (GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As Date? = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' ModifiedBy follows the same rules as CreatedBy: 50 characters in the schema, and
                ' Nothing stands for NULL.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        <XmlAttribute("HoraInicio")> _
        Public Property HoraInicio() As String
            Get
                ' The text is returned as stored. Nothing here parses it as a time or compares it
                ' with HoraTermo.
                Return GetColumnValue(Of String)(Columns.HoraInicio)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HoraInicio, value)
            End Set
        End Property

        <XmlAttribute("HoraTermo")> _
        Public Property HoraTermo() As String
            Get
                ' Like HoraInicio, this is free text of up to 50 characters in the schema, and no
                ' format is checked.
                Return GetColumnValue(Of String)(Columns.HoraTermo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HoraTermo, value)
            End Set
        End Property

#End Region

#Region "Public Static Helper Methods"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ProfessorSumarioModulo As Integer, ByVal varFk_Professor As Integer, ByVal varDataSumario As DateTime, ByVal varFk_TempoLectivoTurma As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Modulo As Integer, ByVal varNumeroSumario As Integer, ByVal varDescricaoSumario As String, ByVal varDataGravacao As DateTime, ByVal varFk_OfertaTurno As Integer, ByVal varMateriaDaDisciplina As Boolean, ByVal varFk_ProfessorQueFoiSubstituido As Integer, ByVal varFk_ModuloQueFoiSubstituido As Integer, ByVal varFk_OfertaTurnoModSubstituido As Integer, ByVal varSumarioAulasConjuntas As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varHoraInicio As String, ByVal varHoraTermo As String)
            ' All value-type arguments are non-nullable, so Insert never writes NULL to the
            ' integer, date or Boolean columns. A caller meaning "no value" stores 0, 1900-01-01
            ' or False instead. The primary key is not an argument because the database generates
            ' it.
            Dim item As New SumarioApagadoModulo()

            ' Each setter only records a value on the new record, and nothing reaches the database
            ' until Save below. The assignments touch separate columns, so their order does not
            ' matter.
            item.Fk_ProfessorSumarioModulo = varFk_ProfessorSumarioModulo
            item.Fk_Professor = varFk_Professor
            item.DataSumario = varDataSumario
            item.Fk_TempoLectivoTurma = varFk_TempoLectivoTurma
            item.Fk_Turma = varFk_Turma
            item.Fk_Modulo = varFk_Modulo
            item.NumeroSumario = varNumeroSumario
            ' The only arguments that can carry NULL into the row are the strings. Passing Nothing
            ' for DescricaoSumario, SumarioAulasConjuntas, CreatedBy, ModifiedBy, HoraInicio or
            ' HoraTermo stores NULL.
            item.DescricaoSumario = varDescricaoSumario
            item.DataGravacao = varDataGravacao
            item.Fk_OfertaTurno = varFk_OfertaTurno
            item.MateriaDaDisciplina = varMateriaDaDisciplina
            item.Fk_ProfessorQueFoiSubstituido = varFk_ProfessorQueFoiSubstituido
            item.Fk_ModuloQueFoiSubstituido = varFk_ModuloQueFoiSubstituido
            item.Fk_OfertaTurnoModSubstituido = varFk_OfertaTurnoModSubstituido
            item.SumarioAulasConjuntas = varSumarioAulasConjuntas
            ' CreatedOn and ModifiedOn take whatever dates the caller passes. Insert does not
            ' supply the current time itself.
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.HoraInicio = varHoraInicio
            item.HoraTermo = varHoraTermo

            ' Save receives the current user's name. Inside an ASP.NET request this is the
            ' request's user; otherwise it is the current thread's principal.
            If (HttpContext.Current IsNot Nothing) Then
                ' Inside an ASP.NET request, the name comes from the request's user identity.
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a request, for example in a background job or a test, the current
                ' thread's principal supplies the name.
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_SumarioApagadoModulo As Integer, ByVal varFk_ProfessorSumarioModulo As Integer, ByVal varFk_Professor As Integer, ByVal varDataSumario As DateTime, ByVal varFk_TempoLectivoTurma As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Modulo As Integer, ByVal varNumeroSumario As Integer, ByVal varDescricaoSumario As String, ByVal varDataGravacao As DateTime, ByVal varFk_OfertaTurno As Integer, ByVal varMateriaDaDisciplina As Boolean, ByVal varFk_ProfessorQueFoiSubstituido As Integer, ByVal varFk_ModuloQueFoiSubstituido As Integer, ByVal varFk_OfertaTurnoModSubstituido As Integer, ByVal varSumarioAulasConjuntas As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varHoraInicio As String, ByVal varHoraTermo As String)
            ' The record is built in memory, not read from the table, so every column of the row
            ' is overwritten with these arguments. The integer, date and Boolean parameters are
            ' not nullable, so a column that is NULL in the table becomes 0, 1900-01-01 or False
            ' after an update.
            Dim item As New SumarioApagadoModulo()

            ' This key selects the row that the update writes to. No other argument identifies the
            ' row.
            item.Pk_SumarioApagadoModulo = varPk_SumarioApagadoModulo
            ' Every column is assigned here, including CreatedOn and CreatedBy. An update
            ' therefore also overwrites the creation fields with whatever the caller passes.
            item.Fk_ProfessorSumarioModulo = varFk_ProfessorSumarioModulo
            item.Fk_Professor = varFk_Professor
            item.DataSumario = varDataSumario
            item.Fk_TempoLectivoTurma = varFk_TempoLectivoTurma
            item.Fk_Turma = varFk_Turma
            item.Fk_Modulo = varFk_Modulo
            item.NumeroSumario = varNumeroSumario
            ' Passing Nothing here clears the stored summary text to NULL, because the whole row
            ' is replaced.
            item.DescricaoSumario = varDescricaoSumario
            item.DataGravacao = varDataGravacao
            item.Fk_OfertaTurno = varFk_OfertaTurno
            item.MateriaDaDisciplina = varMateriaDaDisciplina
            item.Fk_ProfessorQueFoiSubstituido = varFk_ProfessorQueFoiSubstituido
            item.Fk_ModuloQueFoiSubstituido = varFk_ModuloQueFoiSubstituido
            item.Fk_OfertaTurnoModSubstituido = varFk_OfertaTurnoModSubstituido
            item.SumarioAulasConjuntas = varSumarioAulasConjuntas
            ' For example, if the caller passes the original CreatedOn back unchanged, the stored
            ' creation date survives the update. If the caller passes a default date instead, that
            ' date replaces the stored one.
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.HoraInicio = varHoraInicio
            item.HoraTermo = varHoraTermo
            ' Without this flag Save would treat the object as new and insert a second row. With
            ' it, Save writes an update to the row whose key was assigned above.
            item.IsNew = False

            ' The user name is chosen the same way as in Insert.
            If (HttpContext.Current IsNot Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub
#End Region

#Region "Columns Struct"
        Public Shared ReadOnly Property Pk_SumarioApagadoModuloColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is PK_SumarioApagadoModulo because it is the first column added in
                ' GetTableSchema. Each index below follows that same order, up to 21 for
                ' HoraTermo.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfessorSumarioModuloColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_ProfessorSumarioModulo, the second column added in GetTableSchema.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
            Get
                ' Index 2, FK_Professor.
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DataSumarioColumn() As TableSchema.TableColumn
            Get
                ' Index 3, DataSumario, the first DateTime column.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TempoLectivoTurmaColumn() As TableSchema.TableColumn
            Get
                ' Index 4, FK_TempoLectivoTurma.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                ' Index 5, FK_Turma.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ModuloColumn() As TableSchema.TableColumn
            Get
                ' Index 6, FK_Modulo.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroSumarioColumn() As TableSchema.TableColumn
            Get
                ' Index 7, NumeroSumario.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoSumarioColumn() As TableSchema.TableColumn
            Get
                ' Index 8, DescricaoSumario, the unbounded text column.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property DataGravacaoColumn() As TableSchema.TableColumn
            Get
                ' Index 9, DataGravacao.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_OfertaTurnoColumn() As TableSchema.TableColumn
            Get
                ' Index 10, FK_OfertaTurno.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property MateriaDaDisciplinaColumn() As TableSchema.TableColumn
            Get
                ' Index 11, MateriaDaDisciplina, the only Boolean column.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfessorQueFoiSubstituidoColumn() As TableSchema.TableColumn
            Get
                ' Index 12, FK_ProfessorQueFoiSubstituido.
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ModuloQueFoiSubstituidoColumn() As TableSchema.TableColumn
            Get
                ' Index 13, FK_ModuloQueFoiSubstituido.
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_OfertaTurnoModSubstituidoColumn() As TableSchema.TableColumn
            Get
                ' Index 14, FK_OfertaTurnoModSubstituido.
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property SumarioAulasConjuntasColumn() As TableSchema.TableColumn
            Get
                ' Index 15, SumarioAulasConjuntas.
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 16, CreatedOn.
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 17, CreatedBy.
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 18, ModifiedOn.
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 19, ModifiedBy.
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
            Get
                ' Index 20, HoraInicio.
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
            Get
                ' Index 21, HoraTermo, the last column. This lookup stays correct only while
                ' HoraTermo remains the last column added in GetTableSchema.
                Return Schema.Columns(21)
            End Get
        End Property

        ''' <summary>
        ''' These are the column names as spelled in the table. The property accessors pass these
        ''' strings to GetColumnValue and SetColumnValue, so each one must equal a ColumnName set in
        ''' GetTableSchema.
        ''' </summary>
        Public Structure Columns
            Public x As Integer

            ''' <summary>
            ''' The property names use Pk_ and Fk_, while the database uses PK_ and FK_. These
            ''' strings carry the database spelling.
            ''' </summary>
            Public Shared Pk_SumarioApagadoModulo As String = "PK_SumarioApagadoModulo"
            ''' <summary>
            ''' Each string below equals the ColumnName given to the matching column in
            ''' GetTableSchema. Renaming a column means changing both places, or the accessors will
            ''' look up a name the schema does not have.
            ''' </summary>
            Public Shared Fk_ProfessorSumarioModulo As String = "FK_ProfessorSumarioModulo"
            Public Shared Fk_Professor As String = "FK_Professor"
            ''' <summary>
            ''' The names without a PK_ or FK_ prefix, such as DataSumario and NumeroSumario, have
            ''' the same spelling in the property and in the database.
            ''' </summary>
            Public Shared DataSumario As String = "DataSumario"
            Public Shared Fk_TempoLectivoTurma As String = "FK_TempoLectivoTurma"
            Public Shared Fk_Turma As String = "FK_Turma"
            Public Shared Fk_Modulo As String = "FK_Modulo"
            Public Shared NumeroSumario As String = "NumeroSumario"
            Public Shared DescricaoSumario As String = "DescricaoSumario"
            Public Shared DataGravacao As String = "DataGravacao"
            Public Shared Fk_OfertaTurno As String = "FK_OfertaTurno"
            Public Shared MateriaDaDisciplina As String = "MateriaDaDisciplina"
            ''' <summary>
            ''' The three substitution names keep the FK_ database spelling, as the other
            ''' foreign-key-style columns do.
            ''' </summary>
            Public Shared Fk_ProfessorQueFoiSubstituido As String = "FK_ProfessorQueFoiSubstituido"
            Public Shared Fk_ModuloQueFoiSubstituido As String = "FK_ModuloQueFoiSubstituido"
            Public Shared Fk_OfertaTurnoModSubstituido As String = "FK_OfertaTurnoModSubstituido"
            Public Shared SumarioAulasConjuntas As String = "SumarioAulasConjuntas"
            ''' <summary>
            ''' The four audit names and the two time names that follow have the same spelling as
            ''' their database columns.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared HoraInicio As String = "HoraInicio"
            Public Shared HoraTermo As String = "HoraTermo"
        End Structure

#End Region

    End Class
End Namespace
