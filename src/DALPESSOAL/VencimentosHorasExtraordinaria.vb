Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' One row of the dbo.VencimentosHorasExtraordinarias table, read and written through SubSonic's
''' ActiveRecord. Most columns are nullable in the database but exposed as non-nullable Integer,
''' Double or DateTime properties. Each such property has a ...HasValue companion that distinguishes
''' a stored null from the substitute value.
''' </summary>
<Serializable>
Public Class VencimentosHorasExtraordinaria
    Inherits ActiveRecord(Of VencimentosHorasExtraordinaria)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved row. The schema must exist before SetDefaults runs, because defaults are
    ''' applied from the table schema. MarkNew makes the next Save an INSERT.
    ''' </summary>
    Public Sub New()
        ' The schema is shared, class-wide state, so it is built first. The defaults step and
        ' MarkNew that follow both act on columns that the schema defines.
        SetSQLProps()
        ' Defaults go in before MarkNew. A row created here and saved with no further assignments
        ' is inserted with whatever SetDefaults supplied.
        InitSetDefaults()
        ' Insert relies on this flag to produce an INSERT. Update builds its instance through this
        ' same constructor and then reverses the flag by setting IsNew to False.
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, defaults come from ForceDefaults instead of SetDefaults.
    ''' When it is False, no defaults are applied at all, unlike the parameterless constructor,
    ''' which always calls SetDefaults.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        ' The schema step matches the other constructors and runs before either branch below, so
        ' ForceDefaults also finds the schema already built.
        SetSQLProps()
        ' There are only two outcomes: True runs ForceDefaults and False runs nothing. Neither
        ' branch calls SetDefaults, which makes this the one constructor that can skip it.
        If useDatabaseDefaults Then
            ' Within this class, this is the only call to ForceDefaults.
            ForceDefaults()
        End If
        ' Reached on both branches, so a row built here is saved as an INSERT whichever flag value
        ' was passed.
        MarkNew()
    End Sub

    ''' <summary>
    ''' The one place the ordinary defaults are applied. Three constructors share it; the
    ''' useDatabaseDefaults constructor does not call it.
    ''' </summary>
    Private Sub InitSetDefaults()
        ' The wrapper adds no logic of its own. A change here alters the defaults applied by the
        ' parameterless, key-loading and column-loading constructors at once.
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. MarkNew is not called, so saving a loaded row updates
    ''' it. Defaults are set first, and any column the load fills overrides them.
    ''' </summary>
    Public Sub New(keyID As Object)
        ' The schema has to be built before LoadByKey, because the table's key column and its
        ' Int32 type come from it.
        SetSQLProps()
        ' If this line and the load below were swapped, SetDefaults would run after the data
        ' arrived and replace loaded values with defaults.
        InitSetDefaults()
        ' keyID is typed Object, but the key column is Int32, so an Integer such as 42 is the kind
        ' of value that matches it.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column. Pass one of the Columns strings so the name matches the schema
    ''' spelling, for example "Horas1D_LR" rather than the property name Horas1D_Lr.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        ' The order is the same as in the key constructor: schema, then defaults, then the load.
        SetSQLProps()
        ' Kept ahead of LoadByParam so that the loaded column values are the last ones written
        ' into the instance.
        InitSetDefaults()
        ' columnName is passed through unchanged. A string from the Columns structure, such as
        ' Columns.Horas1D_Lr whose value is "Horas1D_LR", therefore matches the schema without
        ' retyping.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema property call this first. After the first call it returns
    ''' at once, because GetTableSchema checks IsSchemaInitialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' Shared, which lets the shared Schema property reach it as well as the instance
        ' constructors.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' Builds the schema on first use. This lets Shared members such as CreateQuery and the
    ''' ...Column properties work before any instance is created.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema is the shared field that GetTableSchema assigns once its build is
            ' complete, so Nothing here means no build has finished yet.
            If BaseSchema Is Nothing Then
                ' Once the build completes, BaseSchema holds the table. Even the first read
                ' through this property then returns a built schema instead of Nothing.
                SetSQLProps()
            End If
            ' Each read returns the same shared table object, so CreateQuery and all the ...Column
            ' accessors work from one instance.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the column list once per process and registers it with the provider. The order of the
    ''' Add calls fixes each column's index in Schema.Columns. The ...Column properties read those
    ''' indexes by hard-coded number, so new columns may only be appended at the end, never inserted
    ''' or reordered.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        ' The guard keeps the build to one pass. Without it, each construction would create
        ' another table object and call AddSchema again under the same table name.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosHorasExtraordinarias", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' A fresh, empty collection, so the Add calls below are its only entries and the first
            ' of them becomes index 0.
            schema.Columns = New TableSchema.TableColumnCollection
            ' The table is looked up under the dbo schema.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_VencimentoHoraExtraordinaria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 0, read by Pk_VencimentoHoraExtraordinariaColumn. AutoIncrement means the
            ' database assigns it on insert, which is why Insert never sets it and Update must.
            colvarPk_VencimentoHoraExtraordinaria.ColumnName = "PK_VencimentoHoraExtraordinaria"
            ' Int32 here matches both the Integer property and the Int32 key parameter of Update.
            colvarPk_VencimentoHoraExtraordinaria.DataType = DbType.Int32
            ' MaxLength is 0 for every column except the two AnsiString audit columns, which
            ' declare 255.
            colvarPk_VencimentoHoraExtraordinaria.MaxLength = 0
            colvarPk_VencimentoHoraExtraordinaria.AutoIncrement = True
            ' The only column declared non-nullable. That is why its property returns the stored
            ' Integer directly and has no HasValue companion.
            colvarPk_VencimentoHoraExtraordinaria.IsNullable = False
            ' The only column flagged IsPrimaryKey, and the only AutoIncrement one. The Update
            ' helper identifies its target row through this column.
            colvarPk_VencimentoHoraExtraordinaria.IsPrimaryKey = True
            colvarPk_VencimentoHoraExtraordinaria.IsForeignKey = False
            colvarPk_VencimentoHoraExtraordinaria.IsReadOnly = False
            schema.Columns.Add(colvarPk_VencimentoHoraExtraordinaria)

            Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 1. Nullable, and not flagged as a foreign key, so the schema declares no
            ' relation for it.
            colvarFk_Vencimento.ColumnName = "FK_Vencimento"
            ' Same Int32 type as the key, but read back through a nullable Integer so that a null
            ' can be turned into 0.
            colvarFk_Vencimento.DataType = DbType.Int32
            colvarFk_Vencimento.MaxLength = 0
            colvarFk_Vencimento.AutoIncrement = False
            ' Nullable, so a stored row may hold no value here. Fk_VencimentoHasValue reports that
            ' state and can set it.
            colvarFk_Vencimento.IsNullable = True
            colvarFk_Vencimento.IsPrimaryKey = False
            colvarFk_Vencimento.IsForeignKey = False
            colvarFk_Vencimento.IsReadOnly = False
            schema.Columns.Add(colvarFk_Vencimento)

            Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 2, read by ValorFixoColumn.
            colvarValorFixo.ColumnName = "ValorFixo"
            ' Double is the type of every remaining numeric column. Their properties read the
            ' value as Nullable(Of Double) and substitute 0 for null.
            colvarValorFixo.DataType = DbType.Double
            colvarValorFixo.MaxLength = 0
            colvarValorFixo.AutoIncrement = False
            ' Nullable, like every column after the key. Each such numeric column therefore gets a
            ' ...HasValue companion property.
            colvarValorFixo.IsNullable = True
            colvarValorFixo.IsPrimaryKey = False
            colvarValorFixo.IsForeignKey = False
            colvarValorFixo.IsReadOnly = False
            schema.Columns.Add(colvarValorFixo)

            Dim colvarCoef1D As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 3. Coef, Horas and Valor come as adjacent triples for 1D, 2D, 1N and 2N. The
            ' Columns(n) accessors assume this exact order.
            colvarCoef1D.ColumnName = "Coef1D"
            ' The 1D triple covers indexes 3, 4 and 5. A triple at position k (0 for 1D, 1 for 2D,
            ' 2 for 1N, 3 for 2N) starts at 3 + 3k.
            colvarCoef1D.DataType = DbType.Double
            colvarCoef1D.MaxLength = 0
            colvarCoef1D.AutoIncrement = False
            colvarCoef1D.IsNullable = True
            colvarCoef1D.IsPrimaryKey = False
            colvarCoef1D.IsForeignKey = False
            colvarCoef1D.IsReadOnly = False
            schema.Columns.Add(colvarCoef1D)

            Dim colvarHoras1D As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 4, read by Horas1DColumn.
            colvarHoras1D.ColumnName = "Horas1D"
            ' Within a triple the Horas column is the middle entry, one index above its Coef.
            colvarHoras1D.DataType = DbType.Double
            colvarHoras1D.MaxLength = 0
            colvarHoras1D.AutoIncrement = False
            colvarHoras1D.IsNullable = True
            colvarHoras1D.IsPrimaryKey = False
            colvarHoras1D.IsForeignKey = False
            colvarHoras1D.IsReadOnly = False
            schema.Columns.Add(colvarHoras1D)

            Dim colvarValor1D As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 5, read by Valor1DColumn.
            colvarValor1D.ColumnName = "Valor1D"
            ' The Valor column closes each triple, two indexes above its Coef. For example, Coef1D
            ' at 3 gives Valor1D at 5.
            colvarValor1D.DataType = DbType.Double
            colvarValor1D.MaxLength = 0
            colvarValor1D.AutoIncrement = False
            colvarValor1D.IsNullable = True
            colvarValor1D.IsPrimaryKey = False
            colvarValor1D.IsForeignKey = False
            colvarValor1D.IsReadOnly = False
            schema.Columns.Add(colvarValor1D)

            Dim colvarCoef2D As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 6, start of the 2D triple.
            colvarCoef2D.ColumnName = "Coef2D"
            ' For 2D, k is 1, so the triple starts at 3 + 3 × 1 = 6, which matches this Add's
            ' position.
            colvarCoef2D.DataType = DbType.Double
            colvarCoef2D.MaxLength = 0
            colvarCoef2D.AutoIncrement = False
            colvarCoef2D.IsNullable = True
            colvarCoef2D.IsPrimaryKey = False
            colvarCoef2D.IsForeignKey = False
            colvarCoef2D.IsReadOnly = False
            schema.Columns.Add(colvarCoef2D)

            Dim colvarHoras2D As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 7, read by Horas2DColumn.
            colvarHoras2D.ColumnName = "Horas2D"
            ' Horas2D sits at 7, which is Coef2D plus one.
            colvarHoras2D.DataType = DbType.Double
            colvarHoras2D.MaxLength = 0
            colvarHoras2D.AutoIncrement = False
            colvarHoras2D.IsNullable = True
            colvarHoras2D.IsPrimaryKey = False
            colvarHoras2D.IsForeignKey = False
            colvarHoras2D.IsReadOnly = False
            schema.Columns.Add(colvarHoras2D)

            Dim colvarValor2D As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 8, read by Valor2DColumn.
            colvarValor2D.ColumnName = "Valor2D"
            ' Valor2D sits at 8, which is Coef2D plus two, closing the 2D triple.
            colvarValor2D.DataType = DbType.Double
            colvarValor2D.MaxLength = 0
            colvarValor2D.AutoIncrement = False
            colvarValor2D.IsNullable = True
            colvarValor2D.IsPrimaryKey = False
            colvarValor2D.IsForeignKey = False
            colvarValor2D.IsReadOnly = False
            schema.Columns.Add(colvarValor2D)

            Dim colvarCoef1N As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 9, start of the 1N triple.
            colvarCoef1N.ColumnName = "Coef1N"
            ' 1N is the third triple, with k = 2, so it starts at 3 + 3 × 2 = 9.
            colvarCoef1N.DataType = DbType.Double
            colvarCoef1N.MaxLength = 0
            colvarCoef1N.AutoIncrement = False
            colvarCoef1N.IsNullable = True
            colvarCoef1N.IsPrimaryKey = False
            colvarCoef1N.IsForeignKey = False
            colvarCoef1N.IsReadOnly = False
            schema.Columns.Add(colvarCoef1N)

            Dim colvarHoras1N As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 10, read by Horas1NColumn.
            colvarHoras1N.ColumnName = "Horas1N"
            ' Horas1N sits at 10, one above Coef1N.
            colvarHoras1N.DataType = DbType.Double
            colvarHoras1N.MaxLength = 0
            colvarHoras1N.AutoIncrement = False
            colvarHoras1N.IsNullable = True
            colvarHoras1N.IsPrimaryKey = False
            colvarHoras1N.IsForeignKey = False
            colvarHoras1N.IsReadOnly = False
            schema.Columns.Add(colvarHoras1N)

            Dim colvarValor1N As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 11, read by Valor1NColumn.
            colvarValor1N.ColumnName = "Valor1N"
            ' Valor1N sits at 11, two above Coef1N.
            colvarValor1N.DataType = DbType.Double
            colvarValor1N.MaxLength = 0
            colvarValor1N.AutoIncrement = False
            colvarValor1N.IsNullable = True
            colvarValor1N.IsPrimaryKey = False
            colvarValor1N.IsForeignKey = False
            colvarValor1N.IsReadOnly = False
            schema.Columns.Add(colvarValor1N)

            Dim colvarCoef2N As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 12, start of the 2N triple.
            colvarCoef2N.ColumnName = "Coef2N"
            ' The last base triple, with k = 3, starts at 3 + 3 × 3 = 12.
            colvarCoef2N.DataType = DbType.Double
            colvarCoef2N.MaxLength = 0
            colvarCoef2N.AutoIncrement = False
            colvarCoef2N.IsNullable = True
            colvarCoef2N.IsPrimaryKey = False
            colvarCoef2N.IsForeignKey = False
            colvarCoef2N.IsReadOnly = False
            schema.Columns.Add(colvarCoef2N)

            Dim colvarHoras2N As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 13, read by Horas2NColumn.
            colvarHoras2N.ColumnName = "Horas2N"
            ' Horas2N sits at 13, one above Coef2N.
            colvarHoras2N.DataType = DbType.Double
            colvarHoras2N.MaxLength = 0
            colvarHoras2N.AutoIncrement = False
            colvarHoras2N.IsNullable = True
            colvarHoras2N.IsPrimaryKey = False
            colvarHoras2N.IsForeignKey = False
            colvarHoras2N.IsReadOnly = False
            schema.Columns.Add(colvarHoras2N)

            Dim colvarValor2N As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 14, the last column before the R group.
            colvarValor2N.ColumnName = "Valor2N"
            ' Valor2N sits at 14. The R group that follows mirrors indexes 2 to 14 at an offset of
            ' 13.
            colvarValor2N.DataType = DbType.Double
            colvarValor2N.MaxLength = 0
            colvarValor2N.AutoIncrement = False
            colvarValor2N.IsNullable = True
            colvarValor2N.IsPrimaryKey = False
            colvarValor2N.IsForeignKey = False
            colvarValor2N.IsReadOnly = False
            schema.Columns.Add(colvarValor2N)

            Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 15. From here, ValorFixo and the four triples repeat with an R suffix,
            ' covering indexes 15 to 27.
            colvarValorFixoR.ColumnName = "ValorFixoR"
            ' ValorFixo is at 2, so its R counterpart lands at 2 + 13 = 15.
            colvarValorFixoR.DataType = DbType.Double
            colvarValorFixoR.MaxLength = 0
            colvarValorFixoR.AutoIncrement = False
            colvarValorFixoR.IsNullable = True
            colvarValorFixoR.IsPrimaryKey = False
            colvarValorFixoR.IsForeignKey = False
            colvarValorFixoR.IsReadOnly = False
            schema.Columns.Add(colvarValorFixoR)

            Dim colvarCoef1DR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 16, start of the 1DR triple.
            colvarCoef1DR.ColumnName = "Coef1DR"
            ' Coef1D at 3 plus the offset of 13 gives 16, so the R triples start at 16 + 3k.
            colvarCoef1DR.DataType = DbType.Double
            colvarCoef1DR.MaxLength = 0
            colvarCoef1DR.AutoIncrement = False
            colvarCoef1DR.IsNullable = True
            colvarCoef1DR.IsPrimaryKey = False
            colvarCoef1DR.IsForeignKey = False
            colvarCoef1DR.IsReadOnly = False
            schema.Columns.Add(colvarCoef1DR)

            Dim colvarHoras1DR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 17, read by Horas1DRColumn.
            colvarHoras1DR.ColumnName = "Horas1DR"
            ' Horas1D at 4 plus 13 gives 17.
            colvarHoras1DR.DataType = DbType.Double
            colvarHoras1DR.MaxLength = 0
            colvarHoras1DR.AutoIncrement = False
            colvarHoras1DR.IsNullable = True
            colvarHoras1DR.IsPrimaryKey = False
            colvarHoras1DR.IsForeignKey = False
            colvarHoras1DR.IsReadOnly = False
            schema.Columns.Add(colvarHoras1DR)

            Dim colvarValor1DR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 18, read by Valor1DRColumn.
            colvarValor1DR.ColumnName = "Valor1DR"
            ' Valor1D at 5 plus 13 gives 18.
            colvarValor1DR.DataType = DbType.Double
            colvarValor1DR.MaxLength = 0
            colvarValor1DR.AutoIncrement = False
            colvarValor1DR.IsNullable = True
            colvarValor1DR.IsPrimaryKey = False
            colvarValor1DR.IsForeignKey = False
            colvarValor1DR.IsReadOnly = False
            schema.Columns.Add(colvarValor1DR)

            Dim colvarCoef2DR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 19, start of the 2DR triple.
            colvarCoef2DR.ColumnName = "Coef2DR"
            ' Coef2D at 6 plus 13 gives 19, which is also 16 + 3 × 1 by the R triple rule.
            colvarCoef2DR.DataType = DbType.Double
            colvarCoef2DR.MaxLength = 0
            colvarCoef2DR.AutoIncrement = False
            colvarCoef2DR.IsNullable = True
            colvarCoef2DR.IsPrimaryKey = False
            colvarCoef2DR.IsForeignKey = False
            colvarCoef2DR.IsReadOnly = False
            schema.Columns.Add(colvarCoef2DR)

            Dim colvarHoras2DR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 20, read by Horas2DRColumn.
            colvarHoras2DR.ColumnName = "Horas2DR"
            ' Horas2D at 7 plus 13 gives 20.
            colvarHoras2DR.DataType = DbType.Double
            colvarHoras2DR.MaxLength = 0
            colvarHoras2DR.AutoIncrement = False
            colvarHoras2DR.IsNullable = True
            colvarHoras2DR.IsPrimaryKey = False
            colvarHoras2DR.IsForeignKey = False
            colvarHoras2DR.IsReadOnly = False
            schema.Columns.Add(colvarHoras2DR)

            Dim colvarValor2DR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 21, read by Valor2DRColumn.
            colvarValor2DR.ColumnName = "Valor2DR"
            ' Valor2D at 8 plus 13 gives 21.
            colvarValor2DR.DataType = DbType.Double
            colvarValor2DR.MaxLength = 0
            colvarValor2DR.AutoIncrement = False
            colvarValor2DR.IsNullable = True
            colvarValor2DR.IsPrimaryKey = False
            colvarValor2DR.IsForeignKey = False
            colvarValor2DR.IsReadOnly = False
            schema.Columns.Add(colvarValor2DR)

            Dim colvarCoef1NR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 22, start of the 1NR triple.
            colvarCoef1NR.ColumnName = "Coef1NR"
            ' Coef1N at 9 plus 13 gives 22, which is also 16 + 3 × 2.
            colvarCoef1NR.DataType = DbType.Double
            colvarCoef1NR.MaxLength = 0
            colvarCoef1NR.AutoIncrement = False
            colvarCoef1NR.IsNullable = True
            colvarCoef1NR.IsPrimaryKey = False
            colvarCoef1NR.IsForeignKey = False
            colvarCoef1NR.IsReadOnly = False
            schema.Columns.Add(colvarCoef1NR)

            Dim colvarHoras1NR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 23, read by Horas1NRColumn.
            colvarHoras1NR.ColumnName = "Horas1NR"
            ' Horas1N at 10 plus 13 gives 23.
            colvarHoras1NR.DataType = DbType.Double
            colvarHoras1NR.MaxLength = 0
            colvarHoras1NR.AutoIncrement = False
            colvarHoras1NR.IsNullable = True
            colvarHoras1NR.IsPrimaryKey = False
            colvarHoras1NR.IsForeignKey = False
            colvarHoras1NR.IsReadOnly = False
            schema.Columns.Add(colvarHoras1NR)

            Dim colvarValor1NR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 24, read by Valor1NRColumn.
            colvarValor1NR.ColumnName = "Valor1NR"
            ' Valor1N at 11 plus 13 gives 24.
            colvarValor1NR.DataType = DbType.Double
            colvarValor1NR.MaxLength = 0
            colvarValor1NR.AutoIncrement = False
            colvarValor1NR.IsNullable = True
            colvarValor1NR.IsPrimaryKey = False
            colvarValor1NR.IsForeignKey = False
            colvarValor1NR.IsReadOnly = False
            schema.Columns.Add(colvarValor1NR)

            Dim colvarCoef2NR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 25, start of the 2NR triple.
            colvarCoef2NR.ColumnName = "Coef2NR"
            ' Coef2N at 12 plus 13 gives 25, which is also 16 + 3 × 3.
            colvarCoef2NR.DataType = DbType.Double
            colvarCoef2NR.MaxLength = 0
            colvarCoef2NR.AutoIncrement = False
            colvarCoef2NR.IsNullable = True
            colvarCoef2NR.IsPrimaryKey = False
            colvarCoef2NR.IsForeignKey = False
            colvarCoef2NR.IsReadOnly = False
            schema.Columns.Add(colvarCoef2NR)

            Dim colvarHoras2NR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 26, read by Horas2NRColumn.
            colvarHoras2NR.ColumnName = "Horas2NR"
            ' Horas2N at 13 plus 13 gives 26.
            colvarHoras2NR.DataType = DbType.Double
            colvarHoras2NR.MaxLength = 0
            colvarHoras2NR.AutoIncrement = False
            colvarHoras2NR.IsNullable = True
            colvarHoras2NR.IsPrimaryKey = False
            colvarHoras2NR.IsForeignKey = False
            colvarHoras2NR.IsReadOnly = False
            schema.Columns.Add(colvarHoras2NR)

            Dim colvarValor2NR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 27, the last column of the R group.
            colvarValor2NR.ColumnName = "Valor2NR"
            ' Valor2N at 14 plus 13 gives 27, the end of the mirrored group.
            colvarValor2NR.DataType = DbType.Double
            colvarValor2NR.MaxLength = 0
            colvarValor2NR.AutoIncrement = False
            colvarValor2NR.IsNullable = True
            colvarValor2NR.IsPrimaryKey = False
            colvarValor2NR.IsForeignKey = False
            colvarValor2NR.IsReadOnly = False
            schema.Columns.Add(colvarValor2NR)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 28. The four audit columns (28 to 31) sit between the R group and the _L
            ' group. Columns added later therefore start at 48, not 32.
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' DateTime is used for both On columns. Their properties substitute 1900-01-01 for
            ' null rather than 0.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            ' Nullable, so CreatedOnHasValue can tell a stored 1900-01-01 apart from a null that
            ' the getter reports as the same date.
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' AnsiString, so the column holds non-Unicode text. The CreatedBy property exposes it
            ' as an ordinary String.
            colvarCreatedBy.DataType = DbType.AnsiString
            ' Index 29. An AnsiString of at most 255 characters, so a longer name does not fit the
            ' declared length.
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            ' Nullable, but with no HasValue companion; the property shows null as Nothing
            ' instead.
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            ' Index 30, read by ModifiedOnColumn.
            colvarModifiedOn.DataType = DbType.DateTime
            ' Like CreatedOn, ModifiedOn declares no length. Only the two By columns carry one.
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            ' Same AnsiString type as CreatedBy, so the same text handling applies to both By
            ' columns.
            colvarModifiedBy.DataType = DbType.AnsiString
            ' Index 31. Same 255-character AnsiString limit as CreatedBy.
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            ' Nullable, so ModifiedBy returns Nothing for a null, as CreatedBy does.
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarHoras1D_L As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 32. The _L and _LR groups hold only Horas and Valor pairs, with no Coef
            ' columns.
            colvarHoras1D_L.ColumnName = "Horas1D_L"
            ' The _L pairs start right after the audit block. Horas sits at 32 + 2k and Valor at
            ' 33 + 2k, with k = 0, 1, 2 and 3 for 1D, 2D, 1N and 2N.
            colvarHoras1D_L.DataType = DbType.Double
            colvarHoras1D_L.MaxLength = 0
            colvarHoras1D_L.AutoIncrement = False
            colvarHoras1D_L.IsNullable = True
            colvarHoras1D_L.IsPrimaryKey = False
            colvarHoras1D_L.IsForeignKey = False
            colvarHoras1D_L.IsReadOnly = False
            schema.Columns.Add(colvarHoras1D_L)

            Dim colvarValor1D_L As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 33, read by Valor1D_LColumn.
            colvarValor1D_L.ColumnName = "Valor1D_L"
            ' For the 1D pair, k = 0 gives Horas1D_L at 32 and Valor1D_L at 33.
            colvarValor1D_L.DataType = DbType.Double
            colvarValor1D_L.MaxLength = 0
            colvarValor1D_L.AutoIncrement = False
            colvarValor1D_L.IsNullable = True
            colvarValor1D_L.IsPrimaryKey = False
            colvarValor1D_L.IsForeignKey = False
            colvarValor1D_L.IsReadOnly = False
            schema.Columns.Add(colvarValor1D_L)

            Dim colvarHoras2D_L As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 34, read by Horas2D_LColumn.
            colvarHoras2D_L.ColumnName = "Horas2D_L"
            ' For the 2D pair, k = 1 gives Horas2D_L at 34 and Valor2D_L at 35.
            colvarHoras2D_L.DataType = DbType.Double
            colvarHoras2D_L.MaxLength = 0
            colvarHoras2D_L.AutoIncrement = False
            colvarHoras2D_L.IsNullable = True
            colvarHoras2D_L.IsPrimaryKey = False
            colvarHoras2D_L.IsForeignKey = False
            colvarHoras2D_L.IsReadOnly = False
            schema.Columns.Add(colvarHoras2D_L)

            Dim colvarValor2D_L As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 35, read by Valor2D_LColumn.
            colvarValor2D_L.ColumnName = "Valor2D_L"
            colvarValor2D_L.DataType = DbType.Double
            colvarValor2D_L.MaxLength = 0
            colvarValor2D_L.AutoIncrement = False
            colvarValor2D_L.IsNullable = True
            colvarValor2D_L.IsPrimaryKey = False
            colvarValor2D_L.IsForeignKey = False
            colvarValor2D_L.IsReadOnly = False
            schema.Columns.Add(colvarValor2D_L)

            Dim colvarHoras1N_L As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 36, read by Horas1N_LColumn.
            colvarHoras1N_L.ColumnName = "Horas1N_L"
            ' For the 1N pair, k = 2 gives Horas1N_L at 36 and Valor1N_L at 37.
            colvarHoras1N_L.DataType = DbType.Double
            colvarHoras1N_L.MaxLength = 0
            colvarHoras1N_L.AutoIncrement = False
            colvarHoras1N_L.IsNullable = True
            colvarHoras1N_L.IsPrimaryKey = False
            colvarHoras1N_L.IsForeignKey = False
            colvarHoras1N_L.IsReadOnly = False
            schema.Columns.Add(colvarHoras1N_L)

            Dim colvarValor1N_L As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 37, read by Valor1N_LColumn.
            colvarValor1N_L.ColumnName = "Valor1N_L"
            colvarValor1N_L.DataType = DbType.Double
            colvarValor1N_L.MaxLength = 0
            colvarValor1N_L.AutoIncrement = False
            colvarValor1N_L.IsNullable = True
            colvarValor1N_L.IsPrimaryKey = False
            colvarValor1N_L.IsForeignKey = False
            colvarValor1N_L.IsReadOnly = False
            schema.Columns.Add(colvarValor1N_L)

            Dim colvarHoras2N_L As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 38, read by Horas2N_LColumn.
            colvarHoras2N_L.ColumnName = "Horas2N_L"
            ' For the 2N pair, k = 3 gives Horas2N_L at 38 and Valor2N_L at 39.
            colvarHoras2N_L.DataType = DbType.Double
            colvarHoras2N_L.MaxLength = 0
            colvarHoras2N_L.AutoIncrement = False
            colvarHoras2N_L.IsNullable = True
            colvarHoras2N_L.IsPrimaryKey = False
            colvarHoras2N_L.IsForeignKey = False
            colvarHoras2N_L.IsReadOnly = False
            schema.Columns.Add(colvarHoras2N_L)

            Dim colvarValor2N_L As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 39, the last column of the _L group.
            colvarValor2N_L.ColumnName = "Valor2N_L"
            colvarValor2N_L.DataType = DbType.Double
            colvarValor2N_L.MaxLength = 0
            colvarValor2N_L.AutoIncrement = False
            colvarValor2N_L.IsNullable = True
            colvarValor2N_L.IsPrimaryKey = False
            colvarValor2N_L.IsForeignKey = False
            colvarValor2N_L.IsReadOnly = False
            schema.Columns.Add(colvarValor2N_L)

            Dim colvarHoras1D_Lr As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 40. The database name ends in uppercase "_LR", while the variable and property
            ' use "_Lr". The Columns strings keep the uppercase form so lookups match this
            ' ColumnName.
            colvarHoras1D_Lr.ColumnName = "Horas1D_LR"
            ' The _LR pairs repeat the _L layout at an offset of 8, so Horas1D_L at 32 becomes
            ' Horas1D_LR at 40.
            colvarHoras1D_Lr.DataType = DbType.Double
            colvarHoras1D_Lr.MaxLength = 0
            colvarHoras1D_Lr.AutoIncrement = False
            colvarHoras1D_Lr.IsNullable = True
            colvarHoras1D_Lr.IsPrimaryKey = False
            colvarHoras1D_Lr.IsForeignKey = False
            colvarHoras1D_Lr.IsReadOnly = False
            schema.Columns.Add(colvarHoras1D_Lr)

            Dim colvarValor1D_Lr As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 41, column "Valor1D_LR".
            colvarValor1D_Lr.ColumnName = "Valor1D_LR"
            ' Valor1D_L at 33 plus 8 gives 41.
            colvarValor1D_Lr.DataType = DbType.Double
            colvarValor1D_Lr.MaxLength = 0
            colvarValor1D_Lr.AutoIncrement = False
            colvarValor1D_Lr.IsNullable = True
            colvarValor1D_Lr.IsPrimaryKey = False
            colvarValor1D_Lr.IsForeignKey = False
            colvarValor1D_Lr.IsReadOnly = False
            schema.Columns.Add(colvarValor1D_Lr)

            Dim colvarHoras2D_Lr As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 42, column "Horas2D_LR".
            colvarHoras2D_Lr.ColumnName = "Horas2D_LR"
            ' Horas2D_L at 34 plus 8 gives 42.
            colvarHoras2D_Lr.DataType = DbType.Double
            colvarHoras2D_Lr.MaxLength = 0
            colvarHoras2D_Lr.AutoIncrement = False
            colvarHoras2D_Lr.IsNullable = True
            colvarHoras2D_Lr.IsPrimaryKey = False
            colvarHoras2D_Lr.IsForeignKey = False
            colvarHoras2D_Lr.IsReadOnly = False
            schema.Columns.Add(colvarHoras2D_Lr)

            Dim colvarValor2D_Lr As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 43, column "Valor2D_LR".
            colvarValor2D_Lr.ColumnName = "Valor2D_LR"
            ' Valor2D_L at 35 plus 8 gives 43.
            colvarValor2D_Lr.DataType = DbType.Double
            colvarValor2D_Lr.MaxLength = 0
            colvarValor2D_Lr.AutoIncrement = False
            colvarValor2D_Lr.IsNullable = True
            colvarValor2D_Lr.IsPrimaryKey = False
            colvarValor2D_Lr.IsForeignKey = False
            colvarValor2D_Lr.IsReadOnly = False
            schema.Columns.Add(colvarValor2D_Lr)

            Dim colvarHoras1N_Lr As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 44, column "Horas1N_LR".
            colvarHoras1N_Lr.ColumnName = "Horas1N_LR"
            ' Horas1N_L at 36 plus 8 gives 44.
            colvarHoras1N_Lr.DataType = DbType.Double
            colvarHoras1N_Lr.MaxLength = 0
            colvarHoras1N_Lr.AutoIncrement = False
            colvarHoras1N_Lr.IsNullable = True
            colvarHoras1N_Lr.IsPrimaryKey = False
            colvarHoras1N_Lr.IsForeignKey = False
            colvarHoras1N_Lr.IsReadOnly = False
            schema.Columns.Add(colvarHoras1N_Lr)

            Dim colvarValor1N_Lr As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 45, column "Valor1N_LR".
            colvarValor1N_Lr.ColumnName = "Valor1N_LR"
            ' Valor1N_L at 37 plus 8 gives 45.
            colvarValor1N_Lr.DataType = DbType.Double
            colvarValor1N_Lr.MaxLength = 0
            colvarValor1N_Lr.AutoIncrement = False
            colvarValor1N_Lr.IsNullable = True
            colvarValor1N_Lr.IsPrimaryKey = False
            colvarValor1N_Lr.IsForeignKey = False
            colvarValor1N_Lr.IsReadOnly = False
            schema.Columns.Add(colvarValor1N_Lr)

            Dim colvarHoras2N_Lr As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 46, column "Horas2N_LR".
            colvarHoras2N_Lr.ColumnName = "Horas2N_LR"
            ' Horas2N_L at 38 plus 8 gives 46.
            colvarHoras2N_Lr.DataType = DbType.Double
            colvarHoras2N_Lr.MaxLength = 0
            colvarHoras2N_Lr.AutoIncrement = False
            colvarHoras2N_Lr.IsNullable = True
            colvarHoras2N_Lr.IsPrimaryKey = False
            colvarHoras2N_Lr.IsForeignKey = False
            colvarHoras2N_Lr.IsReadOnly = False
            schema.Columns.Add(colvarHoras2N_Lr)

            Dim colvarValor2N_Lr As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 47, the last column. The schema holds 48 columns in all.
            colvarValor2N_Lr.ColumnName = "Valor2N_LR"
            ' Valor2N_L at 39 plus 8 gives 47.
            colvarValor2N_Lr.DataType = DbType.Double
            colvarValor2N_Lr.MaxLength = 0
            colvarValor2N_Lr.AutoIncrement = False
            colvarValor2N_Lr.IsNullable = True
            colvarValor2N_Lr.IsPrimaryKey = False
            colvarValor2N_Lr.IsForeignKey = False
            colvarValor2N_Lr.IsReadOnly = False
            schema.Columns.Add(colvarValor2N_Lr)

            ' BaseSchema is what the Schema property tests for Nothing. Once it is assigned, later
            ' calls to Schema skip the rebuild.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosHorasExtraordinarias", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a query bound to this table. Reading Schema first makes sure the schema has been
    ''' built, even if no instance exists yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call returns a new Query object, but the table inside it is the one shared schema.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' The key is writable so that Update can target an existing row. On insert, the database
    ''' assigns it.
    ''' </summary>
    <XmlAttribute("Pk_VencimentoHoraExtraordinaria")>
    Public Property Pk_VencimentoHoraExtraordinaria As Integer
        Get
            ' Read as a plain Integer with no null substitution, matching the non-nullable key
            ' column.
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoHoraExtraordinaria)
        End Get
        Set(ByVal value As Integer)
            ' Update writes the key through this setter before clearing IsNew, which is how its
            ' Save is aimed at the existing row.
            SetColumnValue(Columns.Pk_VencimentoHoraExtraordinaria, value)
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute keeps the property spelling Fk_Vencimento, while the database column is
    ''' FK_Vencimento. The two names differ only in case.
    ''' </summary>
    <XmlAttribute("Fk_Vencimento")>
    Public Property Fk_Vencimento As Integer
        Get
            ' A null column reads as 0, so a missing link and an explicit 0 look the same here.
            ' Use Fk_VencimentoHasValue to tell them apart.
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento), 0)
            ' The If operator yields the stored number when one exists. A stored 7 returns 7, and
            ' a null returns 0.
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Integer)
            ' This setter always stores a number. The only way to write null to FK_Vencimento is
            ' Fk_VencimentoHasValue = False.
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property
    ''' <summary>
    ''' XmlIgnore keeps this flag out of serialized XML. The Fk_Vencimento attribute carries 0 for a
    ''' null column, so the null-versus-zero distinction does not survive XML.
    ''' </summary>
    <XmlIgnore>
    Public Property Fk_VencimentoHasValue As Boolean
        Get
            ' An empty Nullable(Of Integer) compares as Nothing. A null column therefore gives
            ' False, and any stored number, 0 included, gives True.
            Return Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes null. Setting True writes 0 only when the column is currently
            ' null, and otherwise leaves the stored value alone. For example, a stored 7 stays 7,
            ' and a null becomes 0.
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
            ' A False request is handled before the stored state matters. The value read above is
            ' only consulted by the ElseIf.
            If Not value Then
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Reached only for True on a null column. True on a column that already holds a
                ' number matches neither branch and writes nothing.
                SetColumnValue(Columns.Fk_Vencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like every Double property below, a null column reads as 0 and the setter always stores a
    ''' number. Use the matching ...HasValue property to write or detect null.
    ''' </summary>
    <XmlAttribute("ValorFixo")>
    Public Property ValorFixo As Double
        Get
            ' The same null-to-0 rule as Fk_Vencimento, applied through Nullable(Of Double). A
            ' stored 12.5 reads as 12.5 and a null reads as 0.
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Setting ValorFixo to 0 stores a real 0, after which ValorFixoHasValue reads True.
            SetColumnValue(Columns.ValorFixo, value)
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML like every ...HasValue flag, so a null ValorFixo serializes the same as 0.
    ''' </summary>
    <XmlIgnore>
    Public Property ValorFixoHasValue As Boolean
        Get
            ' True for any stored number, including 0. False only when the column is null.
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            ' Read first so that the ElseIf can leave an existing value untouched.
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo)
            If Not value Then
                SetColumnValue(Columns.ValorFixo, Nothing)
            ElseIf value And Not result.HasValue Then
                ' On a null column, setting True stores 0: ValorFixo still reads 0, but the flag
                ' now reads True. On a stored 3.5, setting True writes nothing and 3.5 remains.
                SetColumnValue(Columns.ValorFixo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Start of the 1D triple. Each Coef, Horas and Valor is stored independently, and nothing here
    ''' keeps them consistent with one another.
    ''' </summary>
    <XmlAttribute("Coef1D")>
    Public Property Coef1D As Double
        Get
            ' Because null reads as 0, a missing coefficient and a coefficient of 0 return the
            ' same Double here. Coef1DHasValue separates the two.
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef1D), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Schema index 3. The Insert helper passes its third argument here, and Update passes
            ' its fourth, since the key comes first in Update.
            SetColumnValue(Columns.Coef1D, value)
        End Set
    End Property
    ''' <summary>
    ''' A row whose Coef1D is null still reads 0 from Coef1D after this flag is set True. The column
    ''' itself now holds a number rather than null.
    ''' </summary>
    <XmlIgnore>
    Public Property Coef1DHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef1D) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef1D)
            If Not value Then
                SetColumnValue(Columns.Coef1D, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Coef1D, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas1D at schema index 4 and to Columns.Horas1D. The property, the XML
    ''' attribute and the column share one spelling.
    ''' </summary>
    <XmlAttribute("Horas1D")>
    Public Property Horas1D As Double
        Get
            ' A stored 7.5 comes back as 7.5; a null comes back as 0, the same as a stored 0.
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1D), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's fourth argument and Update's fifth. No range check is made, so
            ' negative or fractional hours are stored as given.
            SetColumnValue(Columns.Horas1D, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting this flag to False and setting Horas1D to 0 look alike when Horas1D is read
    ''' afterwards. Only the flag leaves the column null.
    ''' </summary>
    <XmlIgnore>
    Public Property Horas1DHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1D) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1D)
            If Not value Then
                SetColumnValue(Columns.Horas1D, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas1D, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor1D at index 5, the closing member of the 1D triple.
    ''' </summary>
    <XmlAttribute("Valor1D")>
    Public Property Valor1D As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1D), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's fifth argument and Update's sixth. The value is not derived from
            ' Coef1D or Horas1D.
            SetColumnValue(Columns.Valor1D, value)
        End Set
    End Property
    ''' <summary>
    ''' If Valor1D is stored as 40, setting this True leaves 40 in place. Setting it False clears
    ''' the column, after which Valor1D reads 0.
    ''' </summary>
    <XmlIgnore>
    Public Property Valor1DHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1D) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1D)
            If Not value Then
                SetColumnValue(Columns.Valor1D, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor1D, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Coef2D at index 6, the first member of the 2D triple.
    ''' </summary>
    <XmlAttribute("Coef2D")>
    Public Property Coef2D As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef2D), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's sixth argument and Update's seventh.
            SetColumnValue(Columns.Coef2D, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting this False clears the column even if Coef2D read 1.5 just before; afterwards Coef2D
    ''' reads 0 and this flag reads False.
    ''' </summary>
    <XmlIgnore>
    Public Property Coef2DHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef2D) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef2D)
            If Not value Then
                SetColumnValue(Columns.Coef2D, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Coef2D, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas2D at index 7, the middle of the 2D triple.
    ''' </summary>
    <XmlAttribute("Horas2D")>
    Public Property Horas2D As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2D), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's seventh argument and Update's eighth.
            SetColumnValue(Columns.Horas2D, value)
        End Set
    End Property
    ''' <summary>
    ''' Reports whether Horas2D holds a stored value, 0 included. A True result means the 0 from
    ''' Horas2D, if any, is a real stored 0.
    ''' </summary>
    <XmlIgnore>
    Public Property Horas2DHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2D) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2D)
            If Not value Then
                SetColumnValue(Columns.Horas2D, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas2D, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor2D at index 8, which closes the 2D triple.
    ''' </summary>
    <XmlAttribute("Valor2D")>
    Public Property Valor2D As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2D), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's eighth argument and Update's ninth.
            SetColumnValue(Columns.Valor2D, value)
        End Set
    End Property
    ''' <summary>
    ''' Of its two branches, only the False branch can erase a stored Valor2D. The True branch
    ''' writes only when the column is null.
    ''' </summary>
    <XmlIgnore>
    Public Property Valor2DHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2D) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2D)
            If Not value Then
                SetColumnValue(Columns.Valor2D, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor2D, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Coef1N at index 9, the start of the 1N triple.
    ''' </summary>
    <XmlAttribute("Coef1N")>
    Public Property Coef1N As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef1N), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's ninth argument and Update's tenth.
            SetColumnValue(Columns.Coef1N, value)
        End Set
    End Property
    ''' <summary>
    ''' On a null Coef1N, setting this True turns the column into a stored 0; reading Coef1N returns
    ''' 0 before and after.
    ''' </summary>
    <XmlIgnore>
    Public Property Coef1NHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef1N) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef1N)
            If Not value Then
                SetColumnValue(Columns.Coef1N, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Coef1N, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas1N at index 10.
    ''' </summary>
    <XmlAttribute("Horas1N")>
    Public Property Horas1N As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1N), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's tenth argument and Update's eleventh.
            SetColumnValue(Columns.Horas1N, value)
        End Set
    End Property
    ''' <summary>
    ''' The result shows whether Horas1N came from a real value or from the null substitute.
    ''' </summary>
    <XmlIgnore>
    Public Property Horas1NHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1N) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1N)
            If Not value Then
                SetColumnValue(Columns.Horas1N, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas1N, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor1N at index 11, which closes the 1N triple.
    ''' </summary>
    <XmlAttribute("Valor1N")>
    Public Property Valor1N As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1N), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's eleventh argument and Update's twelfth.
            SetColumnValue(Columns.Valor1N, value)
        End Set
    End Property
    ''' <summary>
    ''' As with the other flags, setting True twice in a row writes at most once: the second call
    ''' finds a value and skips both branches.
    ''' </summary>
    <XmlIgnore>
    Public Property Valor1NHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1N) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1N)
            If Not value Then
                SetColumnValue(Columns.Valor1N, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor1N, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Coef2N at index 12, the start of the last base triple.
    ''' </summary>
    <XmlAttribute("Coef2N")>
    Public Property Coef2N As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef2N), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's twelfth argument and Update's thirteenth.
            SetColumnValue(Columns.Coef2N, value)
        End Set
    End Property
    ''' <summary>
    ''' Clearing Coef2N to null is possible only through this setter with False; the Coef2N setter
    ''' takes a non-nullable Double.
    ''' </summary>
    <XmlIgnore>
    Public Property Coef2NHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef2N) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef2N)
            If Not value Then
                SetColumnValue(Columns.Coef2N, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Coef2N, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas2N at index 13.
    ''' </summary>
    <XmlAttribute("Horas2N")>
    Public Property Horas2N As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2N), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's thirteenth argument and Update's fourteenth.
            SetColumnValue(Columns.Horas2N, value)
        End Set
    End Property
    ''' <summary>
    ''' False here means Horas2N is null in the row, not that it is 0.
    ''' </summary>
    <XmlIgnore>
    Public Property Horas2NHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2N) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2N)
            If Not value Then
                SetColumnValue(Columns.Horas2N, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas2N, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor2N at index 14, the last column before the R group.
    ''' </summary>
    <XmlAttribute("Valor2N")>
    Public Property Valor2N As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2N), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's fourteenth argument and Update's fifteenth.
            SetColumnValue(Columns.Valor2N, value)
        End Set
    End Property
    ''' <summary>
    ''' A stored Valor2N of 0 gives True here, even though Valor2N reads the same 0 as for a null.
    ''' </summary>
    <XmlIgnore>
    Public Property Valor2NHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2N) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2N)
            If Not value Then
                SetColumnValue(Columns.Valor2N, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor2N, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Start of the R group properties. They follow the same null-to-0 rule as the group above.
    ''' </summary>
    <XmlAttribute("ValorFixoR")>
    Public Property ValorFixoR As Double
        Get
            ' Reads its own column at index 15, separate from ValorFixo at index 2. Setting one
            ' leaves the other unchanged.
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's fifteenth argument and Update's sixteenth. R-group arguments
            ' follow the base group in both helpers.
            SetColumnValue(Columns.ValorFixoR, value)
        End Set
    End Property
    ''' <summary>
    ''' Behaves as ValorFixoHasValue does, but on the R column. The two flags can differ for the
    ''' same row, for example True for ValorFixo and False for ValorFixoR.
    ''' </summary>
    <XmlIgnore>
    Public Property ValorFixoRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR)
            If Not value Then
                SetColumnValue(Columns.ValorFixoR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.ValorFixoR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Coef1DR at index 16, the R counterpart of Coef1D at 3.
    ''' </summary>
    <XmlAttribute("Coef1DR")>
    Public Property Coef1DR As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef1DR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's sixteenth argument and Update's seventeenth.
            SetColumnValue(Columns.Coef1DR, value)
        End Set
    End Property
    ''' <summary>
    ''' On a null Coef1DR, setting this True stores 0. On a stored value it writes nothing.
    ''' </summary>
    <XmlIgnore>
    Public Property Coef1DRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef1DR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef1DR)
            If Not value Then
                SetColumnValue(Columns.Coef1DR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Coef1DR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas1DR at index 17, the middle of the 1DR triple.
    ''' </summary>
    <XmlAttribute("Horas1DR")>
    Public Property Horas1DR As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1DR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's seventeenth argument and Update's eighteenth.
            SetColumnValue(Columns.Horas1DR, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Horas1DRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1DR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1DR)
            If Not value Then
                SetColumnValue(Columns.Horas1DR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas1DR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor1DR at index 18, which closes the 1DR triple.
    ''' </summary>
    <XmlAttribute("Valor1DR")>
    Public Property Valor1DR As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1DR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's eighteenth argument and Update's nineteenth.
            SetColumnValue(Columns.Valor1DR, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Valor1DRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1DR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1DR)
            If Not value Then
                SetColumnValue(Columns.Valor1DR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor1DR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Coef2DR at index 19, which is 16 + 3 × 1.
    ''' </summary>
    <XmlAttribute("Coef2DR")>
    Public Property Coef2DR As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef2DR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's nineteenth argument and Update's twentieth.
            SetColumnValue(Columns.Coef2DR, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Coef2DRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef2DR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef2DR)
            If Not value Then
                SetColumnValue(Columns.Coef2DR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Coef2DR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas2DR at index 20.
    ''' </summary>
    <XmlAttribute("Horas2DR")>
    Public Property Horas2DR As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2DR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's twentieth argument and Update's twenty-first.
            SetColumnValue(Columns.Horas2DR, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Horas2DRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2DR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2DR)
            If Not value Then
                SetColumnValue(Columns.Horas2DR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas2DR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor2DR at index 21, which closes the 2DR triple.
    ''' </summary>
    <XmlAttribute("Valor2DR")>
    Public Property Valor2DR As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2DR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's twenty-first argument and Update's twenty-second.
            SetColumnValue(Columns.Valor2DR, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Valor2DRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2DR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2DR)
            If Not value Then
                SetColumnValue(Columns.Valor2DR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor2DR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Coef1NR at index 22, which is 16 + 3 × 2.
    ''' </summary>
    <XmlAttribute("Coef1NR")>
    Public Property Coef1NR As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef1NR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's twenty-second argument and Update's twenty-third.
            SetColumnValue(Columns.Coef1NR, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Coef1NRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef1NR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef1NR)
            If Not value Then
                SetColumnValue(Columns.Coef1NR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Coef1NR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas1NR at index 23.
    ''' </summary>
    <XmlAttribute("Horas1NR")>
    Public Property Horas1NR As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1NR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's twenty-third argument and Update's twenty-fourth.
            SetColumnValue(Columns.Horas1NR, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Horas1NRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1NR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1NR)
            If Not value Then
                SetColumnValue(Columns.Horas1NR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas1NR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor1NR at index 24, which closes the 1NR triple.
    ''' </summary>
    <XmlAttribute("Valor1NR")>
    Public Property Valor1NR As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1NR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's twenty-fourth argument and Update's twenty-fifth.
            SetColumnValue(Columns.Valor1NR, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Valor1NRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1NR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1NR)
            If Not value Then
                SetColumnValue(Columns.Valor1NR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor1NR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Coef2NR at index 25, which is 16 + 3 × 3, the last R triple.
    ''' </summary>
    <XmlAttribute("Coef2NR")>
    Public Property Coef2NR As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef2NR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's twenty-fifth argument and Update's twenty-sixth.
            SetColumnValue(Columns.Coef2NR, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Coef2NRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef2NR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Coef2NR)
            If Not value Then
                SetColumnValue(Columns.Coef2NR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Coef2NR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas2NR at index 26.
    ''' </summary>
    <XmlAttribute("Horas2NR")>
    Public Property Horas2NR As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2NR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's twenty-sixth argument and Update's twenty-seventh.
            SetColumnValue(Columns.Horas2NR, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Horas2NRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2NR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2NR)
            If Not value Then
                SetColumnValue(Columns.Horas2NR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas2NR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor2NR at index 27, the final column of the R group.
    ''' </summary>
    <XmlAttribute("Valor2NR")>
    Public Property Valor2NR As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2NR), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's twenty-seventh argument and Update's twenty-eighth. The audit
            ' arguments come next in both helpers.
            SetColumnValue(Columns.Valor2NR, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Valor2NRHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2NR) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2NR)
            If Not value Then
                SetColumnValue(Columns.Valor2NR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor2NR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column CreatedOn at index 28, the first audit column. Insert passes its
    ''' twenty-eighth argument here, and Update its twenty-ninth.
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As DateTime
        Get
            ' A null CreatedOn reads as 1900-01-01, not DateTime.MinValue. Code that checks for
            ' "not set" must compare against that date or use CreatedOnHasValue.
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn), New DateTime(1900, 1, 1))
            ' For a row whose CreatedOn is null, this returns 1900-01-01 at midnight while
            ' CreatedOnHasValue returns False.
            Return resultOfReadProperty
        End Get
        Set(ByVal value As DateTime)
            ' Takes a non-nullable DateTime, so null can only be written through CreatedOnHasValue
            ' = False.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' A True result may still come with a CreatedOn of 1900-01-01 if that date was stored, for
    ''' example by this flag's own setter.
    ''' </summary>
    <XmlIgnore>
    Public Property CreatedOnHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Setting the flag to True on a null column stores 1900-01-01. That is the same
                ' date the getter substitutes for null, so the value read does not change, only
                ' its stored state.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column CreatedBy at index 29, declared as an AnsiString of up to 255 characters.
    ''' </summary>
    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            ' Returns Nothing for a null column. Unlike the numeric and date properties, there is
            ' no substitute value and no HasValue flag.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            ' Stores the string as given, Nothing included. Nothing in this setter trims it or
            ' checks the 255-character limit.
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Maps to column ModifiedOn at index 30. Insert passes its thirtieth argument here, and Update
    ''' its thirty-first.
    ''' </summary>
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As DateTime
        Get
            ' Like CreatedOn, a null ModifiedOn reads as 1900-01-01.
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn), New DateTime(1900, 1, 1))
            ' A stored date is returned unchanged; only a null becomes 1900-01-01.
            Return resultOfReadProperty
        End Get
        Set(ByVal value As DateTime)
            ' Like CreatedOn, this setter cannot write null; ModifiedOnHasValue = False is the way
            ' to clear it.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' False means the row has no ModifiedOn value at all, whatever the getter reports.
    ''' </summary>
    <XmlIgnore>
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Stores the same 1900-01-01 the getter returns for null, so reading ModifiedOn
                ' gives the same date before and after.
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column ModifiedBy at index 31, the last audit column before the _L pairs.
    ''' </summary>
    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String
        Get
            ' Like CreatedBy, this returns Nothing for null and has no HasValue companion.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            ' Stores the string unchanged. Insert and Update both copy their ModifiedBy argument
            ' here.
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Start of the _L pairs. Each Horas and Valor pair has no Coef property.
    ''' </summary>
    <XmlAttribute("Horas1D_L")>
    Public Property Horas1D_L As Double
        Get
            ' Reads column Horas1D_L at index 32. A null becomes 0, as in the other Double
            ' properties.
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1D_L), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's thirty-second argument and Update's thirty-third.
            SetColumnValue(Columns.Horas1D_L, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting this False is the only way to make Horas1D_L null again once a number has been
    ''' stored.
    ''' </summary>
    <XmlIgnore>
    Public Property Horas1D_LHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1D_L) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1D_L)
            If Not value Then
                SetColumnValue(Columns.Horas1D_L, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas1D_L, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor1D_L at index 33, which completes the 1D pair.
    ''' </summary>
    <XmlAttribute("Valor1D_L")>
    Public Property Valor1D_L As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1D_L), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's thirty-third argument and Update's thirty-fourth.
            SetColumnValue(Columns.Valor1D_L, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Valor1D_LHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1D_L) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1D_L)
            If Not value Then
                SetColumnValue(Columns.Valor1D_L, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor1D_L, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas2D_L at index 34.
    ''' </summary>
    <XmlAttribute("Horas2D_L")>
    Public Property Horas2D_L As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2D_L), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's thirty-fourth argument and Update's thirty-fifth.
            SetColumnValue(Columns.Horas2D_L, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Horas2D_LHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2D_L) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2D_L)
            If Not value Then
                SetColumnValue(Columns.Horas2D_L, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas2D_L, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor2D_L at index 35, which completes the 2D pair.
    ''' </summary>
    <XmlAttribute("Valor2D_L")>
    Public Property Valor2D_L As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2D_L), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's thirty-fifth argument and Update's thirty-sixth.
            SetColumnValue(Columns.Valor2D_L, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Valor2D_LHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2D_L) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2D_L)
            If Not value Then
                SetColumnValue(Columns.Valor2D_L, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor2D_L, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas1N_L at index 36.
    ''' </summary>
    <XmlAttribute("Horas1N_L")>
    Public Property Horas1N_L As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1N_L), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's thirty-sixth argument and Update's thirty-seventh.
            SetColumnValue(Columns.Horas1N_L, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Horas1N_LHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1N_L) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1N_L)
            If Not value Then
                SetColumnValue(Columns.Horas1N_L, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas1N_L, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor1N_L at index 37, which completes the 1N pair.
    ''' </summary>
    <XmlAttribute("Valor1N_L")>
    Public Property Valor1N_L As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1N_L), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's thirty-seventh argument and Update's thirty-eighth.
            SetColumnValue(Columns.Valor1N_L, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Valor1N_LHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1N_L) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1N_L)
            If Not value Then
                SetColumnValue(Columns.Valor1N_L, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor1N_L, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas2N_L at index 38.
    ''' </summary>
    <XmlAttribute("Horas2N_L")>
    Public Property Horas2N_L As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2N_L), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's thirty-eighth argument and Update's thirty-ninth.
            SetColumnValue(Columns.Horas2N_L, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Horas2N_LHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2N_L) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2N_L)
            If Not value Then
                SetColumnValue(Columns.Horas2N_L, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas2N_L, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor2N_L at index 39, the last of the _L pairs.
    ''' </summary>
    <XmlAttribute("Valor2N_L")>
    Public Property Valor2N_L As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2N_L), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's thirty-ninth argument and Update's fortieth.
            SetColumnValue(Columns.Valor2N_L, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Valor2N_LHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2N_L) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2N_L)
            If Not value Then
                SetColumnValue(Columns.Valor2N_L, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor2N_L, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute name "Horas1D_Lr" follows the property spelling, not the database column
    ''' name "Horas1D_LR". The same applies to the seven _Lr properties that follow.
    ''' </summary>
    <XmlAttribute("Horas1D_Lr")>
    Public Property Horas1D_Lr As Double
        Get
            ' Columns.Horas1D_Lr holds "Horas1D_LR", so this read reaches the uppercase column at
            ' index 40 even though the property uses "_Lr".
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1D_Lr), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's fortieth argument and Update's forty-first.
            SetColumnValue(Columns.Horas1D_Lr, value)
        End Set
    End Property
    ''' <summary>
    ''' Works on column Horas1D_LR through the same Columns string as the property above, so flag
    ''' and value always refer to one column.
    ''' </summary>
    <XmlIgnore>
    Public Property Horas1D_LrHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1D_Lr) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1D_Lr)
            If Not value Then
                SetColumnValue(Columns.Horas1D_Lr, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas1D_Lr, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor1D_LR at index 41. The XML attribute keeps the "_Lr" spelling.
    ''' </summary>
    <XmlAttribute("Valor1D_Lr")>
    Public Property Valor1D_Lr As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1D_Lr), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's forty-first argument and Update's forty-second.
            SetColumnValue(Columns.Valor1D_Lr, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Valor1D_LrHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1D_Lr) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1D_Lr)
            If Not value Then
                SetColumnValue(Columns.Valor1D_Lr, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor1D_Lr, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas2D_LR at index 42.
    ''' </summary>
    <XmlAttribute("Horas2D_Lr")>
    Public Property Horas2D_Lr As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2D_Lr), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's forty-second argument and Update's forty-third.
            SetColumnValue(Columns.Horas2D_Lr, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Horas2D_LrHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2D_Lr) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2D_Lr)
            If Not value Then
                SetColumnValue(Columns.Horas2D_Lr, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas2D_Lr, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor2D_LR at index 43.
    ''' </summary>
    <XmlAttribute("Valor2D_Lr")>
    Public Property Valor2D_Lr As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2D_Lr), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's forty-third argument and Update's forty-fourth.
            SetColumnValue(Columns.Valor2D_Lr, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Valor2D_LrHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2D_Lr) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2D_Lr)
            If Not value Then
                SetColumnValue(Columns.Valor2D_Lr, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor2D_Lr, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas1N_LR at index 44.
    ''' </summary>
    <XmlAttribute("Horas1N_Lr")>
    Public Property Horas1N_Lr As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1N_Lr), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's forty-fourth argument and Update's forty-fifth.
            SetColumnValue(Columns.Horas1N_Lr, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Horas1N_LrHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1N_Lr) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas1N_Lr)
            If Not value Then
                SetColumnValue(Columns.Horas1N_Lr, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas1N_Lr, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor1N_LR at index 45.
    ''' </summary>
    <XmlAttribute("Valor1N_Lr")>
    Public Property Valor1N_Lr As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1N_Lr), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's forty-fifth argument and Update's forty-sixth.
            SetColumnValue(Columns.Valor1N_Lr, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Valor1N_LrHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1N_Lr) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor1N_Lr)
            If Not value Then
                SetColumnValue(Columns.Valor1N_Lr, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor1N_Lr, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Horas2N_LR at index 46.
    ''' </summary>
    <XmlAttribute("Horas2N_Lr")>
    Public Property Horas2N_Lr As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2N_Lr), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's forty-sixth argument and Update's forty-seventh.
            SetColumnValue(Columns.Horas2N_Lr, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Horas2N_LrHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2N_Lr) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas2N_Lr)
            If Not value Then
                SetColumnValue(Columns.Horas2N_Lr, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Horas2N_Lr, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Valor2N_LR at index 47, the highest index in the schema.
    ''' </summary>
    <XmlAttribute("Valor2N_Lr")>
    Public Property Valor2N_Lr As Double
        Get
            Dim resultOfReadProperty = If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2N_Lr), 0)
            Return resultOfReadProperty
        End Get
        Set(ByVal value As Double)
            ' Receives Insert's last argument, the forty-seventh, and Update's last, the
            ' forty-eighth.
            SetColumnValue(Columns.Valor2N_Lr, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property Valor2N_LrHasValue As Boolean
        Get
            Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2N_Lr) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor2N_Lr)
            If Not value Then
                SetColumnValue(Columns.Valor2N_Lr, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Valor2N_Lr, 0)
            End If
        End Set
    End Property
