Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' ActiveRecord class which wraps the D_ConfiguracaoDiplomaProfij table
    ''' </summary>
    <System.Serializable()> _
    Public Class ConfiguracaoDiplomaProfij
        Inherits ActiveRecord(Of ConfiguracaoDiplomaProfij)


#Region ".ctors and Default Settings"

        ''' <summary>
        ''' ActiveRecord over D_ConfiguracaoDiplomaProfij, holding one layout of X, Y positions per
        ''' printed field plus audit columns. The schema is set up first so that SetDefaults and
        ''' MarkNew act on registered columns. MarkNew makes the next Save an insert.
        ''' </summary>
        Public Sub New()
            ' On the first object built for this class, this call creates all 49 column
            ' definitions and registers them with the provider. Every later constructor call finds
            ' IsSchemaInitialized already true and returns at once, so the full build is paid once
            ' and not on each construction.
            SetSQLProps()
            ' Defaults go only into this object's in-memory column values, and nothing reaches the
            ' database until Save. InitSetDefaults simply forwards to SetDefaults, so the three
            ' constructors that use it all share one default step.
            InitSetDefaults()
            ' The key column is not touched here. A later Save therefore inserts a row whose
            ' PK_ConfiguracaoDiplomaProfij comes from the AutoIncrement column and not from any
            ' value on this object.
            MarkNew()
        End Sub


        ''' <summary>
        ''' With useDatabaseDefaults False, neither SetDefaults nor ForceDefaults runs, unlike the
        ''' parameterless constructor. The object is marked new either way.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' The schema step comes first on this path as on the others. ForceDefaults, when it is
            ' requested, works from the column definitions that GetTableSchema registers.
            SetSQLProps()
            ' With True, ForceDefaults is the only default step taken, and SetDefaults is skipped
            ' on this path. With False, no default step runs at all before the object is marked
            ' new.
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            ' MarkNew sits outside the If, so both the True and the False path give an object
            ' whose next Save inserts.
            MarkNew()
        End Sub

        ''' <summary>
        ''' This private forwarder is used by the parameterless, key and column-name constructors.
        ''' The Boolean constructor bypasses it and calls ForceDefaults directly.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are applied first and then replaced by the values of the row whose primary key
        ''' equals keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' LoadByKey has to know which column is the key. That is the column flagged
            ' IsPrimaryKey in GetTableSchema, so the schema must be in place before the load.
            SetSQLProps()
            InitSetDefaults()
            ' keyID is compared with PK_ConfiguracaoDiplomaProfij, the single column flagged
            ' IsPrimaryKey. For example, an Integer 7 loads the row whose key is 7, and the loaded
            ' values replace the defaults set just before.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is matched as a column name, so pass one of the Columns strings. Defaults are
        ''' applied first and then replaced by the loaded values.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' The schema lookup must precede LoadByParam, which resolves columnName against the
            ' registered columns.
            SetSQLProps()
            InitSetDefaults()
            ' Use a Columns string, for example Columns.SheetPositionX, whose value is
            ' SheetPositionX. For the key, use Columns.Pk_ConfiguracaoDiplomaProfij, whose string
            ' keeps the table's upper-case PK_ spelling even though the member name does not.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first, so the schema exists before any column value is read
        ''' or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' GetTableSchema is private, so this protected Shared method is the only route to it
            ' from outside this class's own members, and it keeps the IsSchemaInitialized guard in
            ' force for every caller.
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' The schema is built on first access here. This lets static callers such as CreateQuery
        ''' and the Column properties work before any instance has been created.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' This getter tests BaseSchema Is Nothing, while GetTableSchema tests
                ' IsSchemaInitialized. A call that finds BaseSchema empty still passes through
                ' that guard, so a schema that is already registered is not built a second time.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                ' Every caller receives the same shared table object. The Column accessors further
                ' down index into its Columns collection by position.
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' This builds the column list in a fixed order that the ...Column accessors depend on. It
        ''' then publishes the table in two places: BaseSchema for this class, and the provider's
        ''' schema registry, which queries use.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The schema is built and registered only while IsSchemaInitialized is false. Later
            ' calls reuse what is already there.
            If Not IsSchemaInitialized Then
                ' The provider name selects which configured data provider serves this table. It
                ' must stay in step with the AddSchema call below.
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("D_ConfiguracaoDiplomaProfij", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' A new, empty collection is attached before any column is added. Each TableColumn
                ' is also constructed with schemaTable as its owning table.
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPk_ConfiguracaoDiplomaProfij As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' The key is the only AutoIncrement, non-nullable column. Insert never assigns it,
                ' and the database supplies the value when the row is inserted.
                colvarPk_ConfiguracaoDiplomaProfij.ColumnName = "PK_ConfiguracaoDiplomaProfij"
                ' DbType.Int32 is why the Pk_ConfiguracaoDiplomaProfij property reads with
                ' GetColumnValue(Of Integer) and why Update takes its key as an Integer.
                colvarPk_ConfiguracaoDiplomaProfij.DataType = DbType.Int32
                ' MaxLength stays 0 for numeric and date columns. Only CreatedBy and ModifiedBy
                ' carry a length.
                colvarPk_ConfiguracaoDiplomaProfij.MaxLength = 0
                colvarPk_ConfiguracaoDiplomaProfij.AutoIncrement = True
                colvarPk_ConfiguracaoDiplomaProfij.IsNullable = False
                ' No other column sets IsPrimaryKey True. LoadByKey and the update that Save
                ' issues once IsNew is False both identify the row through this column alone.
                colvarPk_ConfiguracaoDiplomaProfij.IsPrimaryKey = True
                colvarPk_ConfiguracaoDiplomaProfij.IsForeignKey = False
                ' IsReadOnly is False here, as on every column in this definition. Update assigns
                ' the key through the Pk_ConfiguracaoDiplomaProfij property before it saves.
                colvarPk_ConfiguracaoDiplomaProfij.IsReadOnly = False
                ' Because the key is added first, it sits at index 0, which is the position
                ' Pk_ConfiguracaoDiplomaProfijColumn returns.
                schemaTable.Columns.Add(colvarPk_ConfiguracaoDiplomaProfij)

                ' Every position column is a nullable Double, so a field can have no position
                ' stored. The typed properties read such a column as 0.
                Dim colvarNamePositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' NamePositionX is added second, at index 1, and opens the run of 22 X, Y pairs.
                ' Each pair is added X first, so for the pair at zero-based place k, X sits at
                ' 2k+1 and Y at 2k+2. The Column accessors hard-code these results.
                colvarNamePositionX.ColumnName = "NamePositionX"
                colvarNamePositionX.DataType = DbType.Double
                colvarNamePositionX.MaxLength = 0
                colvarNamePositionX.AutoIncrement = False
                colvarNamePositionX.IsNullable = True
                colvarNamePositionX.IsPrimaryKey = False
                colvarNamePositionX.IsForeignKey = False
                colvarNamePositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarNamePositionX)

                ' NamePositionY closes the first pair: k = 0 gives 2·0+2 = 2, the index
                ' NamePositionYColumn returns. Its settings copy the X column exactly, so the two
                ' columns of a pair differ only in name and stored value.
                Dim colvarNamePositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNamePositionY.ColumnName = "NamePositionY"
                colvarNamePositionY.DataType = DbType.Double
                colvarNamePositionY.MaxLength = 0
                colvarNamePositionY.AutoIncrement = False
                colvarNamePositionY.IsNullable = True
                colvarNamePositionY.IsPrimaryKey = False
                colvarNamePositionY.IsForeignKey = False
                colvarNamePositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarNamePositionY)

                ' ParishPositionX is pair k = 1, so its index is 2·1+1 = 3. Adding a column
                ' anywhere above this block would push it to 4, and every accessor from here on
                ' would then return its neighbour.
                Dim colvarParishPositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarParishPositionX.ColumnName = "ParishPositionX"
                colvarParishPositionX.DataType = DbType.Double
                colvarParishPositionX.MaxLength = 0
                colvarParishPositionX.AutoIncrement = False
                colvarParishPositionX.IsNullable = True
                colvarParishPositionX.IsPrimaryKey = False
                colvarParishPositionX.IsForeignKey = False
                colvarParishPositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarParishPositionX)

                ' ParishPositionY is at index 4. Like every position column it is a Double with
                ' MaxLength 0, so a coordinate such as 87.25 keeps its fraction.
                Dim colvarParishPositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarParishPositionY.ColumnName = "ParishPositionY"
                colvarParishPositionY.DataType = DbType.Double
                colvarParishPositionY.MaxLength = 0
                colvarParishPositionY.AutoIncrement = False
                colvarParishPositionY.IsNullable = True
                colvarParishPositionY.IsPrimaryKey = False
                colvarParishPositionY.IsForeignKey = False
                colvarParishPositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarParishPositionY)

                ' TownPositionX is pair k = 2, at index 5. IsNullable True matches the HasValue
                ' setters, which store Nothing in this column when given False.
                Dim colvarTownPositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTownPositionX.ColumnName = "TownPositionX"
                colvarTownPositionX.DataType = DbType.Double
                colvarTownPositionX.MaxLength = 0
                colvarTownPositionX.AutoIncrement = False
                colvarTownPositionX.IsNullable = True
                colvarTownPositionX.IsPrimaryKey = False
                colvarTownPositionX.IsForeignKey = False
                colvarTownPositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarTownPositionX)

                ' TownPositionY is at index 6. IsForeignKey is False on every position column, so
                ' the schema records no link from these values to another table.
                Dim colvarTownPositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTownPositionY.ColumnName = "TownPositionY"
                colvarTownPositionY.DataType = DbType.Double
                colvarTownPositionY.MaxLength = 0
                colvarTownPositionY.AutoIncrement = False
                colvarTownPositionY.IsNullable = True
                colvarTownPositionY.IsPrimaryKey = False
                colvarTownPositionY.IsForeignKey = False
                colvarTownPositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarTownPositionY)

                ' BirthDatePositionX is pair k = 3, at index 7. The column holds a coordinate
                ' only, and no birth date value is stored in this table.
                Dim colvarBirthDatePositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarBirthDatePositionX.ColumnName = "BirthDatePositionX"
                colvarBirthDatePositionX.DataType = DbType.Double
                colvarBirthDatePositionX.MaxLength = 0
                colvarBirthDatePositionX.AutoIncrement = False
                colvarBirthDatePositionX.IsNullable = True
                colvarBirthDatePositionX.IsPrimaryKey = False
                colvarBirthDatePositionX.IsForeignKey = False
                colvarBirthDatePositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarBirthDatePositionX)

                ' BirthDatePositionY is at index 8, which is what BirthDatePositionYColumn
                ' returns.
                Dim colvarBirthDatePositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarBirthDatePositionY.ColumnName = "BirthDatePositionY"
                colvarBirthDatePositionY.DataType = DbType.Double
                colvarBirthDatePositionY.MaxLength = 0
                colvarBirthDatePositionY.AutoIncrement = False
                colvarBirthDatePositionY.IsNullable = True
                colvarBirthDatePositionY.IsPrimaryKey = False
                colvarBirthDatePositionY.IsForeignKey = False
                colvarBirthDatePositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarBirthDatePositionY)

                ' IdentificationDocumentNumberPositionX is pair k = 4, at index 9. Its ColumnName
                ' must match Columns.IdentificationDocumentNumberPositionX character for
                ' character, because the properties find the column by that string.
                Dim colvarIdentificationDocumentNumberPositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIdentificationDocumentNumberPositionX.ColumnName = "IdentificationDocumentNumberPositionX"
                colvarIdentificationDocumentNumberPositionX.DataType = DbType.Double
                colvarIdentificationDocumentNumberPositionX.MaxLength = 0
                colvarIdentificationDocumentNumberPositionX.AutoIncrement = False
                colvarIdentificationDocumentNumberPositionX.IsNullable = True
                colvarIdentificationDocumentNumberPositionX.IsPrimaryKey = False
                colvarIdentificationDocumentNumberPositionX.IsForeignKey = False
                colvarIdentificationDocumentNumberPositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarIdentificationDocumentNumberPositionX)

                ' IdentificationDocumentNumberPositionY is at index 10, still following 2k+2 with
                ' k = 4.
                Dim colvarIdentificationDocumentNumberPositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIdentificationDocumentNumberPositionY.ColumnName = "IdentificationDocumentNumberPositionY"
                colvarIdentificationDocumentNumberPositionY.DataType = DbType.Double
                colvarIdentificationDocumentNumberPositionY.MaxLength = 0
                colvarIdentificationDocumentNumberPositionY.AutoIncrement = False
                colvarIdentificationDocumentNumberPositionY.IsNullable = True
                colvarIdentificationDocumentNumberPositionY.IsPrimaryKey = False
                colvarIdentificationDocumentNumberPositionY.IsForeignKey = False
                colvarIdentificationDocumentNumberPositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarIdentificationDocumentNumberPositionY)

                ' IdentificationDocumentLocalPositionX is pair k = 5, at index 11.
                Dim colvarIdentificationDocumentLocalPositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIdentificationDocumentLocalPositionX.ColumnName = "IdentificationDocumentLocalPositionX"
                colvarIdentificationDocumentLocalPositionX.DataType = DbType.Double
                colvarIdentificationDocumentLocalPositionX.MaxLength = 0
                colvarIdentificationDocumentLocalPositionX.AutoIncrement = False
                colvarIdentificationDocumentLocalPositionX.IsNullable = True
                colvarIdentificationDocumentLocalPositionX.IsPrimaryKey = False
                colvarIdentificationDocumentLocalPositionX.IsForeignKey = False
                colvarIdentificationDocumentLocalPositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarIdentificationDocumentLocalPositionX)

                ' IdentificationDocumentLocalPositionY is at index 12.
                Dim colvarIdentificationDocumentLocalPositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIdentificationDocumentLocalPositionY.ColumnName = "IdentificationDocumentLocalPositionY"
                colvarIdentificationDocumentLocalPositionY.DataType = DbType.Double
                colvarIdentificationDocumentLocalPositionY.MaxLength = 0
                colvarIdentificationDocumentLocalPositionY.AutoIncrement = False
                colvarIdentificationDocumentLocalPositionY.IsNullable = True
                colvarIdentificationDocumentLocalPositionY.IsPrimaryKey = False
                colvarIdentificationDocumentLocalPositionY.IsForeignKey = False
                colvarIdentificationDocumentLocalPositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarIdentificationDocumentLocalPositionY)

                ' IdentificationDocumentDatePositionX is pair k = 6, at index 13. Although the
                ' name mentions a date, the type is Double like the rest, and no DateTime is
                ' stored here.
                Dim colvarIdentificationDocumentDatePositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIdentificationDocumentDatePositionX.ColumnName = "IdentificationDocumentDatePositionX"
                colvarIdentificationDocumentDatePositionX.DataType = DbType.Double
                colvarIdentificationDocumentDatePositionX.MaxLength = 0
                colvarIdentificationDocumentDatePositionX.AutoIncrement = False
                colvarIdentificationDocumentDatePositionX.IsNullable = True
                colvarIdentificationDocumentDatePositionX.IsPrimaryKey = False
                colvarIdentificationDocumentDatePositionX.IsForeignKey = False
                colvarIdentificationDocumentDatePositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarIdentificationDocumentDatePositionX)

                ' IdentificationDocumentDatePositionY is at index 14, the last of the three
                ' identification-document pairs.
                Dim colvarIdentificationDocumentDatePositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIdentificationDocumentDatePositionY.ColumnName = "IdentificationDocumentDatePositionY"
                colvarIdentificationDocumentDatePositionY.DataType = DbType.Double
                colvarIdentificationDocumentDatePositionY.MaxLength = 0
                colvarIdentificationDocumentDatePositionY.AutoIncrement = False
                colvarIdentificationDocumentDatePositionY.IsNullable = True
                colvarIdentificationDocumentDatePositionY.IsPrimaryKey = False
                colvarIdentificationDocumentDatePositionY.IsForeignKey = False
                colvarIdentificationDocumentDatePositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarIdentificationDocumentDatePositionY)

                ' CourseNamePositionX is pair k = 7, at index 2·7+1 = 15.
                Dim colvarCourseNamePositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCourseNamePositionX.ColumnName = "CourseNamePositionX"
                colvarCourseNamePositionX.DataType = DbType.Double
                colvarCourseNamePositionX.MaxLength = 0
                colvarCourseNamePositionX.AutoIncrement = False
                colvarCourseNamePositionX.IsNullable = True
                colvarCourseNamePositionX.IsPrimaryKey = False
                colvarCourseNamePositionX.IsForeignKey = False
                colvarCourseNamePositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarCourseNamePositionX)

                ' CourseNamePositionY is at index 16.
                Dim colvarCourseNamePositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCourseNamePositionY.ColumnName = "CourseNamePositionY"
                colvarCourseNamePositionY.DataType = DbType.Double
                colvarCourseNamePositionY.MaxLength = 0
                colvarCourseNamePositionY.AutoIncrement = False
                colvarCourseNamePositionY.IsNullable = True
                colvarCourseNamePositionY.IsPrimaryKey = False
                colvarCourseNamePositionY.IsForeignKey = False
                colvarCourseNamePositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarCourseNamePositionY)

                ' CourseLevelPositionX is pair k = 8, at index 17.
                Dim colvarCourseLevelPositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCourseLevelPositionX.ColumnName = "CourseLevelPositionX"
                colvarCourseLevelPositionX.DataType = DbType.Double
                colvarCourseLevelPositionX.MaxLength = 0
                colvarCourseLevelPositionX.AutoIncrement = False
                colvarCourseLevelPositionX.IsNullable = True
                colvarCourseLevelPositionX.IsPrimaryKey = False
                colvarCourseLevelPositionX.IsForeignKey = False
                colvarCourseLevelPositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarCourseLevelPositionX)

                ' CourseLevelPositionY is at index 18.
                Dim colvarCourseLevelPositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCourseLevelPositionY.ColumnName = "CourseLevelPositionY"
                colvarCourseLevelPositionY.DataType = DbType.Double
                colvarCourseLevelPositionY.MaxLength = 0
                colvarCourseLevelPositionY.AutoIncrement = False
                colvarCourseLevelPositionY.IsNullable = True
                colvarCourseLevelPositionY.IsPrimaryKey = False
                colvarCourseLevelPositionY.IsForeignKey = False
                colvarCourseLevelPositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarCourseLevelPositionY)

                ' CourseTypePositionX is pair k = 9, at index 19.
                Dim colvarCourseTypePositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCourseTypePositionX.ColumnName = "CourseTypePositionX"
                colvarCourseTypePositionX.DataType = DbType.Double
                colvarCourseTypePositionX.MaxLength = 0
                colvarCourseTypePositionX.AutoIncrement = False
                colvarCourseTypePositionX.IsNullable = True
                colvarCourseTypePositionX.IsPrimaryKey = False
                colvarCourseTypePositionX.IsForeignKey = False
                colvarCourseTypePositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarCourseTypePositionX)

                ' CourseTypePositionY is at index 20, ending the three course pairs.
                Dim colvarCourseTypePositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCourseTypePositionY.ColumnName = "CourseTypePositionY"
                colvarCourseTypePositionY.DataType = DbType.Double
                colvarCourseTypePositionY.MaxLength = 0
                colvarCourseTypePositionY.AutoIncrement = False
                colvarCourseTypePositionY.IsNullable = True
                colvarCourseTypePositionY.IsPrimaryKey = False
                colvarCourseTypePositionY.IsForeignKey = False
                colvarCourseTypePositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarCourseTypePositionY)

                ' ApprovingAuthorityPositionPartOneX is pair k = 10, at index 21. PartOne and
                ' PartTow each count as their own pair, so this one field takes four columns.
                Dim colvarApprovingAuthorityPositionPartOneX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarApprovingAuthorityPositionPartOneX.ColumnName = "ApprovingAuthorityPositionPartOneX"
                colvarApprovingAuthorityPositionPartOneX.DataType = DbType.Double
                colvarApprovingAuthorityPositionPartOneX.MaxLength = 0
                colvarApprovingAuthorityPositionPartOneX.AutoIncrement = False
                colvarApprovingAuthorityPositionPartOneX.IsNullable = True
                colvarApprovingAuthorityPositionPartOneX.IsPrimaryKey = False
                colvarApprovingAuthorityPositionPartOneX.IsForeignKey = False
                colvarApprovingAuthorityPositionPartOneX.IsReadOnly = False
                schemaTable.Columns.Add(colvarApprovingAuthorityPositionPartOneX)

                ' ApprovingAuthorityPositionPartOneY is at index 22.
                Dim colvarApprovingAuthorityPositionPartOneY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarApprovingAuthorityPositionPartOneY.ColumnName = "ApprovingAuthorityPositionPartOneY"
                colvarApprovingAuthorityPositionPartOneY.DataType = DbType.Double
                colvarApprovingAuthorityPositionPartOneY.MaxLength = 0
                colvarApprovingAuthorityPositionPartOneY.AutoIncrement = False
                colvarApprovingAuthorityPositionPartOneY.IsNullable = True
                colvarApprovingAuthorityPositionPartOneY.IsPrimaryKey = False
                colvarApprovingAuthorityPositionPartOneY.IsForeignKey = False
                colvarApprovingAuthorityPositionPartOneY.IsReadOnly = False
                schemaTable.Columns.Add(colvarApprovingAuthorityPositionPartOneY)

                ' ApprovingAuthorityPositionPartTowX is pair k = 11, at index 23. The Tow spelling
                ' is part of the stored column name.
                Dim colvarApprovingAuthorityPositionPartTowX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarApprovingAuthorityPositionPartTowX.ColumnName = "ApprovingAuthorityPositionPartTowX"
                colvarApprovingAuthorityPositionPartTowX.DataType = DbType.Double
                colvarApprovingAuthorityPositionPartTowX.MaxLength = 0
                colvarApprovingAuthorityPositionPartTowX.AutoIncrement = False
                colvarApprovingAuthorityPositionPartTowX.IsNullable = True
                colvarApprovingAuthorityPositionPartTowX.IsPrimaryKey = False
                colvarApprovingAuthorityPositionPartTowX.IsForeignKey = False
                colvarApprovingAuthorityPositionPartTowX.IsReadOnly = False
                schemaTable.Columns.Add(colvarApprovingAuthorityPositionPartTowX)

                ' ApprovingAuthorityPositionPartTowY is at index 24.
                Dim colvarApprovingAuthorityPositionPartTowY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarApprovingAuthorityPositionPartTowY.ColumnName = "ApprovingAuthorityPositionPartTowY"
                colvarApprovingAuthorityPositionPartTowY.DataType = DbType.Double
                colvarApprovingAuthorityPositionPartTowY.MaxLength = 0
                colvarApprovingAuthorityPositionPartTowY.AutoIncrement = False
                colvarApprovingAuthorityPositionPartTowY.IsNullable = True
                colvarApprovingAuthorityPositionPartTowY.IsPrimaryKey = False
                colvarApprovingAuthorityPositionPartTowY.IsForeignKey = False
                colvarApprovingAuthorityPositionPartTowY.IsReadOnly = False
                schemaTable.Columns.Add(colvarApprovingAuthorityPositionPartTowY)

                ' FinalAverageNumericPositionX is pair k = 12, at index 25. The Numeric and Text
                ' forms each have their own pair, so they can be placed independently.
                Dim colvarFinalAverageNumericPositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFinalAverageNumericPositionX.ColumnName = "FinalAverageNumericPositionX"
                colvarFinalAverageNumericPositionX.DataType = DbType.Double
                colvarFinalAverageNumericPositionX.MaxLength = 0
                colvarFinalAverageNumericPositionX.AutoIncrement = False
                colvarFinalAverageNumericPositionX.IsNullable = True
                colvarFinalAverageNumericPositionX.IsPrimaryKey = False
                colvarFinalAverageNumericPositionX.IsForeignKey = False
                colvarFinalAverageNumericPositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarFinalAverageNumericPositionX)

                ' FinalAverageNumericPositionY is at index 26.
                Dim colvarFinalAverageNumericPositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFinalAverageNumericPositionY.ColumnName = "FinalAverageNumericPositionY"
                colvarFinalAverageNumericPositionY.DataType = DbType.Double
                colvarFinalAverageNumericPositionY.MaxLength = 0
                colvarFinalAverageNumericPositionY.AutoIncrement = False
                colvarFinalAverageNumericPositionY.IsNullable = True
                colvarFinalAverageNumericPositionY.IsPrimaryKey = False
                colvarFinalAverageNumericPositionY.IsForeignKey = False
                colvarFinalAverageNumericPositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarFinalAverageNumericPositionY)

                ' FinalAverageTextPositionX is pair k = 13, at index 27.
                Dim colvarFinalAverageTextPositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFinalAverageTextPositionX.ColumnName = "FinalAverageTextPositionX"
                colvarFinalAverageTextPositionX.DataType = DbType.Double
                colvarFinalAverageTextPositionX.MaxLength = 0
                colvarFinalAverageTextPositionX.AutoIncrement = False
                colvarFinalAverageTextPositionX.IsNullable = True
                colvarFinalAverageTextPositionX.IsPrimaryKey = False
                colvarFinalAverageTextPositionX.IsForeignKey = False
                colvarFinalAverageTextPositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarFinalAverageTextPositionX)

                ' FinalAverageTextPositionY is at index 28.
                Dim colvarFinalAverageTextPositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFinalAverageTextPositionY.ColumnName = "FinalAverageTextPositionY"
                colvarFinalAverageTextPositionY.DataType = DbType.Double
                colvarFinalAverageTextPositionY.MaxLength = 0
                colvarFinalAverageTextPositionY.AutoIncrement = False
                colvarFinalAverageTextPositionY.IsNullable = True
                colvarFinalAverageTextPositionY.IsPrimaryKey = False
                colvarFinalAverageTextPositionY.IsForeignKey = False
                colvarFinalAverageTextPositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarFinalAverageTextPositionY)

                ' SchoolNamePositionX is pair k = 14, at index 2·14+1 = 29, which
                ' SchoolNamePositionXColumn returns.
                Dim colvarSchoolNamePositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSchoolNamePositionX.ColumnName = "SchoolNamePositionX"
                colvarSchoolNamePositionX.DataType = DbType.Double
                colvarSchoolNamePositionX.MaxLength = 0
                colvarSchoolNamePositionX.AutoIncrement = False
                colvarSchoolNamePositionX.IsNullable = True
                colvarSchoolNamePositionX.IsPrimaryKey = False
                colvarSchoolNamePositionX.IsForeignKey = False
                colvarSchoolNamePositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarSchoolNamePositionX)

                ' SchoolNamePositionY is at index 30.
                Dim colvarSchoolNamePositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSchoolNamePositionY.ColumnName = "SchoolNamePositionY"
                colvarSchoolNamePositionY.DataType = DbType.Double
                colvarSchoolNamePositionY.MaxLength = 0
                colvarSchoolNamePositionY.AutoIncrement = False
                colvarSchoolNamePositionY.IsNullable = True
                colvarSchoolNamePositionY.IsPrimaryKey = False
                colvarSchoolNamePositionY.IsForeignKey = False
                colvarSchoolNamePositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarSchoolNamePositionY)

                ' DateOfConclusionPositionDayX is pair k = 15, at index 31. Day, Mounth and Year
                ' each get a pair, so the three parts can hold separate coordinates, for example X
                ' 40 for the day and X 160 for the year.
                Dim colvarDateOfConclusionPositionDayX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDateOfConclusionPositionDayX.ColumnName = "DateOfConclusionPositionDayX"
                colvarDateOfConclusionPositionDayX.DataType = DbType.Double
                colvarDateOfConclusionPositionDayX.MaxLength = 0
                colvarDateOfConclusionPositionDayX.AutoIncrement = False
                colvarDateOfConclusionPositionDayX.IsNullable = True
                colvarDateOfConclusionPositionDayX.IsPrimaryKey = False
                colvarDateOfConclusionPositionDayX.IsForeignKey = False
                colvarDateOfConclusionPositionDayX.IsReadOnly = False
                schemaTable.Columns.Add(colvarDateOfConclusionPositionDayX)

                ' DateOfConclusionPositionDayY is at index 32.
                Dim colvarDateOfConclusionPositionDayY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDateOfConclusionPositionDayY.ColumnName = "DateOfConclusionPositionDayY"
                colvarDateOfConclusionPositionDayY.DataType = DbType.Double
                colvarDateOfConclusionPositionDayY.MaxLength = 0
                colvarDateOfConclusionPositionDayY.AutoIncrement = False
                colvarDateOfConclusionPositionDayY.IsNullable = True
                colvarDateOfConclusionPositionDayY.IsPrimaryKey = False
                colvarDateOfConclusionPositionDayY.IsForeignKey = False
                colvarDateOfConclusionPositionDayY.IsReadOnly = False
                schemaTable.Columns.Add(colvarDateOfConclusionPositionDayY)

                ' DateOfConclusionPositionMounthX is pair k = 16, at index 33. Mounth is the
                ' stored spelling of the column name.
                Dim colvarDateOfConclusionPositionMounthX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDateOfConclusionPositionMounthX.ColumnName = "DateOfConclusionPositionMounthX"
                colvarDateOfConclusionPositionMounthX.DataType = DbType.Double
                colvarDateOfConclusionPositionMounthX.MaxLength = 0
                colvarDateOfConclusionPositionMounthX.AutoIncrement = False
                colvarDateOfConclusionPositionMounthX.IsNullable = True
                colvarDateOfConclusionPositionMounthX.IsPrimaryKey = False
                colvarDateOfConclusionPositionMounthX.IsForeignKey = False
                colvarDateOfConclusionPositionMounthX.IsReadOnly = False
                schemaTable.Columns.Add(colvarDateOfConclusionPositionMounthX)

                ' DateOfConclusionPositionMounthY is at index 34.
                Dim colvarDateOfConclusionPositionMounthY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDateOfConclusionPositionMounthY.ColumnName = "DateOfConclusionPositionMounthY"
                colvarDateOfConclusionPositionMounthY.DataType = DbType.Double
                colvarDateOfConclusionPositionMounthY.MaxLength = 0
                colvarDateOfConclusionPositionMounthY.AutoIncrement = False
                colvarDateOfConclusionPositionMounthY.IsNullable = True
                colvarDateOfConclusionPositionMounthY.IsPrimaryKey = False
                colvarDateOfConclusionPositionMounthY.IsForeignKey = False
                colvarDateOfConclusionPositionMounthY.IsReadOnly = False
                schemaTable.Columns.Add(colvarDateOfConclusionPositionMounthY)

                ' DateOfConclusionPositionYearX is pair k = 17, at index 35.
                Dim colvarDateOfConclusionPositionYearX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDateOfConclusionPositionYearX.ColumnName = "DateOfConclusionPositionYearX"
                colvarDateOfConclusionPositionYearX.DataType = DbType.Double
                colvarDateOfConclusionPositionYearX.MaxLength = 0
                colvarDateOfConclusionPositionYearX.AutoIncrement = False
                colvarDateOfConclusionPositionYearX.IsNullable = True
                colvarDateOfConclusionPositionYearX.IsPrimaryKey = False
                colvarDateOfConclusionPositionYearX.IsForeignKey = False
                colvarDateOfConclusionPositionYearX.IsReadOnly = False
                schemaTable.Columns.Add(colvarDateOfConclusionPositionYearX)

                ' DateOfConclusionPositionYearY is at index 36.
                Dim colvarDateOfConclusionPositionYearY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDateOfConclusionPositionYearY.ColumnName = "DateOfConclusionPositionYearY"
                colvarDateOfConclusionPositionYearY.DataType = DbType.Double
                colvarDateOfConclusionPositionYearY.MaxLength = 0
                colvarDateOfConclusionPositionYearY.AutoIncrement = False
                colvarDateOfConclusionPositionYearY.IsNullable = True
                colvarDateOfConclusionPositionYearY.IsPrimaryKey = False
                colvarDateOfConclusionPositionYearY.IsForeignKey = False
                colvarDateOfConclusionPositionYearY.IsReadOnly = False
                schemaTable.Columns.Add(colvarDateOfConclusionPositionYearY)

                ' SheetPositionX is pair k = 18, at index 37.
                Dim colvarSheetPositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSheetPositionX.ColumnName = "SheetPositionX"
                colvarSheetPositionX.DataType = DbType.Double
                colvarSheetPositionX.MaxLength = 0
                colvarSheetPositionX.AutoIncrement = False
                colvarSheetPositionX.IsNullable = True
                colvarSheetPositionX.IsPrimaryKey = False
                colvarSheetPositionX.IsForeignKey = False
                colvarSheetPositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarSheetPositionX)

                ' SheetPositionY is at index 38.
                Dim colvarSheetPositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSheetPositionY.ColumnName = "SheetPositionY"
                colvarSheetPositionY.DataType = DbType.Double
                colvarSheetPositionY.MaxLength = 0
                colvarSheetPositionY.AutoIncrement = False
                colvarSheetPositionY.IsNullable = True
                colvarSheetPositionY.IsPrimaryKey = False
                colvarSheetPositionY.IsForeignKey = False
                colvarSheetPositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarSheetPositionY)

                ' CertificateNumberPositionX is pair k = 19, at index 39.
                Dim colvarCertificateNumberPositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCertificateNumberPositionX.ColumnName = "CertificateNumberPositionX"
                colvarCertificateNumberPositionX.DataType = DbType.Double
                colvarCertificateNumberPositionX.MaxLength = 0
                colvarCertificateNumberPositionX.AutoIncrement = False
                colvarCertificateNumberPositionX.IsNullable = True
                colvarCertificateNumberPositionX.IsPrimaryKey = False
                colvarCertificateNumberPositionX.IsForeignKey = False
                colvarCertificateNumberPositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarCertificateNumberPositionX)

                ' CertificateNumberPositionY is at index 40.
                Dim colvarCertificateNumberPositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCertificateNumberPositionY.ColumnName = "CertificateNumberPositionY"
                colvarCertificateNumberPositionY.DataType = DbType.Double
                colvarCertificateNumberPositionY.MaxLength = 0
                colvarCertificateNumberPositionY.AutoIncrement = False
                colvarCertificateNumberPositionY.IsNullable = True
                colvarCertificateNumberPositionY.IsPrimaryKey = False
                colvarCertificateNumberPositionY.IsForeignKey = False
                colvarCertificateNumberPositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarCertificateNumberPositionY)

                ' AcademicYearPositionX is pair k = 20, at index 41.
                Dim colvarAcademicYearPositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAcademicYearPositionX.ColumnName = "AcademicYearPositionX"
                colvarAcademicYearPositionX.DataType = DbType.Double
                colvarAcademicYearPositionX.MaxLength = 0
                colvarAcademicYearPositionX.AutoIncrement = False
                colvarAcademicYearPositionX.IsNullable = True
                colvarAcademicYearPositionX.IsPrimaryKey = False
                colvarAcademicYearPositionX.IsForeignKey = False
                colvarAcademicYearPositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarAcademicYearPositionX)

                ' AcademicYearPositionY is at index 42.
                Dim colvarAcademicYearPositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAcademicYearPositionY.ColumnName = "AcademicYearPositionY"
                colvarAcademicYearPositionY.DataType = DbType.Double
                colvarAcademicYearPositionY.MaxLength = 0
                colvarAcademicYearPositionY.AutoIncrement = False
                colvarAcademicYearPositionY.IsNullable = True
                colvarAcademicYearPositionY.IsPrimaryKey = False
                colvarAcademicYearPositionY.IsForeignKey = False
                colvarAcademicYearPositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarAcademicYearPositionY)

                ' SeriePositionX is pair k = 21, the last pair, at index 2·21+1 = 43.
                Dim colvarSeriePositionX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSeriePositionX.ColumnName = "SeriePositionX"
                colvarSeriePositionX.DataType = DbType.Double
                colvarSeriePositionX.MaxLength = 0
                colvarSeriePositionX.AutoIncrement = False
                colvarSeriePositionX.IsNullable = True
                colvarSeriePositionX.IsPrimaryKey = False
                colvarSeriePositionX.IsForeignKey = False
                colvarSeriePositionX.IsReadOnly = False
                schemaTable.Columns.Add(colvarSeriePositionX)

                ' SeriePositionY is at index 2·21+2 = 44 and is the final position column, so the
                ' 22 pairs fill indexes 1 to 44.
                Dim colvarSeriePositionY As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSeriePositionY.ColumnName = "SeriePositionY"
                colvarSeriePositionY.DataType = DbType.Double
                colvarSeriePositionY.MaxLength = 0
                colvarSeriePositionY.AutoIncrement = False
                colvarSeriePositionY.IsNullable = True
                colvarSeriePositionY.IsPrimaryKey = False
                colvarSeriePositionY.IsForeignKey = False
                colvarSeriePositionY.IsReadOnly = False
                schemaTable.Columns.Add(colvarSeriePositionY)

                ' CreatedOn, at index 45, is the first of the four audit columns that follow the
                ' position columns. Its property reads NULL as a fixed DateTime rather than as 0.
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

                ' CreatedBy is at index 46. It and ModifiedBy are the only columns here that carry
                ' a nonzero MaxLength.
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' This is non-Unicode text of at most 50 characters. Longer user names exceed the
                ' column size.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)

                ' ModifiedOn is at index 47 and copies every setting of CreatedOn: a nullable
                ' DateTime with MaxLength 0.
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

                ' ModifiedBy is at index 48, the last column added. It mirrors CreatedBy: nullable
                ' non-Unicode text of at most 50 characters.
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

                ' BaseSchema is set before registration, so Schema returns this table from now on.
                ' The provider name on the next call must stay the same as the one passed to
                ' DataService.GetInstance above. The table must also be registered under the same
                ' name given to the TableSchema.Table constructor.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_ConfiguracaoDiplomaProfij", schemaTable)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' This goes through Schema, so the table is registered even when no instance exists yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' The returned Query targets D_ConfiguracaoDiplomaProfij through the schema registered
            ' under the same provider name. Conditions added to it use the strings in Columns.
            Return New Query(Schema)
        End Function
