Option Strict On
Option Explicit On


Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Active record for one row of C_ConficuracaoImpressaoDiploma. Each row holds an X and a Y value
''' for every text item printed on a diploma, plus a level key, a document code and audit fields.
''' All position columns are nullable, and every nullable numeric or date property is paired with a
''' HasValue property so callers can tell a stored zero from a missing value.
''' </summary>
<Serializable()> _
    Public Class ConficuracaoImpressaoDiploma
        Inherits ActiveRecord(Of ConficuracaoImpressaoDiploma)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Constructor for a fresh row. Insert and Update both start from it. It builds the schema,
        ''' applies SetDefaults and marks the object new, so a later Save inserts unless IsNew is
        ''' cleared.
        ''' </summary>
        Public Sub New()
            ' The schema must exist before defaults or column values are touched, because both
            ' work through the column collection built in GetTableSchema.
            SetSQLProps()
            ' Runs after SetSQLProps has built the column list and before MarkNew, so a fresh
            ' object carries whatever SetDefaults assigns. The Boolean constructor given False
            ' skips this step and starts with every column unset.
            InitSetDefaults()
            ' Marked new last, so the defaults just applied belong to an unsaved row and a later
            ' Save inserts. Update depends on undoing exactly this flag by setting IsNew to False
            ' before it saves.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one applies no defaults when
        ''' useDatabaseDefaults is False. The object is only marked new, and every column starts
        ''' unset.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' This is the first step in every constructor. ForceDefaults works through the column
            ' list, so it cannot run before the schema exists.
            SetSQLProps()
            ' The Boolean chooses between ForceDefaults and no default step at all. SetDefaults is
            ' not called on either branch, and that is what sets this constructor apart from the
            ' parameterless one.
            If useDatabaseDefaults Then
                ' ForceDefaults runs only on request, so the two "new" constructors can start a
                ' row with different initial column values.
                ForceDefaults()
            End If
            ' Reached on both branches, so a Save on this object inserts a new row whatever value
            ' useDatabaseDefaults had.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper over SetDefaults so three constructors share one defaults step.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' SetDefaults is inherited from the ActiveRecord base. Routing the parameterless, key
            ' and column-value constructors through this one wrapper keeps their default step
            ' identical.
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key. Defaults are applied first and the load then
        ''' overwrites them, so the load must stay after InitSetDefaults or loaded values would be
        ''' replaced. MarkNew is not called here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' The key column must be registered before LoadByKey can compare keyID against
            ' PK_ConficuracaoImpressaoDiploma.
            SetSQLProps()
            ' Defaults are written first so that, for a row found by key, each loaded column
            ' replaces the value set here.
            InitSetDefaults()
            ' keyID is matched against the primary key column PK_ConficuracaoImpressaoDiploma.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by any single column. columnName should be one of the strings in the Columns
        ''' structure, which hold the database column names. Property names differ in case for the
        ''' key columns, for example Pk_ versus PK_.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' The schema comes first because LoadByParam resolves columnName against the
            ' registered columns.
            SetSQLProps()
            ' Runs before LoadByParam for the same reason as in the key constructor: loaded values
            ' must be the last ones written.
            InitSetDefaults()
            ' As with the key constructor, defaults are applied before the load so loaded values
            ' win.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Entry point used by every constructor and by Schema. GetTableSchema is guarded, so
        ''' repeated calls after the first do no work.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' Shared because the table definition belongs to the class, not to one row. Instance
            ' constructors and the Shared Schema getter both reach GetTableSchema through this
            ' single call.
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Lazily builds the table definition on first use, so static helpers such as CreateQuery
        ''' and the *Column accessors work before any instance has been created.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema finishes and assigns it at the
                ' end.
                If BaseSchema Is Nothing Then
                    ' Taken only when Schema is read before any constructor has run, for example
                    ' when CreateQuery or a *Column accessor is the first member a caller touches.
                    SetSQLProps()
                End If
                ' CreateQuery and all 48 *Column accessors read the table through this return, so
                ' they share the one definition registered with the provider.
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the column list for C_ConficuracaoImpressaoDiploma and registers it with the
        ''' SubSonicProviderEnsinoBasico provider. The Add order below sets each column's index, and
        ''' the *Column accessors read columns by those fixed indices.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Runs the build only once per schema. Later constructors reuse what is already
            ' registered.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("C_ConficuracaoImpressaoDiploma", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' Starts an empty collection. Each Add appends, so the first Add is index 0 and
                ' the last is index 47.
                schema.Columns = New TableSchema.TableColumnCollection
                ' Table lives in the dbo schema. Generated SQL qualifies the table with this name.
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_ConficuracaoImpressaoDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' This string must match Columns.Pk_ConficuracaoImpressaoDiploma, which
                ' GetColumnValue and SetColumnValue use as the lookup key.
                colvarPk_ConficuracaoImpressaoDiploma.ColumnName = "PK_ConficuracaoImpressaoDiploma"
                ' Int32 matches the Integer type of the Pk_ConficuracaoImpressaoDiploma property
                ' and of the first argument of Update.
                colvarPk_ConficuracaoImpressaoDiploma.DataType = DbType.Int32
                ' Every numeric and date column in this table uses MaxLength 0. Only the three
                ' AnsiString columns carry a real length.
                colvarPk_ConficuracaoImpressaoDiploma.MaxLength = 0
                ' The database assigns this value. Insert never sets it, and Update must set it to
                ' address the row.
                colvarPk_ConficuracaoImpressaoDiploma.AutoIncrement = True
                ' The only column in the table declared not nullable. That is why its property
                ' reads a plain Integer and has no HasValue companion.
                colvarPk_ConficuracaoImpressaoDiploma.IsNullable = False
                ' Only primary key of the table. Loading by key and updating both rely on it.
                colvarPk_ConficuracaoImpressaoDiploma.IsPrimaryKey = True
                colvarPk_ConficuracaoImpressaoDiploma.IsForeignKey = False
                ' Left writable, because Update assigns the key through the property before
                ' saving.
                colvarPk_ConficuracaoImpressaoDiploma.IsReadOnly = False
                ' Index 0, read back by Pk_ConficuracaoImpressaoDiplomaColumn.
                schema.Columns.Add(colvarPk_ConficuracaoImpressaoDiploma)

                ' FK_Nivel follows the key. From this column to the last one, every column is
                ' declared nullable.
                Dim colvarFk_Nivel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The database name is FK_Nivel in upper case. The property and XML attribute use
                ' Fk_Nivel.
                colvarFk_Nivel.ColumnName = "FK_Nivel"
                ' Int32, which is why the Fk_Nivel property and the varFk_Nivel argument of Insert
                ' and Update are Integer.
                colvarFk_Nivel.DataType = DbType.Int32
                colvarFk_Nivel.MaxLength = 0
                ' Not auto-increment, so a level value comes only from the caller: the property,
                ' the HasValue seed, or the Insert and Update arguments.
                colvarFk_Nivel.AutoIncrement = False
                ' Nullable in the table, which is why the Fk_Nivel property reads through Integer?
                ' and has a HasValue companion.
                colvarFk_Nivel.IsNullable = True
                ' Not part of the key, which stays the single column at index 0.
                colvarFk_Nivel.IsPrimaryKey = False
                ' Declared as a plain column here. No relation to a level table is set up in this
                ' schema, whatever the name suggests.
                colvarFk_Nivel.IsForeignKey = False
                colvarFk_Nivel.IsReadOnly = False
                ' Index 1, read back by Fk_NivelColumn.
                schema.Columns.Add(colvarFk_Nivel)

                ' The document code is the only free text column in the table apart from the two
                ' audit names.
                Dim colvarCodigoDocumento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Must equal Columns.CodigoDocumento character for character, because the
                ' CodigoDocumento property reaches this column through that string.
                colvarCodigoDocumento.ColumnName = "CodigoDocumento"
                ' AnsiString maps to a non-Unicode character column, so characters outside the
                ' database code page may not round-trip.
                colvarCodigoDocumento.DataType = DbType.AnsiString
                ' Upper bound of 255 characters for CodigoDocumento. Longer values are not trimmed
                ' by this class.
                colvarCodigoDocumento.MaxLength = 255
                colvarCodigoDocumento.AutoIncrement = False
                ' Nullable, and the CodigoDocumento property returns a null as it is, so a string
                ' column needs no HasValue companion.
                colvarCodigoDocumento.IsNullable = True
                colvarCodigoDocumento.IsPrimaryKey = False
                colvarCodigoDocumento.IsForeignKey = False
                colvarCodigoDocumento.IsReadOnly = False
                ' Index 2, read back by CodigoDocumentoColumn.
                schema.Columns.Add(colvarCodigoDocumento)

                ' First of the position columns. X and Y pairs fill indices 3 to 42, and one more
                ' pair sits at 46 and 47, forty-two Double columns in all.
                Dim colvarPosicaoNomeAdministrativoX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoNomeAdministrativoX. The property, its HasValue
                ' flag and the index-3 accessor all depend on it.
                colvarPosicaoNomeAdministrativoX.ColumnName = "PosicaoNomeAdministrativoX"
                ' All position columns are Double and nullable. Their units are set by whatever
                ' prints the diploma, not by this class.
                colvarPosicaoNomeAdministrativoX.DataType = DbType.Double
                ' A Double has a fixed size, so no length is given here or on any later position
                ' column.
                colvarPosicaoNomeAdministrativoX.MaxLength = 0
                colvarPosicaoNomeAdministrativoX.AutoIncrement = False
                ' Being nullable is what lets PosicaoNomeAdministrativoXHasValue report False and
                ' store a null for this position.
                colvarPosicaoNomeAdministrativoX.IsNullable = True
                colvarPosicaoNomeAdministrativoX.IsPrimaryKey = False
                colvarPosicaoNomeAdministrativoX.IsForeignKey = False
                colvarPosicaoNomeAdministrativoX.IsReadOnly = False
                ' Index 3, read back by PosicaoNomeAdministrativoXColumn.
                schema.Columns.Add(colvarPosicaoNomeAdministrativoX)

                ' Y half of the administrative name position. X and Y live in two independent
                ' columns rather than one point value.
                Dim colvarPosicaoNomeAdministrativoY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Looked up through Columns.PosicaoNomeAdministrativoY by the property of the same
                ' name.
                colvarPosicaoNomeAdministrativoY.ColumnName = "PosicaoNomeAdministrativoY"
                colvarPosicaoNomeAdministrativoY.DataType = DbType.Double
                colvarPosicaoNomeAdministrativoY.MaxLength = 0
                colvarPosicaoNomeAdministrativoY.AutoIncrement = False
                ' Nullable on its own, so one half of a pair can be null while the other holds a
                ' number.
                colvarPosicaoNomeAdministrativoY.IsNullable = True
                colvarPosicaoNomeAdministrativoY.IsPrimaryKey = False
                colvarPosicaoNomeAdministrativoY.IsForeignKey = False
                colvarPosicaoNomeAdministrativoY.IsReadOnly = False
                ' Index 4, paired with index 3 as the Y of the same print position.
                schema.Columns.Add(colvarPosicaoNomeAdministrativoY)

                ' Position of the administrative role text, a separate item from the
                ' administrative name pair before it.
                Dim colvarPosicaoCargoAdministrativoX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoCargoAdministrativoX, read by the property and by
                ' the accessor at index 5.
                colvarPosicaoCargoAdministrativoX.ColumnName = "PosicaoCargoAdministrativoX"
                colvarPosicaoCargoAdministrativoX.DataType = DbType.Double
                colvarPosicaoCargoAdministrativoX.MaxLength = 0
                colvarPosicaoCargoAdministrativoX.AutoIncrement = False
                ' Nullable. When unset, the property reads 0.0 and its HasValue flag reads False.
                colvarPosicaoCargoAdministrativoX.IsNullable = True
                colvarPosicaoCargoAdministrativoX.IsPrimaryKey = False
                colvarPosicaoCargoAdministrativoX.IsForeignKey = False
                colvarPosicaoCargoAdministrativoX.IsReadOnly = False
                ' Index 5, read back by PosicaoCargoAdministrativoXColumn.
                schema.Columns.Add(colvarPosicaoCargoAdministrativoX)

                ' Y half of the administrative role position.
                Dim colvarPosicaoCargoAdministrativoY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Must stay identical to Columns.PosicaoCargoAdministrativoY, or the property
                ' would no longer find this column.
                colvarPosicaoCargoAdministrativoY.ColumnName = "PosicaoCargoAdministrativoY"
                colvarPosicaoCargoAdministrativoY.DataType = DbType.Double
                colvarPosicaoCargoAdministrativoY.MaxLength = 0
                colvarPosicaoCargoAdministrativoY.AutoIncrement = False
                colvarPosicaoCargoAdministrativoY.IsNullable = True
                colvarPosicaoCargoAdministrativoY.IsPrimaryKey = False
                colvarPosicaoCargoAdministrativoY.IsForeignKey = False
                colvarPosicaoCargoAdministrativoY.IsReadOnly = False
                ' Index 6, Y partner of index 5.
                schema.Columns.Add(colvarPosicaoCargoAdministrativoY)

                ' Position of the name of the person receiving the diploma.
                Dim colvarPosicaoNomeDiplomadoX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoNomeDiplomadoX, used by the property and read back
                ' at index 7 by the accessor.
                colvarPosicaoNomeDiplomadoX.ColumnName = "PosicaoNomeDiplomadoX"
                colvarPosicaoNomeDiplomadoX.DataType = DbType.Double
                colvarPosicaoNomeDiplomadoX.MaxLength = 0
                colvarPosicaoNomeDiplomadoX.AutoIncrement = False
                ' Nullable in the table. Insert and Update still write a number here, because
                ' their argument is a plain Double.
                colvarPosicaoNomeDiplomadoX.IsNullable = True
                colvarPosicaoNomeDiplomadoX.IsPrimaryKey = False
                colvarPosicaoNomeDiplomadoX.IsForeignKey = False
                colvarPosicaoNomeDiplomadoX.IsReadOnly = False
                ' Index 7, read back by PosicaoNomeDiplomadoXColumn.
                schema.Columns.Add(colvarPosicaoNomeDiplomadoX)

                ' Y half of the recipient name position.
                Dim colvarPosicaoNomeDiplomadoY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoNomeDiplomadoY.
                colvarPosicaoNomeDiplomadoY.ColumnName = "PosicaoNomeDiplomadoY"
                colvarPosicaoNomeDiplomadoY.DataType = DbType.Double
                colvarPosicaoNomeDiplomadoY.MaxLength = 0
                colvarPosicaoNomeDiplomadoY.AutoIncrement = False
                colvarPosicaoNomeDiplomadoY.IsNullable = True
                colvarPosicaoNomeDiplomadoY.IsPrimaryKey = False
                colvarPosicaoNomeDiplomadoY.IsForeignKey = False
                colvarPosicaoNomeDiplomadoY.IsReadOnly = False
                ' Index 8, Y partner of index 7.
                schema.Columns.Add(colvarPosicaoNomeDiplomadoY)

                ' First of the naturality columns: one Feguesia pair here, then two Concelho
                ' pairs, six columns for the birthplace text.
                Dim colvarPosicaoNaturalidadeFeguesiaDiplomadoX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Keeps the Feguesia spelling used by the table. The Columns entry and the
                ' property repeat it exactly.
                colvarPosicaoNaturalidadeFeguesiaDiplomadoX.ColumnName = "PosicaoNaturalidadeFeguesiaDiplomadoX"
                colvarPosicaoNaturalidadeFeguesiaDiplomadoX.DataType = DbType.Double
                colvarPosicaoNaturalidadeFeguesiaDiplomadoX.MaxLength = 0
                colvarPosicaoNaturalidadeFeguesiaDiplomadoX.AutoIncrement = False
                colvarPosicaoNaturalidadeFeguesiaDiplomadoX.IsNullable = True
                colvarPosicaoNaturalidadeFeguesiaDiplomadoX.IsPrimaryKey = False
                colvarPosicaoNaturalidadeFeguesiaDiplomadoX.IsForeignKey = False
                colvarPosicaoNaturalidadeFeguesiaDiplomadoX.IsReadOnly = False
                ' Index 9. The column name is spelled Feguesia, and property, attribute and
                ' Columns entry all use that spelling.
                schema.Columns.Add(colvarPosicaoNaturalidadeFeguesiaDiplomadoX)

                ' Y half of the Feguesia position.
                Dim colvarPosicaoNaturalidadeFeguesiaDiplomadoY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same spelling as the X column above, for the same reason.
                colvarPosicaoNaturalidadeFeguesiaDiplomadoY.ColumnName = "PosicaoNaturalidadeFeguesiaDiplomadoY"
                colvarPosicaoNaturalidadeFeguesiaDiplomadoY.DataType = DbType.Double
                colvarPosicaoNaturalidadeFeguesiaDiplomadoY.MaxLength = 0
                colvarPosicaoNaturalidadeFeguesiaDiplomadoY.AutoIncrement = False
                colvarPosicaoNaturalidadeFeguesiaDiplomadoY.IsNullable = True
                colvarPosicaoNaturalidadeFeguesiaDiplomadoY.IsPrimaryKey = False
                colvarPosicaoNaturalidadeFeguesiaDiplomadoY.IsForeignKey = False
                colvarPosicaoNaturalidadeFeguesiaDiplomadoY.IsReadOnly = False
                ' Index 10, Y partner of index 9.
                schema.Columns.Add(colvarPosicaoNaturalidadeFeguesiaDiplomadoY)

                ' Concelho Parte1 X. With Parte2, the Concelho item takes four columns.
                Dim colvarPosicaoNaturalidadeConcelhoDiplomadoParte1X As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1X.
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1X.ColumnName = "PosicaoNaturalidadeConcelhoDiplomadoParte1X"
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1X.DataType = DbType.Double
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1X.MaxLength = 0
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1X.AutoIncrement = False
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1X.IsNullable = True
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1X.IsPrimaryKey = False
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1X.IsForeignKey = False
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1X.IsReadOnly = False
                ' Index 11. The Concelho position is split into Parte1 and Parte2, each with its
                ' own X and Y.
                schema.Columns.Add(colvarPosicaoNaturalidadeConcelhoDiplomadoParte1X)

                ' Y half of Concelho Parte1.
                Dim colvarPosicaoNaturalidadeConcelhoDiplomadoParte1Y As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1Y.
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1Y.ColumnName = "PosicaoNaturalidadeConcelhoDiplomadoParte1Y"
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1Y.DataType = DbType.Double
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1Y.MaxLength = 0
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1Y.AutoIncrement = False
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1Y.IsNullable = True
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1Y.IsPrimaryKey = False
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1Y.IsForeignKey = False
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte1Y.IsReadOnly = False
                ' Index 12, Y of Parte1.
                schema.Columns.Add(colvarPosicaoNaturalidadeConcelhoDiplomadoParte1Y)

                ' Concelho Parte2 X. Nothing in the schema ties it to Parte1, so the two parts can
                ' hold unrelated coordinates.
                Dim colvarPosicaoNaturalidadeConcelhoDiplomadoParte2X As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2X.
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2X.ColumnName = "PosicaoNaturalidadeConcelhoDiplomadoParte2X"
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2X.DataType = DbType.Double
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2X.MaxLength = 0
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2X.AutoIncrement = False
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2X.IsNullable = True
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2X.IsPrimaryKey = False
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2X.IsForeignKey = False
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2X.IsReadOnly = False
                ' Index 13, X of Parte2.
                schema.Columns.Add(colvarPosicaoNaturalidadeConcelhoDiplomadoParte2X)

                ' Y half of Concelho Parte2, closing the four Concelho columns.
                Dim colvarPosicaoNaturalidadeConcelhoDiplomadoParte2Y As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2Y.
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2Y.ColumnName = "PosicaoNaturalidadeConcelhoDiplomadoParte2Y"
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2Y.DataType = DbType.Double
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2Y.MaxLength = 0
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2Y.AutoIncrement = False
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2Y.IsNullable = True
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2Y.IsPrimaryKey = False
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2Y.IsForeignKey = False
                colvarPosicaoNaturalidadeConcelhoDiplomadoParte2Y.IsReadOnly = False
                ' Index 14, Y of Parte2.
                schema.Columns.Add(colvarPosicaoNaturalidadeConcelhoDiplomadoParte2Y)

                ' Birth date position: one X and Y pair for the whole date, not the day, month and
                ' year split used by the two later dates.
                Dim colvarPosicaoDataNascimentoDiplomadoX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoDataNascimentoDiplomadoX.
                colvarPosicaoDataNascimentoDiplomadoX.ColumnName = "PosicaoDataNascimentoDiplomadoX"
                colvarPosicaoDataNascimentoDiplomadoX.DataType = DbType.Double
                colvarPosicaoDataNascimentoDiplomadoX.MaxLength = 0
                colvarPosicaoDataNascimentoDiplomadoX.AutoIncrement = False
                colvarPosicaoDataNascimentoDiplomadoX.IsNullable = True
                colvarPosicaoDataNascimentoDiplomadoX.IsPrimaryKey = False
                colvarPosicaoDataNascimentoDiplomadoX.IsForeignKey = False
                colvarPosicaoDataNascimentoDiplomadoX.IsReadOnly = False
                ' Index 15, read back by PosicaoDataNascimentoDiplomadoXColumn.
                schema.Columns.Add(colvarPosicaoDataNascimentoDiplomadoX)

                ' Y half of the birth date position.
                Dim colvarPosicaoDataNascimentoDiplomadoY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoDataNascimentoDiplomadoY.
                colvarPosicaoDataNascimentoDiplomadoY.ColumnName = "PosicaoDataNascimentoDiplomadoY"
                colvarPosicaoDataNascimentoDiplomadoY.DataType = DbType.Double
                colvarPosicaoDataNascimentoDiplomadoY.MaxLength = 0
                colvarPosicaoDataNascimentoDiplomadoY.AutoIncrement = False
                colvarPosicaoDataNascimentoDiplomadoY.IsNullable = True
                colvarPosicaoDataNascimentoDiplomadoY.IsPrimaryKey = False
                colvarPosicaoDataNascimentoDiplomadoY.IsForeignKey = False
                colvarPosicaoDataNascimentoDiplomadoY.IsReadOnly = False
                ' Index 16, Y partner of index 15.
                schema.Columns.Add(colvarPosicaoDataNascimentoDiplomadoY)

                ' Filiacao1 Parte1 X. Filiacao1 takes four columns here, while Filiacao2 further
                ' down takes two.
                Dim colvarPosicaoFiliacao1DiplomadoParte1X As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoFiliacao1DiplomadoParte1X.
                colvarPosicaoFiliacao1DiplomadoParte1X.ColumnName = "PosicaoFiliacao1DiplomadoParte1X"
                colvarPosicaoFiliacao1DiplomadoParte1X.DataType = DbType.Double
                colvarPosicaoFiliacao1DiplomadoParte1X.MaxLength = 0
                colvarPosicaoFiliacao1DiplomadoParte1X.AutoIncrement = False
                colvarPosicaoFiliacao1DiplomadoParte1X.IsNullable = True
                colvarPosicaoFiliacao1DiplomadoParte1X.IsPrimaryKey = False
                colvarPosicaoFiliacao1DiplomadoParte1X.IsForeignKey = False
                colvarPosicaoFiliacao1DiplomadoParte1X.IsReadOnly = False
                ' Index 17. Filiacao1 has two parts, like Concelho, while Filiacao2 has only one
                ' position.
                schema.Columns.Add(colvarPosicaoFiliacao1DiplomadoParte1X)

                ' Y half of Filiacao1 Parte1.
                Dim colvarPosicaoFiliacao1DiplomadoParte1Y As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoFiliacao1DiplomadoParte1Y.ColumnName = "PosicaoFiliacao1DiplomadoParte1Y"
                colvarPosicaoFiliacao1DiplomadoParte1Y.DataType = DbType.Double
                colvarPosicaoFiliacao1DiplomadoParte1Y.MaxLength = 0
                colvarPosicaoFiliacao1DiplomadoParte1Y.AutoIncrement = False
                colvarPosicaoFiliacao1DiplomadoParte1Y.IsNullable = True
                colvarPosicaoFiliacao1DiplomadoParte1Y.IsPrimaryKey = False
                colvarPosicaoFiliacao1DiplomadoParte1Y.IsForeignKey = False
                colvarPosicaoFiliacao1DiplomadoParte1Y.IsReadOnly = False
                ' Index 18, Y of Filiacao1 Parte1.
                schema.Columns.Add(colvarPosicaoFiliacao1DiplomadoParte1Y)

                ' Filiacao1 Parte2 X, independent of Parte1 in the same way as the Concelho parts.
                Dim colvarPosicaoFiliacao1DiplomadoParte2X As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoFiliacao1DiplomadoParte2X.ColumnName = "PosicaoFiliacao1DiplomadoParte2X"
                colvarPosicaoFiliacao1DiplomadoParte2X.DataType = DbType.Double
                colvarPosicaoFiliacao1DiplomadoParte2X.MaxLength = 0
                colvarPosicaoFiliacao1DiplomadoParte2X.AutoIncrement = False
                colvarPosicaoFiliacao1DiplomadoParte2X.IsNullable = True
                colvarPosicaoFiliacao1DiplomadoParte2X.IsPrimaryKey = False
                colvarPosicaoFiliacao1DiplomadoParte2X.IsForeignKey = False
                colvarPosicaoFiliacao1DiplomadoParte2X.IsReadOnly = False
                ' Index 19, X of Filiacao1 Parte2.
                schema.Columns.Add(colvarPosicaoFiliacao1DiplomadoParte2X)

                ' Y half of Filiacao1 Parte2.
                Dim colvarPosicaoFiliacao1DiplomadoParte2Y As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoFiliacao1DiplomadoParte2Y.ColumnName = "PosicaoFiliacao1DiplomadoParte2Y"
                colvarPosicaoFiliacao1DiplomadoParte2Y.DataType = DbType.Double
                colvarPosicaoFiliacao1DiplomadoParte2Y.MaxLength = 0
                colvarPosicaoFiliacao1DiplomadoParte2Y.AutoIncrement = False
                colvarPosicaoFiliacao1DiplomadoParte2Y.IsNullable = True
                colvarPosicaoFiliacao1DiplomadoParte2Y.IsPrimaryKey = False
                colvarPosicaoFiliacao1DiplomadoParte2Y.IsForeignKey = False
                colvarPosicaoFiliacao1DiplomadoParte2Y.IsReadOnly = False
                ' Index 20, Y of Filiacao1 Parte2.
                schema.Columns.Add(colvarPosicaoFiliacao1DiplomadoParte2Y)

                ' Filiacao2 X, a single position with no Parte split.
                Dim colvarPosicaoFiliacao2DiplomadoX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoFiliacao2DiplomadoX.ColumnName = "PosicaoFiliacao2DiplomadoX"
                colvarPosicaoFiliacao2DiplomadoX.DataType = DbType.Double
                colvarPosicaoFiliacao2DiplomadoX.MaxLength = 0
                colvarPosicaoFiliacao2DiplomadoX.AutoIncrement = False
                colvarPosicaoFiliacao2DiplomadoX.IsNullable = True
                colvarPosicaoFiliacao2DiplomadoX.IsPrimaryKey = False
                colvarPosicaoFiliacao2DiplomadoX.IsForeignKey = False
                colvarPosicaoFiliacao2DiplomadoX.IsReadOnly = False
                ' Index 21, single X for Filiacao2.
                schema.Columns.Add(colvarPosicaoFiliacao2DiplomadoX)

                ' Y half of the Filiacao2 position.
                Dim colvarPosicaoFiliacao2DiplomadoY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoFiliacao2DiplomadoY.ColumnName = "PosicaoFiliacao2DiplomadoY"
                colvarPosicaoFiliacao2DiplomadoY.DataType = DbType.Double
                colvarPosicaoFiliacao2DiplomadoY.MaxLength = 0
                colvarPosicaoFiliacao2DiplomadoY.AutoIncrement = False
                colvarPosicaoFiliacao2DiplomadoY.IsNullable = True
                colvarPosicaoFiliacao2DiplomadoY.IsPrimaryKey = False
                colvarPosicaoFiliacao2DiplomadoY.IsForeignKey = False
                colvarPosicaoFiliacao2DiplomadoY.IsReadOnly = False
                ' Index 22, single Y for Filiacao2.
                schema.Columns.Add(colvarPosicaoFiliacao2DiplomadoY)

                ' Conclusion day X, first of six conclusion-date columns kept in day, month, year
                ' order.
                Dim colvarPosicaoDataDeConclusaoDiaX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoDataDeConclusaoDiaX.
                colvarPosicaoDataDeConclusaoDiaX.ColumnName = "PosicaoDataDeConclusaoDiaX"
                colvarPosicaoDataDeConclusaoDiaX.DataType = DbType.Double
                colvarPosicaoDataDeConclusaoDiaX.MaxLength = 0
                colvarPosicaoDataDeConclusaoDiaX.AutoIncrement = False
                colvarPosicaoDataDeConclusaoDiaX.IsNullable = True
                colvarPosicaoDataDeConclusaoDiaX.IsPrimaryKey = False
                colvarPosicaoDataDeConclusaoDiaX.IsForeignKey = False
                colvarPosicaoDataDeConclusaoDiaX.IsReadOnly = False
                ' Index 23. The conclusion date is placed as three separate items (day, month and
                ' year), each with its own X and Y.
                schema.Columns.Add(colvarPosicaoDataDeConclusaoDiaX)

                ' Y half of the conclusion day position.
                Dim colvarPosicaoDataDeConclusaoDiaY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoDataDeConclusaoDiaY.ColumnName = "PosicaoDataDeConclusaoDiaY"
                colvarPosicaoDataDeConclusaoDiaY.DataType = DbType.Double
                colvarPosicaoDataDeConclusaoDiaY.MaxLength = 0
                colvarPosicaoDataDeConclusaoDiaY.AutoIncrement = False
                colvarPosicaoDataDeConclusaoDiaY.IsNullable = True
                colvarPosicaoDataDeConclusaoDiaY.IsPrimaryKey = False
                colvarPosicaoDataDeConclusaoDiaY.IsForeignKey = False
                colvarPosicaoDataDeConclusaoDiaY.IsReadOnly = False
                ' Index 24, Y of the conclusion day.
                schema.Columns.Add(colvarPosicaoDataDeConclusaoDiaY)

                ' Conclusion month X, the middle pair of the three.
                Dim colvarPosicaoDataDeConclusaoMesX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoDataDeConclusaoMesX.ColumnName = "PosicaoDataDeConclusaoMesX"
                colvarPosicaoDataDeConclusaoMesX.DataType = DbType.Double
                colvarPosicaoDataDeConclusaoMesX.MaxLength = 0
                colvarPosicaoDataDeConclusaoMesX.AutoIncrement = False
                colvarPosicaoDataDeConclusaoMesX.IsNullable = True
                colvarPosicaoDataDeConclusaoMesX.IsPrimaryKey = False
                colvarPosicaoDataDeConclusaoMesX.IsForeignKey = False
                colvarPosicaoDataDeConclusaoMesX.IsReadOnly = False
                ' Index 25, X of the conclusion month.
                schema.Columns.Add(colvarPosicaoDataDeConclusaoMesX)

                ' Y half of the conclusion month position.
                Dim colvarPosicaoDataDeConclusaoMesY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoDataDeConclusaoMesY.ColumnName = "PosicaoDataDeConclusaoMesY"
                colvarPosicaoDataDeConclusaoMesY.DataType = DbType.Double
                colvarPosicaoDataDeConclusaoMesY.MaxLength = 0
                colvarPosicaoDataDeConclusaoMesY.AutoIncrement = False
                colvarPosicaoDataDeConclusaoMesY.IsNullable = True
                colvarPosicaoDataDeConclusaoMesY.IsPrimaryKey = False
                colvarPosicaoDataDeConclusaoMesY.IsForeignKey = False
                colvarPosicaoDataDeConclusaoMesY.IsReadOnly = False
                ' Index 26, Y of the conclusion month.
                schema.Columns.Add(colvarPosicaoDataDeConclusaoMesY)

                ' Conclusion year X, the last pair of the conclusion date.
                Dim colvarPosicaoDataDeConclusaoAnoX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoDataDeConclusaoAnoX.ColumnName = "PosicaoDataDeConclusaoAnoX"
                colvarPosicaoDataDeConclusaoAnoX.DataType = DbType.Double
                colvarPosicaoDataDeConclusaoAnoX.MaxLength = 0
                colvarPosicaoDataDeConclusaoAnoX.AutoIncrement = False
                colvarPosicaoDataDeConclusaoAnoX.IsNullable = True
                colvarPosicaoDataDeConclusaoAnoX.IsPrimaryKey = False
                colvarPosicaoDataDeConclusaoAnoX.IsForeignKey = False
                colvarPosicaoDataDeConclusaoAnoX.IsReadOnly = False
                ' Index 27, X of the conclusion year.
                schema.Columns.Add(colvarPosicaoDataDeConclusaoAnoX)

                ' Y half of the conclusion year position, closing the six conclusion-date columns.
                Dim colvarPosicaoDataDeConclusaoAnoY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoDataDeConclusaoAnoY.ColumnName = "PosicaoDataDeConclusaoAnoY"
                colvarPosicaoDataDeConclusaoAnoY.DataType = DbType.Double
                colvarPosicaoDataDeConclusaoAnoY.MaxLength = 0
                colvarPosicaoDataDeConclusaoAnoY.AutoIncrement = False
                colvarPosicaoDataDeConclusaoAnoY.IsNullable = True
                colvarPosicaoDataDeConclusaoAnoY.IsPrimaryKey = False
                colvarPosicaoDataDeConclusaoAnoY.IsForeignKey = False
                colvarPosicaoDataDeConclusaoAnoY.IsReadOnly = False
                ' Index 28, Y of the conclusion year.
                schema.Columns.Add(colvarPosicaoDataDeConclusaoAnoY)

                ' Livro position X, first of the two pairs that follow the conclusion date.
                Dim colvarPosicaoLivroX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoLivroX.
                colvarPosicaoLivroX.ColumnName = "PosicaoLivroX"
                colvarPosicaoLivroX.DataType = DbType.Double
                colvarPosicaoLivroX.MaxLength = 0
                colvarPosicaoLivroX.AutoIncrement = False
                colvarPosicaoLivroX.IsNullable = True
                colvarPosicaoLivroX.IsPrimaryKey = False
                colvarPosicaoLivroX.IsForeignKey = False
                colvarPosicaoLivroX.IsReadOnly = False
                ' Index 29, read back by PosicaoLivroXColumn.
                schema.Columns.Add(colvarPosicaoLivroX)

                ' Y half of the Livro position.
                Dim colvarPosicaoLivroY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoLivroY.ColumnName = "PosicaoLivroY"
                colvarPosicaoLivroY.DataType = DbType.Double
                colvarPosicaoLivroY.MaxLength = 0
                colvarPosicaoLivroY.AutoIncrement = False
                colvarPosicaoLivroY.IsNullable = True
                colvarPosicaoLivroY.IsPrimaryKey = False
                colvarPosicaoLivroY.IsForeignKey = False
                colvarPosicaoLivroY.IsReadOnly = False
                ' Index 30, Y partner of index 29.
                schema.Columns.Add(colvarPosicaoLivroY)

                ' Folha position X, listed right after Livro.
                Dim colvarPosicaoFolhaX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoFolhaX.ColumnName = "PosicaoFolhaX"
                colvarPosicaoFolhaX.DataType = DbType.Double
                colvarPosicaoFolhaX.MaxLength = 0
                colvarPosicaoFolhaX.AutoIncrement = False
                colvarPosicaoFolhaX.IsNullable = True
                colvarPosicaoFolhaX.IsPrimaryKey = False
                colvarPosicaoFolhaX.IsForeignKey = False
                colvarPosicaoFolhaX.IsReadOnly = False
                ' Index 31, read back by PosicaoFolhaXColumn.
                schema.Columns.Add(colvarPosicaoFolhaX)

                ' Y half of the Folha position.
                Dim colvarPosicaoFolhaY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoFolhaY.ColumnName = "PosicaoFolhaY"
                colvarPosicaoFolhaY.DataType = DbType.Double
                colvarPosicaoFolhaY.MaxLength = 0
                colvarPosicaoFolhaY.AutoIncrement = False
                colvarPosicaoFolhaY.IsNullable = True
                colvarPosicaoFolhaY.IsPrimaryKey = False
                colvarPosicaoFolhaY.IsForeignKey = False
                colvarPosicaoFolhaY.IsReadOnly = False
                ' Index 32, Y partner of index 31.
                schema.Columns.Add(colvarPosicaoFolhaY)

                ' Locality position X.
                Dim colvarPosicaoLocalidadeDiplomaX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoLocalidadeDiplomaX.ColumnName = "PosicaoLocalidadeDiplomaX"
                colvarPosicaoLocalidadeDiplomaX.DataType = DbType.Double
                colvarPosicaoLocalidadeDiplomaX.MaxLength = 0
                colvarPosicaoLocalidadeDiplomaX.AutoIncrement = False
                colvarPosicaoLocalidadeDiplomaX.IsNullable = True
                colvarPosicaoLocalidadeDiplomaX.IsPrimaryKey = False
                colvarPosicaoLocalidadeDiplomaX.IsForeignKey = False
                colvarPosicaoLocalidadeDiplomaX.IsReadOnly = False
                ' Index 33, read back by PosicaoLocalidadeDiplomaXColumn.
                schema.Columns.Add(colvarPosicaoLocalidadeDiplomaX)

                ' Y half of the locality position.
                Dim colvarPosicaoLocalidadeDiplomaY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoLocalidadeDiplomaY.ColumnName = "PosicaoLocalidadeDiplomaY"
                colvarPosicaoLocalidadeDiplomaY.DataType = DbType.Double
                colvarPosicaoLocalidadeDiplomaY.MaxLength = 0
                colvarPosicaoLocalidadeDiplomaY.AutoIncrement = False
                colvarPosicaoLocalidadeDiplomaY.IsNullable = True
                colvarPosicaoLocalidadeDiplomaY.IsPrimaryKey = False
                colvarPosicaoLocalidadeDiplomaY.IsForeignKey = False
                colvarPosicaoLocalidadeDiplomaY.IsReadOnly = False
                ' Index 34, Y partner of index 33.
                schema.Columns.Add(colvarPosicaoLocalidadeDiplomaY)

                ' Diploma date day X. This date repeats the conclusion date's day, month and year
                ' layout in its own six columns.
                Dim colvarPosicaoDiaDataDiplomaX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoDiaDataDiplomaX.ColumnName = "PosicaoDiaDataDiplomaX"
                colvarPosicaoDiaDataDiplomaX.DataType = DbType.Double
                colvarPosicaoDiaDataDiplomaX.MaxLength = 0
                colvarPosicaoDiaDataDiplomaX.AutoIncrement = False
                colvarPosicaoDiaDataDiplomaX.IsNullable = True
                colvarPosicaoDiaDataDiplomaX.IsPrimaryKey = False
                colvarPosicaoDiaDataDiplomaX.IsForeignKey = False
                colvarPosicaoDiaDataDiplomaX.IsReadOnly = False
                ' Index 35. The diploma date is also split into day, month and year positions,
                ' separate from the conclusion date at indices 23 to 28.
                schema.Columns.Add(colvarPosicaoDiaDataDiplomaX)

                ' Y half of the diploma day position.
                Dim colvarPosicaoDiaDataDiplomaY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoDiaDataDiplomaY.ColumnName = "PosicaoDiaDataDiplomaY"
                colvarPosicaoDiaDataDiplomaY.DataType = DbType.Double
                colvarPosicaoDiaDataDiplomaY.MaxLength = 0
                colvarPosicaoDiaDataDiplomaY.AutoIncrement = False
                colvarPosicaoDiaDataDiplomaY.IsNullable = True
                colvarPosicaoDiaDataDiplomaY.IsPrimaryKey = False
                colvarPosicaoDiaDataDiplomaY.IsForeignKey = False
                colvarPosicaoDiaDataDiplomaY.IsReadOnly = False
                ' Index 36, Y of the diploma day.
                schema.Columns.Add(colvarPosicaoDiaDataDiplomaY)

                ' Diploma month X.
                Dim colvarPosicaoMesDataDiplomaX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoMesDataDiplomaX.ColumnName = "PosicaoMesDataDiplomaX"
                colvarPosicaoMesDataDiplomaX.DataType = DbType.Double
                colvarPosicaoMesDataDiplomaX.MaxLength = 0
                colvarPosicaoMesDataDiplomaX.AutoIncrement = False
                colvarPosicaoMesDataDiplomaX.IsNullable = True
                colvarPosicaoMesDataDiplomaX.IsPrimaryKey = False
                colvarPosicaoMesDataDiplomaX.IsForeignKey = False
                colvarPosicaoMesDataDiplomaX.IsReadOnly = False
                ' Index 37, X of the diploma month.
                schema.Columns.Add(colvarPosicaoMesDataDiplomaX)

                ' Y half of the diploma month position.
                Dim colvarPosicaoMesDataDiplomaY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoMesDataDiplomaY.ColumnName = "PosicaoMesDataDiplomaY"
                colvarPosicaoMesDataDiplomaY.DataType = DbType.Double
                colvarPosicaoMesDataDiplomaY.MaxLength = 0
                colvarPosicaoMesDataDiplomaY.AutoIncrement = False
                colvarPosicaoMesDataDiplomaY.IsNullable = True
                colvarPosicaoMesDataDiplomaY.IsPrimaryKey = False
                colvarPosicaoMesDataDiplomaY.IsForeignKey = False
                colvarPosicaoMesDataDiplomaY.IsReadOnly = False
                ' Index 38, Y of the diploma month.
                schema.Columns.Add(colvarPosicaoMesDataDiplomaY)

                ' Diploma year X.
                Dim colvarPosicaoAnoDataDiplomaX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoAnoDataDiplomaX.ColumnName = "PosicaoAnoDataDiplomaX"
                colvarPosicaoAnoDataDiplomaX.DataType = DbType.Double
                colvarPosicaoAnoDataDiplomaX.MaxLength = 0
                colvarPosicaoAnoDataDiplomaX.AutoIncrement = False
                colvarPosicaoAnoDataDiplomaX.IsNullable = True
                colvarPosicaoAnoDataDiplomaX.IsPrimaryKey = False
                colvarPosicaoAnoDataDiplomaX.IsForeignKey = False
                colvarPosicaoAnoDataDiplomaX.IsReadOnly = False
                ' Index 39, X of the diploma year.
                schema.Columns.Add(colvarPosicaoAnoDataDiplomaX)

                ' Y half of the diploma year position, closing the six diploma-date columns.
                Dim colvarPosicaoAnoDataDiplomaY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoAnoDataDiplomaY.ColumnName = "PosicaoAnoDataDiplomaY"
                colvarPosicaoAnoDataDiplomaY.DataType = DbType.Double
                colvarPosicaoAnoDataDiplomaY.MaxLength = 0
                colvarPosicaoAnoDataDiplomaY.AutoIncrement = False
                colvarPosicaoAnoDataDiplomaY.IsNullable = True
                colvarPosicaoAnoDataDiplomaY.IsPrimaryKey = False
                colvarPosicaoAnoDataDiplomaY.IsForeignKey = False
                colvarPosicaoAnoDataDiplomaY.IsReadOnly = False
                ' Index 40, Y of the diploma year.
                schema.Columns.Add(colvarPosicaoAnoDataDiplomaY)

                ' Certifying role position X, the last position column before the audit block.
                Dim colvarPosicaoCargoCertificadorDiplomaX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoCargoCertificadorDiplomaX.ColumnName = "PosicaoCargoCertificadorDiplomaX"
                colvarPosicaoCargoCertificadorDiplomaX.DataType = DbType.Double
                colvarPosicaoCargoCertificadorDiplomaX.MaxLength = 0
                colvarPosicaoCargoCertificadorDiplomaX.AutoIncrement = False
                colvarPosicaoCargoCertificadorDiplomaX.IsNullable = True
                colvarPosicaoCargoCertificadorDiplomaX.IsPrimaryKey = False
                colvarPosicaoCargoCertificadorDiplomaX.IsForeignKey = False
                colvarPosicaoCargoCertificadorDiplomaX.IsReadOnly = False
                ' Index 41, read back by PosicaoCargoCertificadorDiplomaXColumn.
                schema.Columns.Add(colvarPosicaoCargoCertificadorDiplomaX)

                ' Y half of the certifying role position. It ends the first run of position
                ' columns.
                Dim colvarPosicaoCargoCertificadorDiplomaY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosicaoCargoCertificadorDiplomaY.ColumnName = "PosicaoCargoCertificadorDiplomaY"
                colvarPosicaoCargoCertificadorDiplomaY.DataType = DbType.Double
                colvarPosicaoCargoCertificadorDiplomaY.MaxLength = 0
                colvarPosicaoCargoCertificadorDiplomaY.AutoIncrement = False
                colvarPosicaoCargoCertificadorDiplomaY.IsNullable = True
                colvarPosicaoCargoCertificadorDiplomaY.IsPrimaryKey = False
                colvarPosicaoCargoCertificadorDiplomaY.IsForeignKey = False
                colvarPosicaoCargoCertificadorDiplomaY.IsReadOnly = False
                ' Index 42, Y partner of index 41.
                schema.Columns.Add(colvarPosicaoCargoCertificadorDiplomaY)

                ' First of the three audit columns, which sit between the two runs of position
                ' columns.
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.CreatedBy, the key the CreatedBy property reads and
                ' writes through.
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' AnsiString, like CodigoDocumento and ModifiedBy.
                colvarCreatedBy.DataType = DbType.AnsiString
                ' Audit user names are capped at 50 characters. The name passed to Save and the
                ' CreatedBy and ModifiedBy values must fit.
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                ' Index 43, read back by CreatedByColumn.
                schema.Columns.Add(colvarCreatedBy)

                ' ModifiedOn is the table's only date column.
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.ModifiedOn.
                colvarModifiedOn.ColumnName = "ModifiedOn"
                ' Nullable DateTime. The ModifiedOn property turns a null into 1900-01-01 rather
                ' than DateTime.MinValue.
                colvarModifiedOn.DataType = DbType.DateTime
                ' A DateTime has a fixed size, so no length is given.
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                ' Nullable. ModifiedOnHasValue relies on this to report an absent date.
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                ' Index 44, read back by ModifiedOnColumn.
                schema.Columns.Add(colvarModifiedOn)

                ' ModifiedBy, the last of the audit columns.
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                ' Same 50-character cap as CreatedBy.
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                ' Index 45, read back by ModifiedByColumn.
                schema.Columns.Add(colvarModifiedBy)

                ' The school name position sits after the audit columns. New columns must keep
                ' being appended at the end, because inserting one earlier shifts every later
                ' index the accessors use.
                Dim colvarPosicaoNomeEscolaX As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoNomeEscolaX.
                colvarPosicaoNomeEscolaX.ColumnName = "PosicaoNomeEscolaX"
                ' Double like every other position column, although it comes after the audit
                ' block.
                colvarPosicaoNomeEscolaX.DataType = DbType.Double
                colvarPosicaoNomeEscolaX.MaxLength = 0
                colvarPosicaoNomeEscolaX.AutoIncrement = False
                ' Nullable, with the same 0.0 fallback in its property as the earlier positions.
                colvarPosicaoNomeEscolaX.IsNullable = True
                colvarPosicaoNomeEscolaX.IsPrimaryKey = False
                colvarPosicaoNomeEscolaX.IsForeignKey = False
                colvarPosicaoNomeEscolaX.IsReadOnly = False
                ' Index 46, read back by PosicaoNomeEscolaXColumn.
                schema.Columns.Add(colvarPosicaoNomeEscolaX)

                ' Y half of the school name position.
                Dim colvarPosicaoNomeEscolaY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same string as Columns.PosicaoNomeEscolaY.
                colvarPosicaoNomeEscolaY.ColumnName = "PosicaoNomeEscolaY"
                colvarPosicaoNomeEscolaY.DataType = DbType.Double
                colvarPosicaoNomeEscolaY.MaxLength = 0
                colvarPosicaoNomeEscolaY.AutoIncrement = False
                ' Nullable like its X partner, so the two halves can be cleared separately.
                colvarPosicaoNomeEscolaY.IsNullable = True
                colvarPosicaoNomeEscolaY.IsPrimaryKey = False
                colvarPosicaoNomeEscolaY.IsForeignKey = False
                colvarPosicaoNomeEscolaY.IsReadOnly = False
                ' Index 47 and the last column. The Columns collection therefore holds 48 entries.
                schema.Columns.Add(colvarPosicaoNomeEscolaY)

                ' Assigned only after every column is added, so Schema never hands out a partly
                ' built table.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_ConficuracaoImpressaoDiploma", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Returns a query bound to this table. It goes through Schema, so it also works before any
        ''' instance exists.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Goes through Schema rather than BaseSchema, so the lazy build runs if nothing else
            ' has triggered it. Each call returns a new Query, so conditions added to one do not
            ' reach another.
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' Primary key property. The column is not nullable, so there is no HasValue companion. Its
        ''' value comes from the database on insert.
        ''' </summary>
        <XmlAttribute("Pk_ConficuracaoImpressaoDiploma")> _
        Public Property Pk_ConficuracaoImpressaoDiploma() As Integer
            Get
                ' Read as a plain Integer with no null check, matching the not-nullable key
                ' column.
                Return GetColumnValue(Of Integer)(Columns.Pk_ConficuracaoImpressaoDiploma)
            End Get
            Set(ByVal value As Integer)
                ' Update assigns the target row's key through this setter. Insert does not call
                ' it.
                SetColumnValue(Columns.Pk_ConficuracaoImpressaoDiploma, value)
            End Set
        End Property

        ''' <summary>
        ''' Level key. A null column reads as 0 here, so use Fk_NivelHasValue to tell "no level"
        ''' from level 0.
        ''' </summary>
        <XmlAttribute("Fk_Nivel")> _
        Public Property Fk_Nivel() As Integer
            Get
                ' Integer? keeps null and 0 apart until the last step. A stored 4 returns 4, and a
                ' null falls to the Else branch and returns 0.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Nivel)
                If result.HasValue Then
                    Return result.Value
                Else
                    ' Nothing converted to Integer is 0. This is where a null FK_Nivel becomes 0.
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Integer)
                ' Writes the value as given. Assigning 0 stores 0, not null; clear the column
                ' through Fk_NivelHasValue = False.
                SetColumnValue(Columns.Fk_Nivel, value)
            End Set
        End Property
        ''' <summary>
        ''' Not serialised. It reports whether FK_Nivel holds a value and lets a caller clear or
        ''' seed it.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_NivelHasValue]() As Boolean
            Get
                ' True for any stored number, 0 included. Only a null column gives False.
                If GetColumnValue(Of Integer?)(Columns.Fk_Nivel).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read before branching, though only the True branch consults it.
                Dim val = GetColumnValue(Of Integer?)(Columns.Fk_Nivel)
                ' False always clears the column to null, whatever it held.
                If value = False Then
                    ' Writing Nothing makes the column null. Afterwards Fk_Nivel reads 0 and this
                    ' flag reads False.
                    SetColumnValue(Columns.Fk_Nivel, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when the column is empty. With a stored level of 3, setting
                    ' True leaves 3 untouched.
                    SetColumnValue(Columns.Fk_Nivel, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String column. Null passes through unchanged in both directions, with no default
        ''' substitution as the numeric properties have.
        ''' </summary>
        <XmlAttribute("CodigoDocumento")> _
        Public Property CodigoDocumento() As String
            Get
                ' No fallback: a null column comes back as Nothing, so callers should check the
                ' result before calling string members on it.
                Return GetColumnValue(Of String)(Columns.CodigoDocumento)
            End Get
            Set(ByVal value As String)
                ' No trimming or length check here. A value longer than the 255 characters in the
                ' schema is handed on as it is.
                SetColumnValue(Columns.CodigoDocumento, value)
            End Set
        End Property

        ''' <summary>
        ''' X of the administrative name position. A null column reads as 0.0, the same as a stored
        ''' zero; PosicaoNomeAdministrativoXHasValue tells them apart.
        ''' </summary>
        <XmlAttribute("PosicaoNomeAdministrativoX")> _
        Public Property PosicaoNomeAdministrativoX() As Double
            Get
                ' Read as Double? so a null is visible. A stored 42.5 returns 42.5, while a null
                ' reaches the Else branch.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoNomeAdministrativoX)
                ' HasValue is False only for a null. A stored 0.0 takes the first branch and
                ' returns 0.0 as a real value.
                If result.HasValue Then
                    Return result.Value
                Else
                    ' Nothing converted to Double is 0.0. Every position getter uses the same
                    ' fallback.
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' A Double cannot carry null, so this setter always stores a number. Clearing goes
                ' through the HasValue property.
                SetColumnValue(Columns.PosicaoNomeAdministrativoX, value)
            End Set
        End Property
        ''' <summary>
        ''' Companion flag for PosicaoNomeAdministrativoX. Setting it False clears the column;
        ''' setting it True writes 0 only if the column was empty.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoNomeAdministrativoXHasValue]() As Boolean
            Get
                ' True for any stored number, 0.0 included, so this flag is the only way to see
                ' that the column is null.
                If GetColumnValue(Of Double?)(Columns.PosicaoNomeAdministrativoX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Fetched before branching so the True case can check whether a number is already
                ' there.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoNomeAdministrativoX)
                ' Any False clears the column, whatever it held. For example 18.0 becomes null,
                ' and the value property then reads 0.0.
                If value = False Then
                    ' Stores Nothing so the column is written as null on save.
                    SetColumnValue(Columns.PosicaoNomeAdministrativoX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 so the column exists with a value. The getter already reported 0
                    ' before this, so only HasValue changes.
                    SetColumnValue(Columns.PosicaoNomeAdministrativoX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y partner of PosicaoNomeAdministrativoX, with the same 0.0 fallback for null.
        ''' </summary>
        <XmlAttribute("PosicaoNomeAdministrativoY")> _
        Public Property PosicaoNomeAdministrativoY() As Double
            Get
                ' Same null-to-0.0 rule as the X getter. A stored 120.0 returns 120.0, and a null
                ' returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoNomeAdministrativoY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes only the Y column. The X partner keeps its own value.
                SetColumnValue(Columns.PosicaoNomeAdministrativoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Null/zero flag for the Y of the administrative name.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoNomeAdministrativoYHasValue]() As Boolean
            Get
                ' Reports null versus a number for the Y column alone. The X flag is separate.
                If GetColumnValue(Of Double?)(Columns.PosicaoNomeAdministrativoY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read first so the True branch can leave an existing value alone.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoNomeAdministrativoY)
                If value = False Then
                    ' Clears the Y column to null regardless of its X partner.
                    SetColumnValue(Columns.PosicaoNomeAdministrativoY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Reached only for an empty column. With 75.0 stored, setting True changes
                    ' nothing.
                    SetColumnValue(Columns.PosicaoNomeAdministrativoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the administrative role (Cargo) position. A null column reads as 0.0.
        ''' </summary>
        <XmlAttribute("PosicaoCargoAdministrativoX")> _
        Public Property PosicaoCargoAdministrativoX() As Double
            Get
                ' A stored 33.0 comes back as 33.0, and a null falls through to 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoCargoAdministrativoX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' The Double argument is stored as given, 0.0 included, so this setter cannot
                ' produce a null.
                SetColumnValue(Columns.PosicaoCargoAdministrativoX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoCargoAdministrativoX. False clears it; True seeds 0 only if it is empty.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoCargoAdministrativoXHasValue]() As Boolean
            Get
                ' False only when the role X column is null.
                If GetColumnValue(Of Double?)(Columns.PosicaoCargoAdministrativoX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value is read so the True branch can tell an empty column from a
                ' filled one.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoCargoAdministrativoX)
                If value = False Then
                    SetColumnValue(Columns.PosicaoCargoAdministrativoX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty column so HasValue turns True. An existing value is
                    ' kept.
                    SetColumnValue(Columns.PosicaoCargoAdministrativoX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the administrative role position.
        ''' </summary>
        <XmlAttribute("PosicaoCargoAdministrativoY")> _
        Public Property PosicaoCargoAdministrativoY() As Double
            Get
                ' A null reads as 0.0, the same as a stored zero. Check
                ' PosicaoCargoAdministrativoYHasValue to tell them apart.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoCargoAdministrativoY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Stores the Y independently of the role's X.
                SetColumnValue(Columns.PosicaoCargoAdministrativoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoCargoAdministrativoY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoCargoAdministrativoYHasValue]() As Boolean
            Get
                ' Tells a null Y from a stored 0.0.
                If GetColumnValue(Of Double?)(Columns.PosicaoCargoAdministrativoY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read before the branch. The False path ignores it and clears regardless.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoCargoAdministrativoY)
                If value = False Then
                    ' A False here nulls the column even if it held a number such as 64.0.
                    SetColumnValue(Columns.PosicaoCargoAdministrativoY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only into an empty column.
                    SetColumnValue(Columns.PosicaoCargoAdministrativoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the name position for the person receiving the diploma. A null column reads as 0.0.
        ''' </summary>
        <XmlAttribute("PosicaoNomeDiplomadoX")> _
        Public Property PosicaoNomeDiplomadoX() As Double
            Get
                ' A stored 95.25 returns 95.25. A null returns 0.0 through the Else branch.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoNomeDiplomadoX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Always writes a number. A null can only come from the HasValue flag.
                SetColumnValue(Columns.PosicaoNomeDiplomadoX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoNomeDiplomadoX. A stored 0 and a null both read as 0 through the value
        ''' property.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoNomeDiplomadoXHasValue]() As Boolean
            Get
                ' The one check that separates an unset recipient-name X from a stored 0.0.
                If GetColumnValue(Of Double?)(Columns.PosicaoNomeDiplomadoX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read first so a True request does not overwrite an existing coordinate.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoNomeDiplomadoX)
                If value = False Then
                    ' After this, the getter reports 0.0 and HasValue reports False until a number
                    ' is written again.
                    SetColumnValue(Columns.PosicaoNomeDiplomadoX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Empty column becomes 0 and the flag becomes True. A stored 10.0 would stay
                    ' 10.0.
                    SetColumnValue(Columns.PosicaoNomeDiplomadoX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the recipient name position.
        ''' </summary>
        <XmlAttribute("PosicaoNomeDiplomadoY")> _
        Public Property PosicaoNomeDiplomadoY() As Double
            Get
                ' Null becomes 0.0 here. A stored 210.0 is returned unchanged.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoNomeDiplomadoY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' The recipient-name Y is written on its own. The X column is untouched.
                SetColumnValue(Columns.PosicaoNomeDiplomadoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoNomeDiplomadoY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoNomeDiplomadoYHasValue]() As Boolean
            Get
                ' True for any stored Y, including 0.0.
                If GetColumnValue(Of Double?)(Columns.PosicaoNomeDiplomadoY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Fetched first so the True branch only seeds an empty column.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoNomeDiplomadoY)
                If value = False Then
                    ' Clears the Y to null whatever it held.
                    SetColumnValue(Columns.PosicaoNomeDiplomadoY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Only writes when the column was null, so repeated True assignments have no
                    ' further effect.
                    SetColumnValue(Columns.PosicaoNomeDiplomadoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the Feguesia position, spelled as the column is.
        ''' </summary>
        <XmlAttribute("PosicaoNaturalidadeFeguesiaDiplomadoX")> _
        Public Property PosicaoNaturalidadeFeguesiaDiplomadoX() As Double
            Get
                ' A stored 15.0 returns 15.0. A null Feguesia X reads as 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeFeguesiaDiplomadoX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Stores the argument as given. Clearing goes through the HasValue property, not
                ' here.
                SetColumnValue(Columns.PosicaoNaturalidadeFeguesiaDiplomadoX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoNaturalidadeFeguesiaDiplomadoX.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoNaturalidadeFeguesiaDiplomadoXHasValue]() As Boolean
            Get
                ' Separates a null Feguesia X from a stored zero.
                If GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeFeguesiaDiplomadoX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value decides whether a True request seeds anything.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeFeguesiaDiplomadoX)
                If value = False Then
                    ' False clears the column even when a coordinate was stored.
                    SetColumnValue(Columns.PosicaoNaturalidadeFeguesiaDiplomadoX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only into an empty column. A stored 15.0 stays.
                    SetColumnValue(Columns.PosicaoNaturalidadeFeguesiaDiplomadoX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the Feguesia position.
        ''' </summary>
        <XmlAttribute("PosicaoNaturalidadeFeguesiaDiplomadoY")> _
        Public Property PosicaoNaturalidadeFeguesiaDiplomadoY() As Double
            Get
                ' Null reads as 0.0. A stored 140.5 comes back as 140.5.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeFeguesiaDiplomadoY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes only the Feguesia Y.
                SetColumnValue(Columns.PosicaoNaturalidadeFeguesiaDiplomadoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoNaturalidadeFeguesiaDiplomadoY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoNaturalidadeFeguesiaDiplomadoYHasValue]() As Boolean
            Get
                ' True for any stored number, False for a null.
                If GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeFeguesiaDiplomadoY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read before branching. Only the True path consults it.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeFeguesiaDiplomadoY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoNaturalidadeFeguesiaDiplomadoY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty Feguesia Y.
                    SetColumnValue(Columns.PosicaoNaturalidadeFeguesiaDiplomadoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of Concelho Parte1. Parte1 and Parte2 are independent columns; setting one does not
        ''' touch the other.
        ''' </summary>
        <XmlAttribute("PosicaoNaturalidadeConcelhoDiplomadoParte1X")> _
        Public Property PosicaoNaturalidadeConcelhoDiplomadoParte1X() As Double
            Get
                ' A stored 22.0 returns 22.0. A null returns 0.0, just as for a stored zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1X)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes Parte1 X only. Parte2 keeps its own column and value.
                SetColumnValue(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1X, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for Concelho Parte1 X.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoNaturalidadeConcelhoDiplomadoParte1XHasValue]() As Boolean
            Get
                ' False only when Parte1 X is null.
                If GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1X).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current Parte1 X is read so the True case can leave a stored value in place.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1X)
                If value = False Then
                    ' Clears Parte1 X without touching any Parte2 column.
                    SetColumnValue(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1X, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only into an empty Parte1 X.
                    SetColumnValue(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1X, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of Concelho Parte1.
        ''' </summary>
        <XmlAttribute("PosicaoNaturalidadeConcelhoDiplomadoParte1Y")> _
        Public Property PosicaoNaturalidadeConcelhoDiplomadoParte1Y() As Double
            Get
                ' Same null-to-0.0 fallback as the Parte1 X getter.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1Y)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the Parte1 Y column alone.
                SetColumnValue(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1Y, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for Concelho Parte1 Y.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoNaturalidadeConcelhoDiplomadoParte1YHasValue]() As Boolean
            Get
                ' Tells a null Parte1 Y from 0.0.
                If GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1Y).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read first so True can be a no-op on a filled column.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1Y)
                If value = False Then
                    ' Nulls Parte1 Y whatever it held.
                    SetColumnValue(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1Y, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty Parte1 Y.
                    SetColumnValue(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte1Y, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of Concelho Parte2.
        ''' </summary>
        <XmlAttribute("PosicaoNaturalidadeConcelhoDiplomadoParte2X")> _
        Public Property PosicaoNaturalidadeConcelhoDiplomadoParte2X() As Double
            Get
                ' A stored 60.0 returns 60.0. A null returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2X)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes Parte2 X only.
                SetColumnValue(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2X, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for Concelho Parte2 X.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoNaturalidadeConcelhoDiplomadoParte2XHasValue]() As Boolean
            Get
                ' False only for a null Parte2 X.
                If GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2X).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value, used by the True branch.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2X)
                If value = False Then
                    ' Clears Parte2 X, leaving Parte1 as it was.
                    SetColumnValue(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2X, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when Parte2 X was empty.
                    SetColumnValue(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2X, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of Concelho Parte2.
        ''' </summary>
        <XmlAttribute("PosicaoNaturalidadeConcelhoDiplomadoParte2Y")> _
        Public Property PosicaoNaturalidadeConcelhoDiplomadoParte2Y() As Double
            Get
                ' Null reads as 0.0. Any stored number, 0.0 included, is returned as it is.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2Y)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the Parte2 Y column.
                SetColumnValue(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2Y, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for Concelho Parte2 Y.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoNaturalidadeConcelhoDiplomadoParte2YHasValue]() As Boolean
            Get
                ' Separates a null Parte2 Y from a stored zero.
                If GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2Y).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Fetched before branching, as in every companion flag here.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2Y)
                If value = False Then
                    ' Clears Parte2 Y, the last of the four Concelho columns.
                    SetColumnValue(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2Y, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty Parte2 Y.
                    SetColumnValue(Columns.PosicaoNaturalidadeConcelhoDiplomadoParte2Y, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the birth date position. This is a single position, not split into day, month and
        ''' year like the other dates.
        ''' </summary>
        <XmlAttribute("PosicaoDataNascimentoDiplomadoX")> _
        Public Property PosicaoDataNascimentoDiplomadoX() As Double
            Get
                ' A stored 30.0 returns 30.0. A null birth date X reads as 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoDataNascimentoDiplomadoX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' One X covers the whole birth date, so there is no separate day, month or year
                ' column to keep in step.
                SetColumnValue(Columns.PosicaoDataNascimentoDiplomadoX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoDataNascimentoDiplomadoX.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoDataNascimentoDiplomadoXHasValue]() As Boolean
            Get
                ' False only when the birth date X is null.
                If GetColumnValue(Of Double?)(Columns.PosicaoDataNascimentoDiplomadoX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read so the True branch seeds only an empty column.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoDataNascimentoDiplomadoX)
                If value = False Then
                    ' Clears the birth date X to null.
                    SetColumnValue(Columns.PosicaoDataNascimentoDiplomadoX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only into an empty birth date X.
                    SetColumnValue(Columns.PosicaoDataNascimentoDiplomadoX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the birth date position.
        ''' </summary>
        <XmlAttribute("PosicaoDataNascimentoDiplomadoY")> _
        Public Property PosicaoDataNascimentoDiplomadoY() As Double
            Get
                ' Null returns 0.0. A stored 180.0 is returned unchanged.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoDataNascimentoDiplomadoY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the birth date Y alone.
                SetColumnValue(Columns.PosicaoDataNascimentoDiplomadoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoDataNascimentoDiplomadoY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoDataNascimentoDiplomadoYHasValue]() As Boolean
            Get
                ' True for any stored birth date Y, including 0.0.
                If GetColumnValue(Of Double?)(Columns.PosicaoDataNascimentoDiplomadoY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value, consulted only on the True path.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoDataNascimentoDiplomadoY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoDataNascimentoDiplomadoY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when empty.
                    SetColumnValue(Columns.PosicaoDataNascimentoDiplomadoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of Filiacao1 Parte1.
        ''' </summary>
        <XmlAttribute("PosicaoFiliacao1DiplomadoParte1X")> _
        Public Property PosicaoFiliacao1DiplomadoParte1X() As Double
            Get
                ' A stored 12.0 returns 12.0. A null Filiacao1 Parte1 X returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoFiliacao1DiplomadoParte1X)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes Filiacao1 Parte1 X only.
                SetColumnValue(Columns.PosicaoFiliacao1DiplomadoParte1X, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for Filiacao1 Parte1 X.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoFiliacao1DiplomadoParte1XHasValue]() As Boolean
            Get
                ' False only for a null column.
                If GetColumnValue(Of Double?)(Columns.PosicaoFiliacao1DiplomadoParte1X).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read first so True does not overwrite a stored coordinate.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoFiliacao1DiplomadoParte1X)
                If value = False Then
                    ' Clears Parte1 X of Filiacao1 without touching Parte2.
                    SetColumnValue(Columns.PosicaoFiliacao1DiplomadoParte1X, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty column.
                    SetColumnValue(Columns.PosicaoFiliacao1DiplomadoParte1X, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of Filiacao1 Parte1.
        ''' </summary>
        <XmlAttribute("PosicaoFiliacao1DiplomadoParte1Y")> _
        Public Property PosicaoFiliacao1DiplomadoParte1Y() As Double
            Get
                ' Same fallback: a null reads as 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoFiliacao1DiplomadoParte1Y)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the Filiacao1 Parte1 Y column.
                SetColumnValue(Columns.PosicaoFiliacao1DiplomadoParte1Y, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for Filiacao1 Parte1 Y.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoFiliacao1DiplomadoParte1YHasValue]() As Boolean
            Get
                ' Tells a null Filiacao1 Parte1 Y from 0.0.
                If GetColumnValue(Of Double?)(Columns.PosicaoFiliacao1DiplomadoParte1Y).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value, used only when True is assigned.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoFiliacao1DiplomadoParte1Y)
                If value = False Then
                    SetColumnValue(Columns.PosicaoFiliacao1DiplomadoParte1Y, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when empty.
                    SetColumnValue(Columns.PosicaoFiliacao1DiplomadoParte1Y, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of Filiacao1 Parte2.
        ''' </summary>
        <XmlAttribute("PosicaoFiliacao1DiplomadoParte2X")> _
        Public Property PosicaoFiliacao1DiplomadoParte2X() As Double
            Get
                ' A stored 50.5 returns 50.5. A null returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoFiliacao1DiplomadoParte2X)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes Filiacao1 Parte2 X independently of Parte1.
                SetColumnValue(Columns.PosicaoFiliacao1DiplomadoParte2X, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for Filiacao1 Parte2 X.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoFiliacao1DiplomadoParte2XHasValue]() As Boolean
            Get
                ' False only when Parte2 X is null.
                If GetColumnValue(Of Double?)(Columns.PosicaoFiliacao1DiplomadoParte2X).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read before the branch.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoFiliacao1DiplomadoParte2X)
                If value = False Then
                    ' Nulls Filiacao1 Parte2 X.
                    SetColumnValue(Columns.PosicaoFiliacao1DiplomadoParte2X, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty column. A stored 50.5 would stay.
                    SetColumnValue(Columns.PosicaoFiliacao1DiplomadoParte2X, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of Filiacao1 Parte2.
        ''' </summary>
        <XmlAttribute("PosicaoFiliacao1DiplomadoParte2Y")> _
        Public Property PosicaoFiliacao1DiplomadoParte2Y() As Double
            Get
                ' Null reads as 0.0. A stored number is returned as it is.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoFiliacao1DiplomadoParte2Y)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the Filiacao1 Parte2 Y column.
                SetColumnValue(Columns.PosicaoFiliacao1DiplomadoParte2Y, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for Filiacao1 Parte2 Y.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoFiliacao1DiplomadoParte2YHasValue]() As Boolean
            Get
                ' Separates a null from a stored zero for Filiacao1 Parte2 Y.
                If GetColumnValue(Of Double?)(Columns.PosicaoFiliacao1DiplomadoParte2Y).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Fetched so True can skip a filled column.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoFiliacao1DiplomadoParte2Y)
                If value = False Then
                    SetColumnValue(Columns.PosicaoFiliacao1DiplomadoParte2Y, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when the column is empty.
                    SetColumnValue(Columns.PosicaoFiliacao1DiplomadoParte2Y, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of Filiacao2. There is only one part here, unlike Filiacao1.
        ''' </summary>
        <XmlAttribute("PosicaoFiliacao2DiplomadoX")> _
        Public Property PosicaoFiliacao2DiplomadoX() As Double
            Get
                ' A stored 8.0 returns 8.0. A null Filiacao2 X returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoFiliacao2DiplomadoX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the single Filiacao2 X. There is no second part to update.
                SetColumnValue(Columns.PosicaoFiliacao2DiplomadoX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoFiliacao2DiplomadoX.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoFiliacao2DiplomadoXHasValue]() As Boolean
            Get
                ' False only for a null Filiacao2 X.
                If GetColumnValue(Of Double?)(Columns.PosicaoFiliacao2DiplomadoX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value, checked on the True path.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoFiliacao2DiplomadoX)
                If value = False Then
                    ' Clears Filiacao2 X to null.
                    SetColumnValue(Columns.PosicaoFiliacao2DiplomadoX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty Filiacao2 X.
                    SetColumnValue(Columns.PosicaoFiliacao2DiplomadoX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of Filiacao2.
        ''' </summary>
        <XmlAttribute("PosicaoFiliacao2DiplomadoY")> _
        Public Property PosicaoFiliacao2DiplomadoY() As Double
            Get
                ' Null reads as 0.0, and any stored number comes back unchanged.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoFiliacao2DiplomadoY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes Filiacao2 Y alone.
                SetColumnValue(Columns.PosicaoFiliacao2DiplomadoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoFiliacao2DiplomadoY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoFiliacao2DiplomadoYHasValue]() As Boolean
            Get
                ' True for any stored Filiacao2 Y.
                If GetColumnValue(Of Double?)(Columns.PosicaoFiliacao2DiplomadoY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read before branching.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoFiliacao2DiplomadoY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoFiliacao2DiplomadoY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only into an empty column.
                    SetColumnValue(Columns.PosicaoFiliacao2DiplomadoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the conclusion day. Day, month and year each have their own position pair.
        ''' </summary>
        <XmlAttribute("PosicaoDataDeConclusaoDiaX")> _
        Public Property PosicaoDataDeConclusaoDiaX() As Double
            Get
                ' A stored 25.0 returns 25.0. A null conclusion day X returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoDiaX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the day X only. Month and year positions keep their own columns.
                SetColumnValue(Columns.PosicaoDataDeConclusaoDiaX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for the conclusion day X.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoDataDeConclusaoDiaXHasValue]() As Boolean
            Get
                ' False only when the conclusion day X is null.
                If GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoDiaX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read so True seeds only an empty column.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoDiaX)
                If value = False Then
                    ' Clears the conclusion day X without touching month or year.
                    SetColumnValue(Columns.PosicaoDataDeConclusaoDiaX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty conclusion day X.
                    SetColumnValue(Columns.PosicaoDataDeConclusaoDiaX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the conclusion day.
        ''' </summary>
        <XmlAttribute("PosicaoDataDeConclusaoDiaY")> _
        Public Property PosicaoDataDeConclusaoDiaY() As Double
            Get
                ' Same null-to-0.0 fallback for the conclusion day Y.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoDiaY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the conclusion day Y.
                SetColumnValue(Columns.PosicaoDataDeConclusaoDiaY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for the conclusion day Y.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoDataDeConclusaoDiaYHasValue]() As Boolean
            Get
                ' Separates a null conclusion day Y from 0.0.
                If GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoDiaY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value, used only for a True request.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoDiaY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoDataDeConclusaoDiaY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when empty.
                    SetColumnValue(Columns.PosicaoDataDeConclusaoDiaY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the conclusion month.
        ''' </summary>
        <XmlAttribute("PosicaoDataDeConclusaoMesX")> _
        Public Property PosicaoDataDeConclusaoMesX() As Double
            Get
                ' A stored 70.0 returns 70.0. A null conclusion month X returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoMesX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the month X alone.
                SetColumnValue(Columns.PosicaoDataDeConclusaoMesX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for the conclusion month X.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoDataDeConclusaoMesXHasValue]() As Boolean
            Get
                ' False only for a null month X.
                If GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoMesX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read before the branch.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoMesX)
                If value = False Then
                    ' Clears the conclusion month X.
                    SetColumnValue(Columns.PosicaoDataDeConclusaoMesX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty month X.
                    SetColumnValue(Columns.PosicaoDataDeConclusaoMesX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the conclusion month.
        ''' </summary>
        <XmlAttribute("PosicaoDataDeConclusaoMesY")> _
        Public Property PosicaoDataDeConclusaoMesY() As Double
            Get
                ' Null reads as 0.0, the same as a stored zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoMesY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the conclusion month Y.
                SetColumnValue(Columns.PosicaoDataDeConclusaoMesY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for the conclusion month Y.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoDataDeConclusaoMesYHasValue]() As Boolean
            Get
                ' True for any stored month Y.
                If GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoMesY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Fetched so True leaves a filled column alone.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoMesY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoDataDeConclusaoMesY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when empty.
                    SetColumnValue(Columns.PosicaoDataDeConclusaoMesY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the conclusion year.
        ''' </summary>
        <XmlAttribute("PosicaoDataDeConclusaoAnoX")> _
        Public Property PosicaoDataDeConclusaoAnoX() As Double
            Get
                ' A stored 115.0 returns 115.0. A null conclusion year X returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoAnoX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the year X, the last of the conclusion-date X values.
                SetColumnValue(Columns.PosicaoDataDeConclusaoAnoX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for the conclusion year X.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoDataDeConclusaoAnoXHasValue]() As Boolean
            Get
                ' False only when the year X is null.
                If GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoAnoX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value, consulted on the True path.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoAnoX)
                If value = False Then
                    ' Clears the conclusion year X.
                    SetColumnValue(Columns.PosicaoDataDeConclusaoAnoX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty year X.
                    SetColumnValue(Columns.PosicaoDataDeConclusaoAnoX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the conclusion year.
        ''' </summary>
        <XmlAttribute("PosicaoDataDeConclusaoAnoY")> _
        Public Property PosicaoDataDeConclusaoAnoY() As Double
            Get
                ' Null returns 0.0. A stored number is returned unchanged.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoAnoY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the conclusion year Y.
                SetColumnValue(Columns.PosicaoDataDeConclusaoAnoY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for the conclusion year Y.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoDataDeConclusaoAnoYHasValue]() As Boolean
            Get
                ' Separates a null year Y from 0.0.
                If GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoAnoY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read before branching.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoDataDeConclusaoAnoY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoDataDeConclusaoAnoY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when the year Y is empty.
                    SetColumnValue(Columns.PosicaoDataDeConclusaoAnoY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the book (Livro) number position.
        ''' </summary>
        <XmlAttribute("PosicaoLivroX")> _
        Public Property PosicaoLivroX() As Double
            Get
                ' A stored 5.0 returns 5.0. A null Livro X returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoLivroX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes Livro X only. Folha has its own pair.
                SetColumnValue(Columns.PosicaoLivroX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoLivroX.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoLivroXHasValue]() As Boolean
            Get
                ' False only for a null Livro X.
                If GetColumnValue(Of Double?)(Columns.PosicaoLivroX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read so True seeds only an empty column.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoLivroX)
                If value = False Then
                    ' Clears Livro X to null.
                    SetColumnValue(Columns.PosicaoLivroX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty Livro X.
                    SetColumnValue(Columns.PosicaoLivroX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the book number position.
        ''' </summary>
        <XmlAttribute("PosicaoLivroY")> _
        Public Property PosicaoLivroY() As Double
            Get
                ' Same null-to-0.0 rule for the Livro Y.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoLivroY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes Livro Y alone.
                SetColumnValue(Columns.PosicaoLivroY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoLivroY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoLivroYHasValue]() As Boolean
            Get
                ' True for any stored Livro Y.
                If GetColumnValue(Of Double?)(Columns.PosicaoLivroY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value, used on the True path.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoLivroY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoLivroY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when empty.
                    SetColumnValue(Columns.PosicaoLivroY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the sheet (Folha) number position.
        ''' </summary>
        <XmlAttribute("PosicaoFolhaX")> _
        Public Property PosicaoFolhaX() As Double
            Get
                ' A stored 40.0 returns 40.0. A null Folha X returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoFolhaX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes Folha X independently of Livro.
                SetColumnValue(Columns.PosicaoFolhaX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoFolhaX.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoFolhaXHasValue]() As Boolean
            Get
                ' False only when Folha X is null.
                If GetColumnValue(Of Double?)(Columns.PosicaoFolhaX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read before the branch.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoFolhaX)
                If value = False Then
                    ' Clears Folha X.
                    SetColumnValue(Columns.PosicaoFolhaX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty Folha X.
                    SetColumnValue(Columns.PosicaoFolhaX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the sheet number position.
        ''' </summary>
        <XmlAttribute("PosicaoFolhaY")> _
        Public Property PosicaoFolhaY() As Double
            Get
                ' Null reads as 0.0. Stored values pass through.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoFolhaY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes Folha Y.
                SetColumnValue(Columns.PosicaoFolhaY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoFolhaY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoFolhaYHasValue]() As Boolean
            Get
                ' Separates a null Folha Y from a stored zero.
                If GetColumnValue(Of Double?)(Columns.PosicaoFolhaY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Fetched so True can skip a filled column.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoFolhaY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoFolhaY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when empty.
                    SetColumnValue(Columns.PosicaoFolhaY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the locality position on the diploma.
        ''' </summary>
        <XmlAttribute("PosicaoLocalidadeDiplomaX")> _
        Public Property PosicaoLocalidadeDiplomaX() As Double
            Get
                ' A stored 100.0 returns 100.0. A null locality X returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoLocalidadeDiplomaX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the locality X only.
                SetColumnValue(Columns.PosicaoLocalidadeDiplomaX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoLocalidadeDiplomaX.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoLocalidadeDiplomaXHasValue]() As Boolean
            Get
                ' False only for a null locality X.
                If GetColumnValue(Of Double?)(Columns.PosicaoLocalidadeDiplomaX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value, checked when True is assigned.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoLocalidadeDiplomaX)
                If value = False Then
                    ' Clears the locality X.
                    SetColumnValue(Columns.PosicaoLocalidadeDiplomaX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty locality X.
                    SetColumnValue(Columns.PosicaoLocalidadeDiplomaX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the locality position.
        ''' </summary>
        <XmlAttribute("PosicaoLocalidadeDiplomaY")> _
        Public Property PosicaoLocalidadeDiplomaY() As Double
            Get
                ' Null reads as 0.0, indistinguishable here from a stored zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoLocalidadeDiplomaY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the locality Y.
                SetColumnValue(Columns.PosicaoLocalidadeDiplomaY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoLocalidadeDiplomaY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoLocalidadeDiplomaYHasValue]() As Boolean
            Get
                ' True for any stored locality Y.
                If GetColumnValue(Of Double?)(Columns.PosicaoLocalidadeDiplomaY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read before branching.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoLocalidadeDiplomaY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoLocalidadeDiplomaY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when empty.
                    SetColumnValue(Columns.PosicaoLocalidadeDiplomaY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the diploma date day. This is separate from the conclusion day at
        ''' PosicaoDataDeConclusaoDiaX.
        ''' </summary>
        <XmlAttribute("PosicaoDiaDataDiplomaX")> _
        Public Property PosicaoDiaDataDiplomaX() As Double
            Get
                ' A stored 26.0 returns 26.0. A null diploma day X returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoDiaDataDiplomaX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the diploma day X. It does not touch the conclusion day, which has its
                ' own columns.
                SetColumnValue(Columns.PosicaoDiaDataDiplomaX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoDiaDataDiplomaX.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoDiaDataDiplomaXHasValue]() As Boolean
            Get
                ' False only when the diploma day X is null.
                If GetColumnValue(Of Double?)(Columns.PosicaoDiaDataDiplomaX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read so True seeds only an empty column.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoDiaDataDiplomaX)
                If value = False Then
                    ' Clears the diploma day X.
                    SetColumnValue(Columns.PosicaoDiaDataDiplomaX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty diploma day X.
                    SetColumnValue(Columns.PosicaoDiaDataDiplomaX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the diploma date day.
        ''' </summary>
        <XmlAttribute("PosicaoDiaDataDiplomaY")> _
        Public Property PosicaoDiaDataDiplomaY() As Double
            Get
                ' Same null-to-0.0 fallback for the diploma day Y.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoDiaDataDiplomaY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the diploma day Y.
                SetColumnValue(Columns.PosicaoDiaDataDiplomaY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoDiaDataDiplomaY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoDiaDataDiplomaYHasValue]() As Boolean
            Get
                ' Separates a null diploma day Y from 0.0.
                If GetColumnValue(Of Double?)(Columns.PosicaoDiaDataDiplomaY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value, used only on the True path.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoDiaDataDiplomaY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoDiaDataDiplomaY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when empty.
                    SetColumnValue(Columns.PosicaoDiaDataDiplomaY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the diploma date month.
        ''' </summary>
        <XmlAttribute("PosicaoMesDataDiplomaX")> _
        Public Property PosicaoMesDataDiplomaX() As Double
            Get
                ' A stored 72.0 returns 72.0. A null diploma month X returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoMesDataDiplomaX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the diploma month X alone.
                SetColumnValue(Columns.PosicaoMesDataDiplomaX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoMesDataDiplomaX.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoMesDataDiplomaXHasValue]() As Boolean
            Get
                ' False only for a null diploma month X.
                If GetColumnValue(Of Double?)(Columns.PosicaoMesDataDiplomaX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read before the branch.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoMesDataDiplomaX)
                If value = False Then
                    ' Clears the diploma month X.
                    SetColumnValue(Columns.PosicaoMesDataDiplomaX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty diploma month X.
                    SetColumnValue(Columns.PosicaoMesDataDiplomaX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the diploma date month.
        ''' </summary>
        <XmlAttribute("PosicaoMesDataDiplomaY")> _
        Public Property PosicaoMesDataDiplomaY() As Double
            Get
                ' Null reads as 0.0. Stored values are returned unchanged.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoMesDataDiplomaY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the diploma month Y.
                SetColumnValue(Columns.PosicaoMesDataDiplomaY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoMesDataDiplomaY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoMesDataDiplomaYHasValue]() As Boolean
            Get
                ' True for any stored diploma month Y.
                If GetColumnValue(Of Double?)(Columns.PosicaoMesDataDiplomaY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Fetched so True leaves a filled column alone.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoMesDataDiplomaY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoMesDataDiplomaY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when empty.
                    SetColumnValue(Columns.PosicaoMesDataDiplomaY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the diploma date year.
        ''' </summary>
        <XmlAttribute("PosicaoAnoDataDiplomaX")> _
        Public Property PosicaoAnoDataDiplomaX() As Double
            Get
                ' A stored 118.0 returns 118.0. A null diploma year X returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoAnoDataDiplomaX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the diploma year X.
                SetColumnValue(Columns.PosicaoAnoDataDiplomaX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoAnoDataDiplomaX.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoAnoDataDiplomaXHasValue]() As Boolean
            Get
                ' False only when the diploma year X is null.
                If GetColumnValue(Of Double?)(Columns.PosicaoAnoDataDiplomaX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value, consulted on the True path.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoAnoDataDiplomaX)
                If value = False Then
                    ' Clears the diploma year X.
                    SetColumnValue(Columns.PosicaoAnoDataDiplomaX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty diploma year X.
                    SetColumnValue(Columns.PosicaoAnoDataDiplomaX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the diploma date year.
        ''' </summary>
        <XmlAttribute("PosicaoAnoDataDiplomaY")> _
        Public Property PosicaoAnoDataDiplomaY() As Double
            Get
                ' Null returns 0.0, the same as a stored zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoAnoDataDiplomaY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the diploma year Y, the last of the six diploma-date columns.
                SetColumnValue(Columns.PosicaoAnoDataDiplomaY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoAnoDataDiplomaY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoAnoDataDiplomaYHasValue]() As Boolean
            Get
                ' Separates a null diploma year Y from 0.0.
                If GetColumnValue(Of Double?)(Columns.PosicaoAnoDataDiplomaY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read before branching.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoAnoDataDiplomaY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoAnoDataDiplomaY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when empty.
                    SetColumnValue(Columns.PosicaoAnoDataDiplomaY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' X of the certifying role position.
        ''' </summary>
        <XmlAttribute("PosicaoCargoCertificadorDiplomaX")> _
        Public Property PosicaoCargoCertificadorDiplomaX() As Double
            Get
                ' A stored 90.0 returns 90.0. A null certifying role X returns 0.0.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoCargoCertificadorDiplomaX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the certifying role X only.
                SetColumnValue(Columns.PosicaoCargoCertificadorDiplomaX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoCargoCertificadorDiplomaX.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoCargoCertificadorDiplomaXHasValue]() As Boolean
            Get
                ' False only for a null certifying role X.
                If GetColumnValue(Of Double?)(Columns.PosicaoCargoCertificadorDiplomaX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read so True seeds only an empty column.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoCargoCertificadorDiplomaX)
                If value = False Then
                    ' Clears the certifying role X.
                    SetColumnValue(Columns.PosicaoCargoCertificadorDiplomaX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 into an empty certifying role X.
                    SetColumnValue(Columns.PosicaoCargoCertificadorDiplomaX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the certifying role position.
        ''' </summary>
        <XmlAttribute("PosicaoCargoCertificadorDiplomaY")> _
        Public Property PosicaoCargoCertificadorDiplomaY() As Double
            Get
                ' Same null-to-0.0 fallback for the certifying role Y.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoCargoCertificadorDiplomaY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the certifying role Y.
                SetColumnValue(Columns.PosicaoCargoCertificadorDiplomaY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoCargoCertificadorDiplomaY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoCargoCertificadorDiplomaYHasValue]() As Boolean
            Get
                ' True for any stored certifying role Y.
                If GetColumnValue(Of Double?)(Columns.PosicaoCargoCertificadorDiplomaY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value, used on the True path.
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoCargoCertificadorDiplomaY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoCargoCertificadorDiplomaY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Seeds 0 only when empty.
                    SetColumnValue(Columns.PosicaoCargoCertificadorDiplomaY, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Audit creator name, stored as given. Only the value passed in is written; the user name
        ''' handed to Save is a separate argument.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' A null column comes back as Nothing. No default name is substituted.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                ' No length check here. The schema allows 50 characters.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Last-modified time. A null column reads as 1900-01-01, not DateTime.MinValue, so that
        ''' date is ambiguous without ModifiedOnHasValue.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Read as DateTime? so an absent date can be detected. A stored date is returned
                ' as it is, and a null falls to the Else branch.
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                ' False only for a null column. A stored sentinel date still takes the first
                ' branch.
                If result.HasValue Then
                    Return result.Value
                Else
                    ' Sentinel for "no date". It must match the seed used in ModifiedOnHasValue so
                    ' both paths agree.
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Stores the value as given. Nothing here takes it from the clock, so Insert and
                ' Update write whatever the caller passes.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Companion flag for ModifiedOn. False clears it to null; True seeds the 1900-01-01
        ''' sentinel only if the column was empty.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [ModifiedOnHasValue]() As Boolean
            Get
                ' True for any stored date, the sentinel included. A seeded column therefore
                ' reports True even though its date equals the null fallback.
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Read before branching, so True only seeds an empty column.
                Dim val = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If value = False Then
                    ' After clearing, ModifiedOn reads the sentinel and this flag reads False.
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    ' Same sentinel as the getter fallback. Seeding and reading an empty column
                    ' both give 1900-01-01.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Audit modifier name, stored as given, up to 50 characters in the schema.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' A null column comes back as Nothing, as with CreatedBy.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                ' Stored as given, with no trimming to the 50-character schema limit.
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' X of the school name position. A null column reads as 0.0.
        ''' </summary>
        <XmlAttribute("PosicaoNomeEscolaX")> _
        Public Property PosicaoNomeEscolaX() As Double
            Get
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoNomeEscolaX)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.PosicaoNomeEscolaX, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoNomeEscolaX.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoNomeEscolaXHasValue]() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.PosicaoNomeEscolaX).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoNomeEscolaX)
                If value = False Then
                    SetColumnValue(Columns.PosicaoNomeEscolaX, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    SetColumnValue(Columns.PosicaoNomeEscolaX, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Y of the school name position.
        ''' </summary>
        <XmlAttribute("PosicaoNomeEscolaY")> _
        Public Property PosicaoNomeEscolaY() As Double
            Get
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.PosicaoNomeEscolaY)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.PosicaoNomeEscolaY, value)
            End Set
        End Property
        ''' <summary>
        ''' Flag for PosicaoNomeEscolaY.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PosicaoNomeEscolaYHasValue]() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.PosicaoNomeEscolaY).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim val = GetColumnValue(Of Double?)(Columns.PosicaoNomeEscolaY)
                If value = False Then
                    SetColumnValue(Columns.PosicaoNomeEscolaY, Nothing)
                ElseIf value = True AndAlso val.HasValue = False Then
                    SetColumnValue(Columns.PosicaoNomeEscolaY, 0)
                End If
            End Set
        End Property

#End Region

#Region "Customised Insert and Update Methods"

    ''' <summary>
    ''' Creates and saves a new row from one argument per column except the auto-increment key.
    ''' Every argument is a non-nullable type apart from the two strings, so this path never stores
    ''' null in Fk_Nivel, the positions or ModifiedOn. To leave them null, build an instance and use
    ''' the HasValue properties instead.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Nivel As Integer, ByVal varCodigoDocumento As String, ByVal varPosicaoNomeAdministrativoX As Double, ByVal varPosicaoNomeAdministrativoY As Double, ByVal varPosicaoCargoAdministrativoX As Double, ByVal varPosicaoCargoAdministrativoY As Double, ByVal varPosicaoNomeDiplomadoX As Double, ByVal varPosicaoNomeDiplomadoY As Double, ByVal varPosicaoNaturalidadeFeguesiaDiplomadoX As Double, ByVal varPosicaoNaturalidadeFeguesiaDiplomadoY As Double, ByVal varPosicaoNaturalidadeConcelhoDiplomadoParte1X As Double, ByVal varPosicaoNaturalidadeConcelhoDiplomadoParte1Y As Double, ByVal varPosicaoNaturalidadeConcelhoDiplomadoParte2X As Double, ByVal varPosicaoNaturalidadeConcelhoDiplomadoParte2Y As Double, ByVal varPosicaoDataNascimentoDiplomadoX As Double, ByVal varPosicaoDataNascimentoDiplomadoY As Double, ByVal varPosicaoFiliacao1DiplomadoParte1X As Double, ByVal varPosicaoFiliacao1DiplomadoParte1Y As Double, ByVal varPosicaoFiliacao1DiplomadoParte2X As Double, ByVal varPosicaoFiliacao1DiplomadoParte2Y As Double, ByVal varPosicaoFiliacao2DiplomadoX As Double, ByVal varPosicaoFiliacao2DiplomadoY As Double, ByVal varPosicaoDataDeConclusaoDiaX As Double, ByVal varPosicaoDataDeConclusaoDiaY As Double, ByVal varPosicaoDataDeConclusaoMesX As Double, ByVal varPosicaoDataDeConclusaoMesY As Double, ByVal varPosicaoDataDeConclusaoAnoX As Double, ByVal varPosicaoDataDeConclusaoAnoY As Double, ByVal varPosicaoLivroX As Double, ByVal varPosicaoLivroY As Double, ByVal varPosicaoFolhaX As Double, ByVal varPosicaoFolhaY As Double, ByVal varPosicaoLocalidadeDiplomaX As Double, ByVal varPosicaoLocalidadeDiplomaY As Double, ByVal varPosicaoDiaDataDiplomaX As Double, ByVal varPosicaoDiaDataDiplomaY As Double, ByVal varPosicaoMesDataDiplomaX As Double, ByVal varPosicaoMesDataDiplomaY As Double, ByVal varPosicaoAnoDataDiplomaX As Double, ByVal varPosicaoAnoDataDiplomaY As Double, ByVal varPosicaoCargoCertificadorDiplomaX As Double, ByVal varPosicaoCargoCertificadorDiplomaY As Double, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varPosicaoNomeEscolaX As Double, ByVal varPosicaoNomeEscolaY As Double)
        ' The parameterless constructor marks the item new, so the Save below inserts.
        Dim item As New ConficuracaoImpressaoDiploma()

        ' Always stores a number, 0 included. A level of 0 is written as 0, not as null.
        item.Fk_Nivel = varFk_Nivel

        ' A Nothing argument leaves CodigoDocumento null, since the string setter has no fallback.
        item.CodigoDocumento = varCodigoDocumento

        ' The arguments follow the schema's column order with the key left out, so this is the
        ' first of the position arguments.
        item.PosicaoNomeAdministrativoX = varPosicaoNomeAdministrativoX

        ' Paired with the X above. Both are Double, so a call that swaps X and Y still compiles
        ' and stores them swapped.
        item.PosicaoNomeAdministrativoY = varPosicaoNomeAdministrativoY

        ' Each Double setter writes a number, so an argument of 0.0 is stored as 0.0, not as null.
        item.PosicaoCargoAdministrativoX = varPosicaoCargoAdministrativoX

        item.PosicaoCargoAdministrativoY = varPosicaoCargoAdministrativoY

        ' Recipient name position, the first item about the person receiving the diploma.
        item.PosicaoNomeDiplomadoX = varPosicaoNomeDiplomadoX

        item.PosicaoNomeDiplomadoY = varPosicaoNomeDiplomadoY

        ' The Feguesia spelling of the argument matches the property and the column.
        item.PosicaoNaturalidadeFeguesiaDiplomadoX = varPosicaoNaturalidadeFeguesiaDiplomadoX

        item.PosicaoNaturalidadeFeguesiaDiplomadoY = varPosicaoNaturalidadeFeguesiaDiplomadoY

        ' Concelho arrives as two independent parts, four arguments in all.
        item.PosicaoNaturalidadeConcelhoDiplomadoParte1X = varPosicaoNaturalidadeConcelhoDiplomadoParte1X

        item.PosicaoNaturalidadeConcelhoDiplomadoParte1Y = varPosicaoNaturalidadeConcelhoDiplomadoParte1Y

        item.PosicaoNaturalidadeConcelhoDiplomadoParte2X = varPosicaoNaturalidadeConcelhoDiplomadoParte2X

        item.PosicaoNaturalidadeConcelhoDiplomadoParte2Y = varPosicaoNaturalidadeConcelhoDiplomadoParte2Y

        ' The birth date is a single pair, unlike the conclusion and diploma dates below.
        item.PosicaoDataNascimentoDiplomadoX = varPosicaoDataNascimentoDiplomadoX

        item.PosicaoDataNascimentoDiplomadoY = varPosicaoDataNascimentoDiplomadoY

        ' Filiacao1 takes four arguments here, and Filiacao2 two.
        item.PosicaoFiliacao1DiplomadoParte1X = varPosicaoFiliacao1DiplomadoParte1X

        item.PosicaoFiliacao1DiplomadoParte1Y = varPosicaoFiliacao1DiplomadoParte1Y

        item.PosicaoFiliacao1DiplomadoParte2X = varPosicaoFiliacao1DiplomadoParte2X

        item.PosicaoFiliacao1DiplomadoParte2Y = varPosicaoFiliacao1DiplomadoParte2Y

        ' Filiacao2 has a single position, so only this X and the Y below.
        item.PosicaoFiliacao2DiplomadoX = varPosicaoFiliacao2DiplomadoX

        item.PosicaoFiliacao2DiplomadoY = varPosicaoFiliacao2DiplomadoY

        ' Conclusion date arguments come as day, month and year pairs, six values in that order.
        item.PosicaoDataDeConclusaoDiaX = varPosicaoDataDeConclusaoDiaX

        item.PosicaoDataDeConclusaoDiaY = varPosicaoDataDeConclusaoDiaY

        item.PosicaoDataDeConclusaoMesX = varPosicaoDataDeConclusaoMesX

        item.PosicaoDataDeConclusaoMesY = varPosicaoDataDeConclusaoMesY

        item.PosicaoDataDeConclusaoAnoX = varPosicaoDataDeConclusaoAnoX

        item.PosicaoDataDeConclusaoAnoY = varPosicaoDataDeConclusaoAnoY

        ' The Livro and Folha pairs follow the conclusion date, as in the schema.
        item.PosicaoLivroX = varPosicaoLivroX

        item.PosicaoLivroY = varPosicaoLivroY

        item.PosicaoFolhaX = varPosicaoFolhaX

        item.PosicaoFolhaY = varPosicaoFolhaY

        ' Locality position, just before the diploma date.
        item.PosicaoLocalidadeDiplomaX = varPosicaoLocalidadeDiplomaX

        item.PosicaoLocalidadeDiplomaY = varPosicaoLocalidadeDiplomaY

        ' The diploma date again takes six values in day, month and year order.
        item.PosicaoDiaDataDiplomaX = varPosicaoDiaDataDiplomaX

        item.PosicaoDiaDataDiplomaY = varPosicaoDiaDataDiplomaY

        item.PosicaoMesDataDiplomaX = varPosicaoMesDataDiplomaX

        item.PosicaoMesDataDiplomaY = varPosicaoMesDataDiplomaY

        item.PosicaoAnoDataDiplomaX = varPosicaoAnoDataDiplomaX

        item.PosicaoAnoDataDiplomaY = varPosicaoAnoDataDiplomaY

        ' The last position arguments before the audit values.
        item.PosicaoCargoCertificadorDiplomaX = varPosicaoCargoCertificadorDiplomaX

        item.PosicaoCargoCertificadorDiplomaY = varPosicaoCargoCertificadorDiplomaY

        ' Taken from the caller. The name used for Save's audit argument is looked up separately
        ' below and is not copied into this property here.
        item.CreatedBy = varCreatedBy

        ' Passed through unchanged. Passing 1900-01-01 stores that date; it does not store null.
        item.ModifiedOn = varModifiedOn

        ' Stored as given. The schema caps the column at 50 characters.
        item.ModifiedBy = varModifiedBy

        ' The school name arguments come last, mirroring their columns' place after the audit
        ' block.
        item.PosicaoNomeEscolaX = varPosicaoNomeEscolaX

        ' Final assignment. Every column except the key has now been set from an argument.
        item.PosicaoNomeEscolaY = varPosicaoNomeEscolaY

        ' Inside a web request the audit name comes from the request's user; outside one it falls
        ' back to the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' The request user's Identity.Name becomes the Save argument. The item is still marked
            ' new from its constructor, so this Save inserts.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Used by background or non-web callers, where HttpContext.Current is Nothing.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' Overwrites an existing row identified by varPk_ConficuracaoImpressaoDiploma. The row is not
    ''' read first; the item holds only the values passed here, so the caller must supply every
    ''' column, CreatedBy included, and not just the changed ones.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ConficuracaoImpressaoDiploma As Integer, ByVal varFk_Nivel As Integer, ByVal varCodigoDocumento As String, ByVal varPosicaoNomeAdministrativoX As Double, ByVal varPosicaoNomeAdministrativoY As Double, ByVal varPosicaoCargoAdministrativoX As Double, ByVal varPosicaoCargoAdministrativoY As Double, ByVal varPosicaoNomeDiplomadoX As Double, ByVal varPosicaoNomeDiplomadoY As Double, ByVal varPosicaoNaturalidadeFeguesiaDiplomadoX As Double, ByVal varPosicaoNaturalidadeFeguesiaDiplomadoY As Double, ByVal varPosicaoNaturalidadeConcelhoDiplomadoParte1X As Double, ByVal varPosicaoNaturalidadeConcelhoDiplomadoParte1Y As Double, ByVal varPosicaoNaturalidadeConcelhoDiplomadoParte2X As Double, ByVal varPosicaoNaturalidadeConcelhoDiplomadoParte2Y As Double, ByVal varPosicaoDataNascimentoDiplomadoX As Double, ByVal varPosicaoDataNascimentoDiplomadoY As Double, ByVal varPosicaoFiliacao1DiplomadoParte1X As Double, ByVal varPosicaoFiliacao1DiplomadoParte1Y As Double, ByVal varPosicaoFiliacao1DiplomadoParte2X As Double, ByVal varPosicaoFiliacao1DiplomadoParte2Y As Double, ByVal varPosicaoFiliacao2DiplomadoX As Double, ByVal varPosicaoFiliacao2DiplomadoY As Double, ByVal varPosicaoDataDeConclusaoDiaX As Double, ByVal varPosicaoDataDeConclusaoDiaY As Double, ByVal varPosicaoDataDeConclusaoMesX As Double, ByVal varPosicaoDataDeConclusaoMesY As Double, ByVal varPosicaoDataDeConclusaoAnoX As Double, ByVal varPosicaoDataDeConclusaoAnoY As Double, ByVal varPosicaoLivroX As Double, ByVal varPosicaoLivroY As Double, ByVal varPosicaoFolhaX As Double, ByVal varPosicaoFolhaY As Double, ByVal varPosicaoLocalidadeDiplomaX As Double, ByVal varPosicaoLocalidadeDiplomaY As Double, ByVal varPosicaoDiaDataDiplomaX As Double, ByVal varPosicaoDiaDataDiplomaY As Double, ByVal varPosicaoMesDataDiplomaX As Double, ByVal varPosicaoMesDataDiplomaY As Double, ByVal varPosicaoAnoDataDiplomaX As Double, ByVal varPosicaoAnoDataDiplomaY As Double, ByVal varPosicaoCargoCertificadorDiplomaX As Double, ByVal varPosicaoCargoCertificadorDiplomaY As Double, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varPosicaoNomeEscolaX As Double, ByVal varPosicaoNomeEscolaY As Double)
        ' Starts from the parameterless constructor, which marks the item new. IsNew is cleared
        ' further down before saving.
        Dim item As New ConficuracaoImpressaoDiploma()

        ' Selects which row the save targets. Without it the key keeps its initial value.
        item.Pk_ConficuracaoImpressaoDiploma = varPk_ConficuracaoImpressaoDiploma

        ' Replaces the stored level. A row whose level was null gets a number instead, even when
        ' the argument is 0.
        item.Fk_Nivel = varFk_Nivel

        ' A Nothing argument nulls the stored document code.
        item.CodigoDocumento = varCodigoDocumento

        ' Every position is rewritten, so a caller that wants to keep a value must pass the
        ' current one back in.
        item.PosicaoNomeAdministrativoX = varPosicaoNomeAdministrativoX

        ' Y is written separately from X. Passing 0.0 overwrites whatever Y was stored.
        item.PosicaoNomeAdministrativoY = varPosicaoNomeAdministrativoY

        item.PosicaoCargoAdministrativoX = varPosicaoCargoAdministrativoX

        item.PosicaoCargoAdministrativoY = varPosicaoCargoAdministrativoY

        ' Recipient name pair, rewritten like every other position.
        item.PosicaoNomeDiplomadoX = varPosicaoNomeDiplomadoX

        item.PosicaoNomeDiplomadoY = varPosicaoNomeDiplomadoY

        ' The Feguesia pair is overwritten with the values given.
        item.PosicaoNaturalidadeFeguesiaDiplomadoX = varPosicaoNaturalidadeFeguesiaDiplomadoX

        item.PosicaoNaturalidadeFeguesiaDiplomadoY = varPosicaoNaturalidadeFeguesiaDiplomadoY

        ' Both Concelho parts must be supplied, even if only one changed.
        item.PosicaoNaturalidadeConcelhoDiplomadoParte1X = varPosicaoNaturalidadeConcelhoDiplomadoParte1X

        item.PosicaoNaturalidadeConcelhoDiplomadoParte1Y = varPosicaoNaturalidadeConcelhoDiplomadoParte1Y

        item.PosicaoNaturalidadeConcelhoDiplomadoParte2X = varPosicaoNaturalidadeConcelhoDiplomadoParte2X

        item.PosicaoNaturalidadeConcelhoDiplomadoParte2Y = varPosicaoNaturalidadeConcelhoDiplomadoParte2Y

        ' Birth date position, a single pair.
        item.PosicaoDataNascimentoDiplomadoX = varPosicaoDataNascimentoDiplomadoX

        item.PosicaoDataNascimentoDiplomadoY = varPosicaoDataNascimentoDiplomadoY

        ' All four Filiacao1 arguments are written, even when only one part changes.
        item.PosicaoFiliacao1DiplomadoParte1X = varPosicaoFiliacao1DiplomadoParte1X

        item.PosicaoFiliacao1DiplomadoParte1Y = varPosicaoFiliacao1DiplomadoParte1Y

        item.PosicaoFiliacao1DiplomadoParte2X = varPosicaoFiliacao1DiplomadoParte2X

        item.PosicaoFiliacao1DiplomadoParte2Y = varPosicaoFiliacao1DiplomadoParte2Y

        ' Filiacao2's single pair.
        item.PosicaoFiliacao2DiplomadoX = varPosicaoFiliacao2DiplomadoX

        item.PosicaoFiliacao2DiplomadoY = varPosicaoFiliacao2DiplomadoY

        ' Conclusion date positions, six values as in Insert.
        item.PosicaoDataDeConclusaoDiaX = varPosicaoDataDeConclusaoDiaX

        item.PosicaoDataDeConclusaoDiaY = varPosicaoDataDeConclusaoDiaY

        item.PosicaoDataDeConclusaoMesX = varPosicaoDataDeConclusaoMesX

        item.PosicaoDataDeConclusaoMesY = varPosicaoDataDeConclusaoMesY

        item.PosicaoDataDeConclusaoAnoX = varPosicaoDataDeConclusaoAnoX

        item.PosicaoDataDeConclusaoAnoY = varPosicaoDataDeConclusaoAnoY

        ' Livro and Folha positions follow.
        item.PosicaoLivroX = varPosicaoLivroX

        item.PosicaoLivroY = varPosicaoLivroY

        item.PosicaoFolhaX = varPosicaoFolhaX

        item.PosicaoFolhaY = varPosicaoFolhaY

        ' Locality position.
        item.PosicaoLocalidadeDiplomaX = varPosicaoLocalidadeDiplomaX

        item.PosicaoLocalidadeDiplomaY = varPosicaoLocalidadeDiplomaY

        ' Diploma date positions, six values.
        item.PosicaoDiaDataDiplomaX = varPosicaoDiaDataDiplomaX

        item.PosicaoDiaDataDiplomaY = varPosicaoDiaDataDiplomaY

        item.PosicaoMesDataDiplomaX = varPosicaoMesDataDiplomaX

        item.PosicaoMesDataDiplomaY = varPosicaoMesDataDiplomaY

        item.PosicaoAnoDataDiplomaX = varPosicaoAnoDataDiplomaX

        item.PosicaoAnoDataDiplomaY = varPosicaoAnoDataDiplomaY

        ' Certifying role position, the last before the audit values.
        item.PosicaoCargoCertificadorDiplomaX = varPosicaoCargoCertificadorDiplomaX

        item.PosicaoCargoCertificadorDiplomaY = varPosicaoCargoCertificadorDiplomaY

        ' CreatedBy is part of the update too, so an empty or different value here replaces the
        ' stored creator.
        item.CreatedBy = varCreatedBy

        ' Written as given. A stale or default DateTime passed here replaces the stored value.
        item.ModifiedOn = varModifiedOn

        ' Replaces the stored modifier name with the argument, Nothing included.
        item.ModifiedBy = varModifiedBy

        ' School name positions are rewritten too.
        item.PosicaoNomeEscolaX = varPosicaoNomeEscolaX

        ' The last column assignment. After this, every column, the key included, holds a value
        ' from the arguments.
        item.PosicaoNomeEscolaY = varPosicaoNomeEscolaY

        ' Must come after the constructor and before Save. Left True, Save would insert a second
        ' row instead of updating this one.
        item.IsNew = False
        ' Same audit-name choice as Insert: request user in a web context, thread principal
        ' otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' Same Save call as Insert. With IsNew cleared just above, it becomes an update of the
            ' row whose key was set at the top.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Non-web path for the update, using the thread principal's name as in Insert.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Table Query Properties"

    ''' <summary>
    ''' Column metadata by position. Each index here must match the Add order in GetTableSchema: 0
    ''' is the first Add, 47 the last.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ConficuracaoImpressaoDiplomaColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is PK_ConficuracaoImpressaoDiploma, the first column added.
            Return Schema.Columns(0)
        End Get
    End Property


    ''' <summary>
    ''' Returns the FK_Nivel definition by fixed position rather than by name, so it follows the Add
    ''' order in GetTableSchema, not Columns.Fk_Nivel.
    ''' </summary>
    Public Shared ReadOnly Property Fk_NivelColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_Nivel.
            Return Schema.Columns(1)
        End Get
    End Property


    ''' <summary>
    ''' Returns the CodigoDocumento definition, including its AnsiString type and 255 length.
    ''' </summary>
    Public Shared ReadOnly Property CodigoDocumentoColumn() As TableSchema.TableColumn
        Get
            ' Index 2 is CodigoDocumento.
            Return Schema.Columns(2)
        End Get
    End Property


    ''' <summary>
    ''' Returns the first position column's definition through Schema, so reading it can trigger the
    ''' schema build.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNomeAdministrativoXColumn() As TableSchema.TableColumn
        Get
            ' Index 3. The position columns run in X then Y pairs from here to index 42.
            Return Schema.Columns(3)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the Y partner of the administrative name.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNomeAdministrativoYColumn() As TableSchema.TableColumn
        Get
            ' Index 4 holds PosicaoNomeAdministrativoY.
            Return Schema.Columns(4)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the administrative role X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoCargoAdministrativoXColumn() As TableSchema.TableColumn
        Get
            ' Index 5 holds PosicaoCargoAdministrativoX.
            Return Schema.Columns(5)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the administrative role Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoCargoAdministrativoYColumn() As TableSchema.TableColumn
        Get
            ' Index 6 holds PosicaoCargoAdministrativoY.
            Return Schema.Columns(6)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the recipient name X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNomeDiplomadoXColumn() As TableSchema.TableColumn
        Get
            ' Index 7 holds PosicaoNomeDiplomadoX.
            Return Schema.Columns(7)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the recipient name Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNomeDiplomadoYColumn() As TableSchema.TableColumn
        Get
            ' Index 8 holds PosicaoNomeDiplomadoY.
            Return Schema.Columns(8)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the Feguesia X, spelled as the column is.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNaturalidadeFeguesiaDiplomadoXColumn() As TableSchema.TableColumn
        Get
            ' Index 9 holds PosicaoNaturalidadeFeguesiaDiplomadoX.
            Return Schema.Columns(9)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the Feguesia Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNaturalidadeFeguesiaDiplomadoYColumn() As TableSchema.TableColumn
        Get
            ' Index 10 closes the Feguesia pair that starts at index 9.
            Return Schema.Columns(10)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for Concelho Parte1 X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNaturalidadeConcelhoDiplomadoParte1XColumn() As TableSchema.TableColumn
        Get
            ' Indices 11 to 14 are the two Concelho parts, X then Y for each.
            Return Schema.Columns(11)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for Concelho Parte1 Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNaturalidadeConcelhoDiplomadoParte1YColumn() As TableSchema.TableColumn
        Get
            ' Index 12 holds the Parte1 Y.
            Return Schema.Columns(12)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for Concelho Parte2 X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNaturalidadeConcelhoDiplomadoParte2XColumn() As TableSchema.TableColumn
        Get
            ' Index 13 holds the Parte2 X.
            Return Schema.Columns(13)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for Concelho Parte2 Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNaturalidadeConcelhoDiplomadoParte2YColumn() As TableSchema.TableColumn
        Get
            ' Index 14 holds the Parte2 Y, the last Concelho column.
            Return Schema.Columns(14)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the birth date X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoDataNascimentoDiplomadoXColumn() As TableSchema.TableColumn
        Get
            ' Index 15 holds PosicaoDataNascimentoDiplomadoX.
            Return Schema.Columns(15)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the birth date Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoDataNascimentoDiplomadoYColumn() As TableSchema.TableColumn
        Get
            ' Index 16 holds PosicaoDataNascimentoDiplomadoY.
            Return Schema.Columns(16)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for Filiacao1 Parte1 X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoFiliacao1DiplomadoParte1XColumn() As TableSchema.TableColumn
        Get
            ' Indices 17 to 20 are the two Filiacao1 parts.
            Return Schema.Columns(17)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for Filiacao1 Parte1 Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoFiliacao1DiplomadoParte1YColumn() As TableSchema.TableColumn
        Get
            ' Index 18 holds the Parte1 Y.
            Return Schema.Columns(18)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for Filiacao1 Parte2 X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoFiliacao1DiplomadoParte2XColumn() As TableSchema.TableColumn
        Get
            ' Index 19 holds the Parte2 X.
            Return Schema.Columns(19)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for Filiacao1 Parte2 Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoFiliacao1DiplomadoParte2YColumn() As TableSchema.TableColumn
        Get
            ' Index 20 holds the Parte2 Y.
            Return Schema.Columns(20)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the single Filiacao2 X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoFiliacao2DiplomadoXColumn() As TableSchema.TableColumn
        Get
            ' Index 21 holds PosicaoFiliacao2DiplomadoX.
            Return Schema.Columns(21)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the Filiacao2 Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoFiliacao2DiplomadoYColumn() As TableSchema.TableColumn
        Get
            ' Index 22 holds PosicaoFiliacao2DiplomadoY.
            Return Schema.Columns(22)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the conclusion day X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoDataDeConclusaoDiaXColumn() As TableSchema.TableColumn
        Get
            ' Indices 23 to 28 are the conclusion day, month and year pairs in that order.
            Return Schema.Columns(23)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the conclusion day Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoDataDeConclusaoDiaYColumn() As TableSchema.TableColumn
        Get
            ' Index 24 holds the conclusion day Y.
            Return Schema.Columns(24)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the conclusion month X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoDataDeConclusaoMesXColumn() As TableSchema.TableColumn
        Get
            ' Index 25 holds the conclusion month X.
            Return Schema.Columns(25)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the conclusion month Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoDataDeConclusaoMesYColumn() As TableSchema.TableColumn
        Get
            ' Index 26 holds the conclusion month Y.
            Return Schema.Columns(26)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the conclusion year X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoDataDeConclusaoAnoXColumn() As TableSchema.TableColumn
        Get
            ' Index 27 holds the conclusion year X.
            Return Schema.Columns(27)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the conclusion year Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoDataDeConclusaoAnoYColumn() As TableSchema.TableColumn
        Get
            ' Index 28 holds the conclusion year Y.
            Return Schema.Columns(28)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the Livro X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoLivroXColumn() As TableSchema.TableColumn
        Get
            ' Index 29 holds PosicaoLivroX.
            Return Schema.Columns(29)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the Livro Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoLivroYColumn() As TableSchema.TableColumn
        Get
            ' Index 30 holds PosicaoLivroY.
            Return Schema.Columns(30)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the Folha X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoFolhaXColumn() As TableSchema.TableColumn
        Get
            ' Index 31 holds PosicaoFolhaX.
            Return Schema.Columns(31)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the Folha Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoFolhaYColumn() As TableSchema.TableColumn
        Get
            ' Index 32 holds PosicaoFolhaY.
            Return Schema.Columns(32)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the locality X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoLocalidadeDiplomaXColumn() As TableSchema.TableColumn
        Get
            ' Index 33 holds PosicaoLocalidadeDiplomaX.
            Return Schema.Columns(33)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the locality Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoLocalidadeDiplomaYColumn() As TableSchema.TableColumn
        Get
            ' Index 34 holds PosicaoLocalidadeDiplomaY.
            Return Schema.Columns(34)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the diploma day X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoDiaDataDiplomaXColumn() As TableSchema.TableColumn
        Get
            ' Indices 35 to 40 are the diploma day, month and year pairs in that order.
            Return Schema.Columns(35)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the diploma day Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoDiaDataDiplomaYColumn() As TableSchema.TableColumn
        Get
            ' Index 36 holds the diploma day Y.
            Return Schema.Columns(36)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the diploma month X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoMesDataDiplomaXColumn() As TableSchema.TableColumn
        Get
            ' Index 37 holds the diploma month X.
            Return Schema.Columns(37)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the diploma month Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoMesDataDiplomaYColumn() As TableSchema.TableColumn
        Get
            ' Index 38 holds the diploma month Y.
            Return Schema.Columns(38)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the diploma year X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoAnoDataDiplomaXColumn() As TableSchema.TableColumn
        Get
            ' Index 39 holds the diploma year X.
            Return Schema.Columns(39)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the diploma year Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoAnoDataDiplomaYColumn() As TableSchema.TableColumn
        Get
            ' Index 40 holds the diploma year Y.
            Return Schema.Columns(40)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the certifying role X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoCargoCertificadorDiplomaXColumn() As TableSchema.TableColumn
        Get
            ' Index 41 holds PosicaoCargoCertificadorDiplomaX.
            Return Schema.Columns(41)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the certifying role Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoCargoCertificadorDiplomaYColumn() As TableSchema.TableColumn
        Get
            ' Index 42 holds PosicaoCargoCertificadorDiplomaY, the end of the first position run.
            Return Schema.Columns(42)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the CreatedBy definition, an AnsiString of length 50.
    ''' </summary>
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            ' Index 43 is CreatedBy. The audit columns come before the school name positions.
            Return Schema.Columns(43)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the ModifiedOn definition, the table's only DateTime column.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 44 is ModifiedOn.
            Return Schema.Columns(44)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the ModifiedBy definition.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 45 is ModifiedBy.
            Return Schema.Columns(45)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the school name X.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNomeEscolaXColumn() As TableSchema.TableColumn
        Get
            ' Index 46 is PosicaoNomeEscolaX, added after the audit columns.
            Return Schema.Columns(46)
        End Get
    End Property


    ''' <summary>
    ''' Accessor for the school name Y.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNomeEscolaYColumn() As TableSchema.TableColumn
        Get
            ' Index 47 is PosicaoNomeEscolaY, the last column. An index past 47 would be out of
            ' range.
            Return Schema.Columns(47)
        End Get
    End Property


#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Database column names used as keys by GetColumnValue and SetColumnValue. Each string
        ''' must equal the ColumnName set in GetTableSchema, or reads and writes will not find the
        ''' column.
        ''' </summary>
        Public Structure Columns

            Public x As Integer
        ''' <summary>
        ''' Upper-case PK_ as in the table, which differs from the property name
        ''' Pk_ConficuracaoImpressaoDiploma.
        ''' </summary>
        Public Shared Pk_ConficuracaoImpressaoDiploma As String = "PK_ConficuracaoImpressaoDiploma"
        ''' <summary>
        ''' Upper-case FK_ as in the table, which differs from the property name Fk_Nivel.
        ''' </summary>
        Public Shared Fk_Nivel As String = "FK_Nivel"
        ''' <summary>
        ''' Key for the CodigoDocumento property. It must equal the ColumnName given to index 2.
        ''' </summary>
        Public Shared CodigoDocumento As String = "CodigoDocumento"
        ''' <summary>
        ''' Key shared by PosicaoNomeAdministrativoX and its HasValue flag.
        ''' </summary>
        Public Shared PosicaoNomeAdministrativoX As String = "PosicaoNomeAdministrativoX"
        ''' <summary>
        ''' Key for the administrative name Y and its flag.
        ''' </summary>
        Public Shared PosicaoNomeAdministrativoY As String = "PosicaoNomeAdministrativoY"
        ''' <summary>
        ''' Key for the administrative role X and its flag.
        ''' </summary>
        Public Shared PosicaoCargoAdministrativoX As String = "PosicaoCargoAdministrativoX"
        ''' <summary>
        ''' Key for the administrative role Y and its flag.
        ''' </summary>
        Public Shared PosicaoCargoAdministrativoY As String = "PosicaoCargoAdministrativoY"
        ''' <summary>
        ''' Key for the recipient name X and its flag.
        ''' </summary>
        Public Shared PosicaoNomeDiplomadoX As String = "PosicaoNomeDiplomadoX"
        ''' <summary>
        ''' Key for the recipient name Y and its flag.
        ''' </summary>
        Public Shared PosicaoNomeDiplomadoY As String = "PosicaoNomeDiplomadoY"
        ''' <summary>
        ''' Spelled Feguesia to match the table column. Correcting the spelling here alone would
        ''' break the lookup.
        ''' </summary>
        Public Shared PosicaoNaturalidadeFeguesiaDiplomadoX As String = "PosicaoNaturalidadeFeguesiaDiplomadoX"
        ''' <summary>
        ''' Feguesia Y key, with the same spelling rule as the X entry above.
        ''' </summary>
        Public Shared PosicaoNaturalidadeFeguesiaDiplomadoY As String = "PosicaoNaturalidadeFeguesiaDiplomadoY"
        ''' <summary>
        ''' Key for Concelho Parte1 X.
        ''' </summary>
        Public Shared PosicaoNaturalidadeConcelhoDiplomadoParte1X As String = "PosicaoNaturalidadeConcelhoDiplomadoParte1X"
        ''' <summary>
        ''' Key for Concelho Parte1 Y.
        ''' </summary>
        Public Shared PosicaoNaturalidadeConcelhoDiplomadoParte1Y As String = "PosicaoNaturalidadeConcelhoDiplomadoParte1Y"
        ''' <summary>
        ''' Key for Concelho Parte2 X.
        ''' </summary>
        Public Shared PosicaoNaturalidadeConcelhoDiplomadoParte2X As String = "PosicaoNaturalidadeConcelhoDiplomadoParte2X"
        ''' <summary>
        ''' Key for Concelho Parte2 Y.
        ''' </summary>
        Public Shared PosicaoNaturalidadeConcelhoDiplomadoParte2Y As String = "PosicaoNaturalidadeConcelhoDiplomadoParte2Y"
        ''' <summary>
        ''' Key for the birth date X.
        ''' </summary>
        Public Shared PosicaoDataNascimentoDiplomadoX As String = "PosicaoDataNascimentoDiplomadoX"
        ''' <summary>
        ''' Key for the birth date Y.
        ''' </summary>
        Public Shared PosicaoDataNascimentoDiplomadoY As String = "PosicaoDataNascimentoDiplomadoY"
        ''' <summary>
        ''' Key for Filiacao1 Parte1 X.
        ''' </summary>
        Public Shared PosicaoFiliacao1DiplomadoParte1X As String = "PosicaoFiliacao1DiplomadoParte1X"
        ''' <summary>
        ''' Key for Filiacao1 Parte1 Y.
        ''' </summary>
        Public Shared PosicaoFiliacao1DiplomadoParte1Y As String = "PosicaoFiliacao1DiplomadoParte1Y"
        ''' <summary>
        ''' Key for Filiacao1 Parte2 X.
        ''' </summary>
        Public Shared PosicaoFiliacao1DiplomadoParte2X As String = "PosicaoFiliacao1DiplomadoParte2X"
        ''' <summary>
        ''' Key for Filiacao1 Parte2 Y.
        ''' </summary>
        Public Shared PosicaoFiliacao1DiplomadoParte2Y As String = "PosicaoFiliacao1DiplomadoParte2Y"
        ''' <summary>
        ''' Key for the single Filiacao2 X.
        ''' </summary>
        Public Shared PosicaoFiliacao2DiplomadoX As String = "PosicaoFiliacao2DiplomadoX"
        ''' <summary>
        ''' Key for the Filiacao2 Y.
        ''' </summary>
        Public Shared PosicaoFiliacao2DiplomadoY As String = "PosicaoFiliacao2DiplomadoY"
        ''' <summary>
        ''' Key for the conclusion day X.
        ''' </summary>
        Public Shared PosicaoDataDeConclusaoDiaX As String = "PosicaoDataDeConclusaoDiaX"
        ''' <summary>
        ''' Key for the conclusion day Y.
        ''' </summary>
        Public Shared PosicaoDataDeConclusaoDiaY As String = "PosicaoDataDeConclusaoDiaY"
        ''' <summary>
        ''' Key for the conclusion month X.
        ''' </summary>
        Public Shared PosicaoDataDeConclusaoMesX As String = "PosicaoDataDeConclusaoMesX"
        ''' <summary>
        ''' Key for the conclusion month Y.
        ''' </summary>
        Public Shared PosicaoDataDeConclusaoMesY As String = "PosicaoDataDeConclusaoMesY"
        ''' <summary>
        ''' Key for the conclusion year X.
        ''' </summary>
        Public Shared PosicaoDataDeConclusaoAnoX As String = "PosicaoDataDeConclusaoAnoX"
        ''' <summary>
        ''' Key for the conclusion year Y.
        ''' </summary>
        Public Shared PosicaoDataDeConclusaoAnoY As String = "PosicaoDataDeConclusaoAnoY"
        ''' <summary>
        ''' Key for the Livro X.
        ''' </summary>
        Public Shared PosicaoLivroX As String = "PosicaoLivroX"
        ''' <summary>
        ''' Key for the Livro Y.
        ''' </summary>
        Public Shared PosicaoLivroY As String = "PosicaoLivroY"
        ''' <summary>
        ''' Key for the Folha X.
        ''' </summary>
        Public Shared PosicaoFolhaX As String = "PosicaoFolhaX"
        ''' <summary>
        ''' Key for the Folha Y.
        ''' </summary>
        Public Shared PosicaoFolhaY As String = "PosicaoFolhaY"
        ''' <summary>
        ''' Key for the locality X.
        ''' </summary>
        Public Shared PosicaoLocalidadeDiplomaX As String = "PosicaoLocalidadeDiplomaX"
        ''' <summary>
        ''' Key for the locality Y.
        ''' </summary>
        Public Shared PosicaoLocalidadeDiplomaY As String = "PosicaoLocalidadeDiplomaY"
        ''' <summary>
        ''' Key for the diploma day X.
        ''' </summary>
        Public Shared PosicaoDiaDataDiplomaX As String = "PosicaoDiaDataDiplomaX"
        ''' <summary>
        ''' Key for the diploma day Y.
        ''' </summary>
        Public Shared PosicaoDiaDataDiplomaY As String = "PosicaoDiaDataDiplomaY"
        ''' <summary>
        ''' Key for the diploma month X.
        ''' </summary>
        Public Shared PosicaoMesDataDiplomaX As String = "PosicaoMesDataDiplomaX"
        ''' <summary>
        ''' Key for the diploma month Y.
        ''' </summary>
        Public Shared PosicaoMesDataDiplomaY As String = "PosicaoMesDataDiplomaY"
        ''' <summary>
        ''' Key for the diploma year X.
        ''' </summary>
        Public Shared PosicaoAnoDataDiplomaX As String = "PosicaoAnoDataDiplomaX"
        ''' <summary>
        ''' Key for the diploma year Y.
        ''' </summary>
        Public Shared PosicaoAnoDataDiplomaY As String = "PosicaoAnoDataDiplomaY"
        ''' <summary>
        ''' Key for the certifying role X.
        ''' </summary>
        Public Shared PosicaoCargoCertificadorDiplomaX As String = "PosicaoCargoCertificadorDiplomaX"
        ''' <summary>
        ''' Key for the certifying role Y.
        ''' </summary>
        Public Shared PosicaoCargoCertificadorDiplomaY As String = "PosicaoCargoCertificadorDiplomaY"
        ''' <summary>
        ''' The audit column names are shared with Insert, Update and the schema definition; all
        ''' three must stay in step.
        ''' </summary>
        Public Shared CreatedBy As String = "CreatedBy"
        ''' <summary>
        ''' Key for ModifiedOn, used by both the date property and ModifiedOnHasValue.
        ''' </summary>
        Public Shared ModifiedOn As String = "ModifiedOn"
        ''' <summary>
        ''' Key for ModifiedBy.
        ''' </summary>
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' School name columns, listed last to match their position at indices 46 and 47.
        ''' </summary>
        Public Shared PosicaoNomeEscolaX As String = "PosicaoNomeEscolaX"
        ''' <summary>
        ''' Key for the school name Y, the last column.
        ''' </summary>
        Public Shared PosicaoNomeEscolaY As String = "PosicaoNomeEscolaY"
    End Structure
#End Region

End Class
End Namespace
