Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization
Namespace LorroTix.DALPESSOAL
    ''' <summary>
''' ActiveRecord class which wraps the PessoalHorasExtraordinarias table.
''' </summary>
    <Serializable()> _
    Public Class PessoalHorasExtraordinaria
        Inherits ActiveRecord(Of PessoalHorasExtraordinaria)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' This creates a new, unsaved record with the SetDefaults values applied, marked new so
        ''' that Save inserts it.
        ''' </summary>
        Public Sub New()
            ' SetSQLProps runs first so that the shared schema exists before defaults are applied
            ' or a row is loaded.
            SetSQLProps()
            ' SetDefaults is inherited from the ActiveRecord base and reached through
            ' InitSetDefaults. The loading constructors go through the same wrapper, so a new
            ' record and a loaded record start from the same defaults.
            InitSetDefaults()
            ' Nothing is read from the database on this path. Each column holds only what
            ' SetDefaults gave it until a property is assigned.
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults is applied instead of SetDefaults. When
        ''' it is False, no defaults are applied at all. In both cases the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' Every constructor calls this first, so Schema, the Columns constants and the column
            ' accessors are ready before any column value is read or written.
            SetSQLProps()
            ' Only this constructor bypasses InitSetDefaults. A True argument swaps in
            ' ForceDefaults, and a False argument goes straight to MarkNew.
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            ' MarkNew runs whichever branch was taken, so both New(True) and New(False) produce
            ' records that Save treats as new rows.
            MarkNew()
        End Sub

        ''' <summary>
        ''' This private wrapper only forwards to the inherited SetDefaults. It gives the default
        ''' and loading constructors a single call to make.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' This loads the row whose primary key equals keyID. Unlike the two constructors above, it
        ''' does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' The schema is set up before the load, so the key lookup has the table, its dbo
            ' schema name and its key column to work from.
            SetSQLProps()
            ' Defaults are applied before the load runs, so any value the load reads for a column
            ' takes the place of the default for that column.
            InitSetDefaults()
            ' keyID is typed Object but is matched against Pk_PessoalHorasExtra, which
            ' GetTableSchema declares as Int32, so an Integer such as 42 is the natural argument.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' This loads by matching columnName against columnValue. columnName is expected to be one
        ''' of the Columns strings, which are the database spellings.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' The same order as the key constructor applies here: schema first, then defaults,
            ' then the load.
            SetSQLProps()
            InitSetDefaults()
            ' columnName is used as a column key, so it must be spelled as in GetTableSchema.
            ' Columns.Horas1D_Lr gives "Horas1D_LR", while the property name "Horas1D_Lr" is a
            ' different string.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Builds and registers the table schema if that has not happened yet. It is safe to call
        ''' repeatedly.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' GetTableSchema guards itself with IsSchemaInitialized, so this call does real work
            ' only once. Every constructor and the Schema property reach the schema through here.
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessors"

        ''' <summary>
        ''' This is shared and read-only. It returns the one table description that all instances,
        ''' CreateQuery and the column accessors have in common.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' The schema is built on first use, so the shared members CreateQuery and the
                ' *Column accessors work before any instance has been constructed.
                If BaseSchema Is Nothing Then
                    ' SetSQLProps is called only while BaseSchema is still Nothing. After
                    ' GetTableSchema has run once, this branch is skipped.
                    SetSQLProps()
                End If
                ' BaseSchema is assigned inside GetTableSchema before the provider registration,
                ' so after the call above it refers to the table built there.
                Return BaseSchema
            End Get
        End Property


        ''' <summary>
        ''' This builds the description of the PessoalHorasExtraordinarias table one column at a
        ''' time. The order of the Columns.Add calls matters, because each column accessor reads
        ''' Schema.Columns by position.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The schema is only built while it is not yet initialized. Once built, it is kept in
            ' BaseSchema and registered with the provider, so later constructions skip this block.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema As TableSchema.Table = New TableSchema.Table("PessoalHorasExtraordinarias", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                ' A fresh collection has to exist before any column is added. Each column below is
                ' created against tblSchema and then appended here.
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                ' The table is addressed under the dbo schema name, together with the table name
                ' passed to the constructor just above.
                tblSchema.SchemaName = "dbo"
                'columns

                Dim colvarPk_PessoalHorasExtra As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Every ColumnName set in this method must equal the matching string in the
                ' Columns structure, because the properties read and write values through those
                ' strings.
                colvarPk_PessoalHorasExtra.ColumnName = "Pk_PessoalHorasExtra"
                ' Int32 matches the Integer type of the Pk_PessoalHorasExtra property and of the
                ' varPk_PessoalHorasExtra argument of Update.
                colvarPk_PessoalHorasExtra.DataType = DbType.Int32
                ' MaxLength is 0 for every fixed-size type in this method. Only the three
                ' AnsiString columns carry a length, 250 each.
                colvarPk_PessoalHorasExtra.MaxLength = 0
                ' The database assigns this key on insert, which is why Insert never sets it.
                colvarPk_PessoalHorasExtra.AutoIncrement = True
                ' This is the only non-nullable column, which is why its property returns a plain
                ' Integer and has no HasValue companion.
                colvarPk_PessoalHorasExtra.IsNullable = False
                ' This is the column Update relies on to identify the row to change.
                colvarPk_PessoalHorasExtra.IsPrimaryKey = True
                ' IsForeignKey is False on every column here, Fk_Escola and Fk_Pessoal included,
                ' and the ForeignKey Properties region is empty. The class therefore exposes those
                ' references only as plain integers.
                colvarPk_PessoalHorasExtra.IsForeignKey = False
                ' IsReadOnly is False on every column, so each column can be assigned through its
                ' property, the key included.
                colvarPk_PessoalHorasExtra.IsReadOnly = False
                ' Added first, so the key sits at index 0 of Schema.Columns, which is where
                ' Pk_PessoalHorasExtraColumn looks for it.
                tblSchema.Columns.Add(colvarPk_PessoalHorasExtra)

                Dim colvarAnoEconomico As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' This is the second column added, so it has index 1, which is what
                ' AnoEconomicoColumn reads.
                colvarAnoEconomico.ColumnName = "AnoEconomico"
                colvarAnoEconomico.DataType = DbType.Int32
                colvarAnoEconomico.MaxLength = 0
                colvarAnoEconomico.AutoIncrement = False
                ' This column is nullable, like every column after the key. The numeric and date
                ' properties turn NULL into 0 or 1 January 1900 and each pairs with a HasValue
                ' property; the three text columns have no such companion.
                colvarAnoEconomico.IsNullable = True
                colvarAnoEconomico.IsPrimaryKey = False
                colvarAnoEconomico.IsForeignKey = False
                colvarAnoEconomico.IsReadOnly = False
                ' After this Add the collection holds two columns, at indices 0 and 1.
                tblSchema.Columns.Add(colvarAnoEconomico)

                Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Fk_Escola is the third column added, at index 2. It is a nullable Int32 like
                ' AnoEconomico.
                colvarFk_Escola.ColumnName = "Fk_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                ' Nullable, so a row can have no Fk_Escola at all. Fk_EscolaHasValue reports that
                ' case.
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False
                ' Three columns have now been added, at indices 0 to 2.
                tblSchema.Columns.Add(colvarFk_Escola)

                Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Fk_Pessoal is the fourth column added, at index 3.
                colvarFk_Pessoal.ColumnName = "Fk_Pessoal"
                colvarFk_Pessoal.DataType = DbType.Int32
                colvarFk_Pessoal.MaxLength = 0
                colvarFk_Pessoal.AutoIncrement = False
                ' Nullable, so Fk_PessoalHasValue is the only way to tell an absent value from a
                ' stored 0.
                colvarFk_Pessoal.IsNullable = True
                colvarFk_Pessoal.IsPrimaryKey = False
                colvarFk_Pessoal.IsForeignKey = False
                colvarFk_Pessoal.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_Pessoal)

                Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Mes is the fifth column added, at index 4. It is the last Int32 column before
                ' the Double columns begin.
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                ' The schema places no range on this column, and neither do the Mes property nor
                ' Insert or Update, so any Integer is accepted.
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False
                tblSchema.Columns.Add(colvarMes)

                Dim colvarHoras1H_N As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 5. The Horas columns run from here to index 12, then resume at index 19
                ' after the six audit columns.
                colvarHoras1H_N.ColumnName = "Horas1H_N"
                ' Each of the sixteen Horas columns is declared DbType.Double, so its property is
                ' a Double and a fractional amount such as 1.5 is stored as given.
                colvarHoras1H_N.DataType = DbType.Double
                colvarHoras1H_N.MaxLength = 0
                colvarHoras1H_N.AutoIncrement = False
                colvarHoras1H_N.IsNullable = True
                colvarHoras1H_N.IsPrimaryKey = False
                colvarHoras1H_N.IsForeignKey = False
                colvarHoras1H_N.IsReadOnly = False
                ' Six columns are now in the collection, at indices 0 to 5.
                tblSchema.Columns.Add(colvarHoras1H_N)

                Dim colvarHoras1H_D As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 6, declared the same way as Horas1H_N.
                colvarHoras1H_D.ColumnName = "Horas1H_D"
                colvarHoras1H_D.DataType = DbType.Double
                colvarHoras1H_D.MaxLength = 0
                colvarHoras1H_D.AutoIncrement = False
                colvarHoras1H_D.IsNullable = True
                colvarHoras1H_D.IsPrimaryKey = False
                colvarHoras1H_D.IsForeignKey = False
                colvarHoras1H_D.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras1H_D)

                Dim colvarHoras2H_N As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 7.
                colvarHoras2H_N.ColumnName = "Horas2H_N"
                colvarHoras2H_N.DataType = DbType.Double
                colvarHoras2H_N.MaxLength = 0
                colvarHoras2H_N.AutoIncrement = False
                colvarHoras2H_N.IsNullable = True
                colvarHoras2H_N.IsPrimaryKey = False
                colvarHoras2H_N.IsForeignKey = False
                colvarHoras2H_N.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras2H_N)

                Dim colvarHoras2H_D As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 8, the last of the four Horas columns whose names carry no suffix after
                ' the N or D.
                colvarHoras2H_D.ColumnName = "Horas2H_D"
                colvarHoras2H_D.DataType = DbType.Double
                colvarHoras2H_D.MaxLength = 0
                colvarHoras2H_D.AutoIncrement = False
                colvarHoras2H_D.IsNullable = True
                colvarHoras2H_D.IsPrimaryKey = False
                colvarHoras2H_D.IsForeignKey = False
                colvarHoras2H_D.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras2H_D)

                Dim colvarHoras1H_N_Aa As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' This is the tenth Columns.Add call, so the column has index 9. Its upper-case
                ' "_AA" ending must match the Columns constant, not the property name.
                colvarHoras1H_N_Aa.ColumnName = "Horas1H_N_AA"
                colvarHoras1H_N_Aa.DataType = DbType.Double
                colvarHoras1H_N_Aa.MaxLength = 0
                colvarHoras1H_N_Aa.AutoIncrement = False
                colvarHoras1H_N_Aa.IsNullable = True
                colvarHoras1H_N_Aa.IsPrimaryKey = False
                colvarHoras1H_N_Aa.IsForeignKey = False
                colvarHoras1H_N_Aa.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras1H_N_Aa)

                Dim colvarHoras1H_D_Aa As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 10, with the same upper-case "_AA" spelling.
                colvarHoras1H_D_Aa.ColumnName = "Horas1H_D_AA"
                colvarHoras1H_D_Aa.DataType = DbType.Double
                colvarHoras1H_D_Aa.MaxLength = 0
                colvarHoras1H_D_Aa.AutoIncrement = False
                colvarHoras1H_D_Aa.IsNullable = True
                colvarHoras1H_D_Aa.IsPrimaryKey = False
                colvarHoras1H_D_Aa.IsForeignKey = False
                colvarHoras1H_D_Aa.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras1H_D_Aa)

                Dim colvarHoras2H_N_Aa As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 11.
                colvarHoras2H_N_Aa.ColumnName = "Horas2H_N_AA"
                colvarHoras2H_N_Aa.DataType = DbType.Double
                colvarHoras2H_N_Aa.MaxLength = 0
                colvarHoras2H_N_Aa.AutoIncrement = False
                colvarHoras2H_N_Aa.IsNullable = True
                colvarHoras2H_N_Aa.IsPrimaryKey = False
                colvarHoras2H_N_Aa.IsForeignKey = False
                colvarHoras2H_N_Aa.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras2H_N_Aa)

                Dim colvarHoras2H_D_Aa As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 12, the last _AA column. The six audit columns follow.
                colvarHoras2H_D_Aa.ColumnName = "Horas2H_D_AA"
                colvarHoras2H_D_Aa.DataType = DbType.Double
                colvarHoras2H_D_Aa.MaxLength = 0
                colvarHoras2H_D_Aa.AutoIncrement = False
                colvarHoras2H_D_Aa.IsNullable = True
                colvarHoras2H_D_Aa.IsPrimaryKey = False
                colvarHoras2H_D_Aa.IsForeignKey = False
                colvarHoras2H_D_Aa.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras2H_D_Aa)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 13, the first of six audit columns that alternate between a DateTime and
                ' an AnsiString: CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DeletedOn,
                ' DeletedBy.
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' DateTime columns map to DateTime properties whose NULL fallback is 1 January
                ' 1900, so the property cannot return DateTime.MinValue for a NULL.
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 14.
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' Stored as a non-Unicode string of at most 250 characters. ModifiedBy and
                ' DeletedBy are declared the same way.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 15, declared the same way as CreatedOn.
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 16. The type and the 250 length are the same as for CreatedBy.
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 17.
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 18, the last audit column.
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarDeletedBy)

                Dim colvarHoras1D_L As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 19. From here the remaining eight Horas columns follow the audit columns,
                ' so their indices sit after 18, not next to the other Horas columns.
                colvarHoras1D_L.ColumnName = "Horas1D_L"
                colvarHoras1D_L.DataType = DbType.Double
                colvarHoras1D_L.MaxLength = 0
                colvarHoras1D_L.AutoIncrement = False
                colvarHoras1D_L.IsNullable = True
                colvarHoras1D_L.IsPrimaryKey = False
                colvarHoras1D_L.IsForeignKey = False
                colvarHoras1D_L.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras1D_L)

                Dim colvarHoras2D_L As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 20.
                colvarHoras2D_L.ColumnName = "Horas2D_L"
                colvarHoras2D_L.DataType = DbType.Double
                colvarHoras2D_L.MaxLength = 0
                colvarHoras2D_L.AutoIncrement = False
                colvarHoras2D_L.IsNullable = True
                colvarHoras2D_L.IsPrimaryKey = False
                colvarHoras2D_L.IsForeignKey = False
                colvarHoras2D_L.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras2D_L)

                Dim colvarHoras1N_L As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 21.
                colvarHoras1N_L.ColumnName = "Horas1N_L"
                colvarHoras1N_L.DataType = DbType.Double
                colvarHoras1N_L.MaxLength = 0
                colvarHoras1N_L.AutoIncrement = False
                colvarHoras1N_L.IsNullable = True
                colvarHoras1N_L.IsPrimaryKey = False
                colvarHoras1N_L.IsForeignKey = False
                colvarHoras1N_L.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras1N_L)

                Dim colvarHoras2N_L As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 22, the last column whose name ends in "_L".
                colvarHoras2N_L.ColumnName = "Horas2N_L"
                colvarHoras2N_L.DataType = DbType.Double
                colvarHoras2N_L.MaxLength = 0
                colvarHoras2N_L.AutoIncrement = False
                colvarHoras2N_L.IsNullable = True
                colvarHoras2N_L.IsPrimaryKey = False
                colvarHoras2N_L.IsForeignKey = False
                colvarHoras2N_L.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras2N_L)

                Dim colvarHoras1D_Lr As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 23. The database spelling ends in upper-case "_LR", matching
                ' Columns.Horas1D_Lr.
                colvarHoras1D_Lr.ColumnName = "Horas1D_LR"
                colvarHoras1D_Lr.DataType = DbType.Double
                colvarHoras1D_Lr.MaxLength = 0
                colvarHoras1D_Lr.AutoIncrement = False
                colvarHoras1D_Lr.IsNullable = True
                colvarHoras1D_Lr.IsPrimaryKey = False
                colvarHoras1D_Lr.IsForeignKey = False
                colvarHoras1D_Lr.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras1D_Lr)

                Dim colvarHoras2D_Lr As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 24.
                colvarHoras2D_Lr.ColumnName = "Horas2D_LR"
                colvarHoras2D_Lr.DataType = DbType.Double
                colvarHoras2D_Lr.MaxLength = 0
                colvarHoras2D_Lr.AutoIncrement = False
                colvarHoras2D_Lr.IsNullable = True
                colvarHoras2D_Lr.IsPrimaryKey = False
                colvarHoras2D_Lr.IsForeignKey = False
                colvarHoras2D_Lr.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras2D_Lr)

                Dim colvarHoras1N_Lr As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 25.
                colvarHoras1N_Lr.ColumnName = "Horas1N_LR"
                colvarHoras1N_Lr.DataType = DbType.Double
                colvarHoras1N_Lr.MaxLength = 0
                colvarHoras1N_Lr.AutoIncrement = False
                colvarHoras1N_Lr.IsNullable = True
                colvarHoras1N_Lr.IsPrimaryKey = False
                colvarHoras1N_Lr.IsForeignKey = False
                colvarHoras1N_Lr.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras1N_Lr)

                Dim colvarHoras2N_Lr As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Index 26, the last column added. After this Add, Schema.Columns holds 27
                ' columns, numbered 0 to 26.
                colvarHoras2N_Lr.ColumnName = "Horas2N_LR"
                colvarHoras2N_Lr.DataType = DbType.Double
                colvarHoras2N_Lr.MaxLength = 0
                colvarHoras2N_Lr.AutoIncrement = False
                colvarHoras2N_Lr.IsNullable = True
                colvarHoras2N_Lr.IsPrimaryKey = False
                colvarHoras2N_Lr.IsForeignKey = False
                colvarHoras2N_Lr.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras2N_Lr)

                ' BaseSchema is assigned before the provider registration. From this point the
                ' Nothing check in the Schema property fails, so Schema no longer calls
                ' SetSQLProps.
                BaseSchema = tblSchema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalHorasExtraordinarias", tblSchema)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Starts a query over this table with the schema, building the schema first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Each call returns a new Query over the shared schema, so conditions added to one
            ' query do not carry into the next.
            Return New Query(Schema)
        End Function

#End Region

#Region "Properties"

        ''' <summary>
        ''' Unlike the nullable columns below, the key is read with no null handling.
        ''' </summary>
        <XmlAttribute("Pk_PessoalHorasExtra")> _
        Public Property Pk_PessoalHorasExtra() As Integer
            Get
                ' Here the XML attribute name and the Columns string are spelled the same, unlike
                ' the _Aa and _Lr properties.
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalHorasExtra)
            End Get
            Set(ByVal value As Integer)
                ' Assigning the key does not load the row. Update relies on this: it sets the key
                ' on a freshly built item and then clears IsNew.
                SetColumnValue(Columns.Pk_PessoalHorasExtra, value)
            End Set
        End Property


        ''' <summary>
        ''' The value is serialized as an XML attribute, while AnoEconomicoHasValue is XmlIgnore.
        ''' XML output therefore shows 0 both for a stored 0 and for NULL.
        ''' </summary>
        <XmlAttribute("AnoEconomico")> _
        Public Property AnoEconomico() As Integer
            Get
                ' A NULL column reads as 0, so 0 and NULL look the same through this property. Use
                ' AnoEconomicoHasValue to tell them apart.
                Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico)
                ' For example, a row holding 5 returns 5, and a row with the column NULL returns
                ' 0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Integer)
                ' The setter takes a plain Integer, so it always stores a number. To clear the
                ' column, set AnoEconomicoHasValue to False.
                SetColumnValue(Columns.AnoEconomico, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of serialized records. It holds no data of its own and
        ''' only reports on the AnoEconomico column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoEconomicoHasValue() As Boolean
            Get
                ' This reads the same column as AnoEconomico but keeps the Nullable result, so
                ' True means something is stored, 0 included.
                If Me.GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that the True branch can tell whether the
                ' column is already filled.
                Dim iValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico)
                ' False clears the column to NULL. True only fills in 0 when the column is NULL
                ' and leaves an existing value alone; for example, a stored 2023 is still 2023
                ' after this is set to True.
                If Not value Then
                    ' Passing Nothing to SetColumnValue is how this class clears a column.
                    ' Afterwards AnoEconomico reads 0 and this property reads False.
                    Me.SetColumnValue(Columns.AnoEconomico, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' After this, AnoEconomico still reads 0, but AnoEconomicoHasValue now reads
                    ' True, because a real 0 is stored.
                    Me.SetColumnValue(Columns.AnoEconomico, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The schema gives Fk_Escola no foreign key, so this is a plain nullable integer with the
        ''' same NULL-to-0 reading as AnoEconomico.
        ''' </summary>
        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                ' A NULL school reference reads as 0, the same as a stored 0. Check
                ' Fk_EscolaHasValue when the difference matters.
                Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                ' A row with Fk_Escola NULL returns 0 here. Code that filters on a 0 from this
                ' property would therefore also catch rows that store a real 0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Integer)
                ' The setter always writes a number, never NULL.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

        ''' <summary>
        ''' This flag is not serialized. It exists only to expose whether Fk_Escola is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                ' True whenever a value is stored, including 0.
                If Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read so the setter can leave an existing reference in
                ' place.
                Dim iValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                If Not value Then
                    ' Clearing stores NULL. Fk_Escola then reads 0 and this flag reads False.
                    Me.SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This branch is reached only when value is True, so its test reduces to the
                    ' column being NULL. A stored value such as 12 is left as it is.
                    Me.SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The pattern is the same as for Fk_Escola. The schema gives no foreign key here either.
        ''' </summary>
        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal() As Integer
            Get
                ' A NULL staff reference reads as 0, the same as a stored 0. Check
                ' Fk_PessoalHasValue when the difference matters.
                Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                ' The fallback is 0, so for rows with Fk_Pessoal NULL this getter and a stored 0
                ' give the same result.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Integer)
                ' The setter always writes a number, never NULL.
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' This flag is not serialized and reports only whether Fk_Pessoal holds a value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_PessoalHasValue() As Boolean
            Get
                ' This returns the Nullable's own HasValue, so a stored 0 reads True.
                If Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read so that True does not overwrite an existing reference.
                Dim iValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not value Then
                    ' This clears the column to NULL.
                    Me.SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This branch only runs when the column was NULL. It stores 0, after which
                    ' Fk_Pessoal still reads 0 but Fk_PessoalHasValue reads True.
                    Me.SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Mes, like AnoEconomico, is a nullable Int32 that reads 0 when NULL.
        ''' </summary>
        <XmlAttribute("Mes")> _
        Public Property Mes() As Integer
            Get
                ' A NULL month reads as 0. Check MesHasValue to tell an unset month from a stored
                ' 0.
                Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                ' A stored 3 returns 3, and NULL returns 0. The getter does no range check, so
                ' whatever the column holds comes back unchanged.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Integer)
                ' Any Integer is written as given, whether 0, negative or above 12.
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property

        ''' <summary>
        ''' This flag is not serialized. It reports whether Mes is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                ' A stored 0 makes this True, while NULL makes it False.
                If Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Mes).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read so the setter can tell NULL from a stored month.
                Dim iValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                If Not value Then
                    ' This clears the column to NULL, after which Mes reads 0.
                    Me.SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This stores 0 only when the column was NULL. An existing month is left as it
                    ' is.
                    Me.SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' This is the first of sixteen Double properties built on the same pattern: a getter with
        ''' a 0 fallback, a setter that always writes, and an XmlIgnore HasValue companion.
        ''' </summary>
        <XmlAttribute("Horas1H_N")> _
        Public Property Horas1H_N() As Double
            Get
                ' A NULL hour count reads as 0. This holds for every hour column below, and each
                ' column's HasValue property tells the two apart.
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1H_N)
                ' The Integer literal 0 widens to 0.0 for the Double result. A stored 2.5 returns
                ' 2.5, and NULL returns 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                ' Assigning 0.0 stores a real zero, so Horas1H_NHasValue then reads True.
                SetColumnValue(Columns.Horas1H_N, value)
            End Set
        End Property

        ''' <summary>
        ''' This flag is not serialized. XML output carries only the Double value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Horas1H_NHasValue() As Boolean
            Get
                ' True as soon as any number is stored in Horas1H_N, including 0.0.
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas1H_N).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before either branch so that the True branch can leave
                ' an existing count alone.
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1H_N)
                If Not value Then
                    ' This clears Horas1H_N to NULL. Its getter then falls back to 0.0.
                    Me.SetColumnValue(Columns.Horas1H_N, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' Setting True on a NULL hour count stores 0. An existing count is kept
                    ' unchanged.
                    Me.SetColumnValue(Columns.Horas1H_N, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same pattern as Horas1H_N.
        ''' </summary>
        <XmlAttribute("Horas1H_D")> _
        Public Property Horas1H_D() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1H_D)
                ' NULL reads as 0.0, so a sum over this property counts NULL rows as zero.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas1H_D, value)
            End Set
        End Property

        ''' <summary>
        ''' This flag is not serialized.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Horas1H_DHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas1H_D).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read so the True branch can tell whether to fill in 0.
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1H_D)
                If Not value Then
                    ' This clears the column to NULL.
                    Me.SetColumnValue(Columns.Horas1H_D, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This stores 0 only when Horas1H_D was NULL. An existing 4.5 stays 4.5.
                    Me.SetColumnValue(Columns.Horas1H_D, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same pattern as Horas1H_N.
        ''' </summary>
        <XmlAttribute("Horas2H_N")> _
        Public Property Horas2H_N() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2H_N)
                ' NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                ' The setter always writes a number.
                SetColumnValue(Columns.Horas2H_N, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas2H_NHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas2H_N).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2H_N)
                If Not value Then
                    ' This clears Horas2H_N to NULL.
                    Me.SetColumnValue(Columns.Horas2H_N, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This fills in 0 only over a NULL.
                    Me.SetColumnValue(Columns.Horas2H_N, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same pattern as Horas1H_N.
        ''' </summary>
        <XmlAttribute("Horas2H_D")> _
        Public Property Horas2H_D() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2H_D)
                ' NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas2H_D, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas2H_DHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas2H_D).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2H_D)
                If Not value Then
                    ' This clears Horas2H_D to NULL.
                    Me.SetColumnValue(Columns.Horas2H_D, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This fills in 0 only over a NULL.
                    Me.SetColumnValue(Columns.Horas2H_D, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The XML attribute uses the property spelling "Horas1H_N_Aa", while the database column
        ''' is "Horas1H_N_AA". Serialized records carry the mixed-case name.
        ''' </summary>
        <XmlAttribute("Horas1H_N_Aa")> _
        Public Property Horas1H_N_Aa() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1H_N_Aa)
                ' The getter reads through Columns.Horas1H_N_Aa, whose value is the upper-case
                ' "Horas1H_N_AA". NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                ' The setter writes through the same upper-case key as the getter, so the two
                ' always refer to the same column.
                SetColumnValue(Columns.Horas1H_N_Aa, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas1H_N_AaHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas1H_N_Aa).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before either branch.
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1H_N_Aa)
                If Not value Then
                    ' This clears Horas1H_N_AA to NULL.
                    Me.SetColumnValue(Columns.Horas1H_N_Aa, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This fills in 0 only when the column was NULL.
                    Me.SetColumnValue(Columns.Horas1H_N_Aa, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The XML attribute name here is "Horas1H_D_Aa", while the database column is
        ''' "Horas1H_D_AA".
        ''' </summary>
        <XmlAttribute("Horas1H_D_Aa")> _
        Public Property Horas1H_D_Aa() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1H_D_Aa)
                ' NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas1H_D_Aa, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas1H_D_AaHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas1H_D_Aa).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1H_D_Aa)
                If Not value Then
                    ' This clears the column to NULL.
                    Me.SetColumnValue(Columns.Horas1H_D_Aa, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This fills in 0 only over a NULL.
                    Me.SetColumnValue(Columns.Horas1H_D_Aa, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same _Aa pattern. The Columns string is "Horas2H_N_AA".
        ''' </summary>
        <XmlAttribute("Horas2H_N_Aa")> _
        Public Property Horas2H_N_Aa() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2H_N_Aa)
                ' NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas2H_N_Aa, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas2H_N_AaHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas2H_N_Aa).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2H_N_Aa)
                If Not value Then
                    ' This clears the column to NULL.
                    Me.SetColumnValue(Columns.Horas2H_N_Aa, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    Me.SetColumnValue(Columns.Horas2H_N_Aa, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' This is the last _Aa property. Its Columns string is "Horas2H_D_AA".
        ''' </summary>
        <XmlAttribute("Horas2H_D_Aa")> _
        Public Property Horas2H_D_Aa() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2H_D_Aa)
                ' NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas2H_D_Aa, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas2H_D_AaHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas2H_D_Aa).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2H_D_Aa)
                If Not value Then
                    ' This clears the column to NULL.
                    Me.SetColumnValue(Columns.Horas2H_D_Aa, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This fills in 0 only over a NULL.
                    Me.SetColumnValue(Columns.Horas2H_D_Aa, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' This is the first of three DateTime properties that share the 1 January 1900 fallback
        ''' and have a HasValue companion.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                ' A NULL date reads as 1 January 1900, not DateTime.MinValue. Check
                ' CreatedOnHasValue before treating the value as a real timestamp.
                Return (If(oResult.HasValue, oResult.Value, New DateTime(1900, 1, 1)))
            End Get
            Set(ByVal value As DateTime)
                ' The setter writes whatever DateTime it is given, DateTime.MinValue included. It
                ' never stores NULL.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' This flag is not serialized, so XML output cannot separate a NULL CreatedOn from a
        ''' stored 1 January 1900.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                ' True means a date is stored, even if that date is 1 January 1900.
                If Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read so that True does not replace a stored creation date.
                Dim iValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    ' This clears CreatedOn to NULL, after which CreatedOnHasValue reads False.
                    Me.SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' Setting True on a NULL date stores 1 January 1900, the same value the getter
                    ' returns for NULL. After that, HasValue reads True even though the date shown
                    ' has not changed.
                    Me.SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Text columns have no HasValue companion, and the value is passed through to and from the
        ''' column unchanged.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                ' A String setter can pass Nothing, so this is one of only three properties whose
                ' plain setter can leave its column empty.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
        ''' <summary>
        ''' Same fallback and HasValue pairing as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                ' A NULL modification date reads as 1 January 1900, as with CreatedOn.
                Return (If(oResult.HasValue, oResult.Value, New DateTime(1900, 1, 1)))
            End Get
            Set(ByVal value As DateTime)
                ' The setter always writes a date.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' This flag is not serialized.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before either branch.
                Dim iValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    ' This clears ModifiedOn to NULL.
                    Me.SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This fills in 1 January 1900 only when ModifiedOn was NULL. A stored date is
                    ' kept.
                    Me.SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' The value is read as a String with no fallback substituted.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
        ''' <summary>
        ''' Same fallback and HasValue pairing as CreatedOn.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                ' A NULL deletion date reads as 1 January 1900. Check DeletedOnHasValue rather
                ' than comparing against that date.
                Return (If(oResult.HasValue, oResult.Value, New DateTime(1900, 1, 1)))
            End Get
            Set(ByVal value As DateTime)
                ' Any assigned date is stored, so a record given a DeletedOn here has a value in
                ' that column from then on, until DeletedOnHasValue is set to False.
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before either branch.
                Dim iValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    ' This clears DeletedOn to NULL, the only path in this class that removes a
                    ' deletion date once it is set.
                    Me.SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This fills in 1 January 1900 only over a NULL.
                    Me.SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                ' The value is read as a String with no fallback substituted.
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property
        ''' <summary>
        ''' This starts the "_L" group of four Double properties, whose Columns strings match the
        ''' property names exactly.
        ''' </summary>
        <XmlAttribute("Horas1D_L")> _
        Public Property Horas1D_L() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1D_L)
                ' NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas1D_L, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas1D_LHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas1D_L).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1D_L)
                If Not value Then
                    ' This clears Horas1D_L to NULL.
                    Me.SetColumnValue(Columns.Horas1D_L, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This fills in 0 only over a NULL.
                    Me.SetColumnValue(Columns.Horas1D_L, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same pattern as Horas1D_L.
        ''' </summary>
        <XmlAttribute("Horas2D_L")> _
        Public Property Horas2D_L() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2D_L)
                ' NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas2D_L, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas2D_LHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas2D_L).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2D_L)
                If Not value Then
                    ' This clears the column to NULL.
                    Me.SetColumnValue(Columns.Horas2D_L, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    Me.SetColumnValue(Columns.Horas2D_L, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same pattern as Horas1D_L.
        ''' </summary>
        <XmlAttribute("Horas1N_L")> _
        Public Property Horas1N_L() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1N_L)
                ' NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas1N_L, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas1N_LHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas1N_L).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1N_L)
                If Not value Then
                    ' This clears the column to NULL.
                    Me.SetColumnValue(Columns.Horas1N_L, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    Me.SetColumnValue(Columns.Horas1N_L, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' This is the last "_L" property.
        ''' </summary>
        <XmlAttribute("Horas2N_L")> _
        Public Property Horas2N_L() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2N_L)
                ' NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas2N_L, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas2N_LHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas2N_L).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2N_L)
                If Not value Then
                    ' This clears the column to NULL.
                    Me.SetColumnValue(Columns.Horas2N_L, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    Me.SetColumnValue(Columns.Horas2N_L, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The XML attribute uses the property spelling "Horas1D_Lr", while the database column is
        ''' "Horas1D_LR". The other _Lr properties follow the same pattern.
        ''' </summary>
        <XmlAttribute("Horas1D_Lr")> _
        Public Property Horas1D_Lr() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1D_Lr)
                ' The getter reads through the key "Horas1D_LR". NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas1D_Lr, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas1D_LrHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas1D_Lr).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1D_Lr)
                If Not value Then
                    ' This clears Horas1D_LR to NULL.
                    Me.SetColumnValue(Columns.Horas1D_Lr, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This fills in 0 only when the column was NULL.
                    Me.SetColumnValue(Columns.Horas1D_Lr, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same _Lr pattern. The Columns string is "Horas2D_LR".
        ''' </summary>
        <XmlAttribute("Horas2D_Lr")> _
        Public Property Horas2D_Lr() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2D_Lr)
                ' NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas2D_Lr, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas2D_LrHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas2D_Lr).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2D_Lr)
                If Not value Then
                    ' This clears the column to NULL.
                    Me.SetColumnValue(Columns.Horas2D_Lr, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    Me.SetColumnValue(Columns.Horas2D_Lr, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same _Lr pattern. The Columns string is "Horas1N_LR".
        ''' </summary>
        <XmlAttribute("Horas1N_Lr")> _
        Public Property Horas1N_Lr() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1N_Lr)
                ' NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas1N_Lr, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas1N_LrHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas1N_Lr).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas1N_Lr)
                If Not value Then
                    ' This clears the column to NULL.
                    Me.SetColumnValue(Columns.Horas1N_Lr, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    Me.SetColumnValue(Columns.Horas1N_Lr, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' This is the last property. It maps to "Horas2N_LR", the column at index 26.
        ''' </summary>
        <XmlAttribute("Horas2N_Lr")> _
        Public Property Horas2N_Lr() As Double
            Get
                Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2N_Lr)
                ' NULL reads as 0.0.
                Return (If(oResult.HasValue, oResult.Value, 0))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas2N_Lr, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas2N_LrHasValue() As Boolean
            Get
                If Me.GetColumnValue(Of Nullable(Of Double))(Columns.Horas2N_Lr).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim iValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Horas2N_Lr)
                If Not value Then
                    ' This clears the column to NULL.
                    Me.SetColumnValue(Columns.Horas2N_Lr, Nothing)
                ElseIf value And Not iValue.HasValue Then
                    ' This fills in 0 only over a NULL.
                    Me.SetColumnValue(Columns.Horas2N_Lr, 0)
                End If
            End Set
        End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Methods"

        ''' <summary>
        ''' This inserts a new row from the arguments. The key is not set here because
        ''' Pk_PessoalHorasExtra is an identity column assigned by the database. Every numeric and
        ''' date argument is a value type, so those columns are always written: a 0 passed in is
        ''' stored as 0, not NULL.
        ''' </summary>
        Public Shared Sub Insert(ByVal varAnoEconomico As Integer, ByVal varFk_Escola As Integer, ByVal varFk_Pessoal As Integer, ByVal varMes As Integer, ByVal varHoras1H_N As Double, ByVal varHoras1H_D As Double, ByVal varHoras2H_N As Double, ByVal varHoras2H_D As Double, ByVal varHoras1H_N_Aa As Double, ByVal varHoras1H_D_Aa As Double, ByVal varHoras2H_N_Aa As Double, ByVal varHoras2H_D_Aa As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varHoras1D_L As Double, ByVal varHoras2D_L As Double, ByVal varHoras1N_L As Double, ByVal varHoras2N_L As Double, ByVal varHoras1D_Lr As Double, ByVal varHoras2D_Lr As Double, ByVal varHoras1N_Lr As Double, ByVal varHoras2N_Lr As Double)
            ' The default constructor applies SetDefaults and marks the item new, so the Save
            ' below inserts a row.
            Dim item As New PessoalHorasExtraordinaria()

            ' Each assignment goes through a typed property setter. Once these assignments are
            ' done, every HasValue property on the item reads True, because Integer, Double and
            ' DateTime arguments cannot carry NULL.
            item.AnoEconomico = varAnoEconomico

            item.Fk_Escola = varFk_Escola

            item.Fk_Pessoal = varFk_Pessoal

            ' varMes is stored as given. No range check is made here, so 0 or 13 would reach the
            ' column unchanged.
            item.Mes = varMes

            ' The sixteen Double arguments are copied one to one into the Horas properties, in the
            ' same order as their parameters.
            item.Horas1H_N = varHoras1H_N

            item.Horas1H_D = varHoras1H_D

            item.Horas2H_N = varHoras2H_N

            item.Horas2H_D = varHoras2H_D

            item.Horas1H_N_Aa = varHoras1H_N_Aa

            item.Horas1H_D_Aa = varHoras1H_D_Aa

            item.Horas2H_N_Aa = varHoras2H_N_Aa

            item.Horas2H_D_Aa = varHoras2H_D_Aa

            ' varCreatedOn is a DateTime, so a caller passing Nothing in VB sends
            ' DateTime.MinValue, not NULL.
            item.CreatedOn = varCreatedOn

            ' CreatedBy, ModifiedBy and DeletedBy are the only String arguments, so they are the
            ' only columns a caller can leave unset by passing Nothing.
            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' DeletedOn is always written as well. A newly inserted row therefore has a DeletedOn
            ' value, whatever date the caller passed.
            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' The eight _L and _Lr arguments come last, in the same order as their columns were
            ' added in GetTableSchema.
            item.Horas1D_L = varHoras1D_L

            item.Horas2D_L = varHoras2D_L

            item.Horas1N_L = varHoras1N_L

            item.Horas2N_L = varHoras2N_L

            item.Horas1D_Lr = varHoras1D_Lr

            item.Horas2D_Lr = varHoras2D_Lr

            item.Horas1N_Lr = varHoras1N_Lr

            item.Horas2N_Lr = varHoras2N_Lr

            ' The name given to Save comes from the web request's user when a request exists.
            ' Otherwise it comes from the thread principal, so the method can also run outside a
            ' web request.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' The web user's identity name is the only argument given to Save. The request
                ' supplies no other caller detail.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a web request, the thread principal's identity name is passed instead,
                ' so the same method works from code that has no HttpContext.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' The item is never loaded from the database first, so this overwrites every column of the
        ''' row from the arguments, including CreatedOn, CreatedBy, DeletedOn and DeletedBy. Callers
        ''' must pass the current value of any column they mean to keep. The numeric and date
        ''' arguments are value types, so this method always writes a value to those columns and
        ''' never NULL.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_PessoalHorasExtra As Integer, ByVal varAnoEconomico As Integer, ByVal varFk_Escola As Integer, ByVal varFk_Pessoal As Integer, ByVal varMes As Integer, ByVal varHoras1H_N As Double, ByVal varHoras1H_D As Double, ByVal varHoras2H_N As Double, ByVal varHoras2H_D As Double, ByVal varHoras1H_N_Aa As Double, ByVal varHoras1H_D_Aa As Double, ByVal varHoras2H_N_Aa As Double, ByVal varHoras2H_D_Aa As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varHoras1D_L As Double, ByVal varHoras2D_L As Double, ByVal varHoras1N_L As Double, ByVal varHoras2N_L As Double, ByVal varHoras1D_Lr As Double, ByVal varHoras2D_Lr As Double, ByVal varHoras1N_Lr As Double, ByVal varHoras2N_Lr As Double)
            ' This item is built from scratch rather than loaded, so only the values assigned
            ' below reach the row.
            Dim item As New PessoalHorasExtraordinaria()

            ' This key selects which existing row the Save below changes.
            item.Pk_PessoalHorasExtra = varPk_PessoalHorasExtra

            ' From here the assignments mirror Insert argument for argument. Only the key
            ' assignment before them and the IsNew change after them differ.
            item.AnoEconomico = varAnoEconomico

            item.Fk_Escola = varFk_Escola

            item.Fk_Pessoal = varFk_Pessoal

            item.Mes = varMes

            ' Every Horas argument replaces the stored value, so keeping a count the caller does
            ' not want to change means passing its current value back.
            item.Horas1H_N = varHoras1H_N

            item.Horas1H_D = varHoras1H_D

            item.Horas2H_N = varHoras2H_N

            item.Horas2H_D = varHoras2H_D

            item.Horas1H_N_Aa = varHoras1H_N_Aa

            item.Horas1H_D_Aa = varHoras1H_D_Aa

            item.Horas2H_N_Aa = varHoras2H_N_Aa

            item.Horas2H_D_Aa = varHoras2H_D_Aa

            ' A varCreatedOn passed here replaces the stored creation date. The stored value is
            ' never read back to keep it.
            item.CreatedOn = varCreatedOn

            ' Passing Nothing for varCreatedBy sends Nothing to the column rather than keeping the
            ' old name.
            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' varDeletedOn is always written, so a row updated through this method has a DeletedOn
            ' value afterwards even if it had none before.
            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.Horas1D_L = varHoras1D_L

            item.Horas2D_L = varHoras2D_L

            item.Horas1N_L = varHoras1N_L

            item.Horas2N_L = varHoras2N_L

            ' The four _Lr arguments are written through keys spelled "_LR", the same as in
            ' Insert.
            item.Horas1D_Lr = varHoras1D_Lr

            item.Horas2D_Lr = varHoras2D_Lr

            item.Horas1N_Lr = varHoras1N_Lr

            item.Horas2N_Lr = varHoras2N_Lr

            ' Marking the item as not new makes Save issue an update for the row keyed by
            ' varPk_PessoalHorasExtra. Without this line, every call would insert another row.
            item.IsNew = False

            ' The name passed to Save is resolved the same way as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' As in Insert, the web user's identity name is what Save receives when a request
                ' exists.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Otherwise the thread principal's identity name is used.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"

        Public Shared ReadOnly Property Pk_PessoalHorasExtraColumn() As TableSchema.TableColumn
            Get
                ' These indices follow the order in which GetTableSchema adds the columns.
                ' Pk_PessoalHorasExtra is added first, so it is index 0, and Horas2N_LR is added
                ' last, at index 26. Adding, removing or reordering a column there shifts every
                ' accessor after it.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property AnoEconomicoColumn() As TableSchema.TableColumn
            Get
                ' AnoEconomico was the second column added, hence index 1. Reading this property
                ' also builds the schema on first use, through Schema.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                ' Fk_Escola is the third column added, at index 2.
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                ' Fk_Pessoal is the fourth column added, at index 3.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                ' Mes is the fifth column added, at index 4.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Horas1H_NColumn() As TableSchema.TableColumn
            Get
                ' Horas1H_N is the sixth column added, at index 5.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Horas1H_DColumn() As TableSchema.TableColumn
            Get
                ' Index 6.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property Horas2H_NColumn() As TableSchema.TableColumn
            Get
                ' Index 7.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property Horas2H_DColumn() As TableSchema.TableColumn
            Get
                ' Index 8.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property Horas1H_N_AaColumn() As TableSchema.TableColumn
            Get
                ' Horas1H_N_AA is the tenth Columns.Add call, so it has index 9.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property Horas1H_D_AaColumn() As TableSchema.TableColumn
            Get
                ' Index 10.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property Horas2H_N_AaColumn() As TableSchema.TableColumn
            Get
                ' Index 11.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property Horas2H_D_AaColumn() As TableSchema.TableColumn
            Get
                ' Index 12, the last Horas column before the audit columns.
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' CreatedOn is the fourteenth column added, at index 13.
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 14.
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 15.
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 16.
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 17.
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' DeletedBy is the nineteenth column added, at index 18, and the last audit
                ' column.
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property Horas1D_LColumn() As TableSchema.TableColumn
            Get
                ' Index 19, where the Horas columns resume after the audit columns.
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property Horas2D_LColumn() As TableSchema.TableColumn
            Get
                ' Index 20.
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property Horas1N_LColumn() As TableSchema.TableColumn
            Get
                ' Index 21.
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property Horas2N_LColumn() As TableSchema.TableColumn
            Get
                ' Index 22.
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property Horas1D_LrColumn() As TableSchema.TableColumn
            Get
                ' Horas1D_LR is the twenty-fourth column added, at index 23.
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property Horas2D_LrColumn() As TableSchema.TableColumn
            Get
                ' Index 24.
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property Horas1N_LrColumn() As TableSchema.TableColumn
            Get
                ' Index 25.
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property Horas2N_LrColumn() As TableSchema.TableColumn
            Get
                ' Index 26, the highest index in the collection of 27 columns.
                Return Schema.Columns(26)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' These column-name constants are used by every property getter and setter and by
        ''' LoadByParam callers.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic Structure must declare at least one non-shared member. This field
            ''' lets Columns compile, and the Shared strings below are what the rest of the class
            ''' uses.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' These are Shared fields, so code reads them as Columns.Mes without creating a
            ''' Columns value.
            ''' </summary>
            Public Shared Pk_PessoalHorasExtra As String = "Pk_PessoalHorasExtra"
            ''' <summary>
            ''' Each value here equals the ColumnName of the same column in GetTableSchema.
            ''' </summary>
            Public Shared AnoEconomico As String = "AnoEconomico"
            Public Shared Fk_Escola As String = "Fk_Escola"
            Public Shared Fk_Pessoal As String = "Fk_Pessoal"
            Public Shared Mes As String = "Mes"
            ''' <summary>
            ''' The Horas strings without a suffix match their property names exactly.
            ''' </summary>
            Public Shared Horas1H_N As String = "Horas1H_N"
            Public Shared Horas1H_D As String = "Horas1H_D"
            Public Shared Horas2H_N As String = "Horas2H_N"
            Public Shared Horas2H_D As String = "Horas2H_D"
            ''' <summary>
            ''' These strings are the keys passed to GetColumnValue and SetColumnValue, and each
            ''' must equal the ColumnName set in GetTableSchema. That includes upper-case endings
            ''' such as "_AA" and "_LR", which differ from the property spelling.
            ''' </summary>
            Public Shared Horas1H_N_Aa As String = "Horas1H_N_AA"
            Public Shared Horas1H_D_Aa As String = "Horas1H_D_AA"
            Public Shared Horas2H_N_Aa As String = "Horas2H_N_AA"
            Public Shared Horas2H_D_Aa As String = "Horas2H_D_AA"
            ''' <summary>
            ''' The six audit strings match their property names and ColumnName values exactly.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            ''' <summary>
            ''' The four "_L" strings match their property names exactly, unlike the "_LR" group
            ''' that follows.
            ''' </summary>
            Public Shared Horas1D_L As String = "Horas1D_L"
            Public Shared Horas2D_L As String = "Horas2D_L"
            Public Shared Horas1N_L As String = "Horas1N_L"
            Public Shared Horas2N_L As String = "Horas2N_L"
            ''' <summary>
            ''' The property is Horas1D_Lr but the key is "Horas1D_LR". The getter, the setter and
            ''' the HasValue property all go through this string.
            ''' </summary>
            Public Shared Horas1D_Lr As String = "Horas1D_LR"
            Public Shared Horas2D_Lr As String = "Horas2D_LR"
            Public Shared Horas1N_Lr As String = "Horas1N_LR"
            ''' <summary>
            ''' This is the last key, for the column at index 26.
            ''' </summary>
            Public Shared Horas2N_Lr As String = "Horas2N_LR"
        End Structure

#End Region
    End Class
End Namespace