#End Region

#Region "Properties"

        ''' <summary>
        ''' The XML attribute is named with the member's Pk_ spelling, while the column key in
        ''' Columns is PK_. Serialized output therefore shows Pk_ConfiguracaoDiplomaProfij.
        ''' </summary>
        <XmlAttribute("Pk_ConfiguracaoDiplomaProfij")> _
        Public Property Pk_ConfiguracaoDiplomaProfij As Integer
            Get
                ' The key is read as a plain Integer with no HasValue companion, matching its
                ' non-nullable declaration in GetTableSchema.
                Return GetColumnValue(Of Integer)(Columns.Pk_ConfiguracaoDiplomaProfij)
            End Get
            Set(ByVal value As Integer)
                ' Assigning the key does not reload the row. Update sets it on a freshly built
                ' object and then clears IsNew, so Save targets the row with this key.
                SetColumnValue(Columns.Pk_ConfiguracaoDiplomaProfij, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter reads a NULL column as 0, so a stored 0 and a missing position look the same.
        ''' Use NamePositionXHasValue to tell them apart. The setter always stores a value, never
        ''' NULL. The same rules hold for every position property below.
        ''' </summary>
        <XmlAttribute("NamePositionX")> _
        Public Property NamePositionX As Double
            Get
                ' Example: a row stored with NamePositionX 120.5 gives HasValue True, and the
                ' getter returns 120.5. A row whose column is NULL gives HasValue False, and the
                ' getter returns 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NamePositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' value is a Double and never Nothing, so clearing this column to NULL is possible
                ' only through NamePositionXHasValue = False.
                SetColumnValue(Columns.NamePositionX, value)
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this flag out of serialized output. There, the NamePositionX attribute
        ''' shows 0 for a NULL column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NamePositionXHasValue As Boolean
            Get
                ' Trace: after NamePositionX = 0 this returns True. After NamePositionXHasValue =
                ' False it returns False, while NamePositionX still reads 0 in both states.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.NamePositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Setting False stores NULL. Setting True writes 0 only when the column is NULL,
                ' so an existing value such as 12.5 stays 12.5. Setting True on a column that
                ' already has a value changes nothing.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NamePositionX)
                If (value = False) Then
                    ' Passing Nothing makes the column NULL, the state in which the getter falls
                    ' back to 0 and this flag reads False.
                    SetColumnValue(Columns.NamePositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Filling the column with 0 leaves NamePositionX reading 0 both before and
                    ' after, so only NamePositionXHasValue changes, from False to True.
                    SetColumnValue(Columns.NamePositionX, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' The XML attribute carries the column name, and its value is what the getter returns: 0
        ''' when the column is NULL.
        ''' </summary>
        <XmlAttribute("NamePositionY")> _
        Public Property NamePositionY As Double
            Get
                ' X and Y of a pair are independent. A row with NamePositionX 40 and NamePositionY
                ' NULL reads as 40 and 0, and only NamePositionYHasValue shows that Y is missing.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NamePositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Writing Y leaves NamePositionX untouched, so setting one coordinate never fills
                ' in its partner.
                SetColumnValue(Columns.NamePositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NamePositionYHasValue As Boolean
            Get
                ' Trace: on a row loaded with NamePositionY NULL this is False. After
                ' NamePositionY = 0 it becomes True, although the getter returned 0 both times.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.NamePositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as NamePositionXHasValue: False clears to NULL, True fills 0 only if
                ' the column is empty.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NamePositionY)
                If (value = False) Then
                    SetColumnValue(Columns.NamePositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.NamePositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("ParishPositionX")> _
        Public Property ParishPositionX As Double
            Get
                ' No range check happens here. A negative value such as -12, or a large one such
                ' as 100000, is returned exactly as stored.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ParishPositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Any Double is stored as given, including negative numbers. Nothing in this class
                ' checks that a position falls within some bound.
                SetColumnValue(Columns.ParishPositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ParishPositionXHasValue As Boolean
            Get
                ' The column is read fresh on every call, so this reflects any ParishPositionX
                ' assignment made earlier on this object, whether saved or not.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.ParishPositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ParishPositionX)
                If (value = False) Then
                    ' On this False path the value read above is not used, and the column becomes
                    ' NULL whatever it held. For example, 33.5 becomes NULL, and ParishPositionX
                    ' then reads 0.
                    SetColumnValue(Columns.ParishPositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Reached only when the flag is True and the column is NULL. For a column
                    ' holding 33.5, neither branch runs and 33.5 stays.
                    SetColumnValue(Columns.ParishPositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("ParishPositionY")> _
        Public Property ParishPositionY As Double
            Get
                ' Trace: after ParishPositionY = 18 this returns 18. After ParishPositionYHasValue
                ' = False it returns 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ParishPositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Assigning twice before Save keeps only the last value: 10 and then 14 leaves 14
                ' to be written.
                SetColumnValue(Columns.ParishPositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ParishPositionYHasValue As Boolean
            Get
                ' This is False only for NULL. A Y of 0 saved through Insert or Update always
                ' makes it True, since those methods never store NULL.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.ParishPositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ParishPositionY)
                If (value = False) Then
                    ' Clearing Y does not clear ParishPositionX. Each HasValue setter affects its
                    ' own column only.
                    SetColumnValue(Columns.ParishPositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.ParishPositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("TownPositionX")> _
        Public Property TownPositionX As Double
            Get
                ' The branch tests HasValue, not the number, so a stored 0 and a stored 55 both
                ' take the Else branch and return themselves.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TownPositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Order relative to the HasValue setter: TownPositionX = 9 followed by
                ' TownPositionXHasValue = True keeps 9. The reverse order first writes 0 and then
                ' replaces it with 9, so the end state is the same.
                SetColumnValue(Columns.TownPositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TownPositionXHasValue As Boolean
            Get
                ' This reads the same column as TownPositionX but through Nullable(Of Double),
                ' which is the only way on this object to see a NULL before the getter turns it
                ' into 0.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.TownPositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TownPositionX)
                If (value = False) Then
                    ' After this, TownPositionX reads 0 until a new value is assigned. If the
                    ' object is then saved, the column is written as NULL.
                    SetColumnValue(Columns.TownPositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.TownPositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("TownPositionY")> _
        Public Property TownPositionY As Double
            Get
                ' With NULL stored, the If returns 0 straight away, and oDouble.Value is never
                ' touched.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TownPositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' The setter writes through Columns.TownPositionY, so the column name string, not
                ' the property name, decides what is stored.
                SetColumnValue(Columns.TownPositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TownPositionYHasValue As Boolean
            Get
                ' Reports True for any stored number, for example 0, 7.5 or -3. It reports False
                ' only for NULL.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.TownPositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TownPositionY)
                If (value = False) Then
                    SetColumnValue(Columns.TownPositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Reached only when the flag is True and the column is NULL. Example: NULL
                    ' becomes 0, and TownPositionYHasValue now returns True.
                    SetColumnValue(Columns.TownPositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("BirthDatePositionX")> _
        Public Property BirthDatePositionX As Double
            Get
                ' A NULL BirthDatePositionX and a stored 0 both come back as 0, so code that
                ' places text at the returned coordinate treats them alike.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.BirthDatePositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Setting 0 marks the column as holding a value, which differs from NULL even
                ' though the getter returns 0 in both cases.
                SetColumnValue(Columns.BirthDatePositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property BirthDatePositionXHasValue As Boolean
            Get
                ' Pair with BirthDatePositionX to tell apart a field set to 0 and a field never
                ' set.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.BirthDatePositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.BirthDatePositionX)
                If (value = False) Then
                    ' Clearing with Nothing is the only way this class stores NULL in
                    ' BirthDatePositionX. Insert and Update always pass a Double.
                    SetColumnValue(Columns.BirthDatePositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.BirthDatePositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("BirthDatePositionY")> _
        Public Property BirthDatePositionY As Double
            Get
                ' Returns the stored Y exactly. For example, 210.75 comes back as 210.75 without
                ' rounding.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.BirthDatePositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' No link to BirthDatePositionX: changing Y leaves the X value and its HasValue
                ' state as they were.
                SetColumnValue(Columns.BirthDatePositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property BirthDatePositionYHasValue As Boolean
            Get
                ' Trace: on a new object, this reports whatever state the defaults left in the
                ' column. After BirthDatePositionY = 5 it is True.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.BirthDatePositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.BirthDatePositionY)
                If (value = False) Then
                    SetColumnValue(Columns.BirthDatePositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' The 0 written here is exactly what the getter already reported for NULL, so
                    ' BirthDatePositionY's visible value does not change.
                    SetColumnValue(Columns.BirthDatePositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("IdentificationDocumentNumberPositionX")> _
        Public Property IdentificationDocumentNumberPositionX As Double
            Get
                ' The column key comes from Columns.IdentificationDocumentNumberPositionX, whose
                ' string matches the ColumnName added at index 9 in GetTableSchema.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentNumberPositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Stores the Double as given. For example, 64.2 is stored as 64.2, and a later
                ' read returns 64.2.
                SetColumnValue(Columns.IdentificationDocumentNumberPositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IdentificationDocumentNumberPositionXHasValue As Boolean
            Get
                ' Trace: after IdentificationDocumentNumberPositionXHasValue = False this returns
                ' False, and a later IdentificationDocumentNumberPositionX = 0 makes it True
                ' again.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentNumberPositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentNumberPositionX)
                If (value = False) Then
                    SetColumnValue(Columns.IdentificationDocumentNumberPositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' When the column already holds, say, 64.2, this branch is skipped, so setting
                    ' the flag True never overwrites a stored position.
                    SetColumnValue(Columns.IdentificationDocumentNumberPositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("IdentificationDocumentNumberPositionY")> _
        Public Property IdentificationDocumentNumberPositionY As Double
            Get
                ' Index 10 in the schema, read here by name rather than by index. Moving the
                ' column in GetTableSchema would not affect this getter, only the Column
                ' accessors.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentNumberPositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Assigning 0 here is not the same as clearing: the column then holds 0, and
                ' IdentificationDocumentNumberPositionYHasValue reports True.
                SetColumnValue(Columns.IdentificationDocumentNumberPositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IdentificationDocumentNumberPositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentNumberPositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentNumberPositionY)
                If (value = False) Then
                    ' After clearing, a serialized copy of this object shows 0 for the attribute,
                    ' because the HasValue flag is XmlIgnore.
                    SetColumnValue(Columns.IdentificationDocumentNumberPositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.IdentificationDocumentNumberPositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("IdentificationDocumentLocalPositionX")> _
        Public Property IdentificationDocumentLocalPositionX As Double
            Get
                ' NULL maps to 0 here. Code that draws at (0, 0) for every NULL column will stack
                ' all such fields in one corner unless it checks the HasValue flags first.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentLocalPositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Any Double is accepted. A value such as 1E+300 is stored as given, since there
                ' is no bound here.
                SetColumnValue(Columns.IdentificationDocumentLocalPositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IdentificationDocumentLocalPositionXHasValue As Boolean
            Get
                ' Reads through Nullable(Of Double), so an unset
                ' IdentificationDocumentLocalPositionX shows False even though its getter shows 0.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentLocalPositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentLocalPositionX)
                If (value = False) Then
                    ' The column becomes NULL, and IdentificationDocumentLocalPositionX then reads
                    ' 0 until it is assigned again.
                    SetColumnValue(Columns.IdentificationDocumentLocalPositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.IdentificationDocumentLocalPositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("IdentificationDocumentLocalPositionY")> _
        Public Property IdentificationDocumentLocalPositionY As Double
            Get
                ' Example: a loaded Y of 300 returns 300, and a NULL Y returns 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentLocalPositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Writing this value does not touch IdentificationDocumentLocalPositionX. Each
                ' coordinate of the pair is stored separately.
                SetColumnValue(Columns.IdentificationDocumentLocalPositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IdentificationDocumentLocalPositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentLocalPositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentLocalPositionY)
                If (value = False) Then
                    SetColumnValue(Columns.IdentificationDocumentLocalPositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Reached only when the flag is True and the column is NULL. Setting the flag
                    ' True a second time finds a value and does nothing.
                    SetColumnValue(Columns.IdentificationDocumentLocalPositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("IdentificationDocumentDatePositionX")> _
        Public Property IdentificationDocumentDatePositionX As Double
            Get
                ' Despite Date in the name, this getter returns a Double coordinate. A NULL column
                ' gives 0, not a DateTime.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentDatePositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' The value is a Double, so a date cannot be assigned here. Only a coordinate such
                ' as 95.5 fits.
                SetColumnValue(Columns.IdentificationDocumentDatePositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IdentificationDocumentDatePositionXHasValue As Boolean
            Get
                ' Trace: when the column holds 95.5 this returns True. After
                ' IdentificationDocumentDatePositionXHasValue = False it returns False.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentDatePositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentDatePositionX)
                If (value = False) Then
                    SetColumnValue(Columns.IdentificationDocumentDatePositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.IdentificationDocumentDatePositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("IdentificationDocumentDatePositionY")> _
        Public Property IdentificationDocumentDatePositionY As Double
            Get
                ' Returns the stored Y or 0. Together with IdentificationDocumentDatePositionX, it
                ' gives the pair at indexes 13 and 14.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentDatePositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' The last of the identification-document coordinates. The Insert and Update
                ' methods set it from varIdentificationDocumentDatePositionY.
                SetColumnValue(Columns.IdentificationDocumentDatePositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IdentificationDocumentDatePositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentDatePositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IdentificationDocumentDatePositionY)
                If (value = False) Then
                    ' Clearing Y to NULL leaves IdentificationDocumentDatePositionX as it was.
                    SetColumnValue(Columns.IdentificationDocumentDatePositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.IdentificationDocumentDatePositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("CourseNamePositionX")> _
        Public Property CourseNamePositionX As Double
            Get
                ' Pair k = 7 in the schema order. The getter looks the column up by its name,
                ' CourseNamePositionX.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CourseNamePositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Example: CourseNamePositionX = 72 followed by CourseNamePositionXHasValue =
                ' False leaves NULL. The later call wins.
                SetColumnValue(Columns.CourseNamePositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CourseNamePositionXHasValue As Boolean
            Get
                ' False means NULL, which the getter reports as 0.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.CourseNamePositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CourseNamePositionX)
                If (value = False) Then
                    SetColumnValue(Columns.CourseNamePositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' After this, CourseNamePositionX still reads 0, but a save writes 0 rather
                    ' than NULL.
                    SetColumnValue(Columns.CourseNamePositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("CourseNamePositionY")> _
        Public Property CourseNamePositionY As Double
            Get
                ' A stored -8 comes back as -8. Only NULL is replaced.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CourseNamePositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes through Columns.CourseNamePositionY. The column is at index 16 in the
                ' schema.
                SetColumnValue(Columns.CourseNamePositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CourseNamePositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.CourseNamePositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CourseNamePositionY)
                If (value = False) Then
                    SetColumnValue(Columns.CourseNamePositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' This runs only when the column is NULL, so an existing CourseNamePositionY
                    ' such as 140 stays 140.
                    SetColumnValue(Columns.CourseNamePositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("CourseLevelPositionX")> _
        Public Property CourseLevelPositionX As Double
            Get
                ' Example: a NULL column returns 0, and a stored 33 returns 33.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CourseLevelPositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Setting this alone leaves CourseLevelPositionY as it was, NULL or not.
                SetColumnValue(Columns.CourseLevelPositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CourseLevelPositionXHasValue As Boolean
            Get
                ' Lets a caller skip an unset CourseLevelPositionX instead of using the 0 the
                ' getter supplies.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.CourseLevelPositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CourseLevelPositionX)
                If (value = False) Then
                    SetColumnValue(Columns.CourseLevelPositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.CourseLevelPositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("CourseLevelPositionY")> _
        Public Property CourseLevelPositionY As Double
            Get
                ' Pair k = 8, at Y index 18. A NULL column reads as 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CourseLevelPositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' A value of 0 is stored as 0, and CourseLevelPositionYHasValue then reports True.
                SetColumnValue(Columns.CourseLevelPositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CourseLevelPositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.CourseLevelPositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CourseLevelPositionY)
                If (value = False) Then
                    ' Sets the column to NULL. A serialized copy then shows CourseLevelPositionY
                    ' as 0.
                    SetColumnValue(Columns.CourseLevelPositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.CourseLevelPositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("CourseTypePositionX")> _
        Public Property CourseTypePositionX As Double
            Get
                ' Pair k = 9. The getter turns NULL into 0 and returns any other stored value
                ' unchanged.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CourseTypePositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Stores the Double exactly. For example, 12.125 keeps all its digits in the
                ' Double.
                SetColumnValue(Columns.CourseTypePositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CourseTypePositionXHasValue As Boolean
            Get
                ' Trace: after CourseTypePositionX = 12.125 this is True, and after
                ' CourseTypePositionXHasValue = False it is False.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.CourseTypePositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CourseTypePositionX)
                If (value = False) Then
                    SetColumnValue(Columns.CourseTypePositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.CourseTypePositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("CourseTypePositionY")> _
        Public Property CourseTypePositionY As Double
            Get
                ' Returns 0 for NULL. CourseTypePositionYHasValue is what shows whether a real 0
                ' was stored.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CourseTypePositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Last of the three course pairs. Insert and Update fill it from
                ' varCourseTypePositionY.
                SetColumnValue(Columns.CourseTypePositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CourseTypePositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.CourseTypePositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CourseTypePositionY)
                If (value = False) Then
                    SetColumnValue(Columns.CourseTypePositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Fills 0 only into a NULL column. The visible value, 0, stays the same.
                    SetColumnValue(Columns.CourseTypePositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("ApprovingAuthorityPositionPartOneX")> _
        Public Property ApprovingAuthorityPositionPartOneX As Double
            Get
                ' PartOne of the two ApprovingAuthority pairs. NULL reads as 0 here, independently
                ' of the PartTow columns.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ApprovingAuthorityPositionPartOneX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Setting PartOne leaves the PartTow pair untouched. The two parts are stored in
                ' four separate columns.
                SetColumnValue(Columns.ApprovingAuthorityPositionPartOneX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ApprovingAuthorityPositionPartOneXHasValue As Boolean
            Get
                ' Reports only on the PartOne X column. PartOne Y and both PartTow columns have
                ' their own flags.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.ApprovingAuthorityPositionPartOneX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ApprovingAuthorityPositionPartOneX)
                If (value = False) Then
                    SetColumnValue(Columns.ApprovingAuthorityPositionPartOneX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.ApprovingAuthorityPositionPartOneX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("ApprovingAuthorityPositionPartOneY")> _
        Public Property ApprovingAuthorityPositionPartOneY As Double
            Get
                ' Example: a stored 250 returns 250, and a NULL returns 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ApprovingAuthorityPositionPartOneY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Stored under Columns.ApprovingAuthorityPositionPartOneY, the column at index 22.
                SetColumnValue(Columns.ApprovingAuthorityPositionPartOneY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ApprovingAuthorityPositionPartOneYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.ApprovingAuthorityPositionPartOneY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ApprovingAuthorityPositionPartOneY)
                If (value = False) Then
                    SetColumnValue(Columns.ApprovingAuthorityPositionPartOneY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Does nothing when PartOne Y already holds a value, so setting the flag True
                    ' is harmless on a filled column.
                    SetColumnValue(Columns.ApprovingAuthorityPositionPartOneY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("ApprovingAuthorityPositionPartTowX")> _
        Public Property ApprovingAuthorityPositionPartTowX As Double
            Get
                ' The PartTow spelling is used for the property, the column key and the stored
                ' name alike. The getter finds the column only through that spelling.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ApprovingAuthorityPositionPartTowX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes to the column named ApprovingAuthorityPositionPartTowX. A Columns string
                ' spelled differently would not reach it.
                SetColumnValue(Columns.ApprovingAuthorityPositionPartTowX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ApprovingAuthorityPositionPartTowXHasValue As Boolean
            Get
                ' Trace: a NULL PartTow X gives False here while
                ' ApprovingAuthorityPositionPartTowX gives 0.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.ApprovingAuthorityPositionPartTowX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ApprovingAuthorityPositionPartTowX)
                If (value = False) Then
                    SetColumnValue(Columns.ApprovingAuthorityPositionPartTowX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.ApprovingAuthorityPositionPartTowX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("ApprovingAuthorityPositionPartTowY")> _
        Public Property ApprovingAuthorityPositionPartTowY As Double
            Get
                ' Pair k = 11, at Y index 24. Returns 0 for NULL.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ApprovingAuthorityPositionPartTowY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' The last ApprovingAuthority coordinate. Insert and Update fill it from
                ' varApprovingAuthorityPositionPartTowY.
                SetColumnValue(Columns.ApprovingAuthorityPositionPartTowY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ApprovingAuthorityPositionPartTowYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.ApprovingAuthorityPositionPartTowY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ApprovingAuthorityPositionPartTowY)
                If (value = False) Then
                    ' Clearing PartTow Y leaves PartOne Y as it was.
                    SetColumnValue(Columns.ApprovingAuthorityPositionPartTowY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.ApprovingAuthorityPositionPartTowY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("FinalAverageNumericPositionX")> _
        Public Property FinalAverageNumericPositionX As Double
            Get
                ' The Numeric and Text averages each have their own pair, so a NULL here says
                ' nothing about FinalAverageTextPositionX.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.FinalAverageNumericPositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Example: FinalAverageNumericPositionX = 180 stores 180, and
                ' FinalAverageNumericPositionXHasValue then reads True.
                SetColumnValue(Columns.FinalAverageNumericPositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property FinalAverageNumericPositionXHasValue As Boolean
            Get
                ' False only when the column is NULL. A stored 0 reads True.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.FinalAverageNumericPositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.FinalAverageNumericPositionX)
                If (value = False) Then
                    SetColumnValue(Columns.FinalAverageNumericPositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.FinalAverageNumericPositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("FinalAverageNumericPositionY")> _
        Public Property FinalAverageNumericPositionY As Double
            Get
                ' Pair k = 12 at Y index 26. NULL comes back as 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.FinalAverageNumericPositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the numeric-average Y only. The text-average pair is independent.
                SetColumnValue(Columns.FinalAverageNumericPositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property FinalAverageNumericPositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.FinalAverageNumericPositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.FinalAverageNumericPositionY)
                If (value = False) Then
                    SetColumnValue(Columns.FinalAverageNumericPositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Fills 0 into a NULL column. A column already holding, for example, 90 keeps
                    ' 90.
                    SetColumnValue(Columns.FinalAverageNumericPositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("FinalAverageTextPositionX")> _
        Public Property FinalAverageTextPositionX As Double
            Get
                ' Returns the stored X for the text form of the average, or 0 when NULL.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.FinalAverageTextPositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Placing the text form does not move the numeric form. Each pair is written
                ' through its own column key.
                SetColumnValue(Columns.FinalAverageTextPositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property FinalAverageTextPositionXHasValue As Boolean
            Get
                ' Trace: after FinalAverageTextPositionXHasValue = False this is False, and after
                ' FinalAverageTextPositionX = 0 it is True again.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.FinalAverageTextPositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.FinalAverageTextPositionX)
                If (value = False) Then
                    SetColumnValue(Columns.FinalAverageTextPositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.FinalAverageTextPositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("FinalAverageTextPositionY")> _
        Public Property FinalAverageTextPositionY As Double
            Get
                ' Pair k = 13 at Y index 28. A NULL column gives 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.FinalAverageTextPositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Any Double is accepted, including 0 and negative values.
                SetColumnValue(Columns.FinalAverageTextPositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property FinalAverageTextPositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.FinalAverageTextPositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.FinalAverageTextPositionY)
                If (value = False) Then
                    SetColumnValue(Columns.FinalAverageTextPositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Only a NULL column is changed, and it is changed to 0.
                    SetColumnValue(Columns.FinalAverageTextPositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("SchoolNamePositionX")> _
        Public Property SchoolNamePositionX As Double
            Get
                ' Pair k = 14, at X index 29. NULL becomes 0 and other values pass through.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SchoolNamePositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Example: SchoolNamePositionX = 45.5 stores 45.5. Setting
                ' SchoolNamePositionXHasValue = True afterwards changes nothing.
                SetColumnValue(Columns.SchoolNamePositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property SchoolNamePositionXHasValue As Boolean
            Get
                ' Reads the same column as SchoolNamePositionX without the NULL-to-0 step.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.SchoolNamePositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SchoolNamePositionX)
                If (value = False) Then
                    SetColumnValue(Columns.SchoolNamePositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.SchoolNamePositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("SchoolNamePositionY")> _
        Public Property SchoolNamePositionY As Double
            Get
                ' Returns the stored Y, or 0 when NULL.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SchoolNamePositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the column at index 30 by name, through Columns.SchoolNamePositionY.
                SetColumnValue(Columns.SchoolNamePositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property SchoolNamePositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.SchoolNamePositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SchoolNamePositionY)
                If (value = False) Then
                    ' After this, SchoolNamePositionY reads 0 and its flag reads False until a
                    ' value is assigned.
                    SetColumnValue(Columns.SchoolNamePositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.SchoolNamePositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("DateOfConclusionPositionDayX")> _
        Public Property DateOfConclusionPositionDayX As Double
            Get
                ' Day is one of three separate parts of the conclusion date. Each part has its own
                ' coordinates, and a NULL Day X reads as 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionDayX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Setting the Day X leaves the Mounth and Year coordinates as they were.
                SetColumnValue(Columns.DateOfConclusionPositionDayX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DateOfConclusionPositionDayXHasValue As Boolean
            Get
                ' Reports the Day X column only. The Mounth and Year columns have their own flags.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionDayX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionDayX)
                If (value = False) Then
                    SetColumnValue(Columns.DateOfConclusionPositionDayX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.DateOfConclusionPositionDayX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("DateOfConclusionPositionDayY")> _
        Public Property DateOfConclusionPositionDayY As Double
            Get
                ' Pair k = 15 at Y index 32. NULL reads as 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionDayY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Example: DateOfConclusionPositionDayY = 512 stores 512, returned as 512 on the
                ' next read.
                SetColumnValue(Columns.DateOfConclusionPositionDayY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DateOfConclusionPositionDayYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionDayY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionDayY)
                If (value = False) Then
                    SetColumnValue(Columns.DateOfConclusionPositionDayY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Reached only for a NULL Day Y, which then holds 0.
                    SetColumnValue(Columns.DateOfConclusionPositionDayY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("DateOfConclusionPositionMounthX")> _
        Public Property DateOfConclusionPositionMounthX As Double
            Get
                ' The Mounth spelling is the stored column name. The getter looks it up through
                ' Columns.DateOfConclusionPositionMounthX.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionMounthX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the month part's X. The day and year parts are not affected.
                SetColumnValue(Columns.DateOfConclusionPositionMounthX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DateOfConclusionPositionMounthXHasValue As Boolean
            Get
                ' Trace: a NULL Mounth X gives False here and 0 from the getter.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionMounthX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionMounthX)
                If (value = False) Then
                    SetColumnValue(Columns.DateOfConclusionPositionMounthX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.DateOfConclusionPositionMounthX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("DateOfConclusionPositionMounthY")> _
        Public Property DateOfConclusionPositionMounthY As Double
            Get
                ' Pair k = 16 at Y index 34. Returns 0 for NULL.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionMounthY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Any Double is stored as given, for example 512 to keep the month on the same Y
                ' as the day.
                SetColumnValue(Columns.DateOfConclusionPositionMounthY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DateOfConclusionPositionMounthYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionMounthY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionMounthY)
                If (value = False) Then
                    SetColumnValue(Columns.DateOfConclusionPositionMounthY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Fills a NULL Mounth Y with 0. Any stored value stays.
                    SetColumnValue(Columns.DateOfConclusionPositionMounthY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("DateOfConclusionPositionYearX")> _
        Public Property DateOfConclusionPositionYearX As Double
            Get
                ' Pair k = 17 at X index 35, the year part. NULL reads as 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionYearX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Example: DateOfConclusionPositionYearX = 160 stores 160.
                SetColumnValue(Columns.DateOfConclusionPositionYearX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DateOfConclusionPositionYearXHasValue As Boolean
            Get
                ' Reports whether the year part's X holds a value, independent of the Day and
                ' Mounth flags.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionYearX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionYearX)
                If (value = False) Then
                    SetColumnValue(Columns.DateOfConclusionPositionYearX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.DateOfConclusionPositionYearX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("DateOfConclusionPositionYearY")> _
        Public Property DateOfConclusionPositionYearY As Double
            Get
                ' Last of the three conclusion-date pairs, at Y index 36. NULL reads as 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionYearY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the year part's Y only.
                SetColumnValue(Columns.DateOfConclusionPositionYearY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DateOfConclusionPositionYearYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionYearY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DateOfConclusionPositionYearY)
                If (value = False) Then
                    SetColumnValue(Columns.DateOfConclusionPositionYearY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Only a NULL column becomes 0. A stored Y is kept.
                    SetColumnValue(Columns.DateOfConclusionPositionYearY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("SheetPositionX")> _
        Public Property SheetPositionX As Double
            Get
                ' Pair k = 18 at X index 37. NULL reads as 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SheetPositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Stores the Double as given. For example, 20.5 is stored as 20.5.
                SetColumnValue(Columns.SheetPositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property SheetPositionXHasValue As Boolean
            Get
                ' Trace: after SheetPositionX = 20.5 this is True, and after
                ' SheetPositionXHasValue = False it is False.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.SheetPositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SheetPositionX)
                If (value = False) Then
                    SetColumnValue(Columns.SheetPositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.SheetPositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("SheetPositionY")> _
        Public Property SheetPositionY As Double
            Get
                ' Returns the stored Y, or 0 when NULL.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SheetPositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the column at index 38 through Columns.SheetPositionY.
                SetColumnValue(Columns.SheetPositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property SheetPositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.SheetPositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SheetPositionY)
                If (value = False) Then
                    SetColumnValue(Columns.SheetPositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Runs only when SheetPositionY is NULL, and leaves 0 in it.
                    SetColumnValue(Columns.SheetPositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("CertificateNumberPositionX")> _
        Public Property CertificateNumberPositionX As Double
            Get
                ' Pair k = 19 at X index 39. NULL reads as 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CertificateNumberPositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Example: CertificateNumberPositionX = 300 stores 300, and the certificate Y is
                ' unaffected.
                SetColumnValue(Columns.CertificateNumberPositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CertificateNumberPositionXHasValue As Boolean
            Get
                ' False only for NULL, which the getter reports as 0.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.CertificateNumberPositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CertificateNumberPositionX)
                If (value = False) Then
                    SetColumnValue(Columns.CertificateNumberPositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.CertificateNumberPositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("CertificateNumberPositionY")> _
        Public Property CertificateNumberPositionY As Double
            Get
                ' Returns the stored Y, or 0 when NULL.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CertificateNumberPositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the column at index 40 by name.
                SetColumnValue(Columns.CertificateNumberPositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CertificateNumberPositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.CertificateNumberPositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CertificateNumberPositionY)
                If (value = False) Then
                    SetColumnValue(Columns.CertificateNumberPositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Fills a NULL certificate Y with 0. A stored value stays.
                    SetColumnValue(Columns.CertificateNumberPositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("AcademicYearPositionX")> _
        Public Property AcademicYearPositionX As Double
            Get
                ' Pair k = 20 at X index 41. NULL reads as 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.AcademicYearPositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Any Double is accepted, with no check against a page size.
                SetColumnValue(Columns.AcademicYearPositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property AcademicYearPositionXHasValue As Boolean
            Get
                ' Trace: a NULL AcademicYearPositionX gives False here, and assigning 0 turns it
                ' True.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.AcademicYearPositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.AcademicYearPositionX)
                If (value = False) Then
                    SetColumnValue(Columns.AcademicYearPositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.AcademicYearPositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("AcademicYearPositionY")> _
        Public Property AcademicYearPositionY As Double
            Get
                ' Returns the stored Y, or 0 when NULL.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.AcademicYearPositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes the column at index 42 through Columns.AcademicYearPositionY.
                SetColumnValue(Columns.AcademicYearPositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property AcademicYearPositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.AcademicYearPositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.AcademicYearPositionY)
                If (value = False) Then
                    SetColumnValue(Columns.AcademicYearPositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Only a NULL column is changed, and it is changed to 0.
                    SetColumnValue(Columns.AcademicYearPositionY, 0)
                End If
            End Set
        End Property


        <XmlAttribute("SeriePositionX")> _
        Public Property SeriePositionX As Double
            Get
                ' The last pair, k = 21, at X index 43. NULL reads as 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SeriePositionX)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Example: SeriePositionX = 75 stores 75. A later SeriePositionXHasValue = True
                ' leaves it at 75.
                SetColumnValue(Columns.SeriePositionX, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property SeriePositionXHasValue As Boolean
            Get
                ' Reports whether SeriePositionX holds any value, including 0.
                Return GetColumnValue(Of Nullable(Of Double))(Columns.SeriePositionX).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SeriePositionX)
                If (value = False) Then
                    SetColumnValue(Columns.SeriePositionX, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    SetColumnValue(Columns.SeriePositionX, 0)
                End If
            End Set
        End Property


        <XmlAttribute("SeriePositionY")> _
        Public Property SeriePositionY As Double
            Get
                ' The final position column, at index 44. NULL reads as 0.
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SeriePositionY)
                If Not oDouble.HasValue Then
                    Return 0
                Else
                    Return oDouble.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Writes SeriePositionY only. With this, Insert and Update have set all 44
                ' position columns.
                SetColumnValue(Columns.SeriePositionY, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property SeriePositionYHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.SeriePositionY).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim oDouble As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SeriePositionY)
                If (value = False) Then
                    SetColumnValue(Columns.SeriePositionY, Nothing)
                ElseIf (value = True And Not oDouble.HasValue) Then
                    ' Fills a NULL SeriePositionY with 0. A stored value stays.
                    SetColumnValue(Columns.SeriePositionY, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' A NULL CreatedOn reads as the DateTime built below, so that value and NULL look alike.
        ''' CreatedOnHasValue tells them apart.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
                ' result is filled on both branches before it is returned, so the getter never
                ' returns an unassigned DateTime.
                Dim result As DateTime
                Dim oDateTime As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not oDateTime.HasValue Then
                    ' Any NULL CreatedOn comes back as this one fixed DateTime, and a stored
                    ' CreatedOn equal to it reads the same. CreatedOnHasValue is the only way to
                    ' tell the two apart.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = oDateTime.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                ' The setter takes a DateTime, which cannot be Nothing, so assigning through it
                ' always stores a value. CreatedOnHasValue = False is the only way here to store
                ' NULL.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                ' Trace: on a row whose CreatedOn is NULL this is False while CreatedOn returns
                ' the fixed DateTime. After CreatedOn is assigned, it is True.
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Setting True on a NULL column stores the same value the getter already returns
                ' for NULL. Reading CreatedOn therefore gives the same result before and after.
                Dim oDateTime As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If (value = False) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value = True And Not oDateTime.HasValue) Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' There is no HasValue companion for the string columns. The value is stored as given,
        ''' within the 50-character column size.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                ' Read as String with no fallback. A NULL CreatedBy is passed back as whatever
                ' GetColumnValue(Of String) yields for NULL.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                ' The string is stored as given. Nothing here trims it or checks it against the
                ' 50-character column size.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property


        ''' <summary>
        ''' This follows the same NULL rule as CreatedOn: NULL reads as the DateTime built below.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
                ' result is assigned on both branches, as in CreatedOn.
                Dim result As DateTime
                Dim oDateTime As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not oDateTime.HasValue Then
                    ' NULL is replaced by the same fixed DateTime as CreatedOn uses, so two NULL
                    ' audit dates read as equal.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = oDateTime.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                ' Always stores a DateTime. Clearing to NULL goes through ModifiedOnHasValue =
                ' False.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                ' Trace: after ModifiedOnHasValue = False this is False, and ModifiedOn returns
                ' the fixed DateTime.
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' False clears the column. True fills in the same default the getter returns, and
                ' only when the column is NULL.
                Dim oDateTime As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If (value = False) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value = True And Not oDateTime.HasValue) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                ' Returned as stored. Like CreatedBy, it has no HasValue flag and no substitute
                ' value.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                ' Stored as given, with no trim or length check in this class.
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region


        '''<summary>
        ''' Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Overloads Shared Sub Insert(ByVal varNamePositionX As Double, ByVal varNamePositionY As Double, ByVal varParishPositionX As Double, ByVal varParishPositionY As Double, ByVal varTownPositionX As Double, ByVal varTownPositionY As Double, ByVal varBirthDatePositionX As Double, ByVal varBirthDatePositionY As Double, ByVal varIdentificationDocumentNumberPositionX As Double, ByVal varIdentificationDocumentNumberPositionY As Double, ByVal varIdentificationDocumentLocalPositionX As Double, ByVal varIdentificationDocumentLocalPositionY As Double, ByVal varIdentificationDocumentDatePositionX As Double, ByVal varIdentificationDocumentDatePositionY As Double, ByVal varCourseNamePositionX As Double, ByVal varCourseNamePositionY As Double, ByVal varCourseLevelPositionX As Double, ByVal varCourseLevelPositionY As Double, ByVal varCourseTypePositionX As Double, ByVal varCourseTypePositionY As Double, ByVal varApprovingAuthorityPositionPartOneX As Double, ByVal varApprovingAuthorityPositionPartOneY As Double, ByVal varApprovingAuthorityPositionPartTowX As Double, ByVal varApprovingAuthorityPositionPartTowY As Double, ByVal varFinalAverageNumericPositionX As Double, ByVal varFinalAverageNumericPositionY As Double, ByVal varFinalAverageTextPositionX As Double, ByVal varFinalAverageTextPositionY As Double, ByVal varSchoolNamePositionX As Double, ByVal varSchoolNamePositionY As Double, ByVal varDateOfConclusionPositionDayX As Double, ByVal varDateOfConclusionPositionDayY As Double, ByVal varDateOfConclusionPositionMounthX As Double, ByVal varDateOfConclusionPositionMounthY As Double, ByVal varDateOfConclusionPositionYearX As Double, ByVal varDateOfConclusionPositionYearY As Double, ByVal varSheetPositionX As Double, ByVal varSheetPositionY As Double, ByVal varCertificateNumberPositionX As Double, ByVal varCertificateNumberPositionY As Double, ByVal varAcademicYearPositionX As Double, ByVal varAcademicYearPositionY As Double, ByVal varSeriePositionX As Double, ByVal varSeriePositionY As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' New() applies SetDefaults and marks the item new, so Save below inserts a row. The
            ' key is left to the database.
            Dim item As New ConfiguracaoDiplomaProfij()

            ' Every position is assigned, so a row inserted here never has NULL positions. A 0
            ' argument is stored as 0, not as NULL.
            item.NamePositionX = varNamePositionX

            ' Arguments reach properties by name only. Passing two Double values in the wrong
            ' order at a call site, such as an X in the Y slot, still compiles and stores them
            ' swapped.
            item.NamePositionY = varNamePositionY

            ' Each assignment goes through the same property setter a caller would use, so the
            ' Columns string of each property decides where each argument lands.
            item.ParishPositionX = varParishPositionX

            item.ParishPositionY = varParishPositionY

            item.TownPositionX = varTownPositionX

            item.TownPositionY = varTownPositionY

            item.BirthDatePositionX = varBirthDatePositionX

            item.BirthDatePositionY = varBirthDatePositionY

            ' There are 44 position parameters in X, Y pairs, and each goes to the property with
            ' the same name after the var prefix.
            item.IdentificationDocumentNumberPositionX = varIdentificationDocumentNumberPositionX

            item.IdentificationDocumentNumberPositionY = varIdentificationDocumentNumberPositionY

            item.IdentificationDocumentLocalPositionX = varIdentificationDocumentLocalPositionX

            item.IdentificationDocumentLocalPositionY = varIdentificationDocumentLocalPositionY

            item.IdentificationDocumentDatePositionX = varIdentificationDocumentDatePositionX

            item.IdentificationDocumentDatePositionY = varIdentificationDocumentDatePositionY

            item.CourseNamePositionX = varCourseNamePositionX

            item.CourseNamePositionY = varCourseNamePositionY

            item.CourseLevelPositionX = varCourseLevelPositionX

            item.CourseLevelPositionY = varCourseLevelPositionY

            item.CourseTypePositionX = varCourseTypePositionX

            item.CourseTypePositionY = varCourseTypePositionY

            ' The ApprovingAuthority parameters follow the property names exactly, including the
            ' PartTow spelling, for callers that pass arguments by name.
            item.ApprovingAuthorityPositionPartOneX = varApprovingAuthorityPositionPartOneX

            item.ApprovingAuthorityPositionPartOneY = varApprovingAuthorityPositionPartOneY

            item.ApprovingAuthorityPositionPartTowX = varApprovingAuthorityPositionPartTowX

            item.ApprovingAuthorityPositionPartTowY = varApprovingAuthorityPositionPartTowY

            item.FinalAverageNumericPositionX = varFinalAverageNumericPositionX

            item.FinalAverageNumericPositionY = varFinalAverageNumericPositionY

            item.FinalAverageTextPositionX = varFinalAverageTextPositionX

            item.FinalAverageTextPositionY = varFinalAverageTextPositionY

            item.SchoolNamePositionX = varSchoolNamePositionX

            item.SchoolNamePositionY = varSchoolNamePositionY

            ' The conclusion date takes six parameters, the Day, Mounth and Year pairs, each
            ' stored in its own column.
            item.DateOfConclusionPositionDayX = varDateOfConclusionPositionDayX

            item.DateOfConclusionPositionDayY = varDateOfConclusionPositionDayY

            item.DateOfConclusionPositionMounthX = varDateOfConclusionPositionMounthX

            item.DateOfConclusionPositionMounthY = varDateOfConclusionPositionMounthY

            item.DateOfConclusionPositionYearX = varDateOfConclusionPositionYearX

            item.DateOfConclusionPositionYearY = varDateOfConclusionPositionYearY

            item.SheetPositionX = varSheetPositionX

            item.SheetPositionY = varSheetPositionY

            item.CertificateNumberPositionX = varCertificateNumberPositionX

            item.CertificateNumberPositionY = varCertificateNumberPositionY

            item.AcademicYearPositionX = varAcademicYearPositionX

            item.AcademicYearPositionY = varAcademicYearPositionY

            item.SeriePositionX = varSeriePositionX

            ' After this assignment every position column holds a value, so a row from Insert has
            ' all 44 HasValue flags True once read back.
            item.SeriePositionY = varSeriePositionY

            ' The audit values are written exactly as passed. The user name given to Save below is
            ' taken separately from the current identity.
            item.CreatedOn = varCreatedOn

            ' Any string is accepted here. The column definition limits it to 50 non-Unicode
            ' characters.
            item.CreatedBy = varCreatedBy

            ' A caller that has no modification time still has to pass some DateTime, since the
            ' parameter is not nullable. Whatever is passed is stored.
            item.ModifiedOn = varModifiedOn

            ' Stored as passed, alongside the user name that Save receives.
            item.ModifiedBy = varModifiedBy


            ' Inside a web request, the ASP.NET user's name is passed to Save. Outside one, the
            ' thread's current principal supplies it.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' Save runs on the local item only. Insert is a Sub and item goes out of scope
                ' afterwards, so the generated key is not handed back to the caller.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a web request, the name comes from the principal attached to the running
                ' thread, which depends on how the host set that principal.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '''<summary>
        ''' Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Overloads Shared Sub Update(ByVal varPk_ConfiguracaoDiplomaProfij As Integer, ByVal varNamePositionX As Double, ByVal varNamePositionY As Double, ByVal varParishPositionX As Double, ByVal varParishPositionY As Double, ByVal varTownPositionX As Double, ByVal varTownPositionY As Double, ByVal varBirthDatePositionX As Double, ByVal varBirthDatePositionY As Double, ByVal varIdentificationDocumentNumberPositionX As Double, ByVal varIdentificationDocumentNumberPositionY As Double, ByVal varIdentificationDocumentLocalPositionX As Double, ByVal varIdentificationDocumentLocalPositionY As Double, ByVal varIdentificationDocumentDatePositionX As Double, ByVal varIdentificationDocumentDatePositionY As Double, ByVal varCourseNamePositionX As Double, ByVal varCourseNamePositionY As Double, ByVal varCourseLevelPositionX As Double, ByVal varCourseLevelPositionY As Double, ByVal varCourseTypePositionX As Double, ByVal varCourseTypePositionY As Double, ByVal varApprovingAuthorityPositionPartOneX As Double, ByVal varApprovingAuthorityPositionPartOneY As Double, ByVal varApprovingAuthorityPositionPartTowX As Double, ByVal varApprovingAuthorityPositionPartTowY As Double, ByVal varFinalAverageNumericPositionX As Double, ByVal varFinalAverageNumericPositionY As Double, ByVal varFinalAverageTextPositionX As Double, ByVal varFinalAverageTextPositionY As Double, ByVal varSchoolNamePositionX As Double, ByVal varSchoolNamePositionY As Double, ByVal varDateOfConclusionPositionDayX As Double, ByVal varDateOfConclusionPositionDayY As Double, ByVal varDateOfConclusionPositionMounthX As Double, ByVal varDateOfConclusionPositionMounthY As Double, ByVal varDateOfConclusionPositionYearX As Double, ByVal varDateOfConclusionPositionYearY As Double, ByVal varSheetPositionX As Double, ByVal varSheetPositionY As Double, ByVal varCertificateNumberPositionX As Double, ByVal varCertificateNumberPositionY As Double, ByVal varAcademicYearPositionX As Double, ByVal varAcademicYearPositionY As Double, ByVal varSeriePositionX As Double, ByVal varSeriePositionY As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' SetDefaults runs here, but every property is overwritten below, so no default
            ' survives into the update.
            Dim item As New ConfiguracaoDiplomaProfij()

            ' This must be the key of an existing row. Nothing here checks that such a row exists
            ' before the update runs.
            item.Pk_ConfiguracaoDiplomaProfij = varPk_ConfiguracaoDiplomaProfij

            ' Each Double assignment stores a value, so an update through this method never sets a
            ' position column to NULL. A 0 argument is stored as 0.
            item.NamePositionX = varNamePositionX

            ' The Update parameters follow the same order as Insert, with the key added in front,
            ' so a call site can switch between the two by adding or removing the first argument.
            item.NamePositionY = varNamePositionY

            ' Each Double parameter maps to the property of the same name, as in Insert. Swapped
            ' arguments are not detected.
            item.ParishPositionX = varParishPositionX

            item.ParishPositionY = varParishPositionY

            item.TownPositionX = varTownPositionX

            item.TownPositionY = varTownPositionY

            item.BirthDatePositionX = varBirthDatePositionX

            item.BirthDatePositionY = varBirthDatePositionY

            item.IdentificationDocumentNumberPositionX = varIdentificationDocumentNumberPositionX

            item.IdentificationDocumentNumberPositionY = varIdentificationDocumentNumberPositionY

            item.IdentificationDocumentLocalPositionX = varIdentificationDocumentLocalPositionX

            item.IdentificationDocumentLocalPositionY = varIdentificationDocumentLocalPositionY

            ' The identification-document pairs fill indexes 9 to 14, in the same order as in
            ' Insert.
            item.IdentificationDocumentDatePositionX = varIdentificationDocumentDatePositionX

            item.IdentificationDocumentDatePositionY = varIdentificationDocumentDatePositionY

            item.CourseNamePositionX = varCourseNamePositionX

            item.CourseNamePositionY = varCourseNamePositionY

            item.CourseLevelPositionX = varCourseLevelPositionX

            item.CourseLevelPositionY = varCourseLevelPositionY

            item.CourseTypePositionX = varCourseTypePositionX

            item.CourseTypePositionY = varCourseTypePositionY

            item.ApprovingAuthorityPositionPartOneX = varApprovingAuthorityPositionPartOneX

            item.ApprovingAuthorityPositionPartOneY = varApprovingAuthorityPositionPartOneY

            item.ApprovingAuthorityPositionPartTowX = varApprovingAuthorityPositionPartTowX

            item.ApprovingAuthorityPositionPartTowY = varApprovingAuthorityPositionPartTowY

            item.FinalAverageNumericPositionX = varFinalAverageNumericPositionX

            item.FinalAverageNumericPositionY = varFinalAverageNumericPositionY

            item.FinalAverageTextPositionX = varFinalAverageTextPositionX

            item.FinalAverageTextPositionY = varFinalAverageTextPositionY

            item.SchoolNamePositionX = varSchoolNamePositionX

            item.SchoolNamePositionY = varSchoolNamePositionY

            ' The three conclusion-date pairs are written one after another, so all six columns
            ' are replaced even when only one part moved.
            item.DateOfConclusionPositionDayX = varDateOfConclusionPositionDayX

            item.DateOfConclusionPositionDayY = varDateOfConclusionPositionDayY

            item.DateOfConclusionPositionMounthX = varDateOfConclusionPositionMounthX

            item.DateOfConclusionPositionMounthY = varDateOfConclusionPositionMounthY

            item.DateOfConclusionPositionYearX = varDateOfConclusionPositionYearX

            item.DateOfConclusionPositionYearY = varDateOfConclusionPositionYearY

            item.SheetPositionX = varSheetPositionX

            item.SheetPositionY = varSheetPositionY

            item.CertificateNumberPositionX = varCertificateNumberPositionX

            item.CertificateNumberPositionY = varCertificateNumberPositionY

            item.AcademicYearPositionX = varAcademicYearPositionX

            item.AcademicYearPositionY = varAcademicYearPositionY

            item.SeriePositionX = varSeriePositionX

            ' Once SeriePositionY is set, every position column of the target row is about to be
            ' replaced.
            item.SeriePositionY = varSeriePositionY

            ' The DateTime passed here replaces the stored CreatedOn. For example, passing the
            ' same fixed DateTime the getter uses for NULL writes that value, not NULL.
            item.CreatedOn = varCreatedOn

            ' Replaces the stored CreatedBy with the argument, including when the argument is
            ' Nothing.
            item.CreatedBy = varCreatedBy

            ' The caller chooses the modification time, and nothing here fills in the current
            ' time.
            item.ModifiedOn = varModifiedOn

            ' Stored as passed. The identity handed to Save is taken separately.
            item.ModifiedBy = varModifiedBy

            ' Update builds a fresh object instead of loading the row. Clearing IsNew is what
            ' makes Save write an update to the row with key varPk_ConfiguracaoDiplomaProfij
            ' instead of inserting a new one. Every column is overwritten, CreatedOn and CreatedBy
            ' included, so callers must pass the stored values back to keep them.
            item.IsNew = False
            ' The identity is chosen the same way as in Insert: the web request user when there is
            ' one, otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' With IsNew cleared and the key set, this Save writes all columns of this object
                ' to the row identified by PK_ConfiguracaoDiplomaProfij.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' As in Insert, the thread principal supplies the name when there is no
                ' HttpContext.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#Region "Columns Struct"
        Public Shared ReadOnly Property Pk_ConfiguracaoDiplomaProfijColumn() As TableSchema.TableColumn
            Get
                ' These accessors pick columns by position, so they depend on the order of the
                ' Columns.Add calls in GetTableSchema. The key is at 0 and the 44 position columns
                ' fill 1 to 44 in X, Y pairs. CreatedOn is 45, CreatedBy 46, ModifiedOn 47 and
                ' ModifiedBy 48. Adding or moving a column there shifts every later index.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property NamePositionXColumn() As TableSchema.TableColumn
            Get
                ' NamePositionX is pair k = 0, so its index is 2·0+1 = 1.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NamePositionYColumn() As TableSchema.TableColumn
            Get
                ' NamePositionY is at 2·0+2 = 2.
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property ParishPositionXColumn() As TableSchema.TableColumn
            Get
                ' ParishPositionX is pair k = 1, at 2·1+1 = 3.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property ParishPositionYColumn() As TableSchema.TableColumn
            Get
                ' ParishPositionY is at 2·1+2 = 4.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property TownPositionXColumn() As TableSchema.TableColumn
            Get
                ' TownPositionX is pair k = 2, at 2·2+1 = 5.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property TownPositionYColumn() As TableSchema.TableColumn
            Get
                ' TownPositionY is at 6.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property BirthDatePositionXColumn() As TableSchema.TableColumn
            Get
                ' BirthDatePositionX is pair k = 3, at 7.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property BirthDatePositionYColumn() As TableSchema.TableColumn
            Get
                ' BirthDatePositionY is at 8.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property IdentificationDocumentNumberPositionXColumn() As TableSchema.TableColumn
            Get
                ' IdentificationDocumentNumberPositionX is pair k = 4, at 9.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property IdentificationDocumentNumberPositionYColumn() As TableSchema.TableColumn
            Get
                ' IdentificationDocumentNumberPositionY is at 10.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property IdentificationDocumentLocalPositionXColumn() As TableSchema.TableColumn
            Get
                ' IdentificationDocumentLocalPositionX is pair k = 5, at 11.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property IdentificationDocumentLocalPositionYColumn() As TableSchema.TableColumn
            Get
                ' IdentificationDocumentLocalPositionY is at 12.
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property IdentificationDocumentDatePositionXColumn() As TableSchema.TableColumn
            Get
                ' IdentificationDocumentDatePositionX is pair k = 6, at 13.
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property IdentificationDocumentDatePositionYColumn() As TableSchema.TableColumn
            Get
                ' IdentificationDocumentDatePositionY is at 14.
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property CourseNamePositionXColumn() As TableSchema.TableColumn
            Get
                ' CourseNamePositionX is pair k = 7, at 2·7+1 = 15.
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property CourseNamePositionYColumn() As TableSchema.TableColumn
            Get
                ' CourseNamePositionY is at 16.
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property CourseLevelPositionXColumn() As TableSchema.TableColumn
            Get
                ' CourseLevelPositionX is pair k = 8, at 17.
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property CourseLevelPositionYColumn() As TableSchema.TableColumn
            Get
                ' CourseLevelPositionY is at 18.
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property CourseTypePositionXColumn() As TableSchema.TableColumn
            Get
                ' CourseTypePositionX is pair k = 9, at 19.
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property CourseTypePositionYColumn() As TableSchema.TableColumn
            Get
                ' CourseTypePositionY is at 20.
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property ApprovingAuthorityPositionPartOneXColumn() As TableSchema.TableColumn
            Get
                ' ApprovingAuthorityPositionPartOneX is pair k = 10, at 21.
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property ApprovingAuthorityPositionPartOneYColumn() As TableSchema.TableColumn
            Get
                ' ApprovingAuthorityPositionPartOneY is at 22.
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property ApprovingAuthorityPositionPartTowXColumn() As TableSchema.TableColumn
            Get
                ' ApprovingAuthorityPositionPartTowX is pair k = 11, at 23.
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property ApprovingAuthorityPositionPartTowYColumn() As TableSchema.TableColumn
            Get
                ' ApprovingAuthorityPositionPartTowY is at 24.
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property FinalAverageNumericPositionXColumn() As TableSchema.TableColumn
            Get
                ' FinalAverageNumericPositionX is pair k = 12, at 25.
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property FinalAverageNumericPositionYColumn() As TableSchema.TableColumn
            Get
                ' FinalAverageNumericPositionY is at 26.
                Return Schema.Columns(26)
            End Get
        End Property

        Public Shared ReadOnly Property FinalAverageTextPositionXColumn() As TableSchema.TableColumn
            Get
                ' FinalAverageTextPositionX is pair k = 13, at 27.
                Return Schema.Columns(27)
            End Get
        End Property

        Public Shared ReadOnly Property FinalAverageTextPositionYColumn() As TableSchema.TableColumn
            Get
                ' FinalAverageTextPositionY is at 28.
                Return Schema.Columns(28)
            End Get
        End Property

        Public Shared ReadOnly Property SchoolNamePositionXColumn() As TableSchema.TableColumn
            Get
                ' SchoolNamePositionX is pair k = 14, at 2·14+1 = 29.
                Return Schema.Columns(29)
            End Get
        End Property

        Public Shared ReadOnly Property SchoolNamePositionYColumn() As TableSchema.TableColumn
            Get
                ' SchoolNamePositionY is at 30.
                Return Schema.Columns(30)
            End Get
        End Property

        Public Shared ReadOnly Property DateOfConclusionPositionDayXColumn() As TableSchema.TableColumn
            Get
                ' DateOfConclusionPositionDayX is pair k = 15, at 31.
                Return Schema.Columns(31)
            End Get
        End Property

        Public Shared ReadOnly Property DateOfConclusionPositionDayYColumn() As TableSchema.TableColumn
            Get
                ' DateOfConclusionPositionDayY is at 32.
                Return Schema.Columns(32)
            End Get
        End Property

        Public Shared ReadOnly Property DateOfConclusionPositionMounthXColumn() As TableSchema.TableColumn
            Get
                ' DateOfConclusionPositionMounthX is pair k = 16, at 33.
                Return Schema.Columns(33)
            End Get
        End Property

        Public Shared ReadOnly Property DateOfConclusionPositionMounthYColumn() As TableSchema.TableColumn
            Get
                ' DateOfConclusionPositionMounthY is at 34.
                Return Schema.Columns(34)
            End Get
        End Property

        Public Shared ReadOnly Property DateOfConclusionPositionYearXColumn() As TableSchema.TableColumn
            Get
                ' DateOfConclusionPositionYearX is pair k = 17, at 35.
                Return Schema.Columns(35)
            End Get
        End Property

        Public Shared ReadOnly Property DateOfConclusionPositionYearYColumn() As TableSchema.TableColumn
            Get
                ' DateOfConclusionPositionYearY is at 36.
                Return Schema.Columns(36)
            End Get
        End Property

        Public Shared ReadOnly Property SheetPositionXColumn() As TableSchema.TableColumn
            Get
                ' SheetPositionX is pair k = 18, at 37.
                Return Schema.Columns(37)
            End Get
        End Property

        Public Shared ReadOnly Property SheetPositionYColumn() As TableSchema.TableColumn
            Get
                ' SheetPositionY is at 38.
                Return Schema.Columns(38)
            End Get
        End Property

        Public Shared ReadOnly Property CertificateNumberPositionXColumn() As TableSchema.TableColumn
            Get
                ' CertificateNumberPositionX is pair k = 19, at 39.
                Return Schema.Columns(39)
            End Get
        End Property

        Public Shared ReadOnly Property CertificateNumberPositionYColumn() As TableSchema.TableColumn
            Get
                ' CertificateNumberPositionY is at 40.
                Return Schema.Columns(40)
            End Get
        End Property

        Public Shared ReadOnly Property AcademicYearPositionXColumn() As TableSchema.TableColumn
            Get
                ' AcademicYearPositionX is pair k = 20, at 41.
                Return Schema.Columns(41)
            End Get
        End Property

        Public Shared ReadOnly Property AcademicYearPositionYColumn() As TableSchema.TableColumn
            Get
                ' AcademicYearPositionY is at 42.
                Return Schema.Columns(42)
            End Get
        End Property

        Public Shared ReadOnly Property SeriePositionXColumn() As TableSchema.TableColumn
            Get
                ' SeriePositionX is pair k = 21, at 2·21+1 = 43.
                Return Schema.Columns(43)
            End Get
        End Property

        Public Shared ReadOnly Property SeriePositionYColumn() As TableSchema.TableColumn
            Get
                ' SeriePositionY is at 2·21+2 = 44, the last position index.
                Return Schema.Columns(44)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 45 comes from 1 key column plus 22 fields times 2 coordinates, which fills
                ' 0 to 44 before it.
                Return Schema.Columns(45)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' CreatedBy follows CreatedOn, at 45+1 = 46.
                Return Schema.Columns(46)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' ModifiedOn is at 47, in the same relative place among the audit columns as in
                ' GetTableSchema.
                Return Schema.Columns(47)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' ModifiedBy is at 48, the last index. A 49-column collection runs from 0 to 48.
                Return Schema.Columns(48)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' These are the column-name keys passed to GetColumnValue and SetColumnValue by every
        ''' property, and usable as the columnName argument of the two-argument constructor.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member. Every other
            ''' member here is Shared, so this field is what lets the structure compile.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' The value keeps the table's spelling "PK_" while the member name uses "Pk_". The
            ''' string, not the member name, is what GetColumnValue, SetColumnValue and LoadByParam
            ''' match against the schema.
            ''' </summary>
            Public Shared Pk_ConfiguracaoDiplomaProfij As String = "PK_ConfiguracaoDiplomaProfij"
            ''' <summary>
            ''' The key used by both NamePositionX and NamePositionXHasValue. Both properties reach
            ''' the same column through this one string.
            ''' </summary>
            Public Shared NamePositionX As String = "NamePositionX"
            Public Shared NamePositionY As String = "NamePositionY"
            ''' <summary>
            ''' The strings follow the order in which GetTableSchema adds the columns. Lookups by
            ''' string do not depend on that order, unlike the Column accessors.
            ''' </summary>
            Public Shared ParishPositionX As String = "ParishPositionX"
            Public Shared ParishPositionY As String = "ParishPositionY"
            Public Shared TownPositionX As String = "TownPositionX"
            Public Shared TownPositionY As String = "TownPositionY"
            ''' <summary>
            ''' BirthDatePositionX is both the member name and the column name. Here the two
            ''' spellings agree, unlike the key member.
            ''' </summary>
            Public Shared BirthDatePositionX As String = "BirthDatePositionX"
            Public Shared BirthDatePositionY As String = "BirthDatePositionY"
            Public Shared IdentificationDocumentNumberPositionX As String = "IdentificationDocumentNumberPositionX"
            Public Shared IdentificationDocumentNumberPositionY As String = "IdentificationDocumentNumberPositionY"
            Public Shared IdentificationDocumentLocalPositionX As String = "IdentificationDocumentLocalPositionX"
            Public Shared IdentificationDocumentLocalPositionY As String = "IdentificationDocumentLocalPositionY"
            ''' <summary>
            ''' The value contains Date only as part of a name. The column it names holds a Double
            ''' coordinate.
            ''' </summary>
            Public Shared IdentificationDocumentDatePositionX As String = "IdentificationDocumentDatePositionX"
            Public Shared IdentificationDocumentDatePositionY As String = "IdentificationDocumentDatePositionY"
            Public Shared CourseNamePositionX As String = "CourseNamePositionX"
            Public Shared CourseNamePositionY As String = "CourseNamePositionY"
            Public Shared CourseLevelPositionX As String = "CourseLevelPositionX"
            Public Shared CourseLevelPositionY As String = "CourseLevelPositionY"
            Public Shared CourseTypePositionX As String = "CourseTypePositionX"
            Public Shared CourseTypePositionY As String = "CourseTypePositionY"
            ''' <summary>
            ''' PartOne and PartTow differ only in that word. Choosing the wrong member here
            ''' silently reads or writes the other pair.
            ''' </summary>
            Public Shared ApprovingAuthorityPositionPartOneX As String = "ApprovingAuthorityPositionPartOneX"
            Public Shared ApprovingAuthorityPositionPartOneY As String = "ApprovingAuthorityPositionPartOneY"
            ''' <summary>
            ''' These strings must match the column names set in GetTableSchema and in the table
            ''' exactly. The spelling cannot be changed here alone, or reads and writes would no
            ''' longer find the column.
            ''' </summary>
            Public Shared ApprovingAuthorityPositionPartTowX As String = "ApprovingAuthorityPositionPartTowX"
            Public Shared ApprovingAuthorityPositionPartTowY As String = "ApprovingAuthorityPositionPartTowY"
            ''' <summary>
            ''' Numeric and Text are separate keys for separate columns, at indexes 25 and 27.
            ''' </summary>
            Public Shared FinalAverageNumericPositionX As String = "FinalAverageNumericPositionX"
            Public Shared FinalAverageNumericPositionY As String = "FinalAverageNumericPositionY"
            Public Shared FinalAverageTextPositionX As String = "FinalAverageTextPositionX"
            Public Shared FinalAverageTextPositionY As String = "FinalAverageTextPositionY"
            Public Shared SchoolNamePositionX As String = "SchoolNamePositionX"
            Public Shared SchoolNamePositionY As String = "SchoolNamePositionY"
            Public Shared DateOfConclusionPositionDayX As String = "DateOfConclusionPositionDayX"
            Public Shared DateOfConclusionPositionDayY As String = "DateOfConclusionPositionDayY"
            ''' <summary>
            ''' Mounth is kept in both the member and the string, matching the column added in
            ''' GetTableSchema.
            ''' </summary>
            Public Shared DateOfConclusionPositionMounthX As String = "DateOfConclusionPositionMounthX"
            Public Shared DateOfConclusionPositionMounthY As String = "DateOfConclusionPositionMounthY"
            Public Shared DateOfConclusionPositionYearX As String = "DateOfConclusionPositionYearX"
            Public Shared DateOfConclusionPositionYearY As String = "DateOfConclusionPositionYearY"
            Public Shared SheetPositionX As String = "SheetPositionX"
            Public Shared SheetPositionY As String = "SheetPositionY"
            Public Shared CertificateNumberPositionX As String = "CertificateNumberPositionX"
            Public Shared CertificateNumberPositionY As String = "CertificateNumberPositionY"
            Public Shared AcademicYearPositionX As String = "AcademicYearPositionX"
            Public Shared AcademicYearPositionY As String = "AcademicYearPositionY"
            ''' <summary>
            ''' Serie is the stored spelling. The string must keep it for lookups to find the column
            ''' at index 43.
            ''' </summary>
            Public Shared SeriePositionX As String = "SeriePositionX"
            Public Shared SeriePositionY As String = "SeriePositionY"
            ''' <summary>
            ''' The four audit keys close the list in the same order as their columns are added,
            ''' although lookups here go by name and not by position.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            ''' <summary>
            ''' ModifiedBy is the last key, matching the column at index 48.
            ''' </summary>
            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region
    End Class
End Namespace