#End Region

#Region "Helpers"
    ''' <summary>
    ''' Inserts one row in a single call. Every argument is a non-nullable value, so no column can
    ''' be left null this way: numbers are written as given, 0 included. The primary key is not a
    ''' parameter because the database assigns it. The arguments follow schema indexes 1 to 47 in
    ''' order.
    ''' </summary>
    Public Overloads Shared Sub Insert(varFk_Vencimento As Int32, varValorFixo As Double, varCoef1D As Double, varHoras1D As Double, varValor1D As Double, varCoef2D As Double, varHoras2D As Double, varValor2D As Double, varCoef1N As Double, varHoras1N As Double, varValor1N As Double, varCoef2N As Double, varHoras2N As Double, varValor2N As Double, varValorFixoR As Double, varCoef1DR As Double, varHoras1DR As Double, varValor1DR As Double, varCoef2DR As Double, varHoras2DR As Double, varValor2DR As Double, varCoef1NR As Double, varHoras1NR As Double, varValor1NR As Double, varCoef2NR As Double, varHoras2NR As Double, varValor2NR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varHoras1D_L As Double, varValor1D_L As Double, varHoras2D_L As Double, varValor2D_L As Double, varHoras1N_L As Double, varValor1N_L As Double, varHoras2N_L As Double, varValor2N_L As Double, varHoras1D_Lr As Double, varValor1D_Lr As Double, varHoras2D_Lr As Double, varValor2D_Lr As Double, varHoras1N_Lr As Double, varValor1N_Lr As Double, varHoras2N_Lr As Double, varValor2N_Lr As Double)
        ' The parameterless constructor runs SetDefaults and MarkNew, so the Save below performs
        ' an INSERT.
        Dim item As New VencimentosHorasExtraordinaria()
        ' Goes through the Integer setter, so FK_Vencimento is stored as a number. A row added
        ' through Insert cannot leave it null.
        item.Fk_Vencimento = varFk_Vencimento
        item.ValorFixo = varValorFixo
        ' From here to Valor2N, argument n fills schema index n. For example, argument 3 is Coef1D
        ' at index 3 and argument 14 is Valor2N at index 14.
        item.Coef1D = varCoef1D
        item.Horas1D = varHoras1D
        item.Valor1D = varValor1D
        item.Coef2D = varCoef2D
        item.Horas2D = varHoras2D
        item.Valor2D = varValor2D
        item.Coef1N = varCoef1N
        item.Horas1N = varHoras1N
        item.Valor1N = varValor1N
        item.Coef2N = varCoef2N
        item.Horas2N = varHoras2N
        item.Valor2N = varValor2N
        ' The R group, arguments 15 to 27, fills indexes 15 to 27 in the same order as the schema.
        item.ValorFixoR = varValorFixoR
        item.Coef1DR = varCoef1DR
        item.Horas1DR = varHoras1DR
        item.Valor1DR = varValor1DR
        item.Coef2DR = varCoef2DR
        item.Horas2DR = varHoras2DR
        item.Valor2DR = varValor2DR
        item.Coef1NR = varCoef1NR
        item.Horas1NR = varHoras1NR
        item.Valor1NR = varValor1NR
        item.Coef2NR = varCoef2NR
        item.Horas2NR = varHoras2NR
        item.Valor2NR = varValor2NR
        ' The four audit arguments are copied as passed. Nothing in this method fills them from
        ' the clock or the current user.
        item.CreatedOn = varCreatedOn
        ' A String argument can be Nothing and is stored as such, unlike the value-typed arguments
        ' around it.
        item.CreatedBy = varCreatedBy
        ' varModifiedOn is a DateTime. Passing Nothing in Visual Basic gives DateTime's default,
        ' 0001-01-01, not the 1900-01-01 that the getter uses for null.
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' The _L pairs take arguments 32 to 39.
        item.Horas1D_L = varHoras1D_L
        item.Valor1D_L = varValor1D_L
        item.Horas2D_L = varHoras2D_L
        item.Valor2D_L = varValor2D_L
        item.Horas1N_L = varHoras1N_L
        item.Valor1N_L = varValor1N_L
        item.Horas2N_L = varHoras2N_L
        item.Valor2N_L = varValor2N_L
        ' The _LR pairs take the last eight arguments, 40 to 47.
        item.Horas1D_Lr = varHoras1D_Lr
        item.Valor1D_Lr = varValor1D_Lr
        item.Horas2D_Lr = varHoras2D_Lr
        item.Valor2D_Lr = varValor2D_Lr
        item.Horas1N_Lr = varHoras1N_Lr
        item.Valor1N_Lr = varValor1N_Lr
        item.Horas2N_Lr = varHoras2N_Lr
        item.Valor2N_Lr = varValor2N_Lr
        ' Inside an ASP.NET request, the web request's user name is passed to Save. Outside a
        ' request, such as in a batch job or test, HttpContext.Current is Nothing and the thread
        ' principal's name is used instead.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' The name passed to Save is the identity name of the current request's user.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Outside a request, the calling thread's principal supplies the name.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites an existing row without loading it first. All 47 non-key columns take the values
    ''' passed in, including CreatedOn and CreatedBy, so the caller must pass the row's original
    ''' creation values to keep them. Any column the caller does not mean to change still has to be
    ''' supplied with its current value.
    ''' </summary>
    Public Overloads Shared Sub Update(varPk_VencimentoHoraExtraordinaria As Int32, varFk_Vencimento As Int32, varValorFixo As Double, varCoef1D As Double, varHoras1D As Double, varValor1D As Double, varCoef2D As Double, varHoras2D As Double, varValor2D As Double, varCoef1N As Double, varHoras1N As Double, varValor1N As Double, varCoef2N As Double, varHoras2N As Double, varValor2N As Double, varValorFixoR As Double, varCoef1DR As Double, varHoras1DR As Double, varValor1DR As Double, varCoef2DR As Double, varHoras2DR As Double, varValor2DR As Double, varCoef1NR As Double, varHoras1NR As Double, varValor1NR As Double, varCoef2NR As Double, varHoras2NR As Double, varValor2NR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varHoras1D_L As Double, varValor1D_L As Double, varHoras2D_L As Double, varValor2D_L As Double, varHoras1N_L As Double, varValor1N_L As Double, varHoras2N_L As Double, varValor2N_L As Double, varHoras1D_Lr As Double, varValor1D_Lr As Double, varHoras2D_Lr As Double, varValor2D_Lr As Double, varHoras1N_Lr As Double, varValor1N_Lr As Double, varHoras2N_Lr As Double, varValor2N_Lr As Double)
        ' A fresh instance rather than a loaded one, so no database read happens here. Every
        ' column value comes from the arguments.
        Dim item As New VencimentosHorasExtraordinaria()
        ' The key passed in is the only thing that locates the row to update. No other column is
        ' used to find it.
        item.Pk_VencimentoHoraExtraordinaria = varPk_VencimentoHoraExtraordinaria
        ' The argument is an Int32, so Update can only write a number here. A row that should keep
        ' FK_Vencimento null has to be saved another way, for example by loading it and setting
        ' Fk_VencimentoHasValue to False.
        item.Fk_Vencimento = varFk_Vencimento
        ' Each argument after the key fills the schema index one below its position. For example,
        ' argument 3 is ValorFixo at index 2.
        item.ValorFixo = varValorFixo
        item.Coef1D = varCoef1D
        item.Horas1D = varHoras1D
        item.Valor1D = varValor1D
        item.Coef2D = varCoef2D
        item.Horas2D = varHoras2D
        item.Valor2D = varValor2D
        item.Coef1N = varCoef1N
        item.Horas1N = varHoras1N
        item.Valor1N = varValor1N
        item.Coef2N = varCoef2N
        item.Horas2N = varHoras2N
        item.Valor2N = varValor2N
        ' The R group takes arguments 16 to 28, each filling index position minus one, 15 to 27.
        item.ValorFixoR = varValorFixoR
        item.Coef1DR = varCoef1DR
        item.Horas1DR = varHoras1DR
        item.Valor1DR = varValor1DR
        item.Coef2DR = varCoef2DR
        item.Horas2DR = varHoras2DR
        item.Valor2DR = varValor2DR
        item.Coef1NR = varCoef1NR
        item.Horas1NR = varHoras1NR
        item.Valor1NR = varValor1NR
        item.Coef2NR = varCoef2NR
        item.Horas2NR = varHoras2NR
        item.Valor2NR = varValor2NR
        ' Creation audit values are replaced with whatever the caller passes. Passing defaults
        ' here erases the original creator and date.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        ' As in Insert, a Nothing passed for the DateTime argument arrives as 0001-01-01.
        item.ModifiedOn = varModifiedOn
        ' ModifiedBy takes exactly the string passed, which may differ from the name given to Save
        ' below.
        item.ModifiedBy = varModifiedBy
        ' The _L pairs take arguments 33 to 40.
        item.Horas1D_L = varHoras1D_L
        item.Valor1D_L = varValor1D_L
        item.Horas2D_L = varHoras2D_L
        item.Valor2D_L = varValor2D_L
        item.Horas1N_L = varHoras1N_L
        item.Valor1N_L = varValor1N_L
        item.Horas2N_L = varHoras2N_L
        item.Valor2N_L = varValor2N_L
        ' The _LR pairs take the final eight arguments, 41 to 48.
        item.Horas1D_Lr = varHoras1D_Lr
        item.Valor1D_Lr = varValor1D_Lr
        item.Horas2D_Lr = varHoras2D_Lr
        item.Valor2D_Lr = varValor2D_Lr
        item.Horas1N_Lr = varHoras1N_Lr
        item.Valor1N_Lr = varValor1N_Lr
        item.Horas2N_Lr = varHoras2N_Lr
        item.Valor2N_Lr = varValor2N_Lr
        ' The parameterless constructor marked the item new. Clearing IsNew makes Save issue an
        ' UPDATE by key instead of an INSERT. Without this line Save would add a second row with a
        ' fresh identity and leave the intended row unchanged.
        item.IsNew = False
        ' The user name is chosen the same way as in Insert: the request user inside ASP.NET,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' Same request-user name as in Insert.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Same thread-principal fallback as in Insert.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Index 0 matches the first Add in GetTableSchema. Every accessor below hard-codes its index.
    ''' If the Add order changes, these accessors return the wrong column without raising any error.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoHoraExtraordinariaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is the second Add, FK_Vencimento, the nullable Int32 column.
            Return Schema.Columns(1)
        End Get
    End Property

    ''' <summary>
    ''' Index 2. The accessors below follow the Add order one for one.
    ''' </summary>
    Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Coef1DColumn() As TableSchema.TableColumn
        Get
            ' Index 3 is 3 + 3 × 0, the first member of the 1D triple.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Horas1DColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is Coef1D plus one.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1DColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is Coef1D plus two.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Coef2DColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is 3 + 3 × 1, the start of the 2D triple.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Horas2DColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is the middle of the 2D triple.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2DColumn() As TableSchema.TableColumn
        Get
            ' Index 8 closes the 2D triple.
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Coef1NColumn() As TableSchema.TableColumn
        Get
            ' Index 9 is 3 + 3 × 2, the start of the 1N triple.
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Horas1NColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is the middle of the 1N triple.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1NColumn() As TableSchema.TableColumn
        Get
            ' Index 11 closes the 1N triple.
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Coef2NColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is 3 + 3 × 3, the start of the 2N triple.
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Horas2NColumn() As TableSchema.TableColumn
        Get
            ' Index 13 is the middle of the 2N triple.
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2NColumn() As TableSchema.TableColumn
        Get
            ' Index 14 is the last base column. Adding 13 gives its R counterpart.
            Return Schema.Columns(14)
        End Get
    End Property

    ''' <summary>
    ''' Index 15, start of the R group.
    ''' </summary>
    Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property Coef1DRColumn() As TableSchema.TableColumn
        Get
            ' Index 16 is Coef1D's 3 plus 13.
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property Horas1DRColumn() As TableSchema.TableColumn
        Get
            ' Index 17 is Horas1D's 4 plus 13.
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1DRColumn() As TableSchema.TableColumn
        Get
            ' Index 18 is Valor1D's 5 plus 13.
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property Coef2DRColumn() As TableSchema.TableColumn
        Get
            ' Index 19 is Coef2D's 6 plus 13.
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property Horas2DRColumn() As TableSchema.TableColumn
        Get
            ' Index 20 is Horas2D's 7 plus 13.
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2DRColumn() As TableSchema.TableColumn
        Get
            ' Index 21 is Valor2D's 8 plus 13.
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property Coef1NRColumn() As TableSchema.TableColumn
        Get
            ' Index 22 is Coef1N's 9 plus 13.
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property Horas1NRColumn() As TableSchema.TableColumn
        Get
            ' Index 23 is Horas1N's 10 plus 13.
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1NRColumn() As TableSchema.TableColumn
        Get
            ' Index 24 is Valor1N's 11 plus 13.
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property Coef2NRColumn() As TableSchema.TableColumn
        Get
            ' Index 25 is Coef2N's 12 plus 13.
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property Horas2NRColumn() As TableSchema.TableColumn
        Get
            ' Index 26 is Horas2N's 13 plus 13.
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2NRColumn() As TableSchema.TableColumn
        Get
            ' Index 27 is Valor2N's 14 plus 13, the last R column.
            Return Schema.Columns(27)
        End Get
    End Property

    ''' <summary>
    ''' Index 28. Indexes 28 to 31 are the audit columns.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            ' Index 29 is CreatedBy, the AnsiString column of length 255.
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 30 is ModifiedOn.
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 31 is ModifiedBy, the last audit column.
            Return Schema.Columns(31)
        End Get
    End Property

    ''' <summary>
    ''' Index 32, start of the _L pairs.
    ''' </summary>
    Public Shared ReadOnly Property Horas1D_LColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1D_LColumn() As TableSchema.TableColumn
        Get
            ' Index 33 is 33 + 2 × 0, Valor1D_L.
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property Horas2D_LColumn() As TableSchema.TableColumn
        Get
            ' Index 34 is 32 + 2 × 1, Horas2D_L.
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2D_LColumn() As TableSchema.TableColumn
        Get
            ' Index 35 is 33 + 2 × 1, Valor2D_L.
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property Horas1N_LColumn() As TableSchema.TableColumn
        Get
            ' Index 36 is 32 + 2 × 2, Horas1N_L.
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1N_LColumn() As TableSchema.TableColumn
        Get
            ' Index 37 is 33 + 2 × 2, Valor1N_L.
            Return Schema.Columns(37)
        End Get
    End Property

    Public Shared ReadOnly Property Horas2N_LColumn() As TableSchema.TableColumn
        Get
            ' Index 38 is 32 + 2 × 3, Horas2N_L.
            Return Schema.Columns(38)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2N_LColumn() As TableSchema.TableColumn
        Get
            ' Index 39 is 33 + 2 × 3, Valor2N_L.
            Return Schema.Columns(39)
        End Get
    End Property

    ''' <summary>
    ''' Index 40, start of the _LR pairs.
    ''' </summary>
    Public Shared ReadOnly Property Horas1D_LrColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1D_LrColumn() As TableSchema.TableColumn
        Get
            ' Index 41 is Valor1D_L's 33 plus 8, the column named Valor1D_LR.
            Return Schema.Columns(41)
        End Get
    End Property

    Public Shared ReadOnly Property Horas2D_LrColumn() As TableSchema.TableColumn
        Get
            ' Index 42 is Horas2D_L's 34 plus 8.
            Return Schema.Columns(42)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2D_LrColumn() As TableSchema.TableColumn
        Get
            ' Index 43 is Valor2D_L's 35 plus 8.
            Return Schema.Columns(43)
        End Get
    End Property

    Public Shared ReadOnly Property Horas1N_LrColumn() As TableSchema.TableColumn
        Get
            ' Index 44 is Horas1N_L's 36 plus 8.
            Return Schema.Columns(44)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1N_LrColumn() As TableSchema.TableColumn
        Get
            ' Index 45 is Valor1N_L's 37 plus 8.
            Return Schema.Columns(45)
        End Get
    End Property

    Public Shared ReadOnly Property Horas2N_LrColumn() As TableSchema.TableColumn
        Get
            ' Index 46 is Horas2N_L's 38 plus 8.
            Return Schema.Columns(46)
        End Get
    End Property

    ''' <summary>
    ''' Index 47, the highest index. Schema.Columns has 48 entries.
    ''' </summary>
    Public Shared ReadOnly Property Valor2N_LrColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(47)
        End Get
    End Property
    ''' <summary>
    ''' Column-name strings used by the properties and accepted by LoadByParam. Each value must
    ''' equal the ColumnName set in GetTableSchema exactly. That includes spellings such as "PK_",
    ''' "FK_" and "_LR", which differ in case from the member names.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance field or event, or it does
        ''' not compile. The Shared strings alone do not satisfy that rule.
        ''' </summary>
        Public x As Integer
        ''' <summary>
        ''' Uppercase "PK_" as in the database, while the member name uses "Pk_".
        ''' </summary>
        Public Shared Pk_VencimentoHoraExtraordinaria As String = "PK_VencimentoHoraExtraordinaria"
        ''' <summary>
        ''' Uppercase "FK_" as in the database, while the member name uses "Fk_".
        ''' </summary>
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        ''' <summary>
        ''' From here to Valor2NR, the string, the property name and the schema ColumnName are
        ''' spelled identically.
        ''' </summary>
        Public Shared ValorFixo As String = "ValorFixo"
        Public Shared Coef1D As String = "Coef1D"
        Public Shared Horas1D As String = "Horas1D"
        Public Shared Valor1D As String = "Valor1D"
        Public Shared Coef2D As String = "Coef2D"
        Public Shared Horas2D As String = "Horas2D"
        Public Shared Valor2D As String = "Valor2D"
        Public Shared Coef1N As String = "Coef1N"
        Public Shared Horas1N As String = "Horas1N"
        Public Shared Valor1N As String = "Valor1N"
        Public Shared Coef2N As String = "Coef2N"
        Public Shared Horas2N As String = "Horas2N"
        Public Shared Valor2N As String = "Valor2N"
        ''' <summary>
        ''' R names append R to the base name, so ValorFixo becomes ValorFixoR, matching the
        ''' schema's R columns.
        ''' </summary>
        Public Shared ValorFixoR As String = "ValorFixoR"
        Public Shared Coef1DR As String = "Coef1DR"
        Public Shared Horas1DR As String = "Horas1DR"
        Public Shared Valor1DR As String = "Valor1DR"
        Public Shared Coef2DR As String = "Coef2DR"
        Public Shared Horas2DR As String = "Horas2DR"
        Public Shared Valor2DR As String = "Valor2DR"
        ''' <summary>
        ''' The 1NR and 2NR strings close the R group in the same order as their Add calls.
        ''' </summary>
        Public Shared Coef1NR As String = "Coef1NR"
        Public Shared Horas1NR As String = "Horas1NR"
        Public Shared Valor1NR As String = "Valor1NR"
        Public Shared Coef2NR As String = "Coef2NR"
        Public Shared Horas2NR As String = "Horas2NR"
        Public Shared Valor2NR As String = "Valor2NR"
        ''' <summary>
        ''' Audit column names. The property names match them exactly.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' The _L names match their properties exactly. Only the _Lr block below differs in case.
        ''' </summary>
        Public Shared Horas1D_L As String = "Horas1D_L"
        Public Shared Valor1D_L As String = "Valor1D_L"
        Public Shared Horas2D_L As String = "Horas2D_L"
        Public Shared Valor2D_L As String = "Valor2D_L"
        Public Shared Horas1N_L As String = "Horas1N_L"
        Public Shared Valor1N_L As String = "Valor1N_L"
        Public Shared Horas2N_L As String = "Horas2N_L"
        Public Shared Valor2N_L As String = "Valor2N_L"
        ''' <summary>
        ''' The _Lr members map to the uppercase "_LR" column names, as do the seven that follow.
        ''' </summary>
        Public Shared Horas1D_Lr As String = "Horas1D_LR"
        ''' <summary>
        ''' Same "_LR" ending as Horas1D_Lr, which keeps the properties and LoadByParam callers in
        ''' step with the schema spelling.
        ''' </summary>
        Public Shared Valor1D_Lr As String = "Valor1D_LR"
        Public Shared Horas2D_Lr As String = "Horas2D_LR"
        Public Shared Valor2D_Lr As String = "Valor2D_LR"
        Public Shared Horas1N_Lr As String = "Horas1N_LR"
        Public Shared Valor1N_Lr As String = "Valor1N_LR"
        Public Shared Horas2N_Lr As String = "Horas2N_LR"
        ''' <summary>
        ''' The last string, "Valor2N_LR", matches the final Add in GetTableSchema at index 47.
        ''' </summary>
        Public Shared Valor2N_Lr As String = "Valor2N_LR"
    End Structure
#End Region

End Class
End Namespace
