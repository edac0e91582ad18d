Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data.Common


Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_ConfiguracaoCertificadoProfijFolha1 table.
    ''' </summary>
    <Serializable()> _
    Public Class ConfiguracaoCertificadoProfijFolha1
        Inherits ActiveRecord(Of ConfiguracaoCertificadoProfijFolha1)

#Region "Constructors"
        ''' <summary>
        ''' Runs the shared schema setup before defaults, so the column list exists when SetDefaults
        ''' fills it in.
        ''' </summary>
        Public Sub New()
            ' On the first construction in a process this builds and registers the column list. On
            ' later constructions GetTableSchema finds IsSchemaInitialized already set and returns
            ' at once, so the call costs only that check.
            SetSQLProps()
            ' Uses InitSetDefaults, the same private step the two loading constructors call, so a
            ' record built here and a loaded one start from the same defaults before anything else
            ' touches them.
            InitSetDefaults()
            ' MarkNew comes last so the record is flagged for insert once the defaults are in
            ' place.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. With False the
        ''' record starts with no defaults applied; with True only ForceDefaults supplies them.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' Only this schema step is shared with the other constructors. What happens to the
            ' column values next depends on the argument.
            SetSQLProps()
            ' With False the record gets neither SetDefaults nor ForceDefaults, so its column
            ' values come only from setters the caller runs afterwards.
            If useDatabaseDefaults Then
                ' ForceDefaults is inherited from the ActiveRecord base. This branch is the only
                ' place in the class that calls it.
                ForceDefaults()
            End If
            ' The record is marked new whether or not defaults were forced, so Save will insert
            ' it.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Kept as a separate step so each loading constructor applies the same defaults before
        ''' reading data.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' SetDefaults is inherited and works over the column list that SetSQLProps registers.
            ' That is why every caller of InitSetDefaults runs SetSQLProps before it.
            SetDefaults()
        End Sub

        ''' <summary>
        ''' SetSQLProps must run before LoadByKey, because loading needs the registered column list
        ''' for this table.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' Same first step as every constructor. The registered column list is what lets
            ' LoadByKey below find the key column by name.
            SetSQLProps()
            ' Defaults are applied before the load, so they only stand for columns the load does
            ' not fill.
            InitSetDefaults()
            ' keyID is matched against PK_ConfiguracaoCertificadoProfijFolha1, the single primary
            ' key column, which is declared Int32. Unlike the two constructors that create
            ' records, this one never calls MarkNew, so a later Save on the loaded record is not
            ' forced to be an insert.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by an arbitrary column name and value. The name should be one of the strings in
        ''' the Columns structure, which match the database spelling.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' Schema first, as in every constructor. LoadByParam needs the registered columns to
            ' turn columnName into a query.
            SetSQLProps()
            ' Defaults are applied before the load, as in the key constructor, so any column the
            ' load fills replaces its default.
            InitSetDefaults()
            ' columnName and columnValue are passed straight through. Nothing here checks that the
            ' name is one of the 59 columns declared in GetTableSchema, or that the value picks
            ' out a single row. As with LoadByKey, no MarkNew follows.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first. After the first call it does nothing, because
        ''' GetTableSchema checks IsSchemaInitialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' SetSQLProps is called by all four constructors and by the Schema property. Every
            ' call after the first falls through GetTableSchema's IsSchemaInitialized test without
            ' doing any work.
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Shared, lazily built schema. Reading Schema before any instance exists still works,
        ''' because it builds the schema on demand.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until the end of GetTableSchema assigns it. This test
                ' is therefore what lets Schema be read before any constructor has run.
                If BaseSchema Is Nothing Then
                    ' Builds and registers the schema on this first read. When it returns,
                    ' BaseSchema refers to the new table object.
                    SetSQLProps()
                End If
                ' Every later read returns the same shared object. The TableColumn instances
                ' handed out by the typed column properties are therefore shared by all records
                ' and all callers.
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the column list once per process and registers it with the provider. The order of
        ''' the Add calls below fixes each column's index, and the typed column properties further
        ''' down read columns by those fixed indexes. Reordering, inserting or removing an Add call
        ''' without renumbering those properties makes them return the wrong column.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' IsSchemaInitialized is inherited from the base. The guard keeps a second call from
            ' building a second column list and registering the table with the provider a second
            ' time.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("D_ConfiguracaoCertificadoProfijFolha1", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' A fresh collection is needed because the columns are added one by one below.
                ' Index 0 is the first Add.
                schema.Columns = New TableSchema.TableColumnCollection()
                ' The table lives in the dbo schema. Queries built from this schema use that
                ' owner.
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_ConfiguracaoCertificadoProfijFolha1 As New TableSchema.TableColumn(schema)
                ' Index 0, read by Pk_ConfiguracaoCertificadoProfijFolha1Column. The database name
                ' uses a capital K ("PK_"), while the property is spelled Pk_;
                ' Columns.Pk_ConfiguracaoCertificadoProfijFolha1 holds the database spelling.
                colvarPk_ConfiguracaoCertificadoProfijFolha1.ColumnName = "PK_ConfiguracaoCertificadoProfijFolha1"
                ' Int32 matches the Integer type that the Pk_ConfiguracaoCertificadoProfijFolha1
                ' property reads and writes. Changing the key's type here would need that property
                ' and the Update parameter changed with it.
                colvarPk_ConfiguracaoCertificadoProfijFolha1.DataType = DbType.Int32
                ' Zero length for a numeric column, the same as every other non-text column in
                ' this list.
                colvarPk_ConfiguracaoCertificadoProfijFolha1.MaxLength = 0
                ' The database assigns this value. For that reason Insert never sets it, and
                ' Update needs it to find the row.
                colvarPk_ConfiguracaoCertificadoProfijFolha1.AutoIncrement = True
                ' The key is the only non-nullable column. Every other column accepts null.
                colvarPk_ConfiguracaoCertificadoProfijFolha1.IsNullable = False
                ' This is the only column with IsPrimaryKey True. It is the column LoadByKey
                ' matches and the one the Update method sets to choose its row.
                colvarPk_ConfiguracaoCertificadoProfijFolha1.IsPrimaryKey = True
                ' No column in this table is flagged as a foreign key, so the schema records no
                ' links to other tables.
                colvarPk_ConfiguracaoCertificadoProfijFolha1.IsForeignKey = False
                ' Every column, the key included, is registered with IsReadOnly False.
                colvarPk_ConfiguracaoCertificadoProfijFolha1.IsReadOnly = False
                ' The first Add, so this column sits at index 0.
                ' Pk_ConfiguracaoCertificadoProfijFolha1Column returns that index.
                schema.Columns.Add(colvarPk_ConfiguracaoCertificadoProfijFolha1)

                ' Index 1, read by NomeDiplomadoXColumn. All layout positions in this table are
                ' nullable Decimal columns.
                Dim colvarNomeDiplomadoX As New TableSchema.TableColumn(schema)
                ' Must match Columns.NomeDiplomadoX character for character. The NomeDiplomadoX
                ' property reaches this column only through that string, never through this
                ' object.
                colvarNomeDiplomadoX.ColumnName = "NomeDiplomadoX"
                colvarNomeDiplomadoX.DataType = DbType.Decimal
                ' MaxLength is left at 0 for every non-text column. Only CreatedBy and ModifiedBy
                ' give a length.
                colvarNomeDiplomadoX.MaxLength = 0
                colvarNomeDiplomadoX.AutoIncrement = False
                colvarNomeDiplomadoX.IsNullable = True
                colvarNomeDiplomadoX.IsPrimaryKey = False
                colvarNomeDiplomadoX.IsForeignKey = False
                colvarNomeDiplomadoX.IsReadOnly = False
                schema.Columns.Add(colvarNomeDiplomadoX)

                ' Index 2, read by NomeDiplomadoYColumn.
                Dim colvarNomeDiplomadoY As New TableSchema.TableColumn(schema)
                ' The Y partner of NomeDiplomadoX. The two are separate nullable columns, so one
                ' can hold a value while the other is null.
                colvarNomeDiplomadoY.ColumnName = "NomeDiplomadoY"
                colvarNomeDiplomadoY.DataType = DbType.Decimal
                colvarNomeDiplomadoY.MaxLength = 0
                colvarNomeDiplomadoY.AutoIncrement = False
                colvarNomeDiplomadoY.IsNullable = True
                colvarNomeDiplomadoY.IsPrimaryKey = False
                colvarNomeDiplomadoY.IsForeignKey = False
                colvarNomeDiplomadoY.IsReadOnly = False
                schema.Columns.Add(colvarNomeDiplomadoY)

                ' Index 3, read by ConcelhoDiplomadoXColumn.
                Dim colvarConcelhoDiplomadoX As New TableSchema.TableColumn(schema)
                colvarConcelhoDiplomadoX.ColumnName = "ConcelhoDiplomadoX"
                ' Decimal here matches the Decimal? that the ConcelhoDiplomadoX getter asks for. A
                ' different DbType would need the getter's nullable type changed with it.
                colvarConcelhoDiplomadoX.DataType = DbType.Decimal
                colvarConcelhoDiplomadoX.MaxLength = 0
                colvarConcelhoDiplomadoX.AutoIncrement = False
                colvarConcelhoDiplomadoX.IsNullable = True
                colvarConcelhoDiplomadoX.IsPrimaryKey = False
                colvarConcelhoDiplomadoX.IsForeignKey = False
                colvarConcelhoDiplomadoX.IsReadOnly = False
                schema.Columns.Add(colvarConcelhoDiplomadoX)

                ' Index 4, read by ConcelhoDiplomadoYColumn.
                Dim colvarConcelhoDiplomadoY As New TableSchema.TableColumn(schema)
                ' The same spelling appears in Columns.ConcelhoDiplomadoY and in the XmlAttribute
                ' on the ConcelhoDiplomadoY property, which uses it as the XML attribute name.
                colvarConcelhoDiplomadoY.ColumnName = "ConcelhoDiplomadoY"
                colvarConcelhoDiplomadoY.DataType = DbType.Decimal
                colvarConcelhoDiplomadoY.MaxLength = 0
                colvarConcelhoDiplomadoY.AutoIncrement = False
                colvarConcelhoDiplomadoY.IsNullable = True
                colvarConcelhoDiplomadoY.IsPrimaryKey = False
                colvarConcelhoDiplomadoY.IsForeignKey = False
                colvarConcelhoDiplomadoY.IsReadOnly = False
                schema.Columns.Add(colvarConcelhoDiplomadoY)

                ' Index 5, read by DataNascimentoDiplomadoXColumn.
                Dim colvarDataNascimentoDiplomadoX As New TableSchema.TableColumn(schema)
                colvarDataNascimentoDiplomadoX.ColumnName = "DataNascimentoDiplomadoX"
                ' Stored as Decimal rather than DateTime. Only CreatedOn and ModifiedOn use
                ' DbType.DateTime in this table.
                colvarDataNascimentoDiplomadoX.DataType = DbType.Decimal
                colvarDataNascimentoDiplomadoX.MaxLength = 0
                colvarDataNascimentoDiplomadoX.AutoIncrement = False
                colvarDataNascimentoDiplomadoX.IsNullable = True
                colvarDataNascimentoDiplomadoX.IsPrimaryKey = False
                colvarDataNascimentoDiplomadoX.IsForeignKey = False
                colvarDataNascimentoDiplomadoX.IsReadOnly = False
                schema.Columns.Add(colvarDataNascimentoDiplomadoX)

                ' Index 6, read by DataNascimentoDiplomadoYColumn.
                Dim colvarDataNascimentoDiplomadoY As New TableSchema.TableColumn(schema)
                colvarDataNascimentoDiplomadoY.ColumnName = "DataNascimentoDiplomadoY"
                colvarDataNascimentoDiplomadoY.DataType = DbType.Decimal
                colvarDataNascimentoDiplomadoY.MaxLength = 0
                colvarDataNascimentoDiplomadoY.AutoIncrement = False
                ' Nullable, so a row can be saved with this position empty.
                ' DataNascimentoDiplomadoYHasValue is the property that reports that case.
                colvarDataNascimentoDiplomadoY.IsNullable = True
                colvarDataNascimentoDiplomadoY.IsPrimaryKey = False
                colvarDataNascimentoDiplomadoY.IsForeignKey = False
                colvarDataNascimentoDiplomadoY.IsReadOnly = False
                schema.Columns.Add(colvarDataNascimentoDiplomadoY)

                ' Index 7, read by NumeroCCXColumn.
                Dim colvarNumeroCCX As New TableSchema.TableColumn(schema)
                ' Matched by Columns.NumeroCCX. Renaming it here alone would leave the NumeroCCX
                ' property using a name the schema no longer contains.
                colvarNumeroCCX.ColumnName = "NumeroCCX"
                colvarNumeroCCX.DataType = DbType.Decimal
                colvarNumeroCCX.MaxLength = 0
                colvarNumeroCCX.AutoIncrement = False
                colvarNumeroCCX.IsNullable = True
                colvarNumeroCCX.IsPrimaryKey = False
                colvarNumeroCCX.IsForeignKey = False
                colvarNumeroCCX.IsReadOnly = False
                schema.Columns.Add(colvarNumeroCCX)

                ' Index 8, read by NumeroCCYColumn.
                Dim colvarNumeroCCY As New TableSchema.TableColumn(schema)
                colvarNumeroCCY.ColumnName = "NumeroCCY"
                colvarNumeroCCY.DataType = DbType.Decimal
                colvarNumeroCCY.MaxLength = 0
                colvarNumeroCCY.AutoIncrement = False
                ' IsNullable True matches the null that setting NumeroCCYHasValue to False writes
                ' into this column.
                colvarNumeroCCY.IsNullable = True
                colvarNumeroCCY.IsPrimaryKey = False
                colvarNumeroCCY.IsForeignKey = False
                colvarNumeroCCY.IsReadOnly = False
                schema.Columns.Add(colvarNumeroCCY)

                ' Index 9, read by LocalCCXColumn.
                Dim colvarLocalCCX As New TableSchema.TableColumn(schema)
                ' X half of the LocalCC pair. Columns.LocalCCX carries the same string.
                colvarLocalCCX.ColumnName = "LocalCCX"
                colvarLocalCCX.DataType = DbType.Decimal
                colvarLocalCCX.MaxLength = 0
                colvarLocalCCX.AutoIncrement = False
                colvarLocalCCX.IsNullable = True
                colvarLocalCCX.IsPrimaryKey = False
                colvarLocalCCX.IsForeignKey = False
                colvarLocalCCX.IsReadOnly = False
                schema.Columns.Add(colvarLocalCCX)

                ' Index 10, read by LocalCCYColumn.
                Dim colvarLocalCCY As New TableSchema.TableColumn(schema)
                ' Y half of the LocalCC pair. Its index, 10, is one above LocalCCX, as in every
                ' X/Y pair here.
                colvarLocalCCY.ColumnName = "LocalCCY"
                colvarLocalCCY.DataType = DbType.Decimal
                colvarLocalCCY.MaxLength = 0
                colvarLocalCCY.AutoIncrement = False
                colvarLocalCCY.IsNullable = True
                colvarLocalCCY.IsPrimaryKey = False
                colvarLocalCCY.IsForeignKey = False
                colvarLocalCCY.IsReadOnly = False
                schema.Columns.Add(colvarLocalCCY)

                ' Index 11, read by DataCCXColumn.
                Dim colvarDataCCX As New TableSchema.TableColumn(schema)
                colvarDataCCX.ColumnName = "DataCCX"
                ' Decimal like its neighbours, so DataCCX reads back as a number. A null reads
                ' back as 0.
                colvarDataCCX.DataType = DbType.Decimal
                colvarDataCCX.MaxLength = 0
                colvarDataCCX.AutoIncrement = False
                colvarDataCCX.IsNullable = True
                colvarDataCCX.IsPrimaryKey = False
                colvarDataCCX.IsForeignKey = False
                colvarDataCCX.IsReadOnly = False
                schema.Columns.Add(colvarDataCCX)

                ' Index 12, read by DataCCYColumn.
                Dim colvarDataCCY As New TableSchema.TableColumn(schema)
                ' Must equal Columns.DataCCY. The getter, the setter and both HasValue accessors
                ' all look the column up through that field.
                colvarDataCCY.ColumnName = "DataCCY"
                colvarDataCCY.DataType = DbType.Decimal
                colvarDataCCY.MaxLength = 0
                colvarDataCCY.AutoIncrement = False
                colvarDataCCY.IsNullable = True
                colvarDataCCY.IsPrimaryKey = False
                colvarDataCCY.IsForeignKey = False
                colvarDataCCY.IsReadOnly = False
                schema.Columns.Add(colvarDataCCY)

                ' Index 13, read by EscolaXColumn.
                Dim colvarEscolaX As New TableSchema.TableColumn(schema)
                ' X half of the Escola pair at indexes 13 and 14. The string must equal
                ' Columns.EscolaX.
                colvarEscolaX.ColumnName = "EscolaX"
                colvarEscolaX.DataType = DbType.Decimal
                colvarEscolaX.MaxLength = 0
                colvarEscolaX.AutoIncrement = False
                colvarEscolaX.IsNullable = True
                colvarEscolaX.IsPrimaryKey = False
                colvarEscolaX.IsForeignKey = False
                colvarEscolaX.IsReadOnly = False
                schema.Columns.Add(colvarEscolaX)

                ' Index 14, read by EscolaYColumn.
                Dim colvarEscolaY As New TableSchema.TableColumn(schema)
                ' Y half of the Escola pair. Like every layout position, it is nullable and has no
                ' default declared here.
                colvarEscolaY.ColumnName = "EscolaY"
                colvarEscolaY.DataType = DbType.Decimal
                colvarEscolaY.MaxLength = 0
                colvarEscolaY.AutoIncrement = False
                colvarEscolaY.IsNullable = True
                colvarEscolaY.IsPrimaryKey = False
                colvarEscolaY.IsForeignKey = False
                colvarEscolaY.IsReadOnly = False
                schema.Columns.Add(colvarEscolaY)

                ' Index 15, read by ProfissaoXColumn.
                Dim colvarProfissaoX As New TableSchema.TableColumn(schema)
                ' Matched by Columns.ProfissaoX and by the XmlAttribute on ProfissaoX.
                colvarProfissaoX.ColumnName = "ProfissaoX"
                colvarProfissaoX.DataType = DbType.Decimal
                colvarProfissaoX.MaxLength = 0
                colvarProfissaoX.AutoIncrement = False
                colvarProfissaoX.IsNullable = True
                colvarProfissaoX.IsPrimaryKey = False
                colvarProfissaoX.IsForeignKey = False
                colvarProfissaoX.IsReadOnly = False
                schema.Columns.Add(colvarProfissaoX)

                ' Index 16, read by ProfissaoYColumn.
                Dim colvarProfissaoY As New TableSchema.TableColumn(schema)
                ' Y half of the Profissao pair at indexes 15 and 16.
                colvarProfissaoY.ColumnName = "ProfissaoY"
                colvarProfissaoY.DataType = DbType.Decimal
                colvarProfissaoY.MaxLength = 0
                colvarProfissaoY.AutoIncrement = False
                colvarProfissaoY.IsNullable = True
                colvarProfissaoY.IsPrimaryKey = False
                colvarProfissaoY.IsForeignKey = False
                colvarProfissaoY.IsReadOnly = False
                schema.Columns.Add(colvarProfissaoY)

                ' Index 17, read by TipoXColumn.
                Dim colvarTipoX As New TableSchema.TableColumn(schema)
                ' X half of the Tipo pair. Its index, 17, is what TipoXColumn returns.
                colvarTipoX.ColumnName = "TipoX"
                colvarTipoX.DataType = DbType.Decimal
                colvarTipoX.MaxLength = 0
                colvarTipoX.AutoIncrement = False
                colvarTipoX.IsNullable = True
                colvarTipoX.IsPrimaryKey = False
                colvarTipoX.IsForeignKey = False
                colvarTipoX.IsReadOnly = False
                schema.Columns.Add(colvarTipoX)

                ' Index 18, read by TipoYColumn.
                Dim colvarTipoY As New TableSchema.TableColumn(schema)
                ' Y half of the Tipo pair, at index 18.
                colvarTipoY.ColumnName = "TipoY"
                colvarTipoY.DataType = DbType.Decimal
                colvarTipoY.MaxLength = 0
                colvarTipoY.AutoIncrement = False
                colvarTipoY.IsNullable = True
                colvarTipoY.IsPrimaryKey = False
                colvarTipoY.IsForeignKey = False
                colvarTipoY.IsReadOnly = False
                schema.Columns.Add(colvarTipoY)

                ' Index 19, read by NivelXColumn.
                Dim colvarNivelX As New TableSchema.TableColumn(schema)
                ' X half of the Nivel pair, at index 19. Columns.NivelX holds the same string.
                colvarNivelX.ColumnName = "NivelX"
                colvarNivelX.DataType = DbType.Decimal
                colvarNivelX.MaxLength = 0
                colvarNivelX.AutoIncrement = False
                colvarNivelX.IsNullable = True
                colvarNivelX.IsPrimaryKey = False
                colvarNivelX.IsForeignKey = False
                colvarNivelX.IsReadOnly = False
                schema.Columns.Add(colvarNivelX)

                ' Index 20, read by NivelYColumn.
                Dim colvarNivelY As New TableSchema.TableColumn(schema)
                ' Y half of the Nivel pair, at index 20.
                colvarNivelY.ColumnName = "NivelY"
                colvarNivelY.DataType = DbType.Decimal
                colvarNivelY.MaxLength = 0
                colvarNivelY.AutoIncrement = False
                colvarNivelY.IsNullable = True
                colvarNivelY.IsPrimaryKey = False
                colvarNivelY.IsForeignKey = False
                colvarNivelY.IsReadOnly = False
                schema.Columns.Add(colvarNivelY)

                ' Index 21, read by PortariaXColumn.
                Dim colvarPortariaX As New TableSchema.TableColumn(schema)
                ' X half of the last pair, at index 21. Every index from 23 on belongs to a
                ' single, unpaired position.
                colvarPortariaX.ColumnName = "PortariaX"
                colvarPortariaX.DataType = DbType.Decimal
                colvarPortariaX.MaxLength = 0
                colvarPortariaX.AutoIncrement = False
                colvarPortariaX.IsNullable = True
                colvarPortariaX.IsPrimaryKey = False
                colvarPortariaX.IsForeignKey = False
                colvarPortariaX.IsReadOnly = False
                schema.Columns.Add(colvarPortariaX)

                ' Index 22, read by PortariaYColumn. This is the last of the X/Y pairs; the
                ' numbered positions that follow are single values.
                Dim colvarPortariaY As New TableSchema.TableColumn(schema)
                ' Y half of the last pair, at index 22. The next Add starts the numbered run at
                ' 23.
                colvarPortariaY.ColumnName = "PortariaY"
                colvarPortariaY.DataType = DbType.Decimal
                colvarPortariaY.MaxLength = 0
                colvarPortariaY.AutoIncrement = False
                colvarPortariaY.IsNullable = True
                colvarPortariaY.IsPrimaryKey = False
                colvarPortariaY.IsForeignKey = False
                colvarPortariaY.IsReadOnly = False
                schema.Columns.Add(colvarPortariaY)

                ' Index 23, read by Posicao1Column. Posicao1 to Posicao29 take indexes 23 to 51 in
                ' order, so Posicao n sits at index n + 22 (for example, Posicao10 is at 32).
                Dim colvarPosicao1 As New TableSchema.TableColumn(schema)
                ' First of the 29 numbered positions. Each has its own Decimal column, with no X/Y
                ' split.
                colvarPosicao1.ColumnName = "Posicao1"
                colvarPosicao1.DataType = DbType.Decimal
                colvarPosicao1.MaxLength = 0
                colvarPosicao1.AutoIncrement = False
                colvarPosicao1.IsNullable = True
                colvarPosicao1.IsPrimaryKey = False
                colvarPosicao1.IsForeignKey = False
                colvarPosicao1.IsReadOnly = False
                schema.Columns.Add(colvarPosicao1)

                ' Index 24, read by Posicao2Column.
                Dim colvarPosicao2 As New TableSchema.TableColumn(schema)
                ' Posicao2, at index 24 = 2 + 22.
                colvarPosicao2.ColumnName = "Posicao2"
                colvarPosicao2.DataType = DbType.Decimal
                colvarPosicao2.MaxLength = 0
                colvarPosicao2.AutoIncrement = False
                colvarPosicao2.IsNullable = True
                colvarPosicao2.IsPrimaryKey = False
                colvarPosicao2.IsForeignKey = False
                colvarPosicao2.IsReadOnly = False
                schema.Columns.Add(colvarPosicao2)

                ' Index 25, read by Posicao3Column.
                Dim colvarPosicao3 As New TableSchema.TableColumn(schema)
                ' Posicao3, at index 25 = 3 + 22.
                colvarPosicao3.ColumnName = "Posicao3"
                colvarPosicao3.DataType = DbType.Decimal
                colvarPosicao3.MaxLength = 0
                colvarPosicao3.AutoIncrement = False
                colvarPosicao3.IsNullable = True
                colvarPosicao3.IsPrimaryKey = False
                colvarPosicao3.IsForeignKey = False
                colvarPosicao3.IsReadOnly = False
                schema.Columns.Add(colvarPosicao3)

                ' Index 26, read by Posicao4Column.
                Dim colvarPosicao4 As New TableSchema.TableColumn(schema)
                ' Posicao4, at index 26 = 4 + 22.
                colvarPosicao4.ColumnName = "Posicao4"
                colvarPosicao4.DataType = DbType.Decimal
                colvarPosicao4.MaxLength = 0
                colvarPosicao4.AutoIncrement = False
                colvarPosicao4.IsNullable = True
                colvarPosicao4.IsPrimaryKey = False
                colvarPosicao4.IsForeignKey = False
                colvarPosicao4.IsReadOnly = False
                schema.Columns.Add(colvarPosicao4)

                ' Index 27, read by Posicao5Column.
                Dim colvarPosicao5 As New TableSchema.TableColumn(schema)
                ' Posicao5, at index 27 = 5 + 22.
                colvarPosicao5.ColumnName = "Posicao5"
                colvarPosicao5.DataType = DbType.Decimal
                colvarPosicao5.MaxLength = 0
                colvarPosicao5.AutoIncrement = False
                colvarPosicao5.IsNullable = True
                colvarPosicao5.IsPrimaryKey = False
                colvarPosicao5.IsForeignKey = False
                colvarPosicao5.IsReadOnly = False
                schema.Columns.Add(colvarPosicao5)

                ' Index 28, read by Posicao6Column.
                Dim colvarPosicao6 As New TableSchema.TableColumn(schema)
                ' Posicao6, at index 28 = 6 + 22.
                colvarPosicao6.ColumnName = "Posicao6"
                colvarPosicao6.DataType = DbType.Decimal
                colvarPosicao6.MaxLength = 0
                colvarPosicao6.AutoIncrement = False
                colvarPosicao6.IsNullable = True
                colvarPosicao6.IsPrimaryKey = False
                colvarPosicao6.IsForeignKey = False
                colvarPosicao6.IsReadOnly = False
                schema.Columns.Add(colvarPosicao6)

                ' Index 29, read by Posicao7Column.
                Dim colvarPosicao7 As New TableSchema.TableColumn(schema)
                ' Posicao7, at index 29 = 7 + 22.
                colvarPosicao7.ColumnName = "Posicao7"
                colvarPosicao7.DataType = DbType.Decimal
                colvarPosicao7.MaxLength = 0
                colvarPosicao7.AutoIncrement = False
                colvarPosicao7.IsNullable = True
                colvarPosicao7.IsPrimaryKey = False
                colvarPosicao7.IsForeignKey = False
                colvarPosicao7.IsReadOnly = False
                schema.Columns.Add(colvarPosicao7)

                ' Index 30, read by Posicao8Column.
                Dim colvarPosicao8 As New TableSchema.TableColumn(schema)
                ' Posicao8, at index 30 = 8 + 22.
                colvarPosicao8.ColumnName = "Posicao8"
                colvarPosicao8.DataType = DbType.Decimal
                colvarPosicao8.MaxLength = 0
                colvarPosicao8.AutoIncrement = False
                colvarPosicao8.IsNullable = True
                colvarPosicao8.IsPrimaryKey = False
                colvarPosicao8.IsForeignKey = False
                colvarPosicao8.IsReadOnly = False
                schema.Columns.Add(colvarPosicao8)

                ' Index 31, read by Posicao9Column.
                Dim colvarPosicao9 As New TableSchema.TableColumn(schema)
                ' Posicao9, at index 31 = 9 + 22.
                colvarPosicao9.ColumnName = "Posicao9"
                colvarPosicao9.DataType = DbType.Decimal
                colvarPosicao9.MaxLength = 0
                colvarPosicao9.AutoIncrement = False
                colvarPosicao9.IsNullable = True
                colvarPosicao9.IsPrimaryKey = False
                colvarPosicao9.IsForeignKey = False
                colvarPosicao9.IsReadOnly = False
                schema.Columns.Add(colvarPosicao9)

                ' Index 32, read by Posicao10Column.
                Dim colvarPosicao10 As New TableSchema.TableColumn(schema)
                ' Posicao10, at index 32 = 10 + 22.
                colvarPosicao10.ColumnName = "Posicao10"
                colvarPosicao10.DataType = DbType.Decimal
                colvarPosicao10.MaxLength = 0
                colvarPosicao10.AutoIncrement = False
                colvarPosicao10.IsNullable = True
                colvarPosicao10.IsPrimaryKey = False
                colvarPosicao10.IsForeignKey = False
                colvarPosicao10.IsReadOnly = False
                schema.Columns.Add(colvarPosicao10)

                ' Index 33, read by Posicao11Column.
                Dim colvarPosicao11 As New TableSchema.TableColumn(schema)
                ' Posicao11, at index 33 = 11 + 22.
                colvarPosicao11.ColumnName = "Posicao11"
                colvarPosicao11.DataType = DbType.Decimal
                colvarPosicao11.MaxLength = 0
                colvarPosicao11.AutoIncrement = False
                colvarPosicao11.IsNullable = True
                colvarPosicao11.IsPrimaryKey = False
                colvarPosicao11.IsForeignKey = False
                colvarPosicao11.IsReadOnly = False
                schema.Columns.Add(colvarPosicao11)

                ' Index 34, read by Posicao12Column.
                Dim colvarPosicao12 As New TableSchema.TableColumn(schema)
                ' Posicao12, at index 34 = 12 + 22.
                colvarPosicao12.ColumnName = "Posicao12"
                colvarPosicao12.DataType = DbType.Decimal
                colvarPosicao12.MaxLength = 0
                colvarPosicao12.AutoIncrement = False
                colvarPosicao12.IsNullable = True
                colvarPosicao12.IsPrimaryKey = False
                colvarPosicao12.IsForeignKey = False
                colvarPosicao12.IsReadOnly = False
                schema.Columns.Add(colvarPosicao12)

                ' Index 35, read by Posicao13Column.
                Dim colvarPosicao13 As New TableSchema.TableColumn(schema)
                ' Posicao13, at index 35 = 13 + 22.
                colvarPosicao13.ColumnName = "Posicao13"
                colvarPosicao13.DataType = DbType.Decimal
                colvarPosicao13.MaxLength = 0
                colvarPosicao13.AutoIncrement = False
                colvarPosicao13.IsNullable = True
                colvarPosicao13.IsPrimaryKey = False
                colvarPosicao13.IsForeignKey = False
                colvarPosicao13.IsReadOnly = False
                schema.Columns.Add(colvarPosicao13)

                ' Index 36, read by Posicao14Column.
                Dim colvarPosicao14 As New TableSchema.TableColumn(schema)
                ' Posicao14, at index 36 = 14 + 22.
                colvarPosicao14.ColumnName = "Posicao14"
                colvarPosicao14.DataType = DbType.Decimal
                colvarPosicao14.MaxLength = 0
                colvarPosicao14.AutoIncrement = False
                colvarPosicao14.IsNullable = True
                colvarPosicao14.IsPrimaryKey = False
                colvarPosicao14.IsForeignKey = False
                colvarPosicao14.IsReadOnly = False
                schema.Columns.Add(colvarPosicao14)

                ' Index 37, read by Posicao15Column.
                Dim colvarPosicao15 As New TableSchema.TableColumn(schema)
                ' Posicao15, at index 37 = 15 + 22.
                colvarPosicao15.ColumnName = "Posicao15"
                colvarPosicao15.DataType = DbType.Decimal
                colvarPosicao15.MaxLength = 0
                colvarPosicao15.AutoIncrement = False
                colvarPosicao15.IsNullable = True
                colvarPosicao15.IsPrimaryKey = False
                colvarPosicao15.IsForeignKey = False
                colvarPosicao15.IsReadOnly = False
                schema.Columns.Add(colvarPosicao15)

                ' Index 38, read by Posicao16Column.
                Dim colvarPosicao16 As New TableSchema.TableColumn(schema)
                ' Posicao16, at index 38 = 16 + 22.
                colvarPosicao16.ColumnName = "Posicao16"
                colvarPosicao16.DataType = DbType.Decimal
                colvarPosicao16.MaxLength = 0
                colvarPosicao16.AutoIncrement = False
                colvarPosicao16.IsNullable = True
                colvarPosicao16.IsPrimaryKey = False
                colvarPosicao16.IsForeignKey = False
                colvarPosicao16.IsReadOnly = False
                schema.Columns.Add(colvarPosicao16)

                ' Index 39, read by Posicao17Column.
                Dim colvarPosicao17 As New TableSchema.TableColumn(schema)
                ' Posicao17, at index 39 = 17 + 22.
                colvarPosicao17.ColumnName = "Posicao17"
                colvarPosicao17.DataType = DbType.Decimal
                colvarPosicao17.MaxLength = 0
                colvarPosicao17.AutoIncrement = False
                colvarPosicao17.IsNullable = True
                colvarPosicao17.IsPrimaryKey = False
                colvarPosicao17.IsForeignKey = False
                colvarPosicao17.IsReadOnly = False
                schema.Columns.Add(colvarPosicao17)

                ' Index 40, read by Posicao18Column.
                Dim colvarPosicao18 As New TableSchema.TableColumn(schema)
                ' Posicao18, at index 40 = 18 + 22.
                colvarPosicao18.ColumnName = "Posicao18"
                colvarPosicao18.DataType = DbType.Decimal
                colvarPosicao18.MaxLength = 0
                colvarPosicao18.AutoIncrement = False
                colvarPosicao18.IsNullable = True
                colvarPosicao18.IsPrimaryKey = False
                colvarPosicao18.IsForeignKey = False
                colvarPosicao18.IsReadOnly = False
                schema.Columns.Add(colvarPosicao18)

                ' Index 41, read by Posicao19Column.
                Dim colvarPosicao19 As New TableSchema.TableColumn(schema)
                ' Posicao19, at index 41 = 19 + 22.
                colvarPosicao19.ColumnName = "Posicao19"
                colvarPosicao19.DataType = DbType.Decimal
                colvarPosicao19.MaxLength = 0
                colvarPosicao19.AutoIncrement = False
                colvarPosicao19.IsNullable = True
                colvarPosicao19.IsPrimaryKey = False
                colvarPosicao19.IsForeignKey = False
                colvarPosicao19.IsReadOnly = False
                schema.Columns.Add(colvarPosicao19)

                ' Index 42, read by Posicao20Column.
                Dim colvarPosicao20 As New TableSchema.TableColumn(schema)
                ' Posicao20, at index 42 = 20 + 22.
                colvarPosicao20.ColumnName = "Posicao20"
                colvarPosicao20.DataType = DbType.Decimal
                colvarPosicao20.MaxLength = 0
                colvarPosicao20.AutoIncrement = False
                colvarPosicao20.IsNullable = True
                colvarPosicao20.IsPrimaryKey = False
                colvarPosicao20.IsForeignKey = False
                colvarPosicao20.IsReadOnly = False
                schema.Columns.Add(colvarPosicao20)

                ' Index 43, read by Posicao21Column.
                Dim colvarPosicao21 As New TableSchema.TableColumn(schema)
                ' Posicao21, at index 43 = 21 + 22.
                colvarPosicao21.ColumnName = "Posicao21"
                colvarPosicao21.DataType = DbType.Decimal
                colvarPosicao21.MaxLength = 0
                colvarPosicao21.AutoIncrement = False
                colvarPosicao21.IsNullable = True
                colvarPosicao21.IsPrimaryKey = False
                colvarPosicao21.IsForeignKey = False
                colvarPosicao21.IsReadOnly = False
                schema.Columns.Add(colvarPosicao21)

                ' Index 44, read by Posicao22Column.
                Dim colvarPosicao22 As New TableSchema.TableColumn(schema)
                ' Posicao22, at index 44 = 22 + 22.
                colvarPosicao22.ColumnName = "Posicao22"
                colvarPosicao22.DataType = DbType.Decimal
                colvarPosicao22.MaxLength = 0
                colvarPosicao22.AutoIncrement = False
                colvarPosicao22.IsNullable = True
                colvarPosicao22.IsPrimaryKey = False
                colvarPosicao22.IsForeignKey = False
                colvarPosicao22.IsReadOnly = False
                schema.Columns.Add(colvarPosicao22)

                ' Index 45, read by Posicao23Column.
                Dim colvarPosicao23 As New TableSchema.TableColumn(schema)
                ' Posicao23, at index 45 = 23 + 22.
                colvarPosicao23.ColumnName = "Posicao23"
                colvarPosicao23.DataType = DbType.Decimal
                colvarPosicao23.MaxLength = 0
                colvarPosicao23.AutoIncrement = False
                colvarPosicao23.IsNullable = True
                colvarPosicao23.IsPrimaryKey = False
                colvarPosicao23.IsForeignKey = False
                colvarPosicao23.IsReadOnly = False
                schema.Columns.Add(colvarPosicao23)

                ' Index 46, read by Posicao24Column.
                Dim colvarPosicao24 As New TableSchema.TableColumn(schema)
                ' Posicao24, at index 46 = 24 + 22.
                colvarPosicao24.ColumnName = "Posicao24"
                colvarPosicao24.DataType = DbType.Decimal
                colvarPosicao24.MaxLength = 0
                colvarPosicao24.AutoIncrement = False
                colvarPosicao24.IsNullable = True
                colvarPosicao24.IsPrimaryKey = False
                colvarPosicao24.IsForeignKey = False
                colvarPosicao24.IsReadOnly = False
                schema.Columns.Add(colvarPosicao24)

                ' Index 47, read by Posicao25Column.
                Dim colvarPosicao25 As New TableSchema.TableColumn(schema)
                ' Posicao25, at index 47 = 25 + 22.
                colvarPosicao25.ColumnName = "Posicao25"
                colvarPosicao25.DataType = DbType.Decimal
                colvarPosicao25.MaxLength = 0
                colvarPosicao25.AutoIncrement = False
                colvarPosicao25.IsNullable = True
                colvarPosicao25.IsPrimaryKey = False
                colvarPosicao25.IsForeignKey = False
                colvarPosicao25.IsReadOnly = False
                schema.Columns.Add(colvarPosicao25)

                ' Index 48, read by Posicao26Column.
                Dim colvarPosicao26 As New TableSchema.TableColumn(schema)
                ' Posicao26, at index 48 = 26 + 22.
                colvarPosicao26.ColumnName = "Posicao26"
                colvarPosicao26.DataType = DbType.Decimal
                colvarPosicao26.MaxLength = 0
                colvarPosicao26.AutoIncrement = False
                colvarPosicao26.IsNullable = True
                colvarPosicao26.IsPrimaryKey = False
                colvarPosicao26.IsForeignKey = False
                colvarPosicao26.IsReadOnly = False
                schema.Columns.Add(colvarPosicao26)

                ' Index 49, read by Posicao27Column.
                Dim colvarPosicao27 As New TableSchema.TableColumn(schema)
                ' Posicao27, at index 49 = 27 + 22.
                colvarPosicao27.ColumnName = "Posicao27"
                colvarPosicao27.DataType = DbType.Decimal
                colvarPosicao27.MaxLength = 0
                colvarPosicao27.AutoIncrement = False
                colvarPosicao27.IsNullable = True
                colvarPosicao27.IsPrimaryKey = False
                colvarPosicao27.IsForeignKey = False
                colvarPosicao27.IsReadOnly = False
                schema.Columns.Add(colvarPosicao27)

                ' Index 50, read by Posicao28Column.
                Dim colvarPosicao28 As New TableSchema.TableColumn(schema)
                ' Posicao28, at index 50 = 28 + 22.
                colvarPosicao28.ColumnName = "Posicao28"
                colvarPosicao28.DataType = DbType.Decimal
                colvarPosicao28.MaxLength = 0
                colvarPosicao28.AutoIncrement = False
                colvarPosicao28.IsNullable = True
                colvarPosicao28.IsPrimaryKey = False
                colvarPosicao28.IsForeignKey = False
                colvarPosicao28.IsReadOnly = False
                schema.Columns.Add(colvarPosicao28)

                ' Index 51, read by Posicao29Column.
                Dim colvarPosicao29 As New TableSchema.TableColumn(schema)
                ' Posicao29, at index 51 = 29 + 22, the last of the numbered run. Adding a
                ' Posicao30 here would move every later column up by one.
                colvarPosicao29.ColumnName = "Posicao29"
                colvarPosicao29.DataType = DbType.Decimal
                colvarPosicao29.MaxLength = 0
                colvarPosicao29.AutoIncrement = False
                colvarPosicao29.IsNullable = True
                colvarPosicao29.IsPrimaryKey = False
                colvarPosicao29.IsForeignKey = False
                colvarPosicao29.IsReadOnly = False
                schema.Columns.Add(colvarPosicao29)

                ' Index 52, read by PosicaoDominioFormacaoYColumn. Only a Y value is stored for
                ' this entry; there is no matching X column.
                Dim colvarPosicaoDominioFormacaoY As New TableSchema.TableColumn(schema)
                ' Must equal Columns.PosicaoDominioFormacaoY and the XmlAttribute on the matching
                ' property.
                colvarPosicaoDominioFormacaoY.ColumnName = "PosicaoDominioFormacaoY"
                colvarPosicaoDominioFormacaoY.DataType = DbType.Decimal
                colvarPosicaoDominioFormacaoY.MaxLength = 0
                colvarPosicaoDominioFormacaoY.AutoIncrement = False
                colvarPosicaoDominioFormacaoY.IsNullable = True
                colvarPosicaoDominioFormacaoY.IsPrimaryKey = False
                colvarPosicaoDominioFormacaoY.IsForeignKey = False
                colvarPosicaoDominioFormacaoY.IsReadOnly = False
                schema.Columns.Add(colvarPosicaoDominioFormacaoY)

                ' Index 53, read by PosicaoClassicacaoYColumn. This is Y only, and the name is
                ' spelled "Classicacao" in the table, the property and the Columns structure
                ' alike, so all three must stay in step.
                Dim colvarPosicaoClassicacaoY As New TableSchema.TableColumn(schema)
                ' Must equal Columns.PosicaoClassicacaoY exactly. A lookup with any other spelling
                ' would not find this column.
                colvarPosicaoClassicacaoY.ColumnName = "PosicaoClassicacaoY"
                colvarPosicaoClassicacaoY.DataType = DbType.Decimal
                colvarPosicaoClassicacaoY.MaxLength = 0
                colvarPosicaoClassicacaoY.AutoIncrement = False
                colvarPosicaoClassicacaoY.IsNullable = True
                colvarPosicaoClassicacaoY.IsPrimaryKey = False
                colvarPosicaoClassicacaoY.IsForeignKey = False
                colvarPosicaoClassicacaoY.IsReadOnly = False
                schema.Columns.Add(colvarPosicaoClassicacaoY)

                ' Index 54, read by PosicaoDuracaoYColumn. This is Y only, with no X column.
                Dim colvarPosicaoDuracaoY As New TableSchema.TableColumn(schema)
                ' Last of the layout positions, at index 54. The four audit columns follow.
                colvarPosicaoDuracaoY.ColumnName = "PosicaoDuracaoY"
                colvarPosicaoDuracaoY.DataType = DbType.Decimal
                colvarPosicaoDuracaoY.MaxLength = 0
                colvarPosicaoDuracaoY.AutoIncrement = False
                colvarPosicaoDuracaoY.IsNullable = True
                colvarPosicaoDuracaoY.IsPrimaryKey = False
                colvarPosicaoDuracaoY.IsForeignKey = False
                colvarPosicaoDuracaoY.IsReadOnly = False
                schema.Columns.Add(colvarPosicaoDuracaoY)

                ' Index 55, read by CreatedOnColumn. The audit columns follow the layout columns
                ' and are nullable like them.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' DateTime, so the CreatedOn getter uses a DateTime? read and a 1900-01-01
                ' fallback instead of the 0 used by the Decimal columns.
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                ' Index 56, read by CreatedByColumn. It holds at most 50 non-Unicode characters.
                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' AnsiString, so CreatedBy is a String property. It has no HasValue companion and
                ' no fallback for null.
                colvarCreatedBy.DataType = DbType.AnsiString
                ' The 50-character limit is declared only in the schema. The CreatedBy setter and
                ' the Insert and Update methods pass strings through without checking their
                ' length.
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                ' Index 57, read by ModifiedOnColumn.
                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                ' DateTime like CreatedOn, with the same fallback in the ModifiedOn getter.
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)

                ' Index 58, read by ModifiedByColumn. It is the last index, so the table has 59
                ' columns in all.
                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                ' AnsiString like CreatedBy. The ModifiedBy property returns Nothing for a null
                ' column.
                colvarModifiedBy.DataType = DbType.AnsiString
                ' The same 50-character limit as CreatedBy, again declared only in the schema.
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is assigned before the provider registration, so the Schema property
                ' returns this object from now on.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_ConfiguracaoCertificadoProfijFolha1", schema)
            End If
        End Sub

        ''' <summary>
        ''' Goes through the Schema property rather than BaseSchema, so a query can be created
        ''' before any instance has been constructed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Each call returns a new Query over the same shared table schema, so conditions added
            ' to one query do not carry over to the next.
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' The key column is not nullable, so it is read straight as Integer with no null fallback.
        ''' </summary>
        <XmlAttribute("Pk_ConfiguracaoCertificadoProfijFolha1")> _
        Public Property Pk_ConfiguracaoCertificadoProfijFolha1() As Integer
            Get
                ' Reads through Columns.Pk_ConfiguracaoCertificadoProfijFolha1, which holds the
                ' database spelling "PK_", while the XmlAttribute above names the attribute with
                ' the property's "Pk_" spelling.
                Return GetColumnValue(Of Integer)(Columns.Pk_ConfiguracaoCertificadoProfijFolha1)
            End Get
            Set(ByVal value As Integer)
                ' Setting the key is how the shared Update method points its Save at an existing
                ' row. On a record that is saved as new, the database assigns the value.
                SetColumnValue(Columns.Pk_ConfiguracaoCertificadoProfijFolha1, value)
            End Set
        End Property
        ''' <summary>
        ''' A null column reads as 0. Because this property is also the XML attribute, a null
        ''' position serializes as 0 and cannot be told apart from a stored 0 there. The other
        ''' Decimal properties below behave the same way.
        ''' </summary>
        <XmlAttribute("NomeDiplomadoX")> _
        Public Property NomeDiplomadoX() As Decimal
            Get
                ' Asks for Decimal? rather than Decimal, so that a null column can be seen by the
                ' HasValue test on the next line.
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.NomeDiplomadoX)
                If Not prop.HasValue Then Return 0
                ' A stored value such as -12.5 or 0.001 passes through unchanged. Nothing is
                ' rounded or range-checked on the way out.
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                ' Assigning through this setter always stores a value. The only way to make the
                ' column null again is to set NomeDiplomadoXHasValue to False.
                SetColumnValue(Columns.NomeDiplomadoX, value)
            End Set
        End Property
        ''' <summary>
        ''' Tells null apart from a stored 0, which the Decimal getter hides. XmlIgnore keeps this
        ''' flag out of serialized output. Each Decimal and DateTime column below has a companion
        ''' property with the same rules.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NomeDiplomadoXHasValue() As Boolean
            Get
                ' Compares the nullable read with Nothing, so a stored 0 counts as a value here
                ' and returns True.
                If GetColumnValue(Of Decimal?)(Columns.NomeDiplomadoX) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The current state is read before any write, so that True can leave an existing
                ' value alone.
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.NomeDiplomadoX) IsNot Nothing
                ' Setting False clears the column to null, whatever it held.
                If Not value Then
                    ' Writes Nothing as the column value. Afterwards the NomeDiplomadoX getter
                    ' returns 0 and this getter returns False.
                    SetColumnValue(Columns.NomeDiplomadoX, Nothing)
                ElseIf value And Not hasVal Then
                    ' Setting True on a null column seeds it with 0. Setting True on a column that
                    ' already has a value changes nothing.
                    SetColumnValue(Columns.NomeDiplomadoX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 2 through Columns.NomeDiplomadoY. A stored 4.75 comes back as 4.75, and a
        ''' null comes back as 0, the same as a stored 0.
        ''' </summary>
        <XmlAttribute("NomeDiplomadoY")> _
        Public Property NomeDiplomadoY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.NomeDiplomadoY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                ' Any Decimal is stored as given, 0 included. NomeDiplomadoYHasValue reads True
                ' after this setter runs.
                SetColumnValue(Columns.NomeDiplomadoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Worked case: with 4.75 stored, setting True keeps 4.75. Setting False and then True
        ''' leaves 0, because False wipes the value and True only seeds 0 into a null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NomeDiplomadoYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.NomeDiplomadoY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.NomeDiplomadoY) IsNot Nothing
                ' Setting False clears the column even if it is already null, so repeating it
                ' changes nothing.
                If Not value Then
                    SetColumnValue(Columns.NomeDiplomadoY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.NomeDiplomadoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 3 through Columns.ConcelhoDiplomadoX. Because XML serialization goes through
        ''' this getter, a null column is written as the attribute value 0.
        ''' </summary>
        <XmlAttribute("ConcelhoDiplomadoX")> _
        Public Property ConcelhoDiplomadoX() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.ConcelhoDiplomadoX)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                ' Storing through this setter is the only way in this class to put a non-zero
                ' value into the column.
                SetColumnValue(Columns.ConcelhoDiplomadoX, value)
            End Set
        End Property
        ''' <summary>
        ''' Reports False only for a real null. Example: after ConcelhoDiplomadoX = 0 it reports
        ''' True, even though the getter shows the same 0 it shows for a null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ConcelhoDiplomadoXHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.ConcelhoDiplomadoX) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.ConcelhoDiplomadoX) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.ConcelhoDiplomadoX, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.ConcelhoDiplomadoX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 4 through Columns.ConcelhoDiplomadoY. Null and 0 both return 0 here.
        ''' </summary>
        <XmlAttribute("ConcelhoDiplomadoY")> _
        Public Property ConcelhoDiplomadoY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.ConcelhoDiplomadoY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.ConcelhoDiplomadoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True on a null ConcelhoDiplomadoY stores 0. Setting True again, or on a column
        ''' holding 8, leaves the column as it is.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ConcelhoDiplomadoYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.ConcelhoDiplomadoY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.ConcelhoDiplomadoY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.ConcelhoDiplomadoY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.ConcelhoDiplomadoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 5 through Columns.DataNascimentoDiplomadoX. Although its neighbours at
        ''' indexes 55 and 57 are DateTime, this column is read as Decimal? and falls back to 0.
        ''' </summary>
        <XmlAttribute("DataNascimentoDiplomadoX")> _
        Public Property DataNascimentoDiplomadoX() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.DataNascimentoDiplomadoX)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.DataNascimentoDiplomadoX, value)
            End Set
        End Property
        ''' <summary>
        ''' Tells an empty DataNascimentoDiplomadoX apart from a stored 0. XmlIgnore keeps it out of
        ''' XML, so that distinction is not written by serialization.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataNascimentoDiplomadoXHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.DataNascimentoDiplomadoX) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.DataNascimentoDiplomadoX) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.DataNascimentoDiplomadoX, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.DataNascimentoDiplomadoX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 6 through Columns.DataNascimentoDiplomadoY, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("DataNascimentoDiplomadoY")> _
        Public Property DataNascimentoDiplomadoY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.DataNascimentoDiplomadoY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.DataNascimentoDiplomadoY, value)
            End Set
        End Property
        ''' <summary>
        ''' The sequence False, then True turns any stored value, for example 2.5, into 0, since the
        ''' False branch clears the column first.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataNascimentoDiplomadoYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.DataNascimentoDiplomadoY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.DataNascimentoDiplomadoY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.DataNascimentoDiplomadoY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.DataNascimentoDiplomadoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 7 through Columns.NumeroCCX. A stored 30 returns 30; a null returns 0.
        ''' </summary>
        <XmlAttribute("NumeroCCX")> _
        Public Property NumeroCCX() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.NumeroCCX)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                ' Writing 0 here is not the same as clearing the column. Only NumeroCCXHasValue =
                ' False produces a null.
                SetColumnValue(Columns.NumeroCCX, value)
            End Set
        End Property
        ''' <summary>
        ''' Reads the column a second time on its own, so its answer always reflects the current
        ''' value, even right after a setter call.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NumeroCCXHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.NumeroCCX) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.NumeroCCX) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.NumeroCCX, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.NumeroCCX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 8 through Columns.NumeroCCY, with the same 0 fallback for null.
        ''' </summary>
        <XmlAttribute("NumeroCCY")> _
        Public Property NumeroCCY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.NumeroCCY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.NumeroCCY, value)
            End Set
        End Property
        ''' <summary>
        ''' Example: a freshly loaded row whose NumeroCCY is null reports False here and 0 from
        ''' NumeroCCY. After NumeroCCYHasValue = True both show 0, but this reports True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NumeroCCYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.NumeroCCY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.NumeroCCY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.NumeroCCY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.NumeroCCY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 9 through Columns.LocalCCX. Null and 0 are indistinguishable through this
        ''' getter.
        ''' </summary>
        <XmlAttribute("LocalCCX")> _
        Public Property LocalCCX() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.LocalCCX)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.LocalCCX, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False, then assigning LocalCCX = 6, restores a value. The HasValue setter itself
        ''' can only seed 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property LocalCCXHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.LocalCCX) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.LocalCCX) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.LocalCCX, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.LocalCCX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 10 through Columns.LocalCCY, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("LocalCCY")> _
        Public Property LocalCCY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.LocalCCY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.LocalCCY, value)
            End Set
        End Property
        ''' <summary>
        ''' Tracks null for LocalCCY alone. Its X partner has its own flag, so the two can differ.
        ''' </summary>
        <XmlIgnore()> _
        Public Property LocalCCYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.LocalCCY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.LocalCCY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.LocalCCY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.LocalCCY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 11 through Columns.DataCCX. The value is a Decimal, not a date, and a null
        ''' reads as 0.
        ''' </summary>
        <XmlAttribute("DataCCX")> _
        Public Property DataCCX() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.DataCCX)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.DataCCX, value)
            End Set
        End Property
        ''' <summary>
        ''' True for any stored Decimal, including 0 and negatives. False only when the column is
        ''' null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataCCXHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.DataCCX) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.DataCCX) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.DataCCX, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.DataCCX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 12 through Columns.DataCCY, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("DataCCY")> _
        Public Property DataCCY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.DataCCY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.DataCCY, value)
            End Set
        End Property
        ''' <summary>
        ''' After an XML round trip through XmlSerializer, a null DataCCY comes back as 0, since the
        ''' getter wrote 0 and this flag was not serialized. Afterwards this reports True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataCCYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.DataCCY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.DataCCY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.DataCCY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.DataCCY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 13 through Columns.EscolaX. A stored 15.5 returns 15.5; a null returns 0.
        ''' </summary>
        <XmlAttribute("EscolaX")> _
        Public Property EscolaX() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.EscolaX)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.EscolaX, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True when EscolaX already holds 15.5 leaves 15.5 in place, because the seed
        ''' branch runs only when hasVal is False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EscolaXHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.EscolaX) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.EscolaX) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.EscolaX, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.EscolaX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 14 through Columns.EscolaY, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("EscolaY")> _
        Public Property EscolaY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.EscolaY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.EscolaY, value)
            End Set
        End Property
        ''' <summary>
        ''' The getter and setter both read the column through Columns.EscolaY, so they stay
        ''' consistent with the EscolaY property.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EscolaYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.EscolaY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.EscolaY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.EscolaY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.EscolaY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 15 through Columns.ProfissaoX. Null and 0 both return 0.
        ''' </summary>
        <XmlAttribute("ProfissaoX")> _
        Public Property ProfissaoX() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.ProfissaoX)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.ProfissaoX, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False on ProfissaoX writes Nothing. The next Save therefore sends a null for
        ''' this column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ProfissaoXHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.ProfissaoX) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.ProfissaoX) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.ProfissaoX, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.ProfissaoX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 16 through Columns.ProfissaoY, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("ProfissaoY")> _
        Public Property ProfissaoY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.ProfissaoY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.ProfissaoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Example: with ProfissaoY null, setting this False does nothing visible, and setting it
        ''' True stores 0 and flips this getter to True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ProfissaoYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.ProfissaoY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.ProfissaoY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.ProfissaoY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.ProfissaoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 17 through Columns.TipoX. A stored 1 returns 1; a null returns 0.
        ''' </summary>
        <XmlAttribute("TipoX")> _
        Public Property TipoX() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.TipoX)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.TipoX, value)
            End Set
        End Property
        ''' <summary>
        ''' The only route to a null TipoX after it has held a value. The TipoX setter cannot write
        ''' null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TipoXHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.TipoX) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.TipoX) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.TipoX, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.TipoX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 18 through Columns.TipoY, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("TipoY")> _
        Public Property TipoY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.TipoY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.TipoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Seeds 0 only into a null TipoY. A stored 2 survives a True assignment unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TipoYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.TipoY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.TipoY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.TipoY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.TipoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 19 through Columns.NivelX. Because of the 0 fallback, code that treats 0 as
        ''' empty will also treat a stored 0 as empty.
        ''' </summary>
        <XmlAttribute("NivelX")> _
        Public Property NivelX() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.NivelX)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.NivelX, value)
            End Set
        End Property
        ''' <summary>
        ''' Separates null from 0 for NivelX. Check this before relying on a 0 from the getter.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NivelXHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.NivelX) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.NivelX) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.NivelX, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.NivelX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 20 through Columns.NivelY, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("NivelY")> _
        Public Property NivelY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.NivelY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.NivelY, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False wipes NivelY regardless of its value. Setting True afterwards yields 0,
        ''' not the earlier value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NivelYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.NivelY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.NivelY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.NivelY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.NivelY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 21 through Columns.PortariaX. A stored 22.25 returns 22.25; a null returns
        ''' 0.
        ''' </summary>
        <XmlAttribute("PortariaX")> _
        Public Property PortariaX() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.PortariaX)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.PortariaX, value)
            End Set
        End Property
        ''' <summary>
        ''' False here means the column is null. Its X/Y partner PortariaY has a separate flag.
        ''' </summary>
        <XmlIgnore()> _
        Public Property PortariaXHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.PortariaX) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.PortariaX) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.PortariaX, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.PortariaX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 22 through Columns.PortariaY, the last paired column, with the 0 fallback
        ''' for null.
        ''' </summary>
        <XmlAttribute("PortariaY")> _
        Public Property PortariaY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.PortariaY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.PortariaY, value)
            End Set
        End Property
        ''' <summary>
        ''' As with every pair, clearing PortariaY leaves PortariaX untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property PortariaYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.PortariaY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.PortariaY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.PortariaY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.PortariaY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Posicao1 to Posicao29 follow the same null-as-0 reading and HasValue rules as the named
        ''' X/Y positions above.
        ''' </summary>
        <XmlAttribute("Posicao1")> _
        Public Property Posicao1() As Decimal
            Get
                ' Reads index 23 through Columns.Posicao1. A stored 3 returns 3; a null returns 0.
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao1)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                ' Stores the given Decimal, 0 included, so Posicao1HasValue reads True afterwards.
                SetColumnValue(Columns.Posicao1, value)
            End Set
        End Property
        ''' <summary>
        ''' Example: Posicao1 null gives False, True seeds 0, and a later Posicao1 = 9 gives 9 and
        ''' True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao1HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao1) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao1) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao1, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao1, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 24 through Columns.Posicao2, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao2")> _
        Public Property Posicao2() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao2)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao2, value)
            End Set
        End Property
        ''' <summary>
        ''' Seeds 0 into a null Posicao2 when set True. Setting it False clears any stored value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao2HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao2) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao2) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao2, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao2, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 25 through Columns.Posicao3, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao3")> _
        Public Property Posicao3() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao3)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao3, value)
            End Set
        End Property
        ''' <summary>
        ''' Reports whether Posicao3 is non-null. A stored 0 reports True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao3HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao3) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao3) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao3, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao3, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 26 through Columns.Posicao4, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao4")> _
        Public Property Posicao4() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao4)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao4, value)
            End Set
        End Property
        ''' <summary>
        ''' False, then True, turns a stored Posicao4 of 11 into 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao4HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao4) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao4) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao4, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao4, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 27 through Columns.Posicao5, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao5")> _
        Public Property Posicao5() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao5)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao5, value)
            End Set
        End Property
        ''' <summary>
        ''' Null test for Posicao5. It is not serialized, because of XmlIgnore.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao5HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao5) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao5) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao5, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao5, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 28 through Columns.Posicao6, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao6")> _
        Public Property Posicao6() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao6)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao6, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True on a Posicao6 that already holds a value is a no-op.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao6HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao6) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao6) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao6, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao6, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 29 through Columns.Posicao7, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao7")> _
        Public Property Posicao7() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao7)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao7, value)
            End Set
        End Property
        ''' <summary>
        ''' Clears Posicao7 to null on False, whatever it held.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao7HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao7) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao7) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao7, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao7, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 30 through Columns.Posicao8, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao8")> _
        Public Property Posicao8() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao8)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao8, value)
            End Set
        End Property
        ''' <summary>
        ''' Example: stored 0.5 gives True; after False, Posicao8 reads 0 and this reads False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao8HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao8) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao8) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao8, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao8, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 31 through Columns.Posicao9, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao9")> _
        Public Property Posicao9() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao9)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao9, value)
            End Set
        End Property
        ''' <summary>
        ''' Separates a null Posicao9 from a stored 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao9HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao9) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao9) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao9, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao9, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 32 through Columns.Posicao10, the example used in the schema comment for the
        ''' n + 22 rule.
        ''' </summary>
        <XmlAttribute("Posicao10")> _
        Public Property Posicao10() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao10)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao10, value)
            End Set
        End Property
        ''' <summary>
        ''' Same seed-0 and clear-to-null rules for Posicao10.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao10HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao10) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao10) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao10, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao10, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 33 through Columns.Posicao11, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao11")> _
        Public Property Posicao11() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao11)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao11, value)
            End Set
        End Property
        ''' <summary>
        ''' True for any stored Posicao11, including 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao11HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao11) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao11) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao11, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao11, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 34 through Columns.Posicao12, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao12")> _
        Public Property Posicao12() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao12)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao12, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False then True resets Posicao12 to 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao12HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao12) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao12) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao12, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao12, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 35 through Columns.Posicao13, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao13")> _
        Public Property Posicao13() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao13)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao13, value)
            End Set
        End Property
        ''' <summary>
        ''' Null test for Posicao13. The True branch only writes when the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao13HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao13) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao13) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao13, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao13, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 36 through Columns.Posicao14, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao14")> _
        Public Property Posicao14() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao14)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao14, value)
            End Set
        End Property
        ''' <summary>
        ''' Clearing Posicao14 here is the only way to send a null for it on Save.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao14HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao14) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao14) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao14, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao14, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 37 through Columns.Posicao15, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao15")> _
        Public Property Posicao15() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao15)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao15, value)
            End Set
        End Property
        ''' <summary>
        ''' Reports False only when Posicao15 is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao15HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao15) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao15) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao15, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao15, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 38 through Columns.Posicao16, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao16")> _
        Public Property Posicao16() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao16)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao16, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True on a stored Posicao16 of 7 keeps 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao16HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao16) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao16) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao16, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao16, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 39 through Columns.Posicao17, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao17")> _
        Public Property Posicao17() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao17)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao17, value)
            End Set
        End Property
        ''' <summary>
        ''' Same rules as the other HasValue properties, applied to Posicao17.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao17HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao17) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao17) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao17, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao17, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 40 through Columns.Posicao18, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao18")> _
        Public Property Posicao18() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao18)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao18, value)
            End Set
        End Property
        ''' <summary>
        ''' Null test for Posicao18, independent of its neighbours.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao18HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao18) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao18) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao18, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao18, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 41 through Columns.Posicao19, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao19")> _
        Public Property Posicao19() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao19)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao19, value)
            End Set
        End Property
        ''' <summary>
        ''' False clears Posicao19. True seeds 0 only when it is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao19HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao19) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao19) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao19, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao19, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 42 through Columns.Posicao20, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao20")> _
        Public Property Posicao20() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao20)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao20, value)
            End Set
        End Property
        ''' <summary>
        ''' Example: Posicao20 null gives False; Posicao20 = 0 gives True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao20HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao20) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao20) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao20, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao20, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 43 through Columns.Posicao21, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao21")> _
        Public Property Posicao21() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao21)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao21, value)
            End Set
        End Property
        ''' <summary>
        ''' Null test for Posicao21.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao21HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao21) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao21) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao21, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao21, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 44 through Columns.Posicao22, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao22")> _
        Public Property Posicao22() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao22)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao22, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False then True resets Posicao22 to 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao22HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao22) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao22) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao22, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao22, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 45 through Columns.Posicao23, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao23")> _
        Public Property Posicao23() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao23)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao23, value)
            End Set
        End Property
        ''' <summary>
        ''' Null test for Posicao23.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao23HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao23) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao23) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao23, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao23, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 46 through Columns.Posicao24, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao24")> _
        Public Property Posicao24() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao24)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao24, value)
            End Set
        End Property
        ''' <summary>
        ''' Seeds 0 into a null Posicao24 when set True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao24HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao24) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao24) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao24, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao24, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 47 through Columns.Posicao25, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao25")> _
        Public Property Posicao25() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao25)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao25, value)
            End Set
        End Property
        ''' <summary>
        ''' Null test for Posicao25.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao25HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao25) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao25) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao25, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao25, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 48 through Columns.Posicao26, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao26")> _
        Public Property Posicao26() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao26)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao26, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False clears Posicao26 to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao26HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao26) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao26) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao26, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao26, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 49 through Columns.Posicao27, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao27")> _
        Public Property Posicao27() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao27)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao27, value)
            End Set
        End Property
        ''' <summary>
        ''' Null test for Posicao27.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao27HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao27) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao27) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao27, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao27, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 50 through Columns.Posicao28, with the 0 fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao28")> _
        Public Property Posicao28() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao28)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao28, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True keeps any stored Posicao28 value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao28HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao28) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao28) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao28, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao28, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 51 through Columns.Posicao29, the last numbered position, with the 0
        ''' fallback for null.
        ''' </summary>
        <XmlAttribute("Posicao29")> _
        Public Property Posicao29() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.Posicao29)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.Posicao29, value)
            End Set
        End Property
        ''' <summary>
        ''' Null test for Posicao29, the last of the numbered HasValue properties.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Posicao29HasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.Posicao29) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.Posicao29) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Posicao29, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.Posicao29, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' This is a Y-only position. Its null handling is the same as for the other Decimal
        ''' columns.
        ''' </summary>
        <XmlAttribute("PosicaoDominioFormacaoY")> _
        Public Property PosicaoDominioFormacaoY() As Decimal
            Get
                ' Reads index 52 through Columns.PosicaoDominioFormacaoY. A stored 40 returns 40;
                ' a null returns 0.
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.PosicaoDominioFormacaoY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.PosicaoDominioFormacaoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Only a Y column exists here, so this single flag covers the whole entry.
        ''' </summary>
        <XmlIgnore()> _
        Public Property PosicaoDominioFormacaoYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.PosicaoDominioFormacaoY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.PosicaoDominioFormacaoY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.PosicaoDominioFormacaoY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.PosicaoDominioFormacaoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 53 through Columns.PosicaoClassicacaoY. The lookup works only because that
        ''' field and the schema's ColumnName are spelled alike.
        ''' </summary>
        <XmlAttribute("PosicaoClassicacaoY")> _
        Public Property PosicaoClassicacaoY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.PosicaoClassicacaoY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.PosicaoClassicacaoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Null test for PosicaoClassicacaoY, using the same Columns field as the getter.
        ''' </summary>
        <XmlIgnore()> _
        Public Property PosicaoClassicacaoYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.PosicaoClassicacaoY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.PosicaoClassicacaoY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.PosicaoClassicacaoY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.PosicaoClassicacaoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads index 54 through Columns.PosicaoDuracaoY, the last layout column, with the 0
        ''' fallback for null.
        ''' </summary>
        <XmlAttribute("PosicaoDuracaoY")> _
        Public Property PosicaoDuracaoY() As Decimal
            Get
                Dim prop As Decimal? = GetColumnValue(Of Decimal?)(Columns.PosicaoDuracaoY)
                If Not prop.HasValue Then Return 0
                Return prop.Value
            End Get
            Set(ByVal value As Decimal)
                SetColumnValue(Columns.PosicaoDuracaoY, value)
            End Set
        End Property
        ''' <summary>
        ''' False clears PosicaoDuracaoY. True seeds 0 only into a null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property PosicaoDuracaoYHasValue() As Boolean
            Get
                If GetColumnValue(Of Decimal?)(Columns.PosicaoDuracaoY) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of Decimal?)(Columns.PosicaoDuracaoY) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.PosicaoDuracaoY, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.PosicaoDuracaoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null CreatedOn reads as 1 January 1900 rather than DateTime.MinValue, so that date and
        ''' a real null look alike through this getter. Use CreatedOnHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' Asks for DateTime? so that the null case reaches the fallback on the next line
                ' instead of being turned into some other date.
                Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                ' A new DateTime(1900, 1, 1) is built on each null read. With XML serialization
                ' this date is what a null CreatedOn is written as.
                If Not prop.HasValue Then Return New DateTime(1900, 1, 1)
                Return prop.Value
            End Get
            Set(ByVal value As DateTime)
                ' Any DateTime is stored as given, including DateTime.MinValue. CreatedOnHasValue
                ' then reads True.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Example: a null CreatedOn gives False here and 1900-01-01 from the getter. A stored
        ''' 1900-01-01 gives True here and the same date from the getter.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not hasVal Then
                    ' Setting CreatedOnHasValue to True on a null column stores the same
                    ' 1900-01-01 fallback the getter reports.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Strings have no HasValue companion. A null column comes back as Nothing, with no
        ''' substitute value.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Returns the column as stored. An empty string and Nothing stay distinct, unlike
                ' the Decimal and DateTime properties.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                ' Nothing passes straight through, leaving the column null. No trimming or length
                ' check happens here.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same 1900-01-01 fallback and HasValue rules as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Asks for DateTime? so that the null case can take the 1900-01-01 fallback below.
                Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not prop.HasValue Then Return New DateTime(1900, 1, 1)
                Return prop.Value
            End Get
            Set(ByVal value As DateTime)
                ' Stores the given DateTime. This class never fills ModifiedOn in on its own.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Separates a null ModifiedOn from a stored 1900-01-01.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim hasVal = GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not hasVal Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Like CreatedBy, this is limited to 50 non-Unicode characters by the schema.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Returns Nothing for a null column. Callers comparing it with a string need to
                ' allow for that.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                ' Passes the value through unchanged, Nothing included.
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region


#Region "Methods"

        ''' <summary>
        ''' Inserts one row from plain values. Every parameter is non-nullable, so each layout
        ''' column is stored with a value and never left null. Passing 0 stores 0. The key is not a
        ''' parameter; the database assigns it.
        ''' </summary>
        Public Shared Sub Insert(ByVal varNomeDiplomadoX As Decimal, ByVal varNomeDiplomadoY As Decimal, ByVal varConcelhoDiplomadoX As Decimal, ByVal varConcelhoDiplomadoY As Decimal, ByVal varDataNascimentoDiplomadoX As Decimal, ByVal varDataNascimentoDiplomadoY As Decimal, ByVal varNumeroCCX As Decimal, ByVal varNumeroCCY As Decimal, ByVal varLocalCCX As Decimal, ByVal varLocalCCY As Decimal, ByVal varDataCCX As Decimal, ByVal varDataCCY As Decimal, ByVal varEscolaX As Decimal, ByVal varEscolaY As Decimal, ByVal varProfissaoX As Decimal, ByVal varProfissaoY As Decimal, ByVal varTipoX As Decimal, ByVal varTipoY As Decimal, ByVal varNivelX As Decimal, ByVal varNivelY As Decimal, ByVal varPortariaX As Decimal, ByVal varPortariaY As Decimal, ByVal varPosicao1 As Decimal, ByVal varPosicao2 As Decimal, ByVal varPosicao3 As Decimal, ByVal varPosicao4 As Decimal, ByVal varPosicao5 As Decimal, ByVal varPosicao6 As Decimal, ByVal varPosicao7 As Decimal, ByVal varPosicao8 As Decimal, ByVal varPosicao9 As Decimal, ByVal varPosicao10 As Decimal, ByVal varPosicao11 As Decimal, ByVal varPosicao12 As Decimal, ByVal varPosicao13 As Decimal, ByVal varPosicao14 As Decimal, ByVal varPosicao15 As Decimal, ByVal varPosicao16 As Decimal, ByVal varPosicao17 As Decimal, ByVal varPosicao18 As Decimal, ByVal varPosicao19 As Decimal, ByVal varPosicao20 As Decimal, ByVal varPosicao21 As Decimal, ByVal varPosicao22 As Decimal, ByVal varPosicao23 As Decimal, ByVal varPosicao24 As Decimal, ByVal varPosicao25 As Decimal, ByVal varPosicao26 As Decimal, ByVal varPosicao27 As Decimal, ByVal varPosicao28 As Decimal, ByVal varPosicao29 As Decimal, ByVal varPosicaoDominioFormacaoY As Decimal, ByVal varPosicaoClassicacaoY As Decimal, ByVal varPosicaoDuracaoY As Decimal, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The parameterless constructor marks the item new, which makes the Save below an
            ' insert.
            Dim item As New ConfiguracaoCertificadoProfijFolha1()

            ' Each assignment goes through the Decimal setter, so after it the matching HasValue
            ' property reads True, even when the argument is 0.
            item.NomeDiplomadoX = varNomeDiplomadoX

            item.NomeDiplomadoY = varNomeDiplomadoY

            item.ConcelhoDiplomadoX = varConcelhoDiplomadoX

            item.ConcelhoDiplomadoY = varConcelhoDiplomadoY

            item.DataNascimentoDiplomadoX = varDataNascimentoDiplomadoX

            item.DataNascimentoDiplomadoY = varDataNascimentoDiplomadoY

            item.NumeroCCX = varNumeroCCX

            item.NumeroCCY = varNumeroCCY

            item.LocalCCX = varLocalCCX

            item.LocalCCY = varLocalCCY

            item.DataCCX = varDataCCX

            item.DataCCY = varDataCCY

            item.EscolaX = varEscolaX

            item.EscolaY = varEscolaY

            item.ProfissaoX = varProfissaoX

            item.ProfissaoY = varProfissaoY

            item.TipoX = varTipoX

            item.TipoY = varTipoY

            item.NivelX = varNivelX

            item.NivelY = varNivelY

            item.PortariaX = varPortariaX

            item.PortariaY = varPortariaY

            ' Posicao1 to Posicao29 are assigned in index order, 23 to 51. The order does not
            ' affect the result, since each value goes to its own column.
            item.Posicao1 = varPosicao1

            item.Posicao2 = varPosicao2

            item.Posicao3 = varPosicao3

            item.Posicao4 = varPosicao4

            item.Posicao5 = varPosicao5

            item.Posicao6 = varPosicao6

            item.Posicao7 = varPosicao7

            item.Posicao8 = varPosicao8

            item.Posicao9 = varPosicao9

            item.Posicao10 = varPosicao10

            item.Posicao11 = varPosicao11

            item.Posicao12 = varPosicao12

            item.Posicao13 = varPosicao13

            item.Posicao14 = varPosicao14

            item.Posicao15 = varPosicao15

            item.Posicao16 = varPosicao16

            item.Posicao17 = varPosicao17

            item.Posicao18 = varPosicao18

            item.Posicao19 = varPosicao19

            item.Posicao20 = varPosicao20

            item.Posicao21 = varPosicao21

            item.Posicao22 = varPosicao22

            item.Posicao23 = varPosicao23

            item.Posicao24 = varPosicao24

            item.Posicao25 = varPosicao25

            item.Posicao26 = varPosicao26

            item.Posicao27 = varPosicao27

            item.Posicao28 = varPosicao28

            item.Posicao29 = varPosicao29

            ' The three Y-only positions are assigned like the others, with no X counterpart to
            ' set.
            item.PosicaoDominioFormacaoY = varPosicaoDominioFormacaoY

            item.PosicaoClassicacaoY = varPosicaoClassicacaoY

            item.PosicaoDuracaoY = varPosicaoDuracaoY

            ' The audit fields are stored exactly as passed; nothing here fills in the current
            ' time or user.
            item.CreatedOn = varCreatedOn

            ' A Nothing argument leaves CreatedBy null, because the String setter passes it
            ' through.
            item.CreatedBy = varCreatedBy

            ' ModifiedOn is set from the argument just like CreatedOn. A caller wanting the two
            ' equal must pass the same value twice.
            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The name passed to Save is the web request's user when there is an HTTP context, and
            ' otherwise the thread's principal. This lets the same call work from a page and from
            ' code outside a request.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                ' The request user's Identity.Name is the name handed to Save.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a request, Thread.CurrentPrincipal supplies the name instead.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row without reading it first. Every column, including CreatedOn
        ''' and CreatedBy, is replaced by the arguments. A caller who only wants to move one field
        ''' must still pass the current values of all the others.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ConfiguracaoCertificadoProfijFolha1 As Integer, ByVal varNomeDiplomadoX As Decimal, ByVal varNomeDiplomadoY As Decimal, ByVal varConcelhoDiplomadoX As Decimal, ByVal varConcelhoDiplomadoY As Decimal, ByVal varDataNascimentoDiplomadoX As Decimal, ByVal varDataNascimentoDiplomadoY As Decimal, ByVal varNumeroCCX As Decimal, ByVal varNumeroCCY As Decimal, ByVal varLocalCCX As Decimal, ByVal varLocalCCY As Decimal, ByVal varDataCCX As Decimal, ByVal varDataCCY As Decimal, ByVal varEscolaX As Decimal, ByVal varEscolaY As Decimal, ByVal varProfissaoX As Decimal, ByVal varProfissaoY As Decimal, ByVal varTipoX As Decimal, ByVal varTipoY As Decimal, ByVal varNivelX As Decimal, ByVal varNivelY As Decimal, ByVal varPortariaX As Decimal, ByVal varPortariaY As Decimal, ByVal varPosicao1 As Decimal, ByVal varPosicao2 As Decimal, ByVal varPosicao3 As Decimal, ByVal varPosicao4 As Decimal, ByVal varPosicao5 As Decimal, ByVal varPosicao6 As Decimal, ByVal varPosicao7 As Decimal, ByVal varPosicao8 As Decimal, ByVal varPosicao9 As Decimal, ByVal varPosicao10 As Decimal, ByVal varPosicao11 As Decimal, ByVal varPosicao12 As Decimal, ByVal varPosicao13 As Decimal, ByVal varPosicao14 As Decimal, ByVal varPosicao15 As Decimal, ByVal varPosicao16 As Decimal, ByVal varPosicao17 As Decimal, ByVal varPosicao18 As Decimal, ByVal varPosicao19 As Decimal, ByVal varPosicao20 As Decimal, ByVal varPosicao21 As Decimal, ByVal varPosicao22 As Decimal, ByVal varPosicao23 As Decimal, ByVal varPosicao24 As Decimal, ByVal varPosicao25 As Decimal, ByVal varPosicao26 As Decimal, ByVal varPosicao27 As Decimal, ByVal varPosicao28 As Decimal, ByVal varPosicao29 As Decimal, ByVal varPosicaoDominioFormacaoY As Decimal, ByVal varPosicaoClassicacaoY As Decimal, ByVal varPosicaoDuracaoY As Decimal, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The constructor marks the item new and applies defaults. Both are overridden by the
            ' assignments below and by the IsNew line.
            Dim item As New ConfiguracaoCertificadoProfijFolha1()

            ' The key is set explicitly because the row is not loaded; it selects which row the
            ' update writes.
            item.Pk_ConfiguracaoCertificadoProfijFolha1 = varPk_ConfiguracaoCertificadoProfijFolha1

            ' As in Insert, each Decimal argument is stored as given. There is no way to pass
            ' null, so this method leaves no layout column of the row null.
            item.NomeDiplomadoX = varNomeDiplomadoX

            item.NomeDiplomadoY = varNomeDiplomadoY

            item.ConcelhoDiplomadoX = varConcelhoDiplomadoX

            item.ConcelhoDiplomadoY = varConcelhoDiplomadoY

            item.DataNascimentoDiplomadoX = varDataNascimentoDiplomadoX

            item.DataNascimentoDiplomadoY = varDataNascimentoDiplomadoY

            item.NumeroCCX = varNumeroCCX

            item.NumeroCCY = varNumeroCCY

            item.LocalCCX = varLocalCCX

            item.LocalCCY = varLocalCCY

            item.DataCCX = varDataCCX

            item.DataCCY = varDataCCY

            item.EscolaX = varEscolaX

            item.EscolaY = varEscolaY

            item.ProfissaoX = varProfissaoX

            item.ProfissaoY = varProfissaoY

            item.TipoX = varTipoX

            item.TipoY = varTipoY

            item.NivelX = varNivelX

            item.NivelY = varNivelY

            item.PortariaX = varPortariaX

            item.PortariaY = varPortariaY

            ' The numbered positions follow, again in index order 23 to 51.
            item.Posicao1 = varPosicao1

            item.Posicao2 = varPosicao2

            item.Posicao3 = varPosicao3

            item.Posicao4 = varPosicao4

            item.Posicao5 = varPosicao5

            item.Posicao6 = varPosicao6

            item.Posicao7 = varPosicao7

            item.Posicao8 = varPosicao8

            item.Posicao9 = varPosicao9

            item.Posicao10 = varPosicao10

            item.Posicao11 = varPosicao11

            item.Posicao12 = varPosicao12

            item.Posicao13 = varPosicao13

            item.Posicao14 = varPosicao14

            item.Posicao15 = varPosicao15

            item.Posicao16 = varPosicao16

            item.Posicao17 = varPosicao17

            item.Posicao18 = varPosicao18

            item.Posicao19 = varPosicao19

            item.Posicao20 = varPosicao20

            item.Posicao21 = varPosicao21

            item.Posicao22 = varPosicao22

            item.Posicao23 = varPosicao23

            item.Posicao24 = varPosicao24

            item.Posicao25 = varPosicao25

            item.Posicao26 = varPosicao26

            item.Posicao27 = varPosicao27

            item.Posicao28 = varPosicao28

            item.Posicao29 = varPosicao29

            ' The Y-only positions at indexes 52 to 54 are written like the others.
            item.PosicaoDominioFormacaoY = varPosicaoDominioFormacaoY

            item.PosicaoClassicacaoY = varPosicaoClassicacaoY

            item.PosicaoDuracaoY = varPosicaoDuracaoY

            ' CreatedOn is overwritten with the argument. Keeping the original creation time
            ' requires passing it back in.
            item.CreatedOn = varCreatedOn

            ' CreatedBy is replaced too. Passing Nothing leaves it null.
            item.CreatedBy = varCreatedBy

            ' ModifiedOn is taken from the argument, not from the clock.
            item.ModifiedOn = varModifiedOn

            ' ModifiedBy is replaced with the argument as given.
            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew makes Save update the row with this key instead of inserting a new
            ' one. Without this line, each call would add a new row.
            item.IsNew = False

            ' User name selection is the same as in Insert.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                ' Same request-user name as in Insert.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Same fallback to the thread principal as in Insert.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Each property below returns a column by fixed position. The positions must match the
        ''' order of the Add calls in GetTableSchema, from 0 for the key up to 58 for ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ConfiguracaoCertificadoProfijFolha1Column() As TableSchema.TableColumn
            Get
                ' Goes through Schema, so it works before any instance exists. Index 0 is the
                ' first Add in GetTableSchema, the key.
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property NomeDiplomadoXColumn() As TableSchema.TableColumn
            Get
                ' Index 1, the second Add: NomeDiplomadoX.
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property NomeDiplomadoYColumn() As TableSchema.TableColumn
            Get
                ' Index 2: NomeDiplomadoY.
                Return Schema.Columns(2)
            End Get
        End Property
        Public Shared ReadOnly Property ConcelhoDiplomadoXColumn() As TableSchema.TableColumn
            Get
                ' Index 3: ConcelhoDiplomadoX.
                Return Schema.Columns(3)
            End Get
        End Property
        Public Shared ReadOnly Property ConcelhoDiplomadoYColumn() As TableSchema.TableColumn
            Get
                ' Index 4: ConcelhoDiplomadoY.
                Return Schema.Columns(4)
            End Get
        End Property
        Public Shared ReadOnly Property DataNascimentoDiplomadoXColumn() As TableSchema.TableColumn
            Get
                ' Index 5: DataNascimentoDiplomadoX.
                Return Schema.Columns(5)
            End Get
        End Property
        Public Shared ReadOnly Property DataNascimentoDiplomadoYColumn() As TableSchema.TableColumn
            Get
                ' Index 6: DataNascimentoDiplomadoY.
                Return Schema.Columns(6)
            End Get
        End Property
        Public Shared ReadOnly Property NumeroCCXColumn() As TableSchema.TableColumn
            Get
                ' Index 7: NumeroCCX.
                Return Schema.Columns(7)
            End Get
        End Property
        Public Shared ReadOnly Property NumeroCCYColumn() As TableSchema.TableColumn
            Get
                ' Index 8: NumeroCCY.
                Return Schema.Columns(8)
            End Get
        End Property
        Public Shared ReadOnly Property LocalCCXColumn() As TableSchema.TableColumn
            Get
                ' Index 9: LocalCCX.
                Return Schema.Columns(9)
            End Get
        End Property
        Public Shared ReadOnly Property LocalCCYColumn() As TableSchema.TableColumn
            Get
                ' Index 10: LocalCCY.
                Return Schema.Columns(10)
            End Get
        End Property
        Public Shared ReadOnly Property DataCCXColumn() As TableSchema.TableColumn
            Get
                ' Index 11: DataCCX.
                Return Schema.Columns(11)
            End Get
        End Property
        Public Shared ReadOnly Property DataCCYColumn() As TableSchema.TableColumn
            Get
                ' Index 12: DataCCY.
                Return Schema.Columns(12)
            End Get
        End Property
        Public Shared ReadOnly Property EscolaXColumn() As TableSchema.TableColumn
            Get
                ' Index 13: EscolaX.
                Return Schema.Columns(13)
            End Get
        End Property
        Public Shared ReadOnly Property EscolaYColumn() As TableSchema.TableColumn
            Get
                ' Index 14: EscolaY.
                Return Schema.Columns(14)
            End Get
        End Property
        Public Shared ReadOnly Property ProfissaoXColumn() As TableSchema.TableColumn
            Get
                ' Index 15: ProfissaoX.
                Return Schema.Columns(15)
            End Get
        End Property
        Public Shared ReadOnly Property ProfissaoYColumn() As TableSchema.TableColumn
            Get
                ' Index 16: ProfissaoY.
                Return Schema.Columns(16)
            End Get
        End Property
        Public Shared ReadOnly Property TipoXColumn() As TableSchema.TableColumn
            Get
                ' Index 17: TipoX.
                Return Schema.Columns(17)
            End Get
        End Property
        Public Shared ReadOnly Property TipoYColumn() As TableSchema.TableColumn
            Get
                ' Index 18: TipoY.
                Return Schema.Columns(18)
            End Get
        End Property
        Public Shared ReadOnly Property NivelXColumn() As TableSchema.TableColumn
            Get
                ' Index 19: NivelX.
                Return Schema.Columns(19)
            End Get
        End Property
        Public Shared ReadOnly Property NivelYColumn() As TableSchema.TableColumn
            Get
                ' Index 20: NivelY.
                Return Schema.Columns(20)
            End Get
        End Property
        Public Shared ReadOnly Property PortariaXColumn() As TableSchema.TableColumn
            Get
                ' Index 21: PortariaX.
                Return Schema.Columns(21)
            End Get
        End Property
        Public Shared ReadOnly Property PortariaYColumn() As TableSchema.TableColumn
            Get
                ' Index 22: PortariaY, the last paired column.
                Return Schema.Columns(22)
            End Get
        End Property
        ''' <summary>
        ''' Posicao n is at index n + 22, so this property returns index 23 for Posicao1.
        ''' </summary>
        Public Shared ReadOnly Property Posicao1Column() As TableSchema.TableColumn
            Get
                ' 1 + 22 = 23.
                Return Schema.Columns(23)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao2Column() As TableSchema.TableColumn
            Get
                ' 2 + 22 = 24.
                Return Schema.Columns(24)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao3Column() As TableSchema.TableColumn
            Get
                ' 3 + 22 = 25.
                Return Schema.Columns(25)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao4Column() As TableSchema.TableColumn
            Get
                ' 4 + 22 = 26.
                Return Schema.Columns(26)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao5Column() As TableSchema.TableColumn
            Get
                ' 5 + 22 = 27.
                Return Schema.Columns(27)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao6Column() As TableSchema.TableColumn
            Get
                ' 6 + 22 = 28.
                Return Schema.Columns(28)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao7Column() As TableSchema.TableColumn
            Get
                ' 7 + 22 = 29.
                Return Schema.Columns(29)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao8Column() As TableSchema.TableColumn
            Get
                ' 8 + 22 = 30.
                Return Schema.Columns(30)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao9Column() As TableSchema.TableColumn
            Get
                ' 9 + 22 = 31.
                Return Schema.Columns(31)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao10Column() As TableSchema.TableColumn
            Get
                ' 10 + 22 = 32.
                Return Schema.Columns(32)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao11Column() As TableSchema.TableColumn
            Get
                ' 11 + 22 = 33.
                Return Schema.Columns(33)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao12Column() As TableSchema.TableColumn
            Get
                ' 12 + 22 = 34.
                Return Schema.Columns(34)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao13Column() As TableSchema.TableColumn
            Get
                ' 13 + 22 = 35.
                Return Schema.Columns(35)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao14Column() As TableSchema.TableColumn
            Get
                ' 14 + 22 = 36.
                Return Schema.Columns(36)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao15Column() As TableSchema.TableColumn
            Get
                ' 15 + 22 = 37.
                Return Schema.Columns(37)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao16Column() As TableSchema.TableColumn
            Get
                ' 16 + 22 = 38.
                Return Schema.Columns(38)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao17Column() As TableSchema.TableColumn
            Get
                ' 17 + 22 = 39.
                Return Schema.Columns(39)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao18Column() As TableSchema.TableColumn
            Get
                ' 18 + 22 = 40.
                Return Schema.Columns(40)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao19Column() As TableSchema.TableColumn
            Get
                ' 19 + 22 = 41.
                Return Schema.Columns(41)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao20Column() As TableSchema.TableColumn
            Get
                ' 20 + 22 = 42.
                Return Schema.Columns(42)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao21Column() As TableSchema.TableColumn
            Get
                ' 21 + 22 = 43.
                Return Schema.Columns(43)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao22Column() As TableSchema.TableColumn
            Get
                ' 22 + 22 = 44.
                Return Schema.Columns(44)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao23Column() As TableSchema.TableColumn
            Get
                ' 23 + 22 = 45.
                Return Schema.Columns(45)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao24Column() As TableSchema.TableColumn
            Get
                ' 24 + 22 = 46.
                Return Schema.Columns(46)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao25Column() As TableSchema.TableColumn
            Get
                ' 25 + 22 = 47.
                Return Schema.Columns(47)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao26Column() As TableSchema.TableColumn
            Get
                ' 26 + 22 = 48.
                Return Schema.Columns(48)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao27Column() As TableSchema.TableColumn
            Get
                ' 27 + 22 = 49.
                Return Schema.Columns(49)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao28Column() As TableSchema.TableColumn
            Get
                ' 28 + 22 = 50.
                Return Schema.Columns(50)
            End Get
        End Property
        Public Shared ReadOnly Property Posicao29Column() As TableSchema.TableColumn
            Get
                ' 29 + 22 = 51, the last numbered position.
                Return Schema.Columns(51)
            End Get
        End Property
        Public Shared ReadOnly Property PosicaoDominioFormacaoYColumn() As TableSchema.TableColumn
            Get
                ' Index 52, the first Y-only position, right after Posicao29.
                Return Schema.Columns(52)
            End Get
        End Property
        Public Shared ReadOnly Property PosicaoClassicacaoYColumn() As TableSchema.TableColumn
            Get
                ' Index 53: PosicaoClassicacaoY.
                Return Schema.Columns(53)
            End Get
        End Property
        Public Shared ReadOnly Property PosicaoDuracaoYColumn() As TableSchema.TableColumn
            Get
                ' Index 54: PosicaoDuracaoY, the last layout column.
                Return Schema.Columns(54)
            End Get
        End Property
        ''' <summary>
        ''' The audit columns occupy indexes 55 to 58, after the three Y-only positions at 52 to 54.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 55: CreatedOn, the first DateTime column.
                Return Schema.Columns(55)
            End Get
        End Property
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 56: CreatedBy, the first AnsiString column.
                Return Schema.Columns(56)
            End Get
        End Property
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 57: ModifiedOn.
                Return Schema.Columns(57)
            End Get
        End Property
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 58: ModifiedBy, the highest valid index. Any larger index would be out of
                ' range for the 59-column list.
                Return Schema.Columns(58)
            End Get
        End Property
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by every getter and setter and by LoadByParam
        ''' callers. Each string must match a ColumnName set in GetTableSchema exactly.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member. This
            ''' field exists only for that and is never read.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' The member is named Pk_ but its value uses the database spelling "PK_"; the value
            ''' must keep the database spelling.
            ''' </summary>
            Public Shared Pk_ConfiguracaoCertificadoProfijFolha1 As String = "PK_ConfiguracaoCertificadoProfijFolha1"
            ''' <summary>
            ''' Used by NomeDiplomadoX and NomeDiplomadoXHasValue alike. These are Shared fields
            ''' rather than constants, so they are read at each use, and an assignment anywhere
            ''' would redirect every lookup for the column.
            ''' </summary>
            Public Shared NomeDiplomadoX As String = "NomeDiplomadoX"
            ''' <summary>
            ''' Name for index 2, used by both NomeDiplomadoY accessors.
            ''' </summary>
            Public Shared NomeDiplomadoY As String = "NomeDiplomadoY"
            ''' <summary>
            ''' Name for index 3.
            ''' </summary>
            Public Shared ConcelhoDiplomadoX As String = "ConcelhoDiplomadoX"
            ''' <summary>
            ''' Name for index 4.
            ''' </summary>
            Public Shared ConcelhoDiplomadoY As String = "ConcelhoDiplomadoY"
            ''' <summary>
            ''' Name for index 5.
            ''' </summary>
            Public Shared DataNascimentoDiplomadoX As String = "DataNascimentoDiplomadoX"
            ''' <summary>
            ''' Name for index 6.
            ''' </summary>
            Public Shared DataNascimentoDiplomadoY As String = "DataNascimentoDiplomadoY"
            ''' <summary>
            ''' Name for index 7.
            ''' </summary>
            Public Shared NumeroCCX As String = "NumeroCCX"
            ''' <summary>
            ''' Name for index 8.
            ''' </summary>
            Public Shared NumeroCCY As String = "NumeroCCY"
            ''' <summary>
            ''' Name for index 9.
            ''' </summary>
            Public Shared LocalCCX As String = "LocalCCX"
            ''' <summary>
            ''' Name for index 10.
            ''' </summary>
            Public Shared LocalCCY As String = "LocalCCY"
            ''' <summary>
            ''' Name for index 11.
            ''' </summary>
            Public Shared DataCCX As String = "DataCCX"
            ''' <summary>
            ''' Name for index 12.
            ''' </summary>
            Public Shared DataCCY As String = "DataCCY"
            ''' <summary>
            ''' Name for index 13.
            ''' </summary>
            Public Shared EscolaX As String = "EscolaX"
            ''' <summary>
            ''' Name for index 14.
            ''' </summary>
            Public Shared EscolaY As String = "EscolaY"
            ''' <summary>
            ''' Name for index 15.
            ''' </summary>
            Public Shared ProfissaoX As String = "ProfissaoX"
            ''' <summary>
            ''' Name for index 16.
            ''' </summary>
            Public Shared ProfissaoY As String = "ProfissaoY"
            ''' <summary>
            ''' Name for index 17.
            ''' </summary>
            Public Shared TipoX As String = "TipoX"
            ''' <summary>
            ''' Name for index 18.
            ''' </summary>
            Public Shared TipoY As String = "TipoY"
            ''' <summary>
            ''' Name for index 19.
            ''' </summary>
            Public Shared NivelX As String = "NivelX"
            ''' <summary>
            ''' Name for index 20.
            ''' </summary>
            Public Shared NivelY As String = "NivelY"
            ''' <summary>
            ''' Name for index 21.
            ''' </summary>
            Public Shared PortariaX As String = "PortariaX"
            ''' <summary>
            ''' Name for index 22, closing the paired columns.
            ''' </summary>
            Public Shared PortariaY As String = "PortariaY"
            ''' <summary>
            ''' Name for index 23, the first numbered position.
            ''' </summary>
            Public Shared Posicao1 As String = "Posicao1"
            ''' <summary>
            ''' Name for index 24.
            ''' </summary>
            Public Shared Posicao2 As String = "Posicao2"
            ''' <summary>
            ''' Name for index 25.
            ''' </summary>
            Public Shared Posicao3 As String = "Posicao3"
            ''' <summary>
            ''' Name for index 26.
            ''' </summary>
            Public Shared Posicao4 As String = "Posicao4"
            ''' <summary>
            ''' Name for index 27.
            ''' </summary>
            Public Shared Posicao5 As String = "Posicao5"
            ''' <summary>
            ''' Name for index 28.
            ''' </summary>
            Public Shared Posicao6 As String = "Posicao6"
            ''' <summary>
            ''' Name for index 29.
            ''' </summary>
            Public Shared Posicao7 As String = "Posicao7"
            ''' <summary>
            ''' Name for index 30.
            ''' </summary>
            Public Shared Posicao8 As String = "Posicao8"
            ''' <summary>
            ''' Name for index 31.
            ''' </summary>
            Public Shared Posicao9 As String = "Posicao9"
            ''' <summary>
            ''' Name for index 32.
            ''' </summary>
            Public Shared Posicao10 As String = "Posicao10"
            ''' <summary>
            ''' Name for index 33.
            ''' </summary>
            Public Shared Posicao11 As String = "Posicao11"
            ''' <summary>
            ''' Name for index 34.
            ''' </summary>
            Public Shared Posicao12 As String = "Posicao12"
            ''' <summary>
            ''' Name for index 35.
            ''' </summary>
            Public Shared Posicao13 As String = "Posicao13"
            ''' <summary>
            ''' Name for index 36.
            ''' </summary>
            Public Shared Posicao14 As String = "Posicao14"
            ''' <summary>
            ''' Name for index 37.
            ''' </summary>
            Public Shared Posicao15 As String = "Posicao15"
            ''' <summary>
            ''' Name for index 38.
            ''' </summary>
            Public Shared Posicao16 As String = "Posicao16"
            ''' <summary>
            ''' Name for index 39.
            ''' </summary>
            Public Shared Posicao17 As String = "Posicao17"
            ''' <summary>
            ''' Name for index 40.
            ''' </summary>
            Public Shared Posicao18 As String = "Posicao18"
            ''' <summary>
            ''' Name for index 41.
            ''' </summary>
            Public Shared Posicao19 As String = "Posicao19"
            ''' <summary>
            ''' Name for index 42.
            ''' </summary>
            Public Shared Posicao20 As String = "Posicao20"
            ''' <summary>
            ''' Name for index 43.
            ''' </summary>
            Public Shared Posicao21 As String = "Posicao21"
            ''' <summary>
            ''' Name for index 44.
            ''' </summary>
            Public Shared Posicao22 As String = "Posicao22"
            ''' <summary>
            ''' Name for index 45.
            ''' </summary>
            Public Shared Posicao23 As String = "Posicao23"
            ''' <summary>
            ''' Name for index 46.
            ''' </summary>
            Public Shared Posicao24 As String = "Posicao24"
            ''' <summary>
            ''' Name for index 47.
            ''' </summary>
            Public Shared Posicao25 As String = "Posicao25"
            ''' <summary>
            ''' Name for index 48.
            ''' </summary>
            Public Shared Posicao26 As String = "Posicao26"
            ''' <summary>
            ''' Name for index 49.
            ''' </summary>
            Public Shared Posicao27 As String = "Posicao27"
            ''' <summary>
            ''' Name for index 50.
            ''' </summary>
            Public Shared Posicao28 As String = "Posicao28"
            ''' <summary>
            ''' Name for index 51, the last numbered position.
            ''' </summary>
            Public Shared Posicao29 As String = "Posicao29"
            ''' <summary>
            ''' The spelling here must stay identical to the ColumnName in GetTableSchema, even
            ''' where it differs from ordinary usage, as in PosicaoClassicacaoY.
            ''' </summary>
            Public Shared PosicaoDominioFormacaoY As String = "PosicaoDominioFormacaoY"
            ''' <summary>
            ''' Name for index 53. Both PosicaoClassicacaoY accessors depend on this exact spelling.
            ''' </summary>
            Public Shared PosicaoClassicacaoY As String = "PosicaoClassicacaoY"
            ''' <summary>
            ''' Name for index 54.
            ''' </summary>
            Public Shared PosicaoDuracaoY As String = "PosicaoDuracaoY"
            ''' <summary>
            ''' Name for index 55, read as DateTime? by both CreatedOn accessors.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            ''' <summary>
            ''' Name for index 56, read as String by CreatedBy.
            ''' </summary>
            Public Shared CreatedBy As String = "CreatedBy"
            ''' <summary>
            ''' Name for index 57, read as DateTime? by both ModifiedOn accessors.
            ''' </summary>
            Public Shared ModifiedOn As String = "ModifiedOn"
            ''' <summary>
            ''' Name for index 58, the last column.
            ''' </summary>
            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region

    End Class

End Namespace
