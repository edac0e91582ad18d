Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' Escola maps one row of the dbo table Escola, reached through the provider named
''' SubSonicProviderVencimentosP, onto a SubSonic ActiveRecord. One shared column list, built on
''' first use by GetTableSchema, serves every part of the class. Constructors build it before
''' defaulting or loading. The typed properties read and write values by the database names stored
''' in Columns. The typed-column accessors pick entries out of it by position. Nullable integer,
''' short and date columns each pair a value property with a HasValue flag, while text columns have
''' none. The shared Insert and Update helpers copy one argument per column onto a fresh instance
''' and save it.
''' </summary>
<Serializable()> _
Public Class Escola
    Inherits ActiveRecord(Of Escola)
#Region "Constructors"
    ''' <summary>
    ''' New unsaved record after SetDefaults. SetSQLProps comes first in every constructor so the
    ''' shared schema exists before the base-class calls that follow.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        ' Defaults are applied before MarkNew and before any assignment by the caller. A column
        ' the caller never sets therefore still holds whatever SetDefaults put there when Save
        ' runs. Non-nullable flags such as Nocturno start from SetDefaults' value and not from
        ' anything chosen in this class, because no code here assigns a starting value to any
        ' column. A caller that needs a known value in every column has to set each one
        ' explicitly, as Insert does.
        InitSetDefaults()
        ' MarkNew flags the instance as not yet stored, and that flag is what makes the following
        ' Save an insert. Only New() and New(Boolean) call it; the key and column-value
        ' constructors leave the flag to their load calls. Update also starts from this
        ' constructor, so it has to undo this step itself by setting IsNew to False once every
        ' column has been assigned.
        MarkNew()
    End Sub

    ''' <summary>
    ''' With False, neither SetDefaults nor ForceDefaults runs, so the columns start without the
    ''' values New() would give them. The record is still marked new, so Save inserts.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        ' The flag chooses between ForceDefaults and no default step at all. It never leads to
        ' SetDefaults, which New(), New(keyID) and New(columnName, columnValue) reach through
        ' InitSetDefaults. New(True) and New() can therefore start with different column values. A
        ' caller that wants exactly the state New() produces should call New() itself rather than
        ' either Boolean form.
        If useDatabaseDefaults Then
            ' This is the only ForceDefaults call in the class. Which columns it fills, and with
            ' what, is decided by the base class, not by anything in this file. The starting state
            ' of a New(True) instance therefore cannot be read off the column list built in
            ' GetTableSchema.
            ForceDefaults()
        End If
        ' Unlike the key and column-value constructors, this one loads nothing. After construction
        ' the instance holds no data from any row, so properties must be assigned before Save
        ' writes a useful record.
        MarkNew()
    End Sub

    ''' <summary>
    ''' A private wrapper used by exactly three constructors: New(), New(keyID) and New(columnName,
    ''' columnValue). The Boolean constructor is the one path that bypasses it. Because all the
    ''' defaulting constructors share this method, a change here affects freshly created records and
    ''' loading constructors alike, while New(Boolean) stays untouched.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key (ID) equals keyID. SetDefaults runs first, and the loaded
    ''' values then replace whatever it set.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' keyID is typed Object, so the compiler does not check it against the Int32 ID column.
        ' Passing an integer such as 42 looks up the row whose ID is 42. A value of another type
        ' is handed to LoadByKey unchanged, and how it is converted or matched is decided there.
        ' This constructor has no MarkNew call, so whether the instance counts as new afterwards
        ' depends on what LoadByKey records.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName is a database column name such as a value from Columns, not a property name. For
    ''' example, the school name is "ESCOLA", not "EscolaX".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' columnValue is used as the value for the column named by columnName, so it should have
        ' that column's type. New Escola(Escola.Columns.Codigo, "A123") searches the
        ' four-character CODIGO text column, while a lookup on Columns.Id_Cae needs an integer.
        ' Passing a field of the Columns structure instead of a literal keeps the spelling
        ' identical to the ColumnName set in GetTableSchema, including mixed case such as
        ' "ID_Tipo" and "Codigo_SAE".
        LoadByParam(columnName, columnValue)
    End Sub
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Called by every constructor. The IsSchemaInitialized check in GetTableSchema keeps the
    ''' column list from being built more than once.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' Protected and Shared, so subclasses and shared members can trigger the schema build
        ' without an instance. GetTableSchema itself stays Private and is reached only through
        ' here. Besides the four constructors, the Schema property calls this while BaseSchema is
        ' still Nothing. That is how CreateQuery and the typed-column accessors obtain a built
        ' schema even when no Escola exists yet.
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first use, so shared members such as CreateQuery and the typed-column
    ''' accessors work before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema is assigned only near the end of GetTableSchema, after all 110 columns
            ' have been added. A value other than Nothing here therefore means the column list is
            ' complete. On the very first read this branch runs the build, for example when
            ' CreateQuery is called before any Escola has been constructed, and the next line then
            ' returns the newly assigned table.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the column list once and registers it with the provider. The order of the Add calls
    ''' fixes each column's index. The typed-column accessors further down read Schema.Columns(0)
    ''' through Schema.Columns(109) by position, so inserting, removing or reordering an Add shifts
    ''' every later accessor. For example, ID is the 104th Add, hence IdColumn returns index 103.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("Escola", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            ' A fresh, empty collection is in place before the first Add. The positions the
            ' typed-column accessors depend on therefore start at 0 with CODIGO and rise by one
            ' per Add, ending at 109 with EntidadeAutorDefinitiva. Adding any column ahead of
            ' CODIGO would shift every one of those positions, and each accessor from CodigoColumn
            ' to EntidadeAutorDefinitivaColumn would then return the entry for a neighbouring
            ' column.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' SchemaName is "dbo", so the table this object describes is dbo.Escola, and the name
            ' "Escola" given to the Table constructor is the table part of that qualified name.
            schemaTable.SchemaName = "dbo"
            'columns
            Dim colvarCodigo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' CODIGO is nullable text of at most 4 characters. It is not the key; the key is ID
            ' further down.
            colvarCodigo.ColumnName = "CODIGO"
            ' DbType.String is Unicode text. CODIGO and the other String columns, the last of
            ' which is EMail_CAE, can hold any character. The AnsiString columns are bound to the
            ' database code page; these are ESCOLA and every text column from Abreviatura onward.
            ' Moving a value from a String column into an AnsiString one can therefore lose
            ' characters that survived in the first.
            colvarCodigo.DataType = DbType.String
            ' MaxLength records the declared width only; no code in this class trims or checks a
            ' value before Save. Assigning "12345" to Codigo, one character over the limit of 4,
            ' reaches SetColumnValue unchanged, and what happens to it afterwards is decided
            ' outside this class. The same holds for every MaxLength set below.
            colvarCodigo.MaxLength = 4
            ' AutoIncrement is False on every column except ID. Apart from the key, each value in
            ' an inserted row therefore comes from the instance, and the Insert helper supplies
            ' all 109 of those values from its arguments.
            colvarCodigo.AutoIncrement = False
            ' Nullable text needs no HasValue companion. The Codigo setter passes whatever String
            ' it receives, Nothing included, straight to SetColumnValue, which is the same call
            ' the HasValue setters make with Nothing to store null. All 53 text columns follow
            ' this pattern, and none of them has a flag property.
            colvarCodigo.IsNullable = True
            ' Only ID sets IsPrimaryKey to True. CODIGO cannot be used with the keyID constructor.
            ' To load a row by CODIGO, use New(Escola.Columns.Codigo, value), which goes through
            ' LoadByParam instead of LoadByKey.
            colvarCodigo.IsPrimaryKey = False
            ' IsForeignKey is False on all 110 columns, the ID_ and FK_ columns included. The
            ' schema therefore records no relation to any other table, and nothing in this class
            ' checks that a referenced number exists anywhere.
            colvarCodigo.IsForeignKey = False
            ' IsReadOnly is False on every column, ID included, so this flag excludes nothing from
            ' being written. Update relies on this for ID: it assigns Id before saving so the
            ' saved values go to the right row.
            colvarCodigo.IsReadOnly = False

            ' This Add takes index 0, and each later Add takes the next index. That is why
            ' CodigoColumn returns Schema.Columns(0), and why moving this block anywhere else in
            ' the method would change what that accessor returns.
            schemaTable.Columns.Add(colvarCodigo)

            Dim colvarCodDapp As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' At most 9 characters.
            colvarCodDapp.ColumnName = "COD_DAPP"
            colvarCodDapp.DataType = DbType.String
            ' COD_DAPP and CODIGO are independent Unicode text columns. Setting Cod_Dapp never
            ' touches Codigo, and no check in this class relates the two values.
            colvarCodDapp.MaxLength = 9
            colvarCodDapp.AutoIncrement = False
            colvarCodDapp.IsNullable = True
            colvarCodDapp.IsPrimaryKey = False
            colvarCodDapp.IsForeignKey = False
            colvarCodDapp.IsReadOnly = False

            schemaTable.Columns.Add(colvarCodDapp)

            Dim colvarIdCae As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIdCae.ColumnName = "ID_CAE"
            ' Int32 and nullable, so the Id_Cae property asks GetColumnValue for Integer? and
            ' falls back to 0, while Id_CaeHasValue reports whether a number is actually stored.
            ' This is the first of 23 nullable Int32 columns, each with the same pair of
            ' properties and the same rule that 0 and null read alike through the value property.
            colvarIdCae.DataType = DbType.Int32
            ' MaxLength is 0 on every numeric, Boolean and date column, because their size comes
            ' from the DbType, not from a character count. Only text columns carry a non-zero
            ' length in this list, so code scanning MaxLength to find width-limited columns can
            ' use that as the test.
            colvarIdCae.MaxLength = 0
            colvarIdCae.AutoIncrement = False
            colvarIdCae.IsNullable = True
            colvarIdCae.IsPrimaryKey = False
            ' Despite the ID_ prefix, IsForeignKey is False. The setter accepts any Int32,
            ' including 0 or a negative number, and nothing in the schema or in this class looks
            ' the number up anywhere before the row is saved.
            colvarIdCae.IsForeignKey = False
            colvarIdCae.IsReadOnly = False

            schemaTable.Columns.Add(colvarIdCae)

            Dim colvarIdTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The name is written "ID_Tipo" in mixed case, while ID_CAE just above is all upper
            ' case. Columns.Id_Tipo holds the identical string. A column name passed by hand to
            ' New(columnName, columnValue) or to a query is best taken from there instead of being
            ' retyped, so that the case matches.
            colvarIdTipo.ColumnName = "ID_Tipo"
            colvarIdTipo.DataType = DbType.Int32
            colvarIdTipo.MaxLength = 0
            colvarIdTipo.AutoIncrement = False
            colvarIdTipo.IsNullable = True
            colvarIdTipo.IsPrimaryKey = False
            colvarIdTipo.IsForeignKey = False
            colvarIdTipo.IsReadOnly = False

            schemaTable.Columns.Add(colvarIdTipo)

            ' The column is ESCOLA, exposed by the EscolaX property. AnsiString is non-Unicode
            ' text, so characters outside the database code page may not survive a round trip.
            ' Limit 200 characters.
            Dim colvarEscolaX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 4: EscolaXColumn returns this entry, and New Escola(Escola.Columns.EscolaX,
            ' value) searches this ESCOLA column. No column in this schema is literally named
            ' "EscolaX", so a literal "EscolaX" used as a column name would match nothing here.
            colvarEscolaX.ColumnName = "ESCOLA"
            colvarEscolaX.DataType = DbType.AnsiString
            colvarEscolaX.MaxLength = 200
            colvarEscolaX.AutoIncrement = False
            colvarEscolaX.IsNullable = True
            colvarEscolaX.IsPrimaryKey = False
            colvarEscolaX.IsForeignKey = False
            colvarEscolaX.IsReadOnly = False

            schemaTable.Columns.Add(colvarEscolaX)

            Dim colvarChefeAdm As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarChefeAdm.ColumnName = "CHEFE_ADM"
            colvarChefeAdm.DataType = DbType.String
            ' Fifty characters, the most common text width in this table: EMAIL, LOCAL,
            ' Localidade, PRES_CD and many AnsiString columns such as EscolaMin use it too. A
            ' value of 51 characters is passed to Save as it stands, because length is not checked
            ' in this class.
            colvarChefeAdm.MaxLength = 50
            colvarChefeAdm.AutoIncrement = False
            colvarChefeAdm.IsNullable = True
            colvarChefeAdm.IsPrimaryKey = False
            colvarChefeAdm.IsForeignKey = False
            colvarChefeAdm.IsReadOnly = False

            schemaTable.Columns.Add(colvarChefeAdm)

            ' One character.
            Dim colvarSexoSa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSexoSa.ColumnName = "Sexo_SA"
            ' DbType.String with length 1 allows exactly one Unicode character, so a two-character
            ' value such as "MF" is over the limit. SexoTesoureiro further down is
            ' AnsiStringFixedLength with width 2. Code that moves values between these columns has
            ' to allow for both the different widths and the different character types.
            colvarSexoSa.DataType = DbType.String
            colvarSexoSa.MaxLength = 1
            colvarSexoSa.AutoIncrement = False
            colvarSexoSa.IsNullable = True
            colvarSexoSa.IsPrimaryKey = False
            colvarSexoSa.IsForeignKey = False
            colvarSexoSa.IsReadOnly = False

            schemaTable.Columns.Add(colvarSexoSa)

            ' Int16 holds only -32768 to 32767, and the property type is Short. Larger codes
            ' cannot be stored in this column.
            Dim colvarCodigoOrgao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCodigoOrgao.ColumnName = "Codigo_Orgao"
            colvarCodigoOrgao.DataType = DbType.Int16
            colvarCodigoOrgao.MaxLength = 0
            colvarCodigoOrgao.AutoIncrement = False
            colvarCodigoOrgao.IsNullable = True
            colvarCodigoOrgao.IsPrimaryKey = False
            colvarCodigoOrgao.IsForeignKey = False
            colvarCodigoOrgao.IsReadOnly = False

            schemaTable.Columns.Add(colvarCodigoOrgao)

            Dim colvarPresCd As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 8. PRES_CD is a 50-character Unicode column, separate from the one-character
            ' Sexo_CD that follows. Nothing here keeps the two consistent: either can be set,
            ' cleared or left null while the other keeps its value.
            colvarPresCd.ColumnName = "PRES_CD"
            colvarPresCd.DataType = DbType.String
            colvarPresCd.MaxLength = 50
            colvarPresCd.AutoIncrement = False
            colvarPresCd.IsNullable = True
            colvarPresCd.IsPrimaryKey = False
            colvarPresCd.IsForeignKey = False
            colvarPresCd.IsReadOnly = False

            schemaTable.Columns.Add(colvarPresCd)

            ' One character, like Sexo_SA.
            Dim colvarSexoCd As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSexoCd.ColumnName = "Sexo_CD"
            colvarSexoCd.DataType = DbType.String
            colvarSexoCd.MaxLength = 1
            colvarSexoCd.AutoIncrement = False
            colvarSexoCd.IsNullable = True
            colvarSexoCd.IsPrimaryKey = False
            colvarSexoCd.IsForeignKey = False
            colvarSexoCd.IsReadOnly = False

            schemaTable.Columns.Add(colvarSexoCd)

            Dim colvarLocal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' LOCAL at index 10 and Localidade at index 21 are two different 50-character Unicode
            ' columns. The Local and Localidade properties read and write them independently, and
            ' neither is filled from the other.
            colvarLocal.ColumnName = "LOCAL"
            colvarLocal.DataType = DbType.String
            colvarLocal.MaxLength = 50
            colvarLocal.AutoIncrement = False
            colvarLocal.IsNullable = True
            colvarLocal.IsPrimaryKey = False
            colvarLocal.IsForeignKey = False
            colvarLocal.IsReadOnly = False

            schemaTable.Columns.Add(colvarLocal)

            Dim colvarIdFreguesia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIdFreguesia.ColumnName = "ID_FREGUESIA"
            ' ID_FREGUESIA, ID_Distrito and ID_Concelho are three independent nullable integers.
            ' This class does not check that they agree with each other. Clearing one through its
            ' HasValue flag leaves the other two exactly as they were.
            colvarIdFreguesia.DataType = DbType.Int32
            colvarIdFreguesia.MaxLength = 0
            colvarIdFreguesia.AutoIncrement = False
            colvarIdFreguesia.IsNullable = True
            colvarIdFreguesia.IsPrimaryKey = False
            colvarIdFreguesia.IsForeignKey = False
            colvarIdFreguesia.IsReadOnly = False

            schemaTable.Columns.Add(colvarIdFreguesia)

            ' ANO_INI is a non-nullable Double. Its property therefore reads it without a null
            ' check, has no HasValue companion, and Insert and Update always write a number.
            Dim colvarAnoIni As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAnoIni.ColumnName = "ANO_INI"
            ' Double is binary floating point, so a decimal such as 0.1 is kept as the nearest
            ' Double, not exactly. Code comparing ANO_INI or HAB_INI values for equality should
            ' allow a small tolerance, for example Math.Abs(a - b) < 1e-9, instead of using =.
            colvarAnoIni.DataType = DbType.Double
            colvarAnoIni.MaxLength = 0
            colvarAnoIni.AutoIncrement = False
            colvarAnoIni.IsNullable = False
            colvarAnoIni.IsPrimaryKey = False
            colvarAnoIni.IsForeignKey = False
            colvarAnoIni.IsReadOnly = False

            schemaTable.Columns.Add(colvarAnoIni)

            ' HAB_INI is also a non-nullable Double, handled the same way as ANO_INI.
            Dim colvarHabIni As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarHabIni.ColumnName = "HAB_INI"
            colvarHabIni.DataType = DbType.Double
            colvarHabIni.MaxLength = 0
            colvarHabIni.AutoIncrement = False
            colvarHabIni.IsNullable = False
            colvarHabIni.IsPrimaryKey = False
            colvarHabIni.IsForeignKey = False
            colvarHabIni.IsReadOnly = False

            schemaTable.Columns.Add(colvarHabIni)

            Dim colvarIdCodigoPostal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' ID_CODIGO_POSTAL and ID_Codigo_Postal_CAE at index 64 are separate nullable
            ' integers, each with its own property and HasValue flag. Setting or clearing one
            ' never changes the other, and their column names differ in case as well as in suffix.
            colvarIdCodigoPostal.ColumnName = "ID_CODIGO_POSTAL"
            colvarIdCodigoPostal.DataType = DbType.Int32
            colvarIdCodigoPostal.MaxLength = 0
            colvarIdCodigoPostal.AutoIncrement = False
            colvarIdCodigoPostal.IsNullable = True
            colvarIdCodigoPostal.IsPrimaryKey = False
            colvarIdCodigoPostal.IsForeignKey = False
            colvarIdCodigoPostal.IsReadOnly = False

            schemaTable.Columns.Add(colvarIdCodigoPostal)

            ' At most 15 characters, the same as FAX and the CAE phone and fax columns.
            Dim colvarTelefone As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTelefone.ColumnName = "TELEFONE"
            colvarTelefone.DataType = DbType.String
            colvarTelefone.MaxLength = 15
            colvarTelefone.AutoIncrement = False
            colvarTelefone.IsNullable = True
            colvarTelefone.IsPrimaryKey = False
            colvarTelefone.IsForeignKey = False
            colvarTelefone.IsReadOnly = False

            schemaTable.Columns.Add(colvarTelefone)

            Dim colvarFax As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFax.ColumnName = "FAX"
            colvarFax.DataType = DbType.String
            colvarFax.MaxLength = 15
            colvarFax.AutoIncrement = False
            colvarFax.IsNullable = True
            colvarFax.IsPrimaryKey = False
            colvarFax.IsForeignKey = False
            colvarFax.IsReadOnly = False

            schemaTable.Columns.Add(colvarFax)

            Dim colvarNc As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNc.ColumnName = "NC"
            colvarNc.DataType = DbType.String
            ' Ten Unicode characters of text, not a number. Leading zeros, such as those in
            ' "0012345678", are therefore kept exactly as typed, and that example uses the full
            ' width of 10.
            colvarNc.MaxLength = 10
            colvarNc.AutoIncrement = False
            colvarNc.IsNullable = True
            colvarNc.IsPrimaryKey = False
            colvarNc.IsForeignKey = False
            colvarNc.IsReadOnly = False

            schemaTable.Columns.Add(colvarNc)

            Dim colvarNib As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' At most 21 characters.
            colvarNib.ColumnName = "NIB"
            ' Text rather than a number, so leading zeros survive. The limit covers the whole
            ' string, so a value of 21 digits with spaces added for readability would exceed it,
            ' and no code here removes such spaces before Save.
            colvarNib.DataType = DbType.String
            colvarNib.MaxLength = 21
            colvarNib.AutoIncrement = False
            colvarNib.IsNullable = True
            colvarNib.IsPrimaryKey = False
            colvarNib.IsForeignKey = False
            colvarNib.IsReadOnly = False

            schemaTable.Columns.Add(colvarNib)

            Dim colvarEmail As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEmail.ColumnName = "EMAIL"
            colvarEmail.DataType = DbType.String
            ' Fifty Unicode characters. No check of address format appears in this class.
            ' EMail_CAE further down is a separate 50-character column that the Email property
            ' never fills.
            colvarEmail.MaxLength = 50
            colvarEmail.AutoIncrement = False
            colvarEmail.IsNullable = True
            colvarEmail.IsPrimaryKey = False
            colvarEmail.IsForeignKey = False
            colvarEmail.IsReadOnly = False

            schemaTable.Columns.Add(colvarEmail)

            Dim colvarWebpage As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarWebpage.ColumnName = "WEBPAGE"
            colvarWebpage.DataType = DbType.String
            ' One hundred characters, the only text column here with that width. A longer value is
            ' not shortened by this class and reaches Save at full length.
            colvarWebpage.MaxLength = 100
            colvarWebpage.AutoIncrement = False
            colvarWebpage.IsNullable = True
            colvarWebpage.IsPrimaryKey = False
            colvarWebpage.IsForeignKey = False
            colvarWebpage.IsReadOnly = False

            schemaTable.Columns.Add(colvarWebpage)

            Dim colvarLocalidade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarLocalidade.ColumnName = "Localidade"
            colvarLocalidade.DataType = DbType.String
            colvarLocalidade.MaxLength = 50
            colvarLocalidade.AutoIncrement = False
            colvarLocalidade.IsNullable = True
            colvarLocalidade.IsPrimaryKey = False
            colvarLocalidade.IsForeignKey = False
            colvarLocalidade.IsReadOnly = False

            schemaTable.Columns.Add(colvarLocalidade)

            ' First of the non-nullable Boolean flags. Like every Boolean column here, its
            ' property reads a plain Boolean and has no HasValue companion.
            Dim colvarNocturno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNocturno.ColumnName = "Nocturno"
            colvarNocturno.DataType = DbType.Boolean
            colvarNocturno.MaxLength = 0
            colvarNocturno.AutoIncrement = False
            ' Non-nullable, so the Nocturno property reads a plain Boolean. On a freshly
            ' constructed instance the value it returns is whatever the constructor's default step
            ' left. After New(False) neither SetDefaults nor ForceDefaults has run at all.
            colvarNocturno.IsNullable = False
            colvarNocturno.IsPrimaryKey = False
            colvarNocturno.IsForeignKey = False
            colvarNocturno.IsReadOnly = False

            schemaTable.Columns.Add(colvarNocturno)

            Dim colvarSegundoCiclo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' SegundoCiclo, TerceiroCiclo and Secundario are independent flags, like Nocturno
            ' before them. Any combination can be saved, including all four False or all four
            ' True, because no rule in this class links them.
            colvarSegundoCiclo.ColumnName = "SegundoCiclo"
            colvarSegundoCiclo.DataType = DbType.Boolean
            colvarSegundoCiclo.MaxLength = 0
            colvarSegundoCiclo.AutoIncrement = False
            colvarSegundoCiclo.IsNullable = False
            colvarSegundoCiclo.IsPrimaryKey = False
            colvarSegundoCiclo.IsForeignKey = False
            colvarSegundoCiclo.IsReadOnly = False

            schemaTable.Columns.Add(colvarSegundoCiclo)

            Dim colvarTerceiroCiclo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTerceiroCiclo.ColumnName = "TerceiroCiclo"
            colvarTerceiroCiclo.DataType = DbType.Boolean
            colvarTerceiroCiclo.MaxLength = 0
            colvarTerceiroCiclo.AutoIncrement = False
            colvarTerceiroCiclo.IsNullable = False
            colvarTerceiroCiclo.IsPrimaryKey = False
            colvarTerceiroCiclo.IsForeignKey = False
            colvarTerceiroCiclo.IsReadOnly = False

            schemaTable.Columns.Add(colvarTerceiroCiclo)

            Dim colvarSecundario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSecundario.ColumnName = "Secundario"
            colvarSecundario.DataType = DbType.Boolean
            colvarSecundario.MaxLength = 0
            colvarSecundario.AutoIncrement = False
            colvarSecundario.IsNullable = False
            colvarSecundario.IsPrimaryKey = False
            colvarSecundario.IsForeignKey = False
            colvarSecundario.IsReadOnly = False

            schemaTable.Columns.Add(colvarSecundario)

            Dim colvarCodigoTipologia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCodigoTipologia.ColumnName = "CODIGO_TIPOLOGIA"
            ' Int16, like Codigo_Orgao, and its property is Short. A caller converting a larger
            ' Integer, for example with CShort(40000), gets an OverflowException from Visual Basic
            ' before anything reaches SetColumnValue, and the column keeps its previous value.
            colvarCodigoTipologia.DataType = DbType.Int16
            colvarCodigoTipologia.MaxLength = 0
            colvarCodigoTipologia.AutoIncrement = False
            colvarCodigoTipologia.IsNullable = True
            colvarCodigoTipologia.IsPrimaryKey = False
            colvarCodigoTipologia.IsForeignKey = False
            colvarCodigoTipologia.IsReadOnly = False

            schemaTable.Columns.Add(colvarCodigoTipologia)

            ' First of the nullable DateTime columns. Through the properties, a null reads back as
            ' 1 January 1900.
            Dim colvarDataInicioActividade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataInicioActividade.ColumnName = "DATA_INICIO_ACTIVIDADE"
            colvarDataInicioActividade.DataType = DbType.DateTime
            colvarDataInicioActividade.MaxLength = 0
            colvarDataInicioActividade.AutoIncrement = False
            colvarDataInicioActividade.IsNullable = True
            colvarDataInicioActividade.IsPrimaryKey = False
            colvarDataInicioActividade.IsForeignKey = False
            colvarDataInicioActividade.IsReadOnly = False

            schemaTable.Columns.Add(colvarDataInicioActividade)

            Dim colvarNAlvara As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNAlvara.ColumnName = "N_ALVARA"
            ' N_ALVARA is an Int32, while NumAlvara further down holds 50 AnsiString characters.
            ' They are separate columns, and writing one leaves the other unchanged. Code reading
            ' or setting this value should be clear about which of the two it means, since they
            ' can hold unrelated values.
            colvarNAlvara.DataType = DbType.Int32
            colvarNAlvara.MaxLength = 0
            colvarNAlvara.AutoIncrement = False
            colvarNAlvara.IsNullable = True
            colvarNAlvara.IsPrimaryKey = False
            colvarNAlvara.IsForeignKey = False
            colvarNAlvara.IsReadOnly = False

            schemaTable.Columns.Add(colvarNAlvara)

            Dim colvarNAutorizacaoDefinitiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNAutorizacaoDefinitiva.ColumnName = "N_AUTORIZACAO_DEFINITIVA"
            ' N_AUTORIZACAO_DEFINITIVA, an Int32, and NumAutorizacaoDef, 50 AnsiString characters,
            ' are likewise two unrelated columns as far as this class goes. Neither property reads
            ' or writes the other.
            colvarNAutorizacaoDefinitiva.DataType = DbType.Int32
            colvarNAutorizacaoDefinitiva.MaxLength = 0
            colvarNAutorizacaoDefinitiva.AutoIncrement = False
            colvarNAutorizacaoDefinitiva.IsNullable = True
            colvarNAutorizacaoDefinitiva.IsPrimaryKey = False
            colvarNAutorizacaoDefinitiva.IsForeignKey = False
            colvarNAutorizacaoDefinitiva.IsReadOnly = False

            schemaTable.Columns.Add(colvarNAutorizacaoDefinitiva)

            Dim colvarNAutorizacaoProvisoria As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNAutorizacaoProvisoria.ColumnName = "N_AUTORIZACAO_PROVISORIA"
            ' N_AUTORIZACAO_PROVISORIA has no text counterpart among the columns added here. Like
            ' the other nullable integers, it reads 0 through its property when null.
            colvarNAutorizacaoProvisoria.DataType = DbType.Int32
            colvarNAutorizacaoProvisoria.MaxLength = 0
            colvarNAutorizacaoProvisoria.AutoIncrement = False
            colvarNAutorizacaoProvisoria.IsNullable = True
            colvarNAutorizacaoProvisoria.IsPrimaryKey = False
            colvarNAutorizacaoProvisoria.IsForeignKey = False
            colvarNAutorizacaoProvisoria.IsReadOnly = False

            schemaTable.Columns.Add(colvarNAutorizacaoProvisoria)

            Dim colvarNProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNProcesso.ColumnName = "N_PROCESSO"
            colvarNProcesso.DataType = DbType.Int32
            colvarNProcesso.MaxLength = 0
            colvarNProcesso.AutoIncrement = False
            colvarNProcesso.IsNullable = True
            colvarNProcesso.IsPrimaryKey = False
            colvarNProcesso.IsForeignKey = False
            colvarNProcesso.IsReadOnly = False

            schemaTable.Columns.Add(colvarNProcesso)

            Dim colvarCodigoNatureza As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCodigoNatureza.ColumnName = "CODIGO_NATUREZA"
            ' CODIGO_NATUREZA is Int32, unlike the Int16 columns Codigo_Orgao and
            ' CODIGO_TIPOLOGIA, so its property is Integer and accepts values above 32767 that
            ' those two would reject.
            colvarCodigoNatureza.DataType = DbType.Int32
            colvarCodigoNatureza.MaxLength = 0
            colvarCodigoNatureza.AutoIncrement = False
            colvarCodigoNatureza.IsNullable = True
            colvarCodigoNatureza.IsPrimaryKey = False
            colvarCodigoNatureza.IsForeignKey = False
            colvarCodigoNatureza.IsReadOnly = False

            schemaTable.Columns.Add(colvarCodigoNatureza)

            ' UNIVA_SIM and UNIVA_NAO are separate non-nullable flags. Nothing in this class keeps
            ' them exclusive, so both or neither can be True. The same holds for SPO_SIM and
            ' SPO_NAO.
            Dim colvarUnivaSim As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarUnivaSim.ColumnName = "UNIVA_SIM"
            colvarUnivaSim.DataType = DbType.Boolean
            colvarUnivaSim.MaxLength = 0
            colvarUnivaSim.AutoIncrement = False
            colvarUnivaSim.IsNullable = False
            colvarUnivaSim.IsPrimaryKey = False
            colvarUnivaSim.IsForeignKey = False
            colvarUnivaSim.IsReadOnly = False

            schemaTable.Columns.Add(colvarUnivaSim)

            Dim colvarUnivaNao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarUnivaNao.ColumnName = "UNIVA_NAO"
            colvarUnivaNao.DataType = DbType.Boolean
            colvarUnivaNao.MaxLength = 0
            colvarUnivaNao.AutoIncrement = False
            colvarUnivaNao.IsNullable = False
            colvarUnivaNao.IsPrimaryKey = False
            colvarUnivaNao.IsForeignKey = False
            colvarUnivaNao.IsReadOnly = False

            schemaTable.Columns.Add(colvarUnivaNao)

            Dim colvarSpoSim As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSpoSim.ColumnName = "SPO_SIM"
            colvarSpoSim.DataType = DbType.Boolean
            colvarSpoSim.MaxLength = 0
            colvarSpoSim.AutoIncrement = False
            colvarSpoSim.IsNullable = False
            colvarSpoSim.IsPrimaryKey = False
            colvarSpoSim.IsForeignKey = False
            colvarSpoSim.IsReadOnly = False

            schemaTable.Columns.Add(colvarSpoSim)

            Dim colvarSpoNao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSpoNao.ColumnName = "SPO_NAO"
            colvarSpoNao.DataType = DbType.Boolean
            colvarSpoNao.MaxLength = 0
            colvarSpoNao.AutoIncrement = False
            colvarSpoNao.IsNullable = False
            colvarSpoNao.IsPrimaryKey = False
            colvarSpoNao.IsForeignKey = False
            colvarSpoNao.IsReadOnly = False

            schemaTable.Columns.Add(colvarSpoNao)

            Dim colvarHorasSpoSemana As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarHorasSpoSemana.ColumnName = "HORAS_SPO_SEMANA"
            ' HORAS_SPO_SEMANA and DIAS_SPO_SEMANA are plain nullable Int32 values with no range
            ' check here. The setters accept 200, 9 or -1 alike, so any limit has to be enforced
            ' by the caller or by the database.
            colvarHorasSpoSemana.DataType = DbType.Int32
            colvarHorasSpoSemana.MaxLength = 0
            colvarHorasSpoSemana.AutoIncrement = False
            colvarHorasSpoSemana.IsNullable = True
            colvarHorasSpoSemana.IsPrimaryKey = False
            colvarHorasSpoSemana.IsForeignKey = False
            colvarHorasSpoSemana.IsReadOnly = False

            schemaTable.Columns.Add(colvarHorasSpoSemana)

            Dim colvarDiasSpoSemana As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDiasSpoSemana.ColumnName = "DIAS_SPO_SEMANA"
            colvarDiasSpoSemana.DataType = DbType.Int32
            colvarDiasSpoSemana.MaxLength = 0
            colvarDiasSpoSemana.AutoIncrement = False
            colvarDiasSpoSemana.IsNullable = True
            colvarDiasSpoSemana.IsPrimaryKey = False
            colvarDiasSpoSemana.IsForeignKey = False
            colvarDiasSpoSemana.IsReadOnly = False

            schemaTable.Columns.Add(colvarDiasSpoSemana)

            Dim colvarAreaTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAreaTotal.ColumnName = "AREA_TOTAL"
            ' AREA_TOTAL, AREA_COBERTA and AREA_DESCOBERTA are stored independently. Nothing here
            ' derives one from the others or checks them against each other: saving 1000, 600 and
            ' 500 goes through even though 600 + 500 is 1100.
            colvarAreaTotal.DataType = DbType.Int32
            colvarAreaTotal.MaxLength = 0
            colvarAreaTotal.AutoIncrement = False
            colvarAreaTotal.IsNullable = True
            colvarAreaTotal.IsPrimaryKey = False
            colvarAreaTotal.IsForeignKey = False
            colvarAreaTotal.IsReadOnly = False

            schemaTable.Columns.Add(colvarAreaTotal)

            Dim colvarAreaCoberta As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAreaCoberta.ColumnName = "AREA_COBERTA"
            colvarAreaCoberta.DataType = DbType.Int32
            colvarAreaCoberta.MaxLength = 0
            colvarAreaCoberta.AutoIncrement = False
            colvarAreaCoberta.IsNullable = True
            colvarAreaCoberta.IsPrimaryKey = False
            colvarAreaCoberta.IsForeignKey = False
            colvarAreaCoberta.IsReadOnly = False

            schemaTable.Columns.Add(colvarAreaCoberta)

            Dim colvarAreaDescoberta As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAreaDescoberta.ColumnName = "AREA_DESCOBERTA"
            colvarAreaDescoberta.DataType = DbType.Int32
            colvarAreaDescoberta.MaxLength = 0
            colvarAreaDescoberta.AutoIncrement = False
            colvarAreaDescoberta.IsNullable = True
            colvarAreaDescoberta.IsPrimaryKey = False
            colvarAreaDescoberta.IsForeignKey = False
            colvarAreaDescoberta.IsReadOnly = False

            schemaTable.Columns.Add(colvarAreaDescoberta)

            Dim colvarLotacaoRegimeDiurno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarLotacaoRegimeDiurno.ColumnName = "LOTACAO_REGIME_DIURNO"
            ' No lower bound is enforced on this Int32. Through Lotacao_Regime_Diurno a null and a
            ' stored 0 both read 0, and only Lotacao_Regime_DiurnoHasValue separates them.
            colvarLotacaoRegimeDiurno.DataType = DbType.Int32
            colvarLotacaoRegimeDiurno.MaxLength = 0
            colvarLotacaoRegimeDiurno.AutoIncrement = False
            colvarLotacaoRegimeDiurno.IsNullable = True
            colvarLotacaoRegimeDiurno.IsPrimaryKey = False
            colvarLotacaoRegimeDiurno.IsForeignKey = False
            colvarLotacaoRegimeDiurno.IsReadOnly = False

            schemaTable.Columns.Add(colvarLotacaoRegimeDiurno)

            Dim colvarDataEncerramento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataEncerramento.ColumnName = "DATA_ENCERRAMENTO"
            colvarDataEncerramento.DataType = DbType.DateTime
            colvarDataEncerramento.MaxLength = 0
            colvarDataEncerramento.AutoIncrement = False
            colvarDataEncerramento.IsNullable = True
            colvarDataEncerramento.IsPrimaryKey = False
            colvarDataEncerramento.IsForeignKey = False
            colvarDataEncerramento.IsReadOnly = False

            schemaTable.Columns.Add(colvarDataEncerramento)

            Dim colvarContratoAutonomia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarContratoAutonomia.ColumnName = "CONTRATO_AUTONOMIA"
            ' CONTRATO_AUTONOMIA is a non-nullable flag, while INICIO_CONTRATO and FIM_CONTRATO
            ' after it are nullable dates. Nothing here ties them together: the flag can be False
            ' with both dates set, or True with neither.
            colvarContratoAutonomia.DataType = DbType.Boolean
            colvarContratoAutonomia.MaxLength = 0
            colvarContratoAutonomia.AutoIncrement = False
            colvarContratoAutonomia.IsNullable = False
            colvarContratoAutonomia.IsPrimaryKey = False
            colvarContratoAutonomia.IsForeignKey = False
            colvarContratoAutonomia.IsReadOnly = False

            schemaTable.Columns.Add(colvarContratoAutonomia)

            Dim colvarInicioContrato As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarInicioContrato.ColumnName = "INICIO_CONTRATO"
            colvarInicioContrato.DataType = DbType.DateTime
            colvarInicioContrato.MaxLength = 0
            colvarInicioContrato.AutoIncrement = False
            colvarInicioContrato.IsNullable = True
            colvarInicioContrato.IsPrimaryKey = False
            colvarInicioContrato.IsForeignKey = False
            colvarInicioContrato.IsReadOnly = False

            schemaTable.Columns.Add(colvarInicioContrato)

            Dim colvarFimContrato As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFimContrato.ColumnName = "FIM_CONTRATO"
            ' FIM_CONTRATO may be earlier than INICIO_CONTRATO. No ordering is checked when either
            ' date is set or when the row is saved.
            colvarFimContrato.DataType = DbType.DateTime
            colvarFimContrato.MaxLength = 0
            colvarFimContrato.AutoIncrement = False
            colvarFimContrato.IsNullable = True
            colvarFimContrato.IsPrimaryKey = False
            colvarFimContrato.IsForeignKey = False
            colvarFimContrato.IsReadOnly = False

            schemaTable.Columns.Add(colvarFimContrato)

            Dim colvarCodigoOrgaoAdm As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCodigoOrgaoAdm.ColumnName = "CODIGO_ORGAO_ADM"
            ' The third Int16 column, with the same Short property pattern as Codigo_Orgao. The
            ' two are distinct columns, reached at indexes 7 and 47 of the typed-column accessors,
            ' and neither is copied into the other.
            colvarCodigoOrgaoAdm.DataType = DbType.Int16
            colvarCodigoOrgaoAdm.MaxLength = 0
            colvarCodigoOrgaoAdm.AutoIncrement = False
            colvarCodigoOrgaoAdm.IsNullable = True
            colvarCodigoOrgaoAdm.IsPrimaryKey = False
            colvarCodigoOrgaoAdm.IsForeignKey = False
            colvarCodigoOrgaoAdm.IsReadOnly = False

            schemaTable.Columns.Add(colvarCodigoOrgaoAdm)

            Dim colvarInicioOrgao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarInicioOrgao.ColumnName = "INICIO_ORGAO"
            colvarInicioOrgao.DataType = DbType.DateTime
            colvarInicioOrgao.MaxLength = 0
            colvarInicioOrgao.AutoIncrement = False
            colvarInicioOrgao.IsNullable = True
            colvarInicioOrgao.IsPrimaryKey = False
            colvarInicioOrgao.IsForeignKey = False
            colvarInicioOrgao.IsReadOnly = False

            schemaTable.Columns.Add(colvarInicioOrgao)

            Dim colvarFimOrgao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFimOrgao.ColumnName = "FIM_ORGAO"
            ' INICIO_ORGAO and FIM_ORGAO follow the same nullable-date pattern as the contract
            ' dates. When null, each reads as 1 January 1900, and nothing checks that the end
            ' comes after the start.
            colvarFimOrgao.DataType = DbType.DateTime
            colvarFimOrgao.MaxLength = 0
            colvarFimOrgao.AutoIncrement = False
            colvarFimOrgao.IsNullable = True
            colvarFimOrgao.IsPrimaryKey = False
            colvarFimOrgao.IsForeignKey = False
            colvarFimOrgao.IsReadOnly = False

            schemaTable.Columns.Add(colvarFimOrgao)

            Dim colvarPresidente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPresidente.ColumnName = "PRESIDENTE"
            ' PRESIDENTE, DIRECTOR, VICE_PRESIDENTE and ADJUNTO are four independent non-nullable
            ' flags. Any number of them can be True at once, because nothing in this class makes
            ' them exclusive.
            colvarPresidente.DataType = DbType.Boolean
            colvarPresidente.MaxLength = 0
            colvarPresidente.AutoIncrement = False
            colvarPresidente.IsNullable = False
            colvarPresidente.IsPrimaryKey = False
            colvarPresidente.IsForeignKey = False
            colvarPresidente.IsReadOnly = False

            schemaTable.Columns.Add(colvarPresidente)

            Dim colvarDirector As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDirector.ColumnName = "DIRECTOR"
            colvarDirector.DataType = DbType.Boolean
            colvarDirector.MaxLength = 0
            colvarDirector.AutoIncrement = False
            colvarDirector.IsNullable = False
            colvarDirector.IsPrimaryKey = False
            colvarDirector.IsForeignKey = False
            colvarDirector.IsReadOnly = False

            schemaTable.Columns.Add(colvarDirector)

            Dim colvarVicePresidente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarVicePresidente.ColumnName = "VICE_PRESIDENTE"
            colvarVicePresidente.DataType = DbType.Boolean
            colvarVicePresidente.MaxLength = 0
            colvarVicePresidente.AutoIncrement = False
            colvarVicePresidente.IsNullable = False
            colvarVicePresidente.IsPrimaryKey = False
            colvarVicePresidente.IsForeignKey = False
            colvarVicePresidente.IsReadOnly = False

            schemaTable.Columns.Add(colvarVicePresidente)

            Dim colvarAdjunto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAdjunto.ColumnName = "ADJUNTO"
            colvarAdjunto.DataType = DbType.Boolean
            colvarAdjunto.MaxLength = 0
            colvarAdjunto.AutoIncrement = False
            colvarAdjunto.IsNullable = False
            colvarAdjunto.IsPrimaryKey = False
            colvarAdjunto.IsForeignKey = False
            colvarAdjunto.IsReadOnly = False

            schemaTable.Columns.Add(colvarAdjunto)

            Dim colvarNElementos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNElementos.ColumnName = "N_ELEMENTOS"
            ' Int16, so the largest count N_ELEMENTOS can hold is 32767. Its Short property reads
            ' 0 when the column is null, and N_ElementosHasValue tells that apart from a stored 0.
            colvarNElementos.DataType = DbType.Int16
            colvarNElementos.MaxLength = 0
            colvarNElementos.AutoIncrement = False
            colvarNElementos.IsNullable = True
            colvarNElementos.IsPrimaryKey = False
            colvarNElementos.IsForeignKey = False
            colvarNElementos.IsReadOnly = False

            schemaTable.Columns.Add(colvarNElementos)

            Dim colvarGf7ano As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarGf7ano.ColumnName = "GF_7ANO"
            ' GF_7ANO, GF_8ANO and GF_9ANO are three separate non-nullable flags at indexes 55, 56
            ' and 57. Setting one does not affect the others.
            colvarGf7ano.DataType = DbType.Boolean
            colvarGf7ano.MaxLength = 0
            colvarGf7ano.AutoIncrement = False
            colvarGf7ano.IsNullable = False
            colvarGf7ano.IsPrimaryKey = False
            colvarGf7ano.IsForeignKey = False
            colvarGf7ano.IsReadOnly = False

            schemaTable.Columns.Add(colvarGf7ano)

            Dim colvarGf8ano As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarGf8ano.ColumnName = "GF_8ANO"
            colvarGf8ano.DataType = DbType.Boolean
            colvarGf8ano.MaxLength = 0
            colvarGf8ano.AutoIncrement = False
            colvarGf8ano.IsNullable = False
            colvarGf8ano.IsPrimaryKey = False
            colvarGf8ano.IsForeignKey = False
            colvarGf8ano.IsReadOnly = False

            schemaTable.Columns.Add(colvarGf8ano)

            Dim colvarGf9ano As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarGf9ano.ColumnName = "GF_9ANO"
            colvarGf9ano.DataType = DbType.Boolean
            colvarGf9ano.MaxLength = 0
            colvarGf9ano.AutoIncrement = False
            colvarGf9ano.IsNullable = False
            colvarGf9ano.IsPrimaryKey = False
            colvarGf9ano.IsForeignKey = False
            colvarGf9ano.IsReadOnly = False

            schemaTable.Columns.Add(colvarGf9ano)

            ' CODIGONOVO allows 10 characters, against CODIGO's 4.
            Dim colvarCodigonovo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCodigonovo.ColumnName = "CODIGONOVO"
            colvarCodigonovo.DataType = DbType.String
            colvarCodigonovo.MaxLength = 10
            colvarCodigonovo.AutoIncrement = False
            colvarCodigonovo.IsNullable = True
            colvarCodigonovo.IsPrimaryKey = False
            colvarCodigonovo.IsForeignKey = False
            colvarCodigonovo.IsReadOnly = False

            schemaTable.Columns.Add(colvarCodigonovo)

            Dim colvarCodCliente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Cod_Cliente is the column name exactly as written, in mixed case. The property and
            ' the Columns field reuse the same spelling, so here all three names coincide.
            colvarCodCliente.ColumnName = "Cod_Cliente"
            colvarCodCliente.DataType = DbType.String
            colvarCodCliente.MaxLength = 10
            colvarCodCliente.AutoIncrement = False
            colvarCodCliente.IsNullable = True
            colvarCodCliente.IsPrimaryKey = False
            colvarCodCliente.IsForeignKey = False
            colvarCodCliente.IsReadOnly = False

            schemaTable.Columns.Add(colvarCodCliente)

            Dim colvarRegimeSubstituicao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarRegimeSubstituicao.ColumnName = "RegimeSubstituicao"
            ' The last non-nullable Boolean in the Add order, at index 60. Every one of the 17
            ' flag columns is at or before this position, and every later column is nullable
            ' except ID.
            colvarRegimeSubstituicao.DataType = DbType.Boolean
            colvarRegimeSubstituicao.MaxLength = 0
            colvarRegimeSubstituicao.AutoIncrement = False
            colvarRegimeSubstituicao.IsNullable = False
            colvarRegimeSubstituicao.IsPrimaryKey = False
            colvarRegimeSubstituicao.IsForeignKey = False
            colvarRegimeSubstituicao.IsReadOnly = False

            schemaTable.Columns.Add(colvarRegimeSubstituicao)

            Dim colvarCodigoSae As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCodigoSae.ColumnName = "Codigo_SAE"
            ' Codigo_SAE is the fifth and last Int16 column. The property and the Columns field
            ' are named Codigo_Sae, while the string they carry keeps the upper-case "SAE" of the
            ' column name.
            colvarCodigoSae.DataType = DbType.Int16
            colvarCodigoSae.MaxLength = 0
            colvarCodigoSae.AutoIncrement = False
            colvarCodigoSae.IsNullable = True
            colvarCodigoSae.IsPrimaryKey = False
            colvarCodigoSae.IsForeignKey = False
            colvarCodigoSae.IsReadOnly = False

            schemaTable.Columns.Add(colvarCodigoSae)

            Dim colvarTelefoneCae As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTelefoneCae.ColumnName = "Telefone_CAE"
            colvarTelefoneCae.DataType = DbType.String
            colvarTelefoneCae.MaxLength = 15
            colvarTelefoneCae.AutoIncrement = False
            colvarTelefoneCae.IsNullable = True
            colvarTelefoneCae.IsPrimaryKey = False
            colvarTelefoneCae.IsForeignKey = False
            colvarTelefoneCae.IsReadOnly = False

            schemaTable.Columns.Add(colvarTelefoneCae)

            Dim colvarFaxCae As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFaxCae.ColumnName = "Fax_CAE"
            colvarFaxCae.DataType = DbType.String
            colvarFaxCae.MaxLength = 15
            colvarFaxCae.AutoIncrement = False
            colvarFaxCae.IsNullable = True
            colvarFaxCae.IsPrimaryKey = False
            colvarFaxCae.IsForeignKey = False
            colvarFaxCae.IsReadOnly = False

            schemaTable.Columns.Add(colvarFaxCae)

            Dim colvarIdCodigoPostalCae As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Separate from ID_CODIGO_POSTAL at index 14. Each has its own Integer property and
            ' HasValue flag, so clearing this one leaves the other unchanged.
            colvarIdCodigoPostalCae.ColumnName = "ID_Codigo_Postal_CAE"
            colvarIdCodigoPostalCae.DataType = DbType.Int32
            colvarIdCodigoPostalCae.MaxLength = 0
            colvarIdCodigoPostalCae.AutoIncrement = False
            colvarIdCodigoPostalCae.IsNullable = True
            colvarIdCodigoPostalCae.IsPrimaryKey = False
            colvarIdCodigoPostalCae.IsForeignKey = False
            colvarIdCodigoPostalCae.IsReadOnly = False

            schemaTable.Columns.Add(colvarIdCodigoPostalCae)

            Dim colvarMoradaCae As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Morada_CAE and EMail_CAE are the last two Unicode text columns. Every text column
            ' added after them, from Abreviatura on, is AnsiString.
            colvarMoradaCae.ColumnName = "Morada_CAE"
            colvarMoradaCae.DataType = DbType.String
            colvarMoradaCae.MaxLength = 50
            colvarMoradaCae.AutoIncrement = False
            colvarMoradaCae.IsNullable = True
            colvarMoradaCae.IsPrimaryKey = False
            colvarMoradaCae.IsForeignKey = False
            colvarMoradaCae.IsReadOnly = False

            schemaTable.Columns.Add(colvarMoradaCae)

            Dim colvarEMailCae As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEMailCae.ColumnName = "EMail_CAE"
            colvarEMailCae.DataType = DbType.String
            colvarEMailCae.MaxLength = 50
            colvarEMailCae.AutoIncrement = False
            colvarEMailCae.IsNullable = True
            colvarEMailCae.IsPrimaryKey = False
            colvarEMailCae.IsForeignKey = False
            colvarEMailCae.IsReadOnly = False

            schemaTable.Columns.Add(colvarEMailCae)

            Dim colvarAbreviatura As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAbreviatura.ColumnName = "Abreviatura"
            ' From here to the end of the list every text column is AnsiString. The code-page
            ' limit noted at ESCOLA therefore applies to all of them, names and descriptions
            ' included.
            colvarAbreviatura.DataType = DbType.AnsiString
            colvarAbreviatura.MaxLength = 255
            colvarAbreviatura.AutoIncrement = False
            colvarAbreviatura.IsNullable = True
            colvarAbreviatura.IsPrimaryKey = False
            colvarAbreviatura.IsForeignKey = False
            colvarAbreviatura.IsReadOnly = False

            schemaTable.Columns.Add(colvarAbreviatura)

            Dim colvarTesoureiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTesoureiro.ColumnName = "Tesoureiro"
            colvarTesoureiro.DataType = DbType.AnsiString
            colvarTesoureiro.MaxLength = 255
            colvarTesoureiro.AutoIncrement = False
            colvarTesoureiro.IsNullable = True
            colvarTesoureiro.IsPrimaryKey = False
            colvarTesoureiro.IsForeignKey = False
            colvarTesoureiro.IsReadOnly = False

            schemaTable.Columns.Add(colvarTesoureiro)

            ' Fixed-length non-Unicode text of width 2. This differs from Sexo_SA and Sexo_CD,
            ' which are one-character Unicode columns.
            Dim colvarSexoTesoureiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSexoTesoureiro.ColumnName = "SexoTesoureiro"
            colvarSexoTesoureiro.DataType = DbType.AnsiStringFixedLength
            colvarSexoTesoureiro.MaxLength = 2
            colvarSexoTesoureiro.AutoIncrement = False
            colvarSexoTesoureiro.IsNullable = True
            colvarSexoTesoureiro.IsPrimaryKey = False
            colvarSexoTesoureiro.IsForeignKey = False
            colvarSexoTesoureiro.IsReadOnly = False

            schemaTable.Columns.Add(colvarSexoTesoureiro)

            Dim colvarAreaWebPrograma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAreaWebPrograma.ColumnName = "AreaWebPrograma"
            colvarAreaWebPrograma.DataType = DbType.AnsiString
            colvarAreaWebPrograma.MaxLength = 255
            colvarAreaWebPrograma.AutoIncrement = False
            colvarAreaWebPrograma.IsNullable = True
            colvarAreaWebPrograma.IsPrimaryKey = False
            colvarAreaWebPrograma.IsForeignKey = False
            colvarAreaWebPrograma.IsReadOnly = False

            schemaTable.Columns.Add(colvarAreaWebPrograma)

            Dim colvarCodigoCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCodigoCGA.ColumnName = "CodigoCGA"
            ' CodigoCGA is an Int32, while DescricaoCGA, NumGuiaCGA, ReferenciaTransfCGA and
            ' RazaoSocialCGA are text. Only this one of them has a HasValue companion, and it
            ' reads 0 when null.
            colvarCodigoCGA.DataType = DbType.Int32
            colvarCodigoCGA.MaxLength = 0
            colvarCodigoCGA.AutoIncrement = False
            colvarCodigoCGA.IsNullable = True
            colvarCodigoCGA.IsPrimaryKey = False
            colvarCodigoCGA.IsForeignKey = False
            colvarCodigoCGA.IsReadOnly = False

            schemaTable.Columns.Add(colvarCodigoCGA)

            Dim colvarDescricaoCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDescricaoCGA.ColumnName = "DescricaoCGA"
            colvarDescricaoCGA.DataType = DbType.AnsiString
            colvarDescricaoCGA.MaxLength = 255
            colvarDescricaoCGA.AutoIncrement = False
            colvarDescricaoCGA.IsNullable = True
            colvarDescricaoCGA.IsPrimaryKey = False
            colvarDescricaoCGA.IsForeignKey = False
            colvarDescricaoCGA.IsReadOnly = False

            schemaTable.Columns.Add(colvarDescricaoCGA)

            Dim colvarNumGuiaCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumGuiaCGA.ColumnName = "NumGuiaCGA"
            colvarNumGuiaCGA.DataType = DbType.AnsiString
            colvarNumGuiaCGA.MaxLength = 50
            colvarNumGuiaCGA.AutoIncrement = False
            colvarNumGuiaCGA.IsNullable = True
            colvarNumGuiaCGA.IsPrimaryKey = False
            colvarNumGuiaCGA.IsForeignKey = False
            colvarNumGuiaCGA.IsReadOnly = False

            schemaTable.Columns.Add(colvarNumGuiaCGA)

            Dim colvarDescricaoCGD As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDescricaoCGD.ColumnName = "DescricaoCGD"
            colvarDescricaoCGD.DataType = DbType.AnsiString
            colvarDescricaoCGD.MaxLength = 255
            colvarDescricaoCGD.AutoIncrement = False
            colvarDescricaoCGD.IsNullable = True
            colvarDescricaoCGD.IsPrimaryKey = False
            colvarDescricaoCGD.IsForeignKey = False
            colvarDescricaoCGD.IsReadOnly = False

            schemaTable.Columns.Add(colvarDescricaoCGD)

            Dim colvarEscolaMin As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' EscolaMin, EscolaSE, EscolaCap, EscolaDiv and EscolaSub are five 50-character
            ' AnsiString columns. They are independent of ESCOLA and of each other, so a value set
            ' in one is not copied into the rest.
            colvarEscolaMin.ColumnName = "EscolaMin"
            colvarEscolaMin.DataType = DbType.AnsiString
            colvarEscolaMin.MaxLength = 50
            colvarEscolaMin.AutoIncrement = False
            colvarEscolaMin.IsNullable = True
            colvarEscolaMin.IsPrimaryKey = False
            colvarEscolaMin.IsForeignKey = False
            colvarEscolaMin.IsReadOnly = False

            schemaTable.Columns.Add(colvarEscolaMin)

            Dim colvarEscolaSE As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEscolaSE.ColumnName = "EscolaSE"
            colvarEscolaSE.DataType = DbType.AnsiString
            colvarEscolaSE.MaxLength = 50
            colvarEscolaSE.AutoIncrement = False
            colvarEscolaSE.IsNullable = True
            colvarEscolaSE.IsPrimaryKey = False
            colvarEscolaSE.IsForeignKey = False
            colvarEscolaSE.IsReadOnly = False

            schemaTable.Columns.Add(colvarEscolaSE)

            Dim colvarEscolaCap As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEscolaCap.ColumnName = "EscolaCap"
            colvarEscolaCap.DataType = DbType.AnsiString
            colvarEscolaCap.MaxLength = 50
            colvarEscolaCap.AutoIncrement = False
            colvarEscolaCap.IsNullable = True
            colvarEscolaCap.IsPrimaryKey = False
            colvarEscolaCap.IsForeignKey = False
            colvarEscolaCap.IsReadOnly = False

            schemaTable.Columns.Add(colvarEscolaCap)

            Dim colvarEscolaDiv As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEscolaDiv.ColumnName = "EscolaDiv"
            colvarEscolaDiv.DataType = DbType.AnsiString
            colvarEscolaDiv.MaxLength = 50
            colvarEscolaDiv.AutoIncrement = False
            colvarEscolaDiv.IsNullable = True
            colvarEscolaDiv.IsPrimaryKey = False
            colvarEscolaDiv.IsForeignKey = False
            colvarEscolaDiv.IsReadOnly = False

            schemaTable.Columns.Add(colvarEscolaDiv)

            Dim colvarEscolaSub As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEscolaSub.ColumnName = "EscolaSub"
            colvarEscolaSub.DataType = DbType.AnsiString
            colvarEscolaSub.MaxLength = 50
            colvarEscolaSub.AutoIncrement = False
            colvarEscolaSub.IsNullable = True
            colvarEscolaSub.IsPrimaryKey = False
            colvarEscolaSub.IsForeignKey = False
            colvarEscolaSub.IsReadOnly = False

            schemaTable.Columns.Add(colvarEscolaSub)

            Dim colvarIdDistrito As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' ID_Distrito and ID_Concelho use mixed case, unlike ID_FREGUESIA, and Columns keeps
            ' each spelling exactly as written here.
            colvarIdDistrito.ColumnName = "ID_Distrito"
            colvarIdDistrito.DataType = DbType.Int32
            colvarIdDistrito.MaxLength = 0
            colvarIdDistrito.AutoIncrement = False
            colvarIdDistrito.IsNullable = True
            colvarIdDistrito.IsPrimaryKey = False
            colvarIdDistrito.IsForeignKey = False
            colvarIdDistrito.IsReadOnly = False

            schemaTable.Columns.Add(colvarIdDistrito)

            Dim colvarIdConcelho As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIdConcelho.ColumnName = "ID_Concelho"
            colvarIdConcelho.DataType = DbType.Int32
            colvarIdConcelho.MaxLength = 0
            colvarIdConcelho.AutoIncrement = False
            colvarIdConcelho.IsNullable = True
            colvarIdConcelho.IsPrimaryKey = False
            colvarIdConcelho.IsForeignKey = False
            colvarIdConcelho.IsReadOnly = False

            schemaTable.Columns.Add(colvarIdConcelho)

            Dim colvarReferenciaTransfCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarReferenciaTransfCGA.ColumnName = "ReferenciaTransfCGA"
            colvarReferenciaTransfCGA.DataType = DbType.AnsiString
            colvarReferenciaTransfCGA.MaxLength = 50
            colvarReferenciaTransfCGA.AutoIncrement = False
            colvarReferenciaTransfCGA.IsNullable = True
            colvarReferenciaTransfCGA.IsPrimaryKey = False
            colvarReferenciaTransfCGA.IsForeignKey = False
            colvarReferenciaTransfCGA.IsReadOnly = False

            schemaTable.Columns.Add(colvarReferenciaTransfCGA)

            Dim colvarCodigoSS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' CodigoSS holds 50 characters of text, not a number like CodigoCGA, so a value such
            ' as "007" keeps its leading zeros.
            colvarCodigoSS.ColumnName = "CodigoSS"
            colvarCodigoSS.DataType = DbType.AnsiString
            colvarCodigoSS.MaxLength = 50
            colvarCodigoSS.AutoIncrement = False
            colvarCodigoSS.IsNullable = True
            colvarCodigoSS.IsPrimaryKey = False
            colvarCodigoSS.IsForeignKey = False
            colvarCodigoSS.IsReadOnly = False

            schemaTable.Columns.Add(colvarCodigoSS)

            Dim colvarDescricaoSS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDescricaoSS.ColumnName = "DescricaoSS"
            colvarDescricaoSS.DataType = DbType.AnsiString
            ' Seventy characters, the only width of 70 in this table.
            colvarDescricaoSS.MaxLength = 70
            colvarDescricaoSS.AutoIncrement = False
            colvarDescricaoSS.IsNullable = True
            colvarDescricaoSS.IsPrimaryKey = False
            colvarDescricaoSS.IsForeignKey = False
            colvarDescricaoSS.IsReadOnly = False

            schemaTable.Columns.Add(colvarDescricaoSS)

            Dim colvarNumeroSS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroSS.ColumnName = "NumeroSS"
            colvarNumeroSS.DataType = DbType.AnsiString
            colvarNumeroSS.MaxLength = 50
            colvarNumeroSS.AutoIncrement = False
            colvarNumeroSS.IsNullable = True
            colvarNumeroSS.IsPrimaryKey = False
            colvarNumeroSS.IsForeignKey = False
            colvarNumeroSS.IsReadOnly = False

            schemaTable.Columns.Add(colvarNumeroSS)

            Dim colvarNomeEscolaImprimir As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' NomeEscolaImprimir is a separate 255-character column and does not follow changes to
            ' ESCOLA. If both are meant to show the same name, both must be set.
            colvarNomeEscolaImprimir.ColumnName = "NomeEscolaImprimir"
            colvarNomeEscolaImprimir.DataType = DbType.AnsiString
            colvarNomeEscolaImprimir.MaxLength = 255
            colvarNomeEscolaImprimir.AutoIncrement = False
            colvarNomeEscolaImprimir.IsNullable = True
            colvarNomeEscolaImprimir.IsPrimaryKey = False
            colvarNomeEscolaImprimir.IsForeignKey = False
            colvarNomeEscolaImprimir.IsReadOnly = False

            schemaTable.Columns.Add(colvarNomeEscolaImprimir)

            Dim colvarAutonomiaPedagogica As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAutonomiaPedagogica.ColumnName = "AutonomiaPedagogica"
            ' AutonomiaPedagogica and TipoEntidadeTitular are nullable Int32 values. This class
            ' defines no list of allowed numbers for either and accepts any Int32.
            colvarAutonomiaPedagogica.DataType = DbType.Int32
            colvarAutonomiaPedagogica.MaxLength = 0
            colvarAutonomiaPedagogica.AutoIncrement = False
            colvarAutonomiaPedagogica.IsNullable = True
            colvarAutonomiaPedagogica.IsPrimaryKey = False
            colvarAutonomiaPedagogica.IsForeignKey = False
            colvarAutonomiaPedagogica.IsReadOnly = False

            schemaTable.Columns.Add(colvarAutonomiaPedagogica)

            Dim colvarTipoEntidadeTitular As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTipoEntidadeTitular.ColumnName = "TipoEntidadeTitular"
            colvarTipoEntidadeTitular.DataType = DbType.Int32
            colvarTipoEntidadeTitular.MaxLength = 0
            colvarTipoEntidadeTitular.AutoIncrement = False
            colvarTipoEntidadeTitular.IsNullable = True
            colvarTipoEntidadeTitular.IsPrimaryKey = False
            colvarTipoEntidadeTitular.IsForeignKey = False
            colvarTipoEntidadeTitular.IsReadOnly = False

            schemaTable.Columns.Add(colvarTipoEntidadeTitular)

            Dim colvarEntidadeTitular As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEntidadeTitular.ColumnName = "EntidadeTitular"
            colvarEntidadeTitular.DataType = DbType.AnsiString
            colvarEntidadeTitular.MaxLength = 255
            colvarEntidadeTitular.AutoIncrement = False
            colvarEntidadeTitular.IsNullable = True
            colvarEntidadeTitular.IsPrimaryKey = False
            colvarEntidadeTitular.IsForeignKey = False
            colvarEntidadeTitular.IsReadOnly = False

            schemaTable.Columns.Add(colvarEntidadeTitular)

            Dim colvarData1Autorizacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Data1Autorizacao, DataAlvara and DataAutorizacao are the seventh, eighth and ninth
            ' nullable DateTime columns. Each one reads as 1 January 1900 when null.
            colvarData1Autorizacao.ColumnName = "Data1Autorizacao"
            colvarData1Autorizacao.DataType = DbType.DateTime
            colvarData1Autorizacao.MaxLength = 0
            colvarData1Autorizacao.AutoIncrement = False
            colvarData1Autorizacao.IsNullable = True
            colvarData1Autorizacao.IsPrimaryKey = False
            colvarData1Autorizacao.IsForeignKey = False
            colvarData1Autorizacao.IsReadOnly = False

            schemaTable.Columns.Add(colvarData1Autorizacao)

            Dim colvarNumAlvara As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumAlvara.ColumnName = "NumAlvara"
            colvarNumAlvara.DataType = DbType.AnsiString
            colvarNumAlvara.MaxLength = 50
            colvarNumAlvara.AutoIncrement = False
            colvarNumAlvara.IsNullable = True
            colvarNumAlvara.IsPrimaryKey = False
            colvarNumAlvara.IsForeignKey = False
            colvarNumAlvara.IsReadOnly = False

            schemaTable.Columns.Add(colvarNumAlvara)

            Dim colvarDataAlvara As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataAlvara.ColumnName = "DataAlvara"
            colvarDataAlvara.DataType = DbType.DateTime
            colvarDataAlvara.MaxLength = 0
            colvarDataAlvara.AutoIncrement = False
            colvarDataAlvara.IsNullable = True
            colvarDataAlvara.IsPrimaryKey = False
            colvarDataAlvara.IsForeignKey = False
            colvarDataAlvara.IsReadOnly = False

            schemaTable.Columns.Add(colvarDataAlvara)

            Dim colvarNumAutorizacaoDef As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumAutorizacaoDef.ColumnName = "NumAutorizacaoDef"
            colvarNumAutorizacaoDef.DataType = DbType.AnsiString
            colvarNumAutorizacaoDef.MaxLength = 50
            colvarNumAutorizacaoDef.AutoIncrement = False
            colvarNumAutorizacaoDef.IsNullable = True
            colvarNumAutorizacaoDef.IsPrimaryKey = False
            colvarNumAutorizacaoDef.IsForeignKey = False
            colvarNumAutorizacaoDef.IsReadOnly = False

            schemaTable.Columns.Add(colvarNumAutorizacaoDef)

            Dim colvarDataAutorizacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataAutorizacao.ColumnName = "DataAutorizacao"
            colvarDataAutorizacao.DataType = DbType.DateTime
            colvarDataAutorizacao.MaxLength = 0
            colvarDataAutorizacao.AutoIncrement = False
            colvarDataAutorizacao.IsNullable = True
            colvarDataAutorizacao.IsPrimaryKey = False
            colvarDataAutorizacao.IsForeignKey = False
            colvarDataAutorizacao.IsReadOnly = False

            schemaTable.Columns.Add(colvarDataAutorizacao)

            Dim colvarNumTurmas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' NumTurmas is the last nullable Int32 before the key. FK_DRE, after ID, is the only
            ' nullable integer that comes later.
            colvarNumTurmas.ColumnName = "NumTurmas"
            colvarNumTurmas.DataType = DbType.Int32
            colvarNumTurmas.MaxLength = 0
            colvarNumTurmas.AutoIncrement = False
            colvarNumTurmas.IsNullable = True
            colvarNumTurmas.IsPrimaryKey = False
            colvarNumTurmas.IsForeignKey = False
            colvarNumTurmas.IsReadOnly = False

            schemaTable.Columns.Add(colvarNumTurmas)

            Dim colvarSeguradoraEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSeguradoraEscola.ColumnName = "SeguradoraEscola"
            colvarSeguradoraEscola.DataType = DbType.AnsiString
            colvarSeguradoraEscola.MaxLength = 255
            colvarSeguradoraEscola.AutoIncrement = False
            colvarSeguradoraEscola.IsNullable = True
            colvarSeguradoraEscola.IsPrimaryKey = False
            colvarSeguradoraEscola.IsForeignKey = False
            colvarSeguradoraEscola.IsReadOnly = False

            schemaTable.Columns.Add(colvarSeguradoraEscola)

            Dim colvarRazaoSocialCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarRazaoSocialCGA.ColumnName = "RazaoSocialCGA"
            colvarRazaoSocialCGA.DataType = DbType.AnsiString
            colvarRazaoSocialCGA.MaxLength = 255
            colvarRazaoSocialCGA.AutoIncrement = False
            colvarRazaoSocialCGA.IsNullable = True
            colvarRazaoSocialCGA.IsPrimaryKey = False
            colvarRazaoSocialCGA.IsForeignKey = False
            colvarRazaoSocialCGA.IsReadOnly = False

            schemaTable.Columns.Add(colvarRazaoSocialCGA)

            Dim colvarNumApoliceSeguro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumApoliceSeguro.ColumnName = "NumApoliceSeguro"
            colvarNumApoliceSeguro.DataType = DbType.AnsiString
            colvarNumApoliceSeguro.MaxLength = 50
            colvarNumApoliceSeguro.AutoIncrement = False
            colvarNumApoliceSeguro.IsNullable = True
            colvarNumApoliceSeguro.IsPrimaryKey = False
            colvarNumApoliceSeguro.IsForeignKey = False
            colvarNumApoliceSeguro.IsReadOnly = False

            schemaTable.Columns.Add(colvarNumApoliceSeguro)

            Dim colvarCodigoSeguradora As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCodigoSeguradora.ColumnName = "CodigoSeguradora"
            colvarCodigoSeguradora.DataType = DbType.AnsiString
            colvarCodigoSeguradora.MaxLength = 50
            colvarCodigoSeguradora.AutoIncrement = False
            colvarCodigoSeguradora.IsNullable = True
            colvarCodigoSeguradora.IsPrimaryKey = False
            colvarCodigoSeguradora.IsForeignKey = False
            colvarCodigoSeguradora.IsReadOnly = False

            schemaTable.Columns.Add(colvarCodigoSeguradora)

            Dim colvarNIFRepresentanteLegal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' NIFRepresentanteLegal, NIFDiretor and NIFDiretorPedagogico are all 50-character
            ' AnsiString columns. No check-digit or format test appears in this class.
            colvarNIFRepresentanteLegal.ColumnName = "NIFRepresentanteLegal"
            colvarNIFRepresentanteLegal.DataType = DbType.AnsiString
            colvarNIFRepresentanteLegal.MaxLength = 50
            colvarNIFRepresentanteLegal.AutoIncrement = False
            colvarNIFRepresentanteLegal.IsNullable = True
            colvarNIFRepresentanteLegal.IsPrimaryKey = False
            colvarNIFRepresentanteLegal.IsForeignKey = False
            colvarNIFRepresentanteLegal.IsReadOnly = False

            schemaTable.Columns.Add(colvarNIFRepresentanteLegal)

            ' IBAN allows up to 50 non-Unicode characters. No format is checked in this class.
            Dim colvarIban As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIban.ColumnName = "IBAN"
            colvarIban.DataType = DbType.AnsiString
            colvarIban.MaxLength = 50
            colvarIban.AutoIncrement = False
            colvarIban.IsNullable = True
            colvarIban.IsPrimaryKey = False
            colvarIban.IsForeignKey = False
            colvarIban.IsReadOnly = False

            schemaTable.Columns.Add(colvarIban)

            Dim colvarSwiftBic As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' SWIFT_BIC, like IBAN, holds 50 AnsiString characters with no format check here. Its
            ' property is named Swift_Bic.
            colvarSwiftBic.ColumnName = "SWIFT_BIC"
            colvarSwiftBic.DataType = DbType.AnsiString
            colvarSwiftBic.MaxLength = 50
            colvarSwiftBic.AutoIncrement = False
            colvarSwiftBic.IsNullable = True
            colvarSwiftBic.IsPrimaryKey = False
            colvarSwiftBic.IsForeignKey = False
            colvarSwiftBic.IsReadOnly = False

            schemaTable.Columns.Add(colvarSwiftBic)

            ' ID is the auto-increment primary key. Insert leaves it for the database to assign,
            ' Update needs it to find the row, and the keyID constructor matches on it.
            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' The only AutoIncrement column. Insert takes no varId, so the new row's ID is
            ' whatever the database assigns. Insert is a Sub, so it does not hand that number back
            ' to its caller.
            colvarId.AutoIncrement = True
            ' Non-nullable, so the Id property reads a plain Integer and has no HasValue flag.
            ' Update with varId 0 addresses the row whose ID is 0, if one exists, because 0 is an
            ' ordinary key value to this code.
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False

            schemaTable.Columns.Add(colvarId)

            ' IsForeignKey is False here, so the schema records no relation for FK_DRE. It is an
            ' ordinary nullable integer to this class.
            Dim colvarFkDre As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkDre.ColumnName = "FK_DRE"
            colvarFkDre.DataType = DbType.Int32
            colvarFkDre.MaxLength = 0
            colvarFkDre.AutoIncrement = False
            colvarFkDre.IsNullable = True
            colvarFkDre.IsPrimaryKey = False
            colvarFkDre.IsForeignKey = False
            colvarFkDre.IsReadOnly = False

            schemaTable.Columns.Add(colvarFkDre)

            Dim colvarNomeDiretor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' NomeDiretor, NomeDiretorPedagogico and EntidadeAutorDefinitiva are the only columns
            ' 150 characters wide.
            colvarNomeDiretor.ColumnName = "NomeDiretor"
            colvarNomeDiretor.DataType = DbType.AnsiString
            colvarNomeDiretor.MaxLength = 150
            colvarNomeDiretor.AutoIncrement = False
            colvarNomeDiretor.IsNullable = True
            colvarNomeDiretor.IsPrimaryKey = False
            colvarNomeDiretor.IsForeignKey = False
            colvarNomeDiretor.IsReadOnly = False

            schemaTable.Columns.Add(colvarNomeDiretor)

            Dim colvarNIFDiretor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNIFDiretor.ColumnName = "NIFDiretor"
            colvarNIFDiretor.DataType = DbType.AnsiString
            colvarNIFDiretor.MaxLength = 50
            colvarNIFDiretor.AutoIncrement = False
            colvarNIFDiretor.IsNullable = True
            colvarNIFDiretor.IsPrimaryKey = False
            colvarNIFDiretor.IsForeignKey = False
            colvarNIFDiretor.IsReadOnly = False

            schemaTable.Columns.Add(colvarNIFDiretor)

            Dim colvarNomeDiretorPedagogico As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNomeDiretorPedagogico.ColumnName = "NomeDiretorPedagogico"
            colvarNomeDiretorPedagogico.DataType = DbType.AnsiString
            colvarNomeDiretorPedagogico.MaxLength = 150
            colvarNomeDiretorPedagogico.AutoIncrement = False
            colvarNomeDiretorPedagogico.IsNullable = True
            colvarNomeDiretorPedagogico.IsPrimaryKey = False
            colvarNomeDiretorPedagogico.IsForeignKey = False
            colvarNomeDiretorPedagogico.IsReadOnly = False

            schemaTable.Columns.Add(colvarNomeDiretorPedagogico)

            Dim colvarNIFDiretorPedagogico As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNIFDiretorPedagogico.ColumnName = "NIFDiretorPedagogico"
            colvarNIFDiretorPedagogico.DataType = DbType.AnsiString
            colvarNIFDiretorPedagogico.MaxLength = 50
            colvarNIFDiretorPedagogico.AutoIncrement = False
            colvarNIFDiretorPedagogico.IsNullable = True
            colvarNIFDiretorPedagogico.IsPrimaryKey = False
            colvarNIFDiretorPedagogico.IsForeignKey = False
            colvarNIFDiretorPedagogico.IsReadOnly = False

            schemaTable.Columns.Add(colvarNIFDiretorPedagogico)

            Dim colvarEntidadeAutorDefinitiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The last Add, at index 109, which EntidadeAutorDefinitivaColumn returns.
            colvarEntidadeAutorDefinitiva.ColumnName = "EntidadeAutorDefinitiva"
            colvarEntidadeAutorDefinitiva.DataType = DbType.AnsiString
            colvarEntidadeAutorDefinitiva.MaxLength = 150
            colvarEntidadeAutorDefinitiva.AutoIncrement = False
            colvarEntidadeAutorDefinitiva.IsNullable = True
            colvarEntidadeAutorDefinitiva.IsPrimaryKey = False
            colvarEntidadeAutorDefinitiva.IsForeignKey = False
            colvarEntidadeAutorDefinitiva.IsReadOnly = False

            schemaTable.Columns.Add(colvarEntidadeAutorDefinitiva)

            ' BaseSchema is set before the provider registration. Registering under "Escola" with
            ' the provider named at the top lets queries built from this schema find the table.
            ' The name and provider must stay the same as those passed to the Table constructor.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("Escola", schemaTable)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Goes through Schema, so the column list is built on first use even when no Escola has yet
    ''' been constructed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region " Columns "

    ''' <summary>
    ''' The XmlAttribute names set the serialized attribute names. Renaming one changes the XML
    ''' written and expected when reading it back.
    ''' </summary>
    <XmlAttribute("Codigo")> _
    Public Property Codigo() As String
        Get
            ' Values are keyed by the string in Columns.Codigo, "CODIGO", not by the property
            ' name, so renaming the property would not change the column it reads.
            Return GetColumnValue(Of String)(Columns.Codigo)
        End Get
        Set(ByVal value As String)
            ' The value reaches SetColumnValue unchanged. Nothing and an empty string are
            ' different arguments to it, and no trimming, change of case or length check happens
            ' on the way.
            SetColumnValue(Columns.Codigo, value)
        End Set
    End Property

    <XmlAttribute("Cod_Dapp")> _
    Public Property Cod_Dapp() As String
        Get
            Return GetColumnValue(Of String)(Columns.Cod_Dapp)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Cod_Dapp, value)
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as 0, so here 0 and "no value" look the same; Id_CaeHasValue tells them
    ''' apart. The setter takes a plain Integer, so assigning through it always stores a value.
    ''' </summary>
    <XmlAttribute("Id_Cae")> _
    Public Property Id_Cae() As Integer
        Get
            ' GetColumnValue is asked for Integer? so that a null column can come back as an empty
            ' Nullable, and GetValueOrDefault then turns it into 0. A stored 17 reads 17, a stored
            ' 0 reads 0, and a null also reads 0.
            Return GetColumnValue(Of Integer?)(Columns.Id_Cae).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Cae, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps these helper flags out of the serialized XML. Setting False stores null.
    ''' Setting True on a null column stores 0. Setting True when a value already exists leaves it
    ''' unchanged. Example: column null, then Id_CaeHasValue = True, after which Id_Cae reads 0 and
    ''' Id_CaeHasValue reads True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Id_CaeHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Id_Cae).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Cae)
            ' False clears whatever is stored. A column holding 42 becomes null, after which
            ' Id_Cae reads 0 and Id_CaeHasValue reads False.
            If hasValue = False Then
                SetColumnValue(Columns.Id_Cae, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                ' Reached only when hasValue is True and val is empty. The 0 written here is the
                ' same number the getter already showed for null, so Id_Cae reads 0 both before
                ' and after, and only Id_CaeHasValue changes.
                SetColumnValue(Columns.Id_Cae, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Id_Tipo")> _
    Public Property Id_Tipo() As Integer
        Get
            ' Same nullable pattern as Id_Cae: null reads 0 through GetValueOrDefault, and
            ' Id_TipoHasValue separates that from a stored 0.
            Return GetColumnValue(Of Integer?)(Columns.Id_Tipo).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Tipo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Id_TipoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Id_Tipo).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Tipo)
            If hasValue = False Then
                SetColumnValue(Columns.Id_Tipo, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                ' On a column holding 5, setting Id_TipoHasValue to True keeps 5, because this
                ' branch runs only when val is empty. On a null column it stores 0.
                SetColumnValue(Columns.Id_Tipo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("EscolaX")> _
    Public Property EscolaX() As String
        Get
            ' Reads the ESCOLA column. Columns.EscolaX holds "ESCOLA", so the database name
            ' differs from both this property and its XML attribute.
            Return GetColumnValue(Of String)(Columns.EscolaX)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscolaX, value)
        End Set
    End Property

    <XmlAttribute("Chefe_Adm")> _
    Public Property Chefe_Adm() As String
        Get
            Return GetColumnValue(Of String)(Columns.Chefe_Adm)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Chefe_Adm, value)
        End Set
    End Property

    <XmlAttribute("Sexo_Sa")> _
    Public Property Sexo_Sa() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sexo_Sa)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sexo_Sa, value)
        End Set
    End Property

    ''' <summary>
    ''' Short version of the nullable pattern: a null reads as 0, and Codigo_OrgaoHasValue
    ''' distinguishes the two.
    ''' </summary>
    <XmlAttribute("Codigo_Orgao")> _
    Public Property Codigo_Orgao() As Short
        Get
            Return GetColumnValue(Of Short?)(Columns.Codigo_Orgao).GetValueOrDefault
        End Get
        Set(ByVal value As Short)
            ' Short parameter, so a caller's value outside the Int16 range fails in the caller's
            ' own conversion to Short before this setter runs. SetColumnValue therefore only ever
            ' receives numbers that fit the column.
            SetColumnValue(Columns.Codigo_Orgao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Codigo_OrgaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Short?)(Columns.Codigo_Orgao).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Short? = GetColumnValue(Of Short?)(Columns.Codigo_Orgao)
            If hasValue = False Then
                SetColumnValue(Columns.Codigo_Orgao, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Codigo_Orgao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Pres_Cd")> _
    Public Property Pres_Cd() As String
        Get
            Return GetColumnValue(Of String)(Columns.Pres_Cd)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Pres_Cd, value)
        End Set
    End Property

    <XmlAttribute("Sexo_Cd")> _
    Public Property Sexo_Cd() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sexo_Cd)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sexo_Cd, value)
        End Set
    End Property

    <XmlAttribute("Local")> _
    Public Property Local() As String
        Get
            Return GetColumnValue(Of String)(Columns.Local)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Local, value)
        End Set
    End Property

    <XmlAttribute("Id_Freguesia")> _
    Public Property Id_Freguesia() As Integer
        Get
            ' A null ID_FREGUESIA reads as 0 here. Code that treats 0 as missing would also treat
            ' a genuinely stored 0 that way, so Id_FreguesiaHasValue is the test that tells them
            ' apart.
            Return GetColumnValue(Of Integer?)(Columns.Id_Freguesia).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Freguesia, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Id_FreguesiaHasValue() As Boolean
        Get
            ' HasValue comes straight from the Nullable the column returns. It is True for a
            ' stored 0 and False only for null, so two rows that both read 0 through Id_Freguesia
            ' can give different answers here.
            Return GetColumnValue(Of Integer?)(Columns.Id_Freguesia).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Freguesia)
            If hasValue = False Then
                SetColumnValue(Columns.Id_Freguesia, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Id_Freguesia, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read as a plain Double, matching the non-nullable column, so there is no HasValue companion.
    ''' </summary>
    <XmlAttribute("Ano_Ini")> _
    Public Property Ano_Ini() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.Ano_Ini)
        End Get
        Set(ByVal value As Double)
            ' Any Double is accepted, including NaN and the infinities, because no range check
            ' runs before SetColumnValue. Whether the database then accepts such a value is
            ' decided outside this class.
            SetColumnValue(Columns.Ano_Ini, value)
        End Set
    End Property

    <XmlAttribute("Hab_Ini")> _
    Public Property Hab_Ini() As Double
        Get
            ' Same plain Double read as Ano_Ini. HAB_INI has no HasValue flag and no null path, so
            ' the only way to change it through this class is to assign another number.
            Return GetColumnValue(Of Double)(Columns.Hab_Ini)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Hab_Ini, value)
        End Set
    End Property

    <XmlAttribute("Id_Codigo_Postal")> _
    Public Property Id_Codigo_Postal() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Id_Codigo_Postal).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Codigo_Postal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Id_Codigo_PostalHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Id_Codigo_Postal).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Codigo_Postal)
            If hasValue = False Then
                SetColumnValue(Columns.Id_Codigo_Postal, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                ' Mirrors the other integer flags: True on a null ID_CODIGO_POSTAL stores 0, True
                ' on a stored 1234 leaves 1234, and False stores null whatever was there.
                SetColumnValue(Columns.Id_Codigo_Postal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Telefone")> _
    Public Property Telefone() As String
        Get
            ' TELEFONE is text, so a value such as "+12 345 678 9012" keeps its plus sign and
            ' spaces. That example is 16 characters, one more than the 15 the column declares.
            Return GetColumnValue(Of String)(Columns.Telefone)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telefone, value)
        End Set
    End Property

    <XmlAttribute("Fax")> _
    Public Property Fax() As String
        Get
            Return GetColumnValue(Of String)(Columns.Fax)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Fax, value)
        End Set
    End Property

    <XmlAttribute("Nc")> _
    Public Property Nc() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nc)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nc, value)
        End Set
    End Property

    <XmlAttribute("Nib")> _
    Public Property Nib() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nib)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nib, value)
        End Set
    End Property

    <XmlAttribute("Email")> _
    Public Property Email() As String
        Get
            Return GetColumnValue(Of String)(Columns.Email)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Email, value)
        End Set
    End Property

    <XmlAttribute("Webpage")> _
    Public Property Webpage() As String
        Get
            Return GetColumnValue(Of String)(Columns.Webpage)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Webpage, value)
        End Set
    End Property

    <XmlAttribute("Localidade")> _
    Public Property Localidade() As String
        Get
            Return GetColumnValue(Of String)(Columns.Localidade)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Localidade, value)
        End Set
    End Property

    ''' <summary>
    ''' Plain Boolean, matching the non-nullable column.
    ''' </summary>
    <XmlAttribute("Nocturno")> _
    Public Property Nocturno() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Nocturno)
        End Get
        Set(ByVal value As Boolean)
            ' Booleans pass straight through. There is no Nothing case to handle, because Boolean
            ' is a value type and the column is non-nullable.
            SetColumnValue(Columns.Nocturno, value)
        End Set
    End Property

    <XmlAttribute("SegundoCiclo")> _
    Public Property SegundoCiclo() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.SegundoCiclo)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.SegundoCiclo, value)
        End Set
    End Property

    <XmlAttribute("TerceiroCiclo")> _
    Public Property TerceiroCiclo() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.TerceiroCiclo)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.TerceiroCiclo, value)
        End Set
    End Property

    <XmlAttribute("Secundario")> _
    Public Property Secundario() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Secundario)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Secundario, value)
        End Set
    End Property

    <XmlAttribute("Codigo_Tipologia")> _
    Public Property Codigo_Tipologia() As Short
        Get
            ' Same Short pattern as Codigo_Orgao: null reads 0, and Codigo_TipologiaHasValue
            ' separates that from a stored 0.
            Return GetColumnValue(Of Short?)(Columns.Codigo_Tipologia).GetValueOrDefault
        End Get
        Set(ByVal value As Short)
            SetColumnValue(Columns.Codigo_Tipologia, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Codigo_TipologiaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Short?)(Columns.Codigo_Tipologia).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Short? = GetColumnValue(Of Short?)(Columns.Codigo_Tipologia)
            If hasValue = False Then
                SetColumnValue(Columns.Codigo_Tipologia, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Codigo_Tipologia, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as 1 January 1900, not DateTime.MinValue, so that date means "no value"
    ''' when read through this property. Use Data_Inicio_ActividadeHasValue to tell a stored
    ''' 1900-01-01 from null. The setter always stores a date, never null.
    ''' </summary>
    <XmlAttribute("Data_Inicio_Actividade")> _
    Public Property Data_Inicio_Actividade() As DateTime
        Get
            Return GetColumnValue(Of DateTime?)(Columns.Data_Inicio_Actividade).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            ' DateTime.MinValue, the default DateTime, is passed through unchanged. This setter
            ' does not swap it for null or for the 1900 substitute, so it is stored as a real
            ' date.
            SetColumnValue(Columns.Data_Inicio_Actividade, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null date stores 1 January 1900, the same value the getter already
    ''' substitutes for null. Reading the date therefore gives the same result before and after, and
    ''' only this flag changes.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Data_Inicio_ActividadeHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.Data_Inicio_Actividade).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data_Inicio_Actividade)
            If hasValue = False Then
                ' False stores null. Data_Inicio_Actividade then reads 1 January 1900, so reading
                ' the date alone cannot show that it was cleared.
                SetColumnValue(Columns.Data_Inicio_Actividade, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Data_Inicio_Actividade, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("N_Alvara")> _
    Public Property N_Alvara() As Integer
        Get
            ' Reads the Int32 N_ALVARA, not the text NumAlvara, so the two properties can hold
            ' unrelated values.
            Return GetColumnValue(Of Integer?)(Columns.N_Alvara).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.N_Alvara, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property N_AlvaraHasValue() As Boolean
        Get
            ' True for any stored permit number, 0 included, and False only when N_ALVARA is null.
            ' Checking N_Alvara <> 0 instead would treat a stored 0 as absent.
            Return GetColumnValue(Of Integer?)(Columns.N_Alvara).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.N_Alvara)
            If hasValue = False Then
                SetColumnValue(Columns.N_Alvara, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.N_Alvara, 0)
            End If
        End Set
    End Property

    <XmlAttribute("N_Autorizacao_Definitiva")> _
    Public Property N_Autorizacao_Definitiva() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.N_Autorizacao_Definitiva).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.N_Autorizacao_Definitiva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property N_Autorizacao_DefinitivaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.N_Autorizacao_Definitiva).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.N_Autorizacao_Definitiva)
            If hasValue = False Then
                SetColumnValue(Columns.N_Autorizacao_Definitiva, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.N_Autorizacao_Definitiva, 0)
            End If
        End Set
    End Property

    <XmlAttribute("N_Autorizacao_Provisoria")> _
    Public Property N_Autorizacao_Provisoria() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.N_Autorizacao_Provisoria).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.N_Autorizacao_Provisoria, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property N_Autorizacao_ProvisoriaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.N_Autorizacao_Provisoria).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.N_Autorizacao_Provisoria)
            If hasValue = False Then
                SetColumnValue(Columns.N_Autorizacao_Provisoria, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.N_Autorizacao_Provisoria, 0)
            End If
        End Set
    End Property

    <XmlAttribute("N_Processo")> _
    Public Property N_Processo() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.N_Processo).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.N_Processo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property N_ProcessoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.N_Processo).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.N_Processo)
            If hasValue = False Then
                SetColumnValue(Columns.N_Processo, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.N_Processo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Codigo_Natureza")> _
    Public Property Codigo_Natureza() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Codigo_Natureza).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Codigo_Natureza, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Codigo_NaturezaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Codigo_Natureza).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Codigo_Natureza)
            If hasValue = False Then
                SetColumnValue(Columns.Codigo_Natureza, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                ' Same fill rule as the other integer flags. A null CODIGO_NATUREZA becomes 0, and
                ' a stored value such as 3 is left as it is.
                SetColumnValue(Columns.Codigo_Natureza, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Univa_Sim")> _
    Public Property Univa_Sim() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Univa_Sim)
        End Get
        Set(ByVal value As Boolean)
            ' Writing Univa_Sim leaves Univa_Nao as it was. A caller wanting the two to be
            ' opposites must set both, for example Univa_Sim = True and Univa_Nao = False.
            SetColumnValue(Columns.Univa_Sim, value)
        End Set
    End Property

    <XmlAttribute("Univa_Nao")> _
    Public Property Univa_Nao() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Univa_Nao)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Univa_Nao, value)
        End Set
    End Property

    <XmlAttribute("Spo_Sim")> _
    Public Property Spo_Sim() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Spo_Sim)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Spo_Sim, value)
        End Set
    End Property

    <XmlAttribute("Spo_Nao")> _
    Public Property Spo_Nao() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Spo_Nao)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Spo_Nao, value)
        End Set
    End Property

    <XmlAttribute("Horas_Spo_Semana")> _
    Public Property Horas_Spo_Semana() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Horas_Spo_Semana).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Horas_Spo_Semana, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Horas_Spo_SemanaHasValue() As Boolean
        Get
            ' True whenever a number is stored, including 0. For example, with the column null
            ' this reads False and Horas_Spo_Semana reads 0; after assigning 0 it reads True while
            ' Horas_Spo_Semana still reads 0.
            Return GetColumnValue(Of Integer?)(Columns.Horas_Spo_Semana).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Horas_Spo_Semana)
            If hasValue = False Then
                SetColumnValue(Columns.Horas_Spo_Semana, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Horas_Spo_Semana, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Dias_Spo_Semana")> _
    Public Property Dias_Spo_Semana() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Dias_Spo_Semana).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Dias_Spo_Semana, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Dias_Spo_SemanaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Dias_Spo_Semana).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Dias_Spo_Semana)
            If hasValue = False Then
                SetColumnValue(Columns.Dias_Spo_Semana, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Dias_Spo_Semana, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Area_Total")> _
    Public Property Area_Total() As Integer
        Get
            ' Area_Total is read on its own. No property here adds Area_Coberta and
            ' Area_Descoberta to produce it, and a null reads 0 like the other areas.
            Return GetColumnValue(Of Integer?)(Columns.Area_Total).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Area_Total, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Area_TotalHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Area_Total).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Area_Total)
            If hasValue = False Then
                SetColumnValue(Columns.Area_Total, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Area_Total, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Area_Coberta")> _
    Public Property Area_Coberta() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Area_Coberta).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Area_Coberta, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Area_CobertaHasValue() As Boolean
        Get
            ' Each area has its own flag. Clearing Area_Coberta through this setter leaves
            ' Area_Total and Area_Descoberta with their stored values.
            Return GetColumnValue(Of Integer?)(Columns.Area_Coberta).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Area_Coberta)
            If hasValue = False Then
                SetColumnValue(Columns.Area_Coberta, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Area_Coberta, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Area_Descoberta")> _
    Public Property Area_Descoberta() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Area_Descoberta).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Area_Descoberta, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Area_DescobertaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Area_Descoberta).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Area_Descoberta)
            If hasValue = False Then
                SetColumnValue(Columns.Area_Descoberta, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Area_Descoberta, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Lotacao_Regime_Diurno")> _
    Public Property Lotacao_Regime_Diurno() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Lotacao_Regime_Diurno).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Lotacao_Regime_Diurno, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Lotacao_Regime_DiurnoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Lotacao_Regime_Diurno).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Lotacao_Regime_Diurno)
            If hasValue = False Then
                SetColumnValue(Columns.Lotacao_Regime_Diurno, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Lotacao_Regime_Diurno, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Data_Encerramento")> _
    Public Property Data_Encerramento() As DateTime
        Get
            ' A null reads as 1 January 1900, the same substitute the other eight date properties
            ' use. Comparing the result with Nothing compares against DateTime.MinValue, so
            ' Data_Encerramento = Nothing is never True for a null column; test
            ' Data_EncerramentoHasValue instead.
            Return GetColumnValue(Of DateTime?)(Columns.Data_Encerramento).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Data_Encerramento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Data_EncerramentoHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.Data_Encerramento).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data_Encerramento)
            If hasValue = False Then
                SetColumnValue(Columns.Data_Encerramento, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                ' True on a null DATA_ENCERRAMENTO stores 1 January 1900. Because the getter
                ' already showed that date for null, the date reads the same afterwards, but the
                ' column now holds a real value that Save writes.
                SetColumnValue(Columns.Data_Encerramento, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Contrato_Autonomia")> _
    Public Property Contrato_Autonomia() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Contrato_Autonomia)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Contrato_Autonomia, value)
        End Set
    End Property

    <XmlAttribute("Inicio_Contrato")> _
    Public Property Inicio_Contrato() As DateTime
        Get
            ' When both contract dates are null, Fim_Contrato - Inicio_Contrato is a zero
            ' TimeSpan, not an error, because both read 1 January 1900.
            Return GetColumnValue(Of DateTime?)(Columns.Inicio_Contrato).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Inicio_Contrato, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Inicio_ContratoHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.Inicio_Contrato).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.Inicio_Contrato)
            If hasValue = False Then
                SetColumnValue(Columns.Inicio_Contrato, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                ' Filling a null INICIO_CONTRATO with 1 January 1900 does not touch FIM_CONTRATO.
                ' Each date keeps its own null state.
                SetColumnValue(Columns.Inicio_Contrato, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Fim_Contrato")> _
    Public Property Fim_Contrato() As DateTime
        Get
            Return GetColumnValue(Of DateTime?)(Columns.Fim_Contrato).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Fim_Contrato, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fim_ContratoHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.Fim_Contrato).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.Fim_Contrato)
            If hasValue = False Then
                SetColumnValue(Columns.Fim_Contrato, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Fim_Contrato, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Codigo_Orgao_Adm")> _
    Public Property Codigo_Orgao_Adm() As Short
        Get
            Return GetColumnValue(Of Short?)(Columns.Codigo_Orgao_Adm).GetValueOrDefault
        End Get
        Set(ByVal value As Short)
            SetColumnValue(Columns.Codigo_Orgao_Adm, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Codigo_Orgao_AdmHasValue() As Boolean
        Get
            Return GetColumnValue(Of Short?)(Columns.Codigo_Orgao_Adm).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Short? = GetColumnValue(Of Short?)(Columns.Codigo_Orgao_Adm)
            If hasValue = False Then
                SetColumnValue(Columns.Codigo_Orgao_Adm, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Codigo_Orgao_Adm, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Inicio_Orgao")> _
    Public Property Inicio_Orgao() As DateTime
        Get
            Return GetColumnValue(Of DateTime?)(Columns.Inicio_Orgao).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Inicio_Orgao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Inicio_OrgaoHasValue() As Boolean
        Get
            ' Returns False only for null. A stored 1 January 1900 makes this True while
            ' Inicio_Orgao reads the same as it would for null.
            Return GetColumnValue(Of DateTime?)(Columns.Inicio_Orgao).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.Inicio_Orgao)
            If hasValue = False Then
                SetColumnValue(Columns.Inicio_Orgao, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Inicio_Orgao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Fim_Orgao")> _
    Public Property Fim_Orgao() As DateTime
        Get
            Return GetColumnValue(Of DateTime?)(Columns.Fim_Orgao).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Fim_Orgao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fim_OrgaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.Fim_Orgao).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.Fim_Orgao)
            If hasValue = False Then
                SetColumnValue(Columns.Fim_Orgao, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Fim_Orgao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Presidente")> _
    Public Property Presidente() As Boolean
        Get
            ' Presidente, Director, Vice_Presidente and Adjunto each write only their own column,
            ' so setting one to True clears none of the others.
            Return GetColumnValue(Of Boolean)(Columns.Presidente)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Presidente, value)
        End Set
    End Property

    <XmlAttribute("Director")> _
    Public Property Director() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Director)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Director, value)
        End Set
    End Property

    <XmlAttribute("Vice_Presidente")> _
    Public Property Vice_Presidente() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Vice_Presidente)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Vice_Presidente, value)
        End Set
    End Property

    <XmlAttribute("Adjunto")> _
    Public Property Adjunto() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Adjunto)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Adjunto, value)
        End Set
    End Property

    <XmlAttribute("N_Elementos")> _
    Public Property N_Elementos() As Short
        Get
            ' Null reads 0, and no stored count can exceed 32767, because both the property and
            ' the column are 16-bit.
            Return GetColumnValue(Of Short?)(Columns.N_Elementos).GetValueOrDefault
        End Get
        Set(ByVal value As Short)
            SetColumnValue(Columns.N_Elementos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property N_ElementosHasValue() As Boolean
        Get
            Return GetColumnValue(Of Short?)(Columns.N_Elementos).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Short? = GetColumnValue(Of Short?)(Columns.N_Elementos)
            If hasValue = False Then
                SetColumnValue(Columns.N_Elementos, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                ' True on a null N_ELEMENTOS stores 0, the same value the getter already returned,
                ' so only N_ElementosHasValue changes.
                SetColumnValue(Columns.N_Elementos, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Gf_7ano")> _
    Public Property Gf_7ano() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Gf_7ano)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Gf_7ano, value)
        End Set
    End Property

    <XmlAttribute("Gf_8ano")> _
    Public Property Gf_8ano() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Gf_8ano)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Gf_8ano, value)
        End Set
    End Property

    <XmlAttribute("Gf_9ano")> _
    Public Property Gf_9ano() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Gf_9ano)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Gf_9ano, value)
        End Set
    End Property

    <XmlAttribute("Codigonovo")> _
    Public Property Codigonovo() As String
        Get
            ' CODIGONOVO is independent of CODIGO. Setting Codigonovo leaves Codigo unchanged, and
            ' no code here copies one into the other.
            Return GetColumnValue(Of String)(Columns.Codigonovo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Codigonovo, value)
        End Set
    End Property

    <XmlAttribute("Cod_Cliente")> _
    Public Property Cod_Cliente() As String
        Get
            Return GetColumnValue(Of String)(Columns.Cod_Cliente)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Cod_Cliente, value)
        End Set
    End Property

    <XmlAttribute("RegimeSubstituicao")> _
    Public Property RegimeSubstituicao() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.RegimeSubstituicao)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.RegimeSubstituicao, value)
        End Set
    End Property

    <XmlAttribute("Codigo_Sae")> _
    Public Property Codigo_Sae() As Short
        Get
            Return GetColumnValue(Of Short?)(Columns.Codigo_Sae).GetValueOrDefault
        End Get
        Set(ByVal value As Short)
            SetColumnValue(Columns.Codigo_Sae, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Codigo_SaeHasValue() As Boolean
        Get
            Return GetColumnValue(Of Short?)(Columns.Codigo_Sae).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Short? = GetColumnValue(Of Short?)(Columns.Codigo_Sae)
            If hasValue = False Then
                SetColumnValue(Columns.Codigo_Sae, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Codigo_Sae, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Telefone_Cae")> _
    Public Property Telefone_Cae() As String
        Get
            ' Telefone_Cae and Fax_Cae are separate from Telefone and Fax, and nothing fills the
            ' CAE values from them when they are empty.
            Return GetColumnValue(Of String)(Columns.Telefone_Cae)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telefone_Cae, value)
        End Set
    End Property

    <XmlAttribute("Fax_Cae")> _
    Public Property Fax_Cae() As String
        Get
            Return GetColumnValue(Of String)(Columns.Fax_Cae)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Fax_Cae, value)
        End Set
    End Property

    <XmlAttribute("Id_Codigo_Postal_Cae")> _
    Public Property Id_Codigo_Postal_Cae() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Id_Codigo_Postal_Cae).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Codigo_Postal_Cae, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Id_Codigo_Postal_CaeHasValue() As Boolean
        Get
            ' Separate from Id_Codigo_PostalHasValue, so the two postal references can be null or
            ' set independently of each other.
            Return GetColumnValue(Of Integer?)(Columns.Id_Codigo_Postal_Cae).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Codigo_Postal_Cae)
            If hasValue = False Then
                SetColumnValue(Columns.Id_Codigo_Postal_Cae, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Id_Codigo_Postal_Cae, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Morada_Cae")> _
    Public Property Morada_Cae() As String
        Get
            Return GetColumnValue(Of String)(Columns.Morada_Cae)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Morada_Cae, value)
        End Set
    End Property

    <XmlAttribute("EMail_Cae")> _
    Public Property EMail_Cae() As String
        Get
            Return GetColumnValue(Of String)(Columns.EMail_Cae)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EMail_Cae, value)
        End Set
    End Property

    <XmlAttribute("Abreviatura")> _
    Public Property Abreviatura() As String
        Get
            Return GetColumnValue(Of String)(Columns.Abreviatura)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Abreviatura, value)
        End Set
    End Property

    <XmlAttribute("Tesoureiro")> _
    Public Property Tesoureiro() As String
        Get
            Return GetColumnValue(Of String)(Columns.Tesoureiro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Tesoureiro, value)
        End Set
    End Property

    <XmlAttribute("SexoTesoureiro")> _
    Public Property SexoTesoureiro() As String
        Get
            ' Maps to a fixed-length column of width 2. With fixed-length character types the
            ' database normally pads a shorter value with spaces, so a one-character value may
            ' read back with a trailing space; compare with Trim where that matters.
            Return GetColumnValue(Of String)(Columns.SexoTesoureiro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.SexoTesoureiro, value)
        End Set
    End Property

    <XmlAttribute("AreaWebPrograma")> _
    Public Property AreaWebPrograma() As String
        Get
            Return GetColumnValue(Of String)(Columns.AreaWebPrograma)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AreaWebPrograma, value)
        End Set
    End Property

    <XmlAttribute("CodigoCGA")> _
    Public Property CodigoCGA() As Integer
        Get
            ' The only CGA property with a HasValue companion, because CodigoCGA is the only
            ' numeric CGA column.
            Return GetColumnValue(Of Integer?)(Columns.CodigoCGA).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CodigoCGA, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CodigoCGAHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.CodigoCGA).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.CodigoCGA)
            If hasValue = False Then
                SetColumnValue(Columns.CodigoCGA, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.CodigoCGA, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DescricaoCGA")> _
    Public Property DescricaoCGA() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoCGA)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoCGA, value)
        End Set
    End Property

    <XmlAttribute("NumGuiaCGA")> _
    Public Property NumGuiaCGA() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumGuiaCGA)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumGuiaCGA, value)
        End Set
    End Property

    <XmlAttribute("DescricaoCGD")> _
    Public Property DescricaoCGD() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoCGD)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoCGD, value)
        End Set
    End Property

    <XmlAttribute("EscolaMin")> _
    Public Property EscolaMin() As String
        Get
            Return GetColumnValue(Of String)(Columns.EscolaMin)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscolaMin, value)
        End Set
    End Property

    <XmlAttribute("EscolaSE")> _
    Public Property EscolaSE() As String
        Get
            Return GetColumnValue(Of String)(Columns.EscolaSE)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscolaSE, value)
        End Set
    End Property

    <XmlAttribute("EscolaCap")> _
    Public Property EscolaCap() As String
        Get
            Return GetColumnValue(Of String)(Columns.EscolaCap)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscolaCap, value)
        End Set
    End Property

    <XmlAttribute("EscolaDiv")> _
    Public Property EscolaDiv() As String
        Get
            Return GetColumnValue(Of String)(Columns.EscolaDiv)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscolaDiv, value)
        End Set
    End Property

    <XmlAttribute("EscolaSub")> _
    Public Property EscolaSub() As String
        Get
            Return GetColumnValue(Of String)(Columns.EscolaSub)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscolaSub, value)
        End Set
    End Property

    <XmlAttribute("Id_Distrito")> _
    Public Property Id_Distrito() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Id_Distrito).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Distrito, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Id_DistritoHasValue() As Boolean
        Get
            ' False for a null ID_Distrito even though Id_Distrito reads 0, and True for a stored
            ' 0, so this flag and not the number tells whether a district was recorded.
            Return GetColumnValue(Of Integer?)(Columns.Id_Distrito).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Distrito)
            If hasValue = False Then
                SetColumnValue(Columns.Id_Distrito, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Id_Distrito, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Id_Concelho")> _
    Public Property Id_Concelho() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Id_Concelho).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Concelho, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Id_ConcelhoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Id_Concelho).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Concelho)
            If hasValue = False Then
                SetColumnValue(Columns.Id_Concelho, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Id_Concelho, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ReferenciaTransfCGA")> _
    Public Property ReferenciaTransfCGA() As String
        Get
            Return GetColumnValue(Of String)(Columns.ReferenciaTransfCGA)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ReferenciaTransfCGA, value)
        End Set
    End Property

    <XmlAttribute("CodigoSS")> _
    Public Property CodigoSS() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoSS)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoSS, value)
        End Set
    End Property

    <XmlAttribute("DescricaoSS")> _
    Public Property DescricaoSS() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoSS)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoSS, value)
        End Set
    End Property

    <XmlAttribute("NumeroSS")> _
    Public Property NumeroSS() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroSS)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroSS, value)
        End Set
    End Property

    <XmlAttribute("NomeEscolaImprimir")> _
    Public Property NomeEscolaImprimir() As String
        Get
            ' Read as stored, with no fallback to EscolaX when the column is null or empty.
            Return GetColumnValue(Of String)(Columns.NomeEscolaImprimir)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeEscolaImprimir, value)
        End Set
    End Property

    <XmlAttribute("AutonomiaPedagogica")> _
    Public Property AutonomiaPedagogica() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.AutonomiaPedagogica).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AutonomiaPedagogica, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AutonomiaPedagogicaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.AutonomiaPedagogica).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.AutonomiaPedagogica)
            If hasValue = False Then
                SetColumnValue(Columns.AutonomiaPedagogica, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.AutonomiaPedagogica, 0)
            End If
        End Set
    End Property

    <XmlAttribute("TipoEntidadeTitular")> _
    Public Property TipoEntidadeTitular() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.TipoEntidadeTitular).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoEntidadeTitular, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TipoEntidadeTitularHasValue() As Boolean
        Get
            ' Same HasValue rule as the other nullable integers: True for any stored value
            ' including 0, False only for null.
            Return GetColumnValue(Of Integer?)(Columns.TipoEntidadeTitular).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.TipoEntidadeTitular)
            If hasValue = False Then
                SetColumnValue(Columns.TipoEntidadeTitular, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.TipoEntidadeTitular, 0)
            End If
        End Set
    End Property

    <XmlAttribute("EntidadeTitular")> _
    Public Property EntidadeTitular() As String
        Get
            Return GetColumnValue(Of String)(Columns.EntidadeTitular)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EntidadeTitular, value)
        End Set
    End Property

    <XmlAttribute("Data1Autorizacao")> _
    Public Property Data1Autorizacao() As DateTime
        Get
            ' Data1Autorizacao and DataAutorizacao are separate date columns. Setting one leaves
            ' the other at its stored value or, if it is null, reading as 1 January 1900.
            Return GetColumnValue(Of DateTime?)(Columns.Data1Autorizacao).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Data1Autorizacao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Data1AutorizacaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.Data1Autorizacao).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data1Autorizacao)
            If hasValue = False Then
                SetColumnValue(Columns.Data1Autorizacao, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Data1Autorizacao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("NumAlvara")> _
    Public Property NumAlvara() As String
        Get
            ' NumAlvara returns text and N_Alvara an Integer. Code that needs a number from
            ' NumAlvara has to parse it: Integer.Parse("123") gives 123, while a value containing
            ' letters throws FormatException.
            Return GetColumnValue(Of String)(Columns.NumAlvara)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumAlvara, value)
        End Set
    End Property

    <XmlAttribute("DataAlvara")> _
    Public Property DataAlvara() As DateTime
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DataAlvara).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataAlvara, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataAlvaraHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DataAlvara).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataAlvara)
            If hasValue = False Then
                SetColumnValue(Columns.DataAlvara, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                ' A null DataAlvara becomes 1 January 1900 when this is set to True. A date
                ' already stored is left untouched.
                SetColumnValue(Columns.DataAlvara, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("NumAutorizacaoDef")> _
    Public Property NumAutorizacaoDef() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumAutorizacaoDef)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumAutorizacaoDef, value)
        End Set
    End Property

    <XmlAttribute("DataAutorizacao")> _
    Public Property DataAutorizacao() As DateTime
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DataAutorizacao).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataAutorizacao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataAutorizacaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DataAutorizacao).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataAutorizacao)
            If hasValue = False Then
                SetColumnValue(Columns.DataAutorizacao, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.DataAutorizacao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("NumTurmas")> _
    Public Property NumTurmas() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.NumTurmas).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumTurmas, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumTurmasHasValue() As Boolean
        Get
            ' False only when NumTurmas is null. NumTurmas reads 0 both for null and for a stored
            ' 0.
            Return GetColumnValue(Of Integer?)(Columns.NumTurmas).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.NumTurmas)
            If hasValue = False Then
                SetColumnValue(Columns.NumTurmas, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.NumTurmas, 0)
            End If
        End Set
    End Property

    <XmlAttribute("SeguradoraEscola")> _
    Public Property SeguradoraEscola() As String
        Get
            Return GetColumnValue(Of String)(Columns.SeguradoraEscola)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.SeguradoraEscola, value)
        End Set
    End Property

    <XmlAttribute("RazaoSocialCGA")> _
    Public Property RazaoSocialCGA() As String
        Get
            Return GetColumnValue(Of String)(Columns.RazaoSocialCGA)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.RazaoSocialCGA, value)
        End Set
    End Property

    <XmlAttribute("NumApoliceSeguro")> _
    Public Property NumApoliceSeguro() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumApoliceSeguro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumApoliceSeguro, value)
        End Set
    End Property

    <XmlAttribute("CodigoSeguradora")> _
    Public Property CodigoSeguradora() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoSeguradora)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoSeguradora, value)
        End Set
    End Property

    <XmlAttribute("NIFRepresentanteLegal")> _
    Public Property NIFRepresentanteLegal() As String
        Get
            Return GetColumnValue(Of String)(Columns.NIFRepresentanteLegal)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NIFRepresentanteLegal, value)
        End Set
    End Property

    <XmlAttribute("Iban")> _
    Public Property Iban() As String
        Get
            ' Returned as stored. No spacing, grouping or upper-casing is applied here, so
            ' formatting for display is left to the caller.
            Return GetColumnValue(Of String)(Columns.Iban)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Iban, value)
        End Set
    End Property

    <XmlAttribute("Swift_Bic")> _
    Public Property Swift_Bic() As String
        Get
            Return GetColumnValue(Of String)(Columns.Swift_Bic)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Swift_Bic, value)
        End Set
    End Property

    ''' <summary>
    ''' Read as a plain Integer because ID is non-nullable. Of the two shared helpers, only Update
    ''' assigns it; Insert leaves it to the database.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            ' In Update this setter supplies the key, and the IsNew = False that follows is what
            ' makes Save use it to find an existing row instead of inserting.
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    ''' <summary>
    ''' A null FK_DRE reads as 0. Fk_DreHasValue tells a stored 0 from null.
    ''' </summary>
    <XmlAttribute("Fk_Dre")> _
    Public Property Fk_Dre() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_Dre).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Dre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_DreHasValue() As Boolean
        Get
            ' Returns False only when FK_DRE is null. Fk_Dre reads 0 in that case, so only this
            ' flag separates no value from a stored 0.
            Return GetColumnValue(Of Integer?)(Columns.Fk_Dre).HasValue
        End Get
        Set(ByVal hasValue As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Dre)
            If hasValue = False Then
                SetColumnValue(Columns.Fk_Dre, Nothing)
            ElseIf hasValue And Not val.HasValue Then
                SetColumnValue(Columns.Fk_Dre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NomeDiretor")> _
    Public Property NomeDiretor() As String
        Get
            ' NomeDiretor is separate from the Director flag. Setting a name does not set Director
            ' to True, and clearing the flag leaves the name in place.
            Return GetColumnValue(Of String)(Columns.NomeDiretor)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeDiretor, value)
        End Set
    End Property

    <XmlAttribute("NIFDiretor")> _
    Public Property NIFDiretor() As String
        Get
            Return GetColumnValue(Of String)(Columns.NIFDiretor)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NIFDiretor, value)
        End Set
    End Property

    <XmlAttribute("NomeDiretorPedagogico")> _
    Public Property NomeDiretorPedagogico() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeDiretorPedagogico)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeDiretorPedagogico, value)
        End Set
    End Property

    <XmlAttribute("NIFDiretorPedagogico")> _
    Public Property NIFDiretorPedagogico() As String
        Get
            Return GetColumnValue(Of String)(Columns.NIFDiretorPedagogico)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NIFDiretorPedagogico, value)
        End Set
    End Property

    <XmlAttribute("EntidadeAutorDefinitiva")> _
    Public Property EntidadeAutorDefinitiva() As String
        Get
            ' The last column property, for the final Add at index 109.
            Return GetColumnValue(Of String)(Columns.EntidadeAutorDefinitiva)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EntidadeAutorDefinitiva, value)
        End Set
    End Property

#End Region

#Region " IActiveRecord "

    ''' <summary>
    ''' Creates and saves a new row from every column except ID, which the database assigns. The
    ''' parameters follow the column order of GetTableSchema with ID left out. Integer and date
    ''' parameters are value types, so nullable columns are always written with a value: passing 0
    ''' stores 0, not null. Nulls can be kept by building an instance and setting its HasValue
    ''' properties to False before Save.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodigo As String, ByVal varCod_Dapp As String, ByVal varId_Cae As Int32, ByVal varId_Tipo As Int32, ByVal varEscolaX As String, ByVal varChefe_Adm As String, ByVal varSexo_Sa As String, ByVal varCodigo_Orgao As Int16, ByVal varPres_Cd As String, ByVal varSexo_Cd As String, ByVal varLocal As String, ByVal varId_Freguesia As Int32, ByVal varAno_Ini As Double, ByVal varHab_Ini As Double, ByVal varId_Codigo_Postal As Int32, ByVal varTelefone As String, ByVal varFax As String, ByVal varNc As String, ByVal varNib As String, ByVal varEmail As String, ByVal varWebpage As String, ByVal varLocalidade As String, ByVal varNocturno As Boolean, ByVal varSegundoCiclo As Boolean, ByVal varTerceiroCiclo As Boolean, ByVal varSecundario As Boolean, ByVal varCodigo_Tipologia As Int16, ByVal varData_Inicio_Actividade As DateTime, ByVal varN_Alvara As Int32, ByVal varN_Autorizacao_Definitiva As Int32, ByVal varN_Autorizacao_Provisoria As Int32, ByVal varN_Processo As Int32, ByVal varCodigo_Natureza As Int32, ByVal varUniva_Sim As Boolean, ByVal varUniva_Nao As Boolean, ByVal varSpo_Sim As Boolean, ByVal varSpo_Nao As Boolean, ByVal varHoras_Spo_Semana As Int32, ByVal varDias_Spo_Semana As Int32, ByVal varArea_Total As Int32, ByVal varArea_Coberta As Int32, ByVal varArea_Descoberta As Int32, ByVal varLotacao_Regime_Diurno As Int32, ByVal varData_Encerramento As DateTime, ByVal varContrato_Autonomia As Boolean, ByVal varInicio_Contrato As DateTime, ByVal varFim_Contrato As DateTime, ByVal varCodigo_Orgao_Adm As Int16, ByVal varInicio_Orgao As DateTime, ByVal varFim_Orgao As DateTime, ByVal varPresidente As Boolean, ByVal varDirector As Boolean, ByVal varVice_Presidente As Boolean, ByVal varAdjunto As Boolean, ByVal varN_Elementos As Int16, ByVal varGf_7ano As Boolean, ByVal varGf_8ano As Boolean, ByVal varGf_9ano As Boolean, ByVal varCodigonovo As String, ByVal varCod_Cliente As String, ByVal varRegimeSubstituicao As Boolean, ByVal varCodigo_Sae As Int16, ByVal varTelefone_Cae As String, ByVal varFax_Cae As String, ByVal varId_Codigo_Postal_Cae As Int32, ByVal varMorada_Cae As String, ByVal varEMail_Cae As String, ByVal varAbreviatura As String, ByVal varTesoureiro As String, ByVal varSexoTesoureiro As String, ByVal varAreaWebPrograma As String, ByVal varCodigoCGA As Int32, ByVal varDescricaoCGA As String, ByVal varNumGuiaCGA As String, ByVal varDescricaoCGD As String, ByVal varEscolaMin As String, ByVal varEscolaSE As String, ByVal varEscolaCap As String, ByVal varEscolaDiv As String, ByVal varEscolaSub As String, ByVal varId_Distrito As Int32, ByVal varId_Concelho As Int32, ByVal varReferenciaTransfCGA As String, ByVal varCodigoSS As String, ByVal varDescricaoSS As String, ByVal varNumeroSS As String, ByVal varNomeEscolaImprimir As String, ByVal varAutonomiaPedagogica As Int32, ByVal varTipoEntidadeTitular As Int32, ByVal varEntidadeTitular As String, ByVal varData1Autorizacao As DateTime, ByVal varNumAlvara As String, ByVal varDataAlvara As DateTime, ByVal varNumAutorizacaoDef As String, ByVal varDataAutorizacao As DateTime, ByVal varNumTurmas As Int32, ByVal varSeguradoraEscola As String, ByVal varRazaoSocialCGA As String, ByVal varNumApoliceSeguro As String, ByVal varCodigoSeguradora As String, ByVal varNIFRepresentanteLegal As String, ByVal varIban As String, ByVal varSwift_Bic As String, ByVal varFk_Dre As Int32, ByVal varNomeDiretor As String, ByVal varNIFDiretor As String, ByVal varNomeDiretorPedagogico As String, ByVal varNIFDiretorPedagogico As String, ByVal varEntidadeAutorDefinitiva As String)
        ' New() runs SetDefaults, and every column is then assigned below, so no default survives
        ' into the insert.
        Dim item As New Escola()

        ' Assignments follow the column order of GetTableSchema, one per column, skipping only ID.
        ' Each goes through the public property, so the same conversions apply as for any other
        ' caller: a nullable integer setter stores its number and a date setter stores its date.
        item.Codigo = varCodigo
        item.Cod_Dapp = varCod_Dapp
        item.Id_Cae = varId_Cae
        item.Id_Tipo = varId_Tipo
        item.EscolaX = varEscolaX
        item.Chefe_Adm = varChefe_Adm
        item.Sexo_Sa = varSexo_Sa
        ' Int16 parameter, so the caller's argument is already narrowed to Short before Insert
        ' runs. An out-of-range value such as 40000 fails at the call site, and no row is written.
        item.Codigo_Orgao = varCodigo_Orgao
        item.Pres_Cd = varPres_Cd
        item.Sexo_Cd = varSexo_Cd
        item.Local = varLocal
        item.Id_Freguesia = varId_Freguesia
        ' Ano_Ini and Hab_Ini are the only Double parameters. They are also the only non-nullable
        ' columns besides the flags and ID, and 0.0 is stored as 0.0.
        item.Ano_Ini = varAno_Ini
        item.Hab_Ini = varHab_Ini
        item.Id_Codigo_Postal = varId_Codigo_Postal
        item.Telefone = varTelefone
        item.Fax = varFax
        item.Nc = varNc
        item.Nib = varNib
        item.Email = varEmail
        item.Webpage = varWebpage
        item.Localidade = varLocalidade
        ' The 17 Boolean parameters map to the 17 non-nullable flag columns. None is optional, so
        ' a caller must decide each one explicitly, and False is stored as False, not as null.
        item.Nocturno = varNocturno
        item.SegundoCiclo = varSegundoCiclo
        item.TerceiroCiclo = varTerceiroCiclo
        item.Secundario = varSecundario
        item.Codigo_Tipologia = varCodigo_Tipologia
        ' A DateTime argument is stored as given. DateTime.MinValue does not produce null, and New
        ' DateTime(1900, 1, 1) stores a real date that later reads exactly like a null one.
        item.Data_Inicio_Actividade = varData_Inicio_Actividade
        item.N_Alvara = varN_Alvara
        item.N_Autorizacao_Definitiva = varN_Autorizacao_Definitiva
        item.N_Autorizacao_Provisoria = varN_Autorizacao_Provisoria
        item.N_Processo = varN_Processo
        item.Codigo_Natureza = varCodigo_Natureza
        item.Univa_Sim = varUniva_Sim
        item.Univa_Nao = varUniva_Nao
        item.Spo_Sim = varSpo_Sim
        item.Spo_Nao = varSpo_Nao
        item.Horas_Spo_Semana = varHoras_Spo_Semana
        item.Dias_Spo_Semana = varDias_Spo_Semana
        item.Area_Total = varArea_Total
        item.Area_Coberta = varArea_Coberta
        item.Area_Descoberta = varArea_Descoberta
        item.Lotacao_Regime_Diurno = varLotacao_Regime_Diurno
        item.Data_Encerramento = varData_Encerramento
        item.Contrato_Autonomia = varContrato_Autonomia
        item.Inicio_Contrato = varInicio_Contrato
        item.Fim_Contrato = varFim_Contrato
        item.Codigo_Orgao_Adm = varCodigo_Orgao_Adm
        item.Inicio_Orgao = varInicio_Orgao
        item.Fim_Orgao = varFim_Orgao
        item.Presidente = varPresidente
        item.Director = varDirector
        item.Vice_Presidente = varVice_Presidente
        item.Adjunto = varAdjunto
        item.N_Elementos = varN_Elementos
        item.Gf_7ano = varGf_7ano
        item.Gf_8ano = varGf_8ano
        item.Gf_9ano = varGf_9ano
        item.Codigonovo = varCodigonovo
        item.Cod_Cliente = varCod_Cliente
        item.RegimeSubstituicao = varRegimeSubstituicao
        item.Codigo_Sae = varCodigo_Sae
        item.Telefone_Cae = varTelefone_Cae
        item.Fax_Cae = varFax_Cae
        item.Id_Codigo_Postal_Cae = varId_Codigo_Postal_Cae
        item.Morada_Cae = varMorada_Cae
        item.EMail_Cae = varEMail_Cae
        item.Abreviatura = varAbreviatura
        item.Tesoureiro = varTesoureiro
        ' varSexoTesoureiro goes to a fixed-width column of 2. This class neither pads nor trims
        ' it, so a three-character argument is passed on over the limit.
        item.SexoTesoureiro = varSexoTesoureiro
        item.AreaWebPrograma = varAreaWebPrograma
        item.CodigoCGA = varCodigoCGA
        item.DescricaoCGA = varDescricaoCGA
        item.NumGuiaCGA = varNumGuiaCGA
        item.DescricaoCGD = varDescricaoCGD
        item.EscolaMin = varEscolaMin
        item.EscolaSE = varEscolaSE
        item.EscolaCap = varEscolaCap
        item.EscolaDiv = varEscolaDiv
        item.EscolaSub = varEscolaSub
        item.Id_Distrito = varId_Distrito
        item.Id_Concelho = varId_Concelho
        item.ReferenciaTransfCGA = varReferenciaTransfCGA
        item.CodigoSS = varCodigoSS
        item.DescricaoSS = varDescricaoSS
        item.NumeroSS = varNumeroSS
        item.NomeEscolaImprimir = varNomeEscolaImprimir
        item.AutonomiaPedagogica = varAutonomiaPedagogica
        item.TipoEntidadeTitular = varTipoEntidadeTitular
        item.EntidadeTitular = varEntidadeTitular
        item.Data1Autorizacao = varData1Autorizacao
        item.NumAlvara = varNumAlvara
        item.DataAlvara = varDataAlvara
        item.NumAutorizacaoDef = varNumAutorizacaoDef
        item.DataAutorizacao = varDataAutorizacao
        item.NumTurmas = varNumTurmas
        item.SeguradoraEscola = varSeguradoraEscola
        item.RazaoSocialCGA = varRazaoSocialCGA
        item.NumApoliceSeguro = varNumApoliceSeguro
        item.CodigoSeguradora = varCodigoSeguradora
        item.NIFRepresentanteLegal = varNIFRepresentanteLegal
        item.Iban = varIban
        item.Swift_Bic = varSwift_Bic
        ' varFk_Dre follows varSwift_Bic directly because Insert has no varId. In Update the varId
        ' parameter sits between them, so an argument list written for one helper is off by one
        ' position if reused for the other.
        item.Fk_Dre = varFk_Dre
        item.NomeDiretor = varNomeDiretor
        item.NIFDiretor = varNIFDiretor
        item.NomeDiretorPedagogico = varNomeDiretorPedagogico
        item.NIFDiretorPedagogico = varNIFDiretorPedagogico
        ' Last column assigned; every property except Id now holds an argument value.
        item.EntidadeAutorDefinitiva = varEntidadeAutorDefinitiva

        ' The saving user name is taken from the web request when one is in progress, otherwise
        ' from the current thread's principal. Non-web callers are therefore recorded under the
        ' thread identity.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose ID is varId with the given arguments. Nothing is
    ''' read from the database first, so a caller must pass the current value of every column it
    ''' means to keep. As with Insert, the value-type parameters cannot carry null, so nullable
    ''' integer and date columns end up holding a value. Note that varId is not the first parameter:
    ''' it sits between varSwift_Bic and varFk_Dre, matching its place in the column order.
    ''' </summary>
    Public Shared Sub Update(ByVal varCodigo As String, ByVal varCod_Dapp As String, ByVal varId_Cae As Int32, ByVal varId_Tipo As Int32, ByVal varEscolaX As String, ByVal varChefe_Adm As String, ByVal varSexo_Sa As String, ByVal varCodigo_Orgao As Int16, ByVal varPres_Cd As String, ByVal varSexo_Cd As String, ByVal varLocal As String, ByVal varId_Freguesia As Int32, ByVal varAno_Ini As Double, ByVal varHab_Ini As Double, ByVal varId_Codigo_Postal As Int32, ByVal varTelefone As String, ByVal varFax As String, ByVal varNc As String, ByVal varNib As String, ByVal varEmail As String, ByVal varWebpage As String, ByVal varLocalidade As String, ByVal varNocturno As Boolean, ByVal varSegundoCiclo As Boolean, ByVal varTerceiroCiclo As Boolean, ByVal varSecundario As Boolean, ByVal varCodigo_Tipologia As Int16, ByVal varData_Inicio_Actividade As DateTime, ByVal varN_Alvara As Int32, ByVal varN_Autorizacao_Definitiva As Int32, ByVal varN_Autorizacao_Provisoria As Int32, ByVal varN_Processo As Int32, ByVal varCodigo_Natureza As Int32, ByVal varUniva_Sim As Boolean, ByVal varUniva_Nao As Boolean, ByVal varSpo_Sim As Boolean, ByVal varSpo_Nao As Boolean, ByVal varHoras_Spo_Semana As Int32, ByVal varDias_Spo_Semana As Int32, ByVal varArea_Total As Int32, ByVal varArea_Coberta As Int32, ByVal varArea_Descoberta As Int32, ByVal varLotacao_Regime_Diurno As Int32, ByVal varData_Encerramento As DateTime, ByVal varContrato_Autonomia As Boolean, ByVal varInicio_Contrato As DateTime, ByVal varFim_Contrato As DateTime, ByVal varCodigo_Orgao_Adm As Int16, ByVal varInicio_Orgao As DateTime, ByVal varFim_Orgao As DateTime, ByVal varPresidente As Boolean, ByVal varDirector As Boolean, ByVal varVice_Presidente As Boolean, ByVal varAdjunto As Boolean, ByVal varN_Elementos As Int16, ByVal varGf_7ano As Boolean, ByVal varGf_8ano As Boolean, ByVal varGf_9ano As Boolean, ByVal varCodigonovo As String, ByVal varCod_Cliente As String, ByVal varRegimeSubstituicao As Boolean, ByVal varCodigo_Sae As Int16, ByVal varTelefone_Cae As String, ByVal varFax_Cae As String, ByVal varId_Codigo_Postal_Cae As Int32, ByVal varMorada_Cae As String, ByVal varEMail_Cae As String, ByVal varAbreviatura As String, ByVal varTesoureiro As String, ByVal varSexoTesoureiro As String, ByVal varAreaWebPrograma As String, ByVal varCodigoCGA As Int32, ByVal varDescricaoCGA As String, ByVal varNumGuiaCGA As String, ByVal varDescricaoCGD As String, ByVal varEscolaMin As String, ByVal varEscolaSE As String, ByVal varEscolaCap As String, ByVal varEscolaDiv As String, ByVal varEscolaSub As String, ByVal varId_Distrito As Int32, ByVal varId_Concelho As Int32, ByVal varReferenciaTransfCGA As String, ByVal varCodigoSS As String, ByVal varDescricaoSS As String, ByVal varNumeroSS As String, ByVal varNomeEscolaImprimir As String, ByVal varAutonomiaPedagogica As Int32, ByVal varTipoEntidadeTitular As Int32, ByVal varEntidadeTitular As String, ByVal varData1Autorizacao As DateTime, ByVal varNumAlvara As String, ByVal varDataAlvara As DateTime, ByVal varNumAutorizacaoDef As String, ByVal varDataAutorizacao As DateTime, ByVal varNumTurmas As Int32, ByVal varSeguradoraEscola As String, ByVal varRazaoSocialCGA As String, ByVal varNumApoliceSeguro As String, ByVal varCodigoSeguradora As String, ByVal varNIFRepresentanteLegal As String, ByVal varIban As String, ByVal varSwift_Bic As String, ByVal varId As Int32, ByVal varFk_Dre As Int32, ByVal varNomeDiretor As String, ByVal varNIFDiretor As String, ByVal varNomeDiretorPedagogico As String, ByVal varNIFDiretorPedagogico As String, ByVal varEntidadeAutorDefinitiva As String)
        ' A fresh instance, not loaded from the database. Every column is assigned below, so each
        ' one is written on save.
        Dim item As New Escola()

        ' Starts from New(), so SetDefaults runs and MarkNew is called before these assignments.
        ' Both are then overridden: the defaults by the values assigned below, and the new-record
        ' flag by IsNew = False further down.
        item.Codigo = varCodigo
        item.Cod_Dapp = varCod_Dapp
        item.Id_Cae = varId_Cae
        item.Id_Tipo = varId_Tipo
        item.EscolaX = varEscolaX
        item.Chefe_Adm = varChefe_Adm
        item.Sexo_Sa = varSexo_Sa
        item.Codigo_Orgao = varCodigo_Orgao
        item.Pres_Cd = varPres_Cd
        item.Sexo_Cd = varSexo_Cd
        item.Local = varLocal
        item.Id_Freguesia = varId_Freguesia
        item.Ano_Ini = varAno_Ini
        item.Hab_Ini = varHab_Ini
        item.Id_Codigo_Postal = varId_Codigo_Postal
        item.Telefone = varTelefone
        item.Fax = varFax
        item.Nc = varNc
        item.Nib = varNib
        item.Email = varEmail
        item.Webpage = varWebpage
        item.Localidade = varLocalidade
        item.Nocturno = varNocturno
        item.SegundoCiclo = varSegundoCiclo
        item.TerceiroCiclo = varTerceiroCiclo
        item.Secundario = varSecundario
        item.Codigo_Tipologia = varCodigo_Tipologia
        ' A null date does not survive reading a row and passing its values back here. Reading
        ' Data_Inicio_Actividade from a loaded row gives 1 January 1900 for null, and passing that
        ' back stores 1 January 1900 as a real date.
        item.Data_Inicio_Actividade = varData_Inicio_Actividade
        item.N_Alvara = varN_Alvara
        item.N_Autorizacao_Definitiva = varN_Autorizacao_Definitiva
        item.N_Autorizacao_Provisoria = varN_Autorizacao_Provisoria
        item.N_Processo = varN_Processo
        ' The same holds for nullable integers. A loaded null reads 0, passing that 0 back stores
        ' 0, and Codigo_NaturezaHasValue is True after the update.
        item.Codigo_Natureza = varCodigo_Natureza
        item.Univa_Sim = varUniva_Sim
        item.Univa_Nao = varUniva_Nao
        item.Spo_Sim = varSpo_Sim
        item.Spo_Nao = varSpo_Nao
        item.Horas_Spo_Semana = varHoras_Spo_Semana
        item.Dias_Spo_Semana = varDias_Spo_Semana
        item.Area_Total = varArea_Total
        item.Area_Coberta = varArea_Coberta
        item.Area_Descoberta = varArea_Descoberta
        item.Lotacao_Regime_Diurno = varLotacao_Regime_Diurno
        item.Data_Encerramento = varData_Encerramento
        item.Contrato_Autonomia = varContrato_Autonomia
        item.Inicio_Contrato = varInicio_Contrato
        item.Fim_Contrato = varFim_Contrato
        item.Codigo_Orgao_Adm = varCodigo_Orgao_Adm
        item.Inicio_Orgao = varInicio_Orgao
        item.Fim_Orgao = varFim_Orgao
        item.Presidente = varPresidente
        item.Director = varDirector
        item.Vice_Presidente = varVice_Presidente
        item.Adjunto = varAdjunto
        item.N_Elementos = varN_Elementos
        item.Gf_7ano = varGf_7ano
        item.Gf_8ano = varGf_8ano
        item.Gf_9ano = varGf_9ano
        item.Codigonovo = varCodigonovo
        item.Cod_Cliente = varCod_Cliente
        item.RegimeSubstituicao = varRegimeSubstituicao
        item.Codigo_Sae = varCodigo_Sae
        item.Telefone_Cae = varTelefone_Cae
        item.Fax_Cae = varFax_Cae
        item.Id_Codigo_Postal_Cae = varId_Codigo_Postal_Cae
        item.Morada_Cae = varMorada_Cae
        item.EMail_Cae = varEMail_Cae
        item.Abreviatura = varAbreviatura
        item.Tesoureiro = varTesoureiro
        item.SexoTesoureiro = varSexoTesoureiro
        item.AreaWebPrograma = varAreaWebPrograma
        item.CodigoCGA = varCodigoCGA
        item.DescricaoCGA = varDescricaoCGA
        item.NumGuiaCGA = varNumGuiaCGA
        item.DescricaoCGD = varDescricaoCGD
        item.EscolaMin = varEscolaMin
        item.EscolaSE = varEscolaSE
        item.EscolaCap = varEscolaCap
        item.EscolaDiv = varEscolaDiv
        item.EscolaSub = varEscolaSub
        item.Id_Distrito = varId_Distrito
        item.Id_Concelho = varId_Concelho
        item.ReferenciaTransfCGA = varReferenciaTransfCGA
        item.CodigoSS = varCodigoSS
        item.DescricaoSS = varDescricaoSS
        item.NumeroSS = varNumeroSS
        item.NomeEscolaImprimir = varNomeEscolaImprimir
        item.AutonomiaPedagogica = varAutonomiaPedagogica
        item.TipoEntidadeTitular = varTipoEntidadeTitular
        item.EntidadeTitular = varEntidadeTitular
        item.Data1Autorizacao = varData1Autorizacao
        item.NumAlvara = varNumAlvara
        item.DataAlvara = varDataAlvara
        item.NumAutorizacaoDef = varNumAutorizacaoDef
        item.DataAutorizacao = varDataAutorizacao
        item.NumTurmas = varNumTurmas
        item.SeguradoraEscola = varSeguradoraEscola
        item.RazaoSocialCGA = varRazaoSocialCGA
        item.NumApoliceSeguro = varNumApoliceSeguro
        item.CodigoSeguradora = varCodigoSeguradora
        item.NIFRepresentanteLegal = varNIFRepresentanteLegal
        item.Iban = varIban
        item.Swift_Bic = varSwift_Bic
        ' The key of the row to update. The other assignments only supply values; this one decides
        ' which row receives them.
        item.Id = varId
        item.Fk_Dre = varFk_Dre
        item.NomeDiretor = varNomeDiretor
        item.NIFDiretor = varNIFDiretor
        item.NomeDiretorPedagogico = varNomeDiretorPedagogico
        item.NIFDiretorPedagogico = varNIFDiretorPedagogico
        item.EntidadeAutorDefinitiva = varEntidadeAutorDefinitiva
        ' With IsNew False, Save issues an update keyed on Id instead of an insert. It is set
        ' after all the assignments above. Without it, the freshly constructed instance would be
        ' saved as a new row.
        item.IsNew = False

        ' Same choice of saving user as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region " Typed Columns "

    ''' <summary>
    ''' Index 0 is the first Add in GetTableSchema (CODIGO). Every accessor in this region
    ''' hard-codes its position. They stay correct only while the Add order and the count of 110
    ''' columns are unchanged.
    ''' </summary>
    Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Cod_DappColumn() As TableSchema.TableColumn
        Get
            ' Each accessor goes through Schema rather than BaseSchema, so the first call from
            ' anywhere builds the column list if no instance or query has done so yet. Index 1 is
            ' COD_DAPP, the second Add.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Id_CaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Id_TipoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property EscolaXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Chefe_AdmColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Sexo_SaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Codigo_OrgaoColumn() As TableSchema.TableColumn
        Get
            ' Index 7. CODIGO, COD_DAPP, ID_CAE, ID_Tipo, ESCOLA, CHEFE_ADM and Sexo_SA take 0 to
            ' 6, so Codigo_Orgao, the eighth Add, lands here.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Pres_CdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Sexo_CdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property LocalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Id_FreguesiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Ano_IniColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Hab_IniColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property Id_Codigo_PostalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property TelefoneColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property FaxColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property NcColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property NibColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property WebpageColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property LocalidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property NocturnoColumn() As TableSchema.TableColumn
        Get
            ' Index 22, Nocturno, the first Boolean column. Localidade at 21 is the last column
            ' before the run of four flags that ends with Secundario at 25.
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property SegundoCicloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property TerceiroCicloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property SecundarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property Codigo_TipologiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property Data_Inicio_ActividadeColumn() As TableSchema.TableColumn
        Get
            ' Index 27, DATA_INICIO_ACTIVIDADE, the first of the nine DateTime columns.
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property N_AlvaraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property N_Autorizacao_DefinitivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property N_Autorizacao_ProvisoriaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property N_ProcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property Codigo_NaturezaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property Univa_SimColumn() As TableSchema.TableColumn
        Get
            ' Indexes 33 and 34 hold UNIVA_SIM and UNIVA_NAO side by side, followed by SPO_SIM at
            ' 35 and SPO_NAO at 36.
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property Univa_NaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property Spo_SimColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property Spo_NaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property Horas_Spo_SemanaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property

    Public Shared ReadOnly Property Dias_Spo_SemanaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property

    Public Shared ReadOnly Property Area_TotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property

    Public Shared ReadOnly Property Area_CobertaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property

    Public Shared ReadOnly Property Area_DescobertaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property

    Public Shared ReadOnly Property Lotacao_Regime_DiurnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(42)
        End Get
    End Property

    Public Shared ReadOnly Property Data_EncerramentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get
    End Property

    Public Shared ReadOnly Property Contrato_AutonomiaColumn() As TableSchema.TableColumn
        Get
            ' Index 44. CONTRATO_AUTONOMIA sits between DATA_ENCERRAMENTO at 43 and
            ' INICIO_CONTRATO at 45. Inserting a column anywhere before it would leave this and
            ' every later accessor returning its neighbour.
            Return Schema.Columns(44)
        End Get
    End Property

    Public Shared ReadOnly Property Inicio_ContratoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(45)
        End Get
    End Property

    Public Shared ReadOnly Property Fim_ContratoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(46)
        End Get
    End Property

    Public Shared ReadOnly Property Codigo_Orgao_AdmColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(47)
        End Get
    End Property

    Public Shared ReadOnly Property Inicio_OrgaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(48)
        End Get
    End Property

    Public Shared ReadOnly Property Fim_OrgaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(49)
        End Get
    End Property

    Public Shared ReadOnly Property PresidenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(50)
        End Get
    End Property

    Public Shared ReadOnly Property DirectorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(51)
        End Get
    End Property

    Public Shared ReadOnly Property Vice_PresidenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(52)
        End Get
    End Property

    Public Shared ReadOnly Property AdjuntoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(53)
        End Get
    End Property

    Public Shared ReadOnly Property N_ElementosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(54)
        End Get
    End Property

    Public Shared ReadOnly Property Gf_7anoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(55)
        End Get
    End Property

    Public Shared ReadOnly Property Gf_8anoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(56)
        End Get
    End Property

    Public Shared ReadOnly Property Gf_9anoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(57)
        End Get
    End Property

    Public Shared ReadOnly Property CodigonovoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(58)
        End Get
    End Property

    Public Shared ReadOnly Property Cod_ClienteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(59)
        End Get
    End Property

    Public Shared ReadOnly Property RegimeSubstituicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(60)
        End Get
    End Property

    Public Shared ReadOnly Property Codigo_SaeColumn() As TableSchema.TableColumn
        Get
            ' Index 61, Codigo_SAE, the last of the five Int16 columns in the Add order.
            Return Schema.Columns(61)
        End Get
    End Property

    Public Shared ReadOnly Property Telefone_CaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(62)
        End Get
    End Property

    Public Shared ReadOnly Property Fax_CaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(63)
        End Get
    End Property

    Public Shared ReadOnly Property Id_Codigo_Postal_CaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(64)
        End Get
    End Property

    Public Shared ReadOnly Property Morada_CaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(65)
        End Get
    End Property

    Public Shared ReadOnly Property EMail_CaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(66)
        End Get
    End Property

    Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
        Get
            ' Index 67. Abreviatura opens the stretch in which every text column is AnsiString,
            ' and that stretch runs to the end of the list.
            Return Schema.Columns(67)
        End Get
    End Property

    Public Shared ReadOnly Property TesoureiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(68)
        End Get
    End Property

    Public Shared ReadOnly Property SexoTesoureiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(69)
        End Get
    End Property

    Public Shared ReadOnly Property AreaWebProgramaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(70)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(71)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(72)
        End Get
    End Property

    Public Shared ReadOnly Property NumGuiaCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(73)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoCGDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(74)
        End Get
    End Property

    Public Shared ReadOnly Property EscolaMinColumn() As TableSchema.TableColumn
        Get
            ' Index 75, EscolaMin. EscolaSE, EscolaCap, EscolaDiv and EscolaSub follow at 76 to
            ' 79.
            Return Schema.Columns(75)
        End Get
    End Property

    Public Shared ReadOnly Property EscolaSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(76)
        End Get
    End Property

    Public Shared ReadOnly Property EscolaCapColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(77)
        End Get
    End Property

    Public Shared ReadOnly Property EscolaDivColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(78)
        End Get
    End Property

    Public Shared ReadOnly Property EscolaSubColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(79)
        End Get
    End Property

    Public Shared ReadOnly Property Id_DistritoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(80)
        End Get
    End Property

    Public Shared ReadOnly Property Id_ConcelhoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(81)
        End Get
    End Property

    Public Shared ReadOnly Property ReferenciaTransfCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(82)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(83)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(84)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(85)
        End Get
    End Property

    Public Shared ReadOnly Property NomeEscolaImprimirColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(86)
        End Get
    End Property

    Public Shared ReadOnly Property AutonomiaPedagogicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(87)
        End Get
    End Property

    Public Shared ReadOnly Property TipoEntidadeTitularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(88)
        End Get
    End Property

    Public Shared ReadOnly Property EntidadeTitularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(89)
        End Get
    End Property

    Public Shared ReadOnly Property Data1AutorizacaoColumn() As TableSchema.TableColumn
        Get
            ' Index 90, Data1Autorizacao, the seventh of the nine DateTime columns. DataAlvara and
            ' DataAutorizacao follow at 92 and 94.
            Return Schema.Columns(90)
        End Get
    End Property

    Public Shared ReadOnly Property NumAlvaraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(91)
        End Get
    End Property

    Public Shared ReadOnly Property DataAlvaraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(92)
        End Get
    End Property

    Public Shared ReadOnly Property NumAutorizacaoDefColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(93)
        End Get
    End Property

    Public Shared ReadOnly Property DataAutorizacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(94)
        End Get
    End Property

    Public Shared ReadOnly Property NumTurmasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(95)
        End Get
    End Property

    Public Shared ReadOnly Property SeguradoraEscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(96)
        End Get
    End Property

    Public Shared ReadOnly Property RazaoSocialCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(97)
        End Get
    End Property

    Public Shared ReadOnly Property NumApoliceSeguroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(98)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoSeguradoraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(99)
        End Get
    End Property

    Public Shared ReadOnly Property NIFRepresentanteLegalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(100)
        End Get
    End Property

    Public Shared ReadOnly Property IbanColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(101)
        End Get
    End Property

    Public Shared ReadOnly Property Swift_BicColumn() As TableSchema.TableColumn
        Get
            ' Index 102, SWIFT_BIC, the last column before ID at 103.
            Return Schema.Columns(102)
        End Get
    End Property

    ''' <summary>
    ''' Index 103, the 104th Add. The primary key is not the first column, so code must not assume
    ''' Columns(0) is the key.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(103)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DreColumn() As TableSchema.TableColumn
        Get
            ' Index 104. FK_DRE comes after the key, so a column added before ID in GetTableSchema
            ' would move both IdColumn and this accessor up by one.
            Return Schema.Columns(104)
        End Get
    End Property

    Public Shared ReadOnly Property NomeDiretorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(105)
        End Get
    End Property

    Public Shared ReadOnly Property NIFDiretorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(106)
        End Get
    End Property

    Public Shared ReadOnly Property NomeDiretorPedagogicoColumn() As TableSchema.TableColumn
        Get
            ' Index 107. NIFDiretorPedagogico at 108 is the last column before
            ' EntidadeAutorDefinitiva.
            Return Schema.Columns(107)
        End Get
    End Property

    Public Shared ReadOnly Property NIFDiretorPedagogicoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(108)
        End Get
    End Property

    ''' <summary>
    ''' Index 109 is the last of the 110 columns. A column appended to GetTableSchema would take
    ''' index 110.
    ''' </summary>
    Public Shared ReadOnly Property EntidadeAutorDefinitivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(109)
        End Get
    End Property

#End Region

#Region " Columns Struct "

    ''' <summary>
    ''' Database column names as strings, for GetColumnValue, SetColumnValue and query building.
    ''' Each value must equal the ColumnName set in GetTableSchema. The field names follow the
    ''' property names instead, so EscolaX holds "ESCOLA" and Iban holds "IBAN".
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member, and x fills that
        ''' requirement. It is not read anywhere in this class.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These are Public Shared fields, not constants, so they can be reassigned at run time.
        ''' Changing one would change, for all instances from then on, the column name that every
        ''' Escola property passes to GetColumnValue and SetColumnValue.
        ''' </summary>
        Public Shared Codigo As String = "CODIGO"
        Public Shared Cod_Dapp As String = "COD_DAPP"
        Public Shared Id_Cae As String = "ID_CAE"
        ''' <summary>
        ''' ID_Tipo keeps its mixed case, while ID_CAE above is all upper case; each string copies
        ''' its ColumnName letter for letter.
        ''' </summary>
        Public Shared Id_Tipo As String = "ID_Tipo"
        ''' <summary>
        ''' Maps to "ESCOLA"; the field is named EscolaX to match its property.
        ''' </summary>
        Public Shared EscolaX As String = "ESCOLA"
        Public Shared Chefe_Adm As String = "CHEFE_ADM"
        Public Shared Sexo_Sa As String = "Sexo_SA"
        Public Shared Codigo_Orgao As String = "Codigo_Orgao"
        Public Shared Pres_Cd As String = "PRES_CD"
        Public Shared Sexo_Cd As String = "Sexo_CD"
        Public Shared Local As String = "LOCAL"
        Public Shared Id_Freguesia As String = "ID_FREGUESIA"
        Public Shared Ano_Ini As String = "ANO_INI"
        Public Shared Hab_Ini As String = "HAB_INI"
        ''' <summary>
        ''' ID_CODIGO_POSTAL is all upper case, while its CAE counterpart further down is
        ''' "ID_Codigo_Postal_CAE", so the two strings differ in case as well as in suffix.
        ''' </summary>
        Public Shared Id_Codigo_Postal As String = "ID_CODIGO_POSTAL"
        Public Shared Telefone As String = "TELEFONE"
        Public Shared Fax As String = "FAX"
        Public Shared Nc As String = "NC"
        Public Shared Nib As String = "NIB"
        Public Shared Email As String = "EMAIL"
        Public Shared Webpage As String = "WEBPAGE"
        Public Shared Localidade As String = "Localidade"
        Public Shared Nocturno As String = "Nocturno"
        Public Shared SegundoCiclo As String = "SegundoCiclo"
        Public Shared TerceiroCiclo As String = "TerceiroCiclo"
        Public Shared Secundario As String = "Secundario"
        Public Shared Codigo_Tipologia As String = "CODIGO_TIPOLOGIA"
        Public Shared Data_Inicio_Actividade As String = "DATA_INICIO_ACTIVIDADE"
        Public Shared N_Alvara As String = "N_ALVARA"
        Public Shared N_Autorizacao_Definitiva As String = "N_AUTORIZACAO_DEFINITIVA"
        Public Shared N_Autorizacao_Provisoria As String = "N_AUTORIZACAO_PROVISORIA"
        Public Shared N_Processo As String = "N_PROCESSO"
        Public Shared Codigo_Natureza As String = "CODIGO_NATUREZA"
        Public Shared Univa_Sim As String = "UNIVA_SIM"
        Public Shared Univa_Nao As String = "UNIVA_NAO"
        Public Shared Spo_Sim As String = "SPO_SIM"
        Public Shared Spo_Nao As String = "SPO_NAO"
        Public Shared Horas_Spo_Semana As String = "HORAS_SPO_SEMANA"
        Public Shared Dias_Spo_Semana As String = "DIAS_SPO_SEMANA"
        Public Shared Area_Total As String = "AREA_TOTAL"
        Public Shared Area_Coberta As String = "AREA_COBERTA"
        Public Shared Area_Descoberta As String = "AREA_DESCOBERTA"
        Public Shared Lotacao_Regime_Diurno As String = "LOTACAO_REGIME_DIURNO"
        Public Shared Data_Encerramento As String = "DATA_ENCERRAMENTO"
        Public Shared Contrato_Autonomia As String = "CONTRATO_AUTONOMIA"
        Public Shared Inicio_Contrato As String = "INICIO_CONTRATO"
        Public Shared Fim_Contrato As String = "FIM_CONTRATO"
        Public Shared Codigo_Orgao_Adm As String = "CODIGO_ORGAO_ADM"
        Public Shared Inicio_Orgao As String = "INICIO_ORGAO"
        Public Shared Fim_Orgao As String = "FIM_ORGAO"
        Public Shared Presidente As String = "PRESIDENTE"
        Public Shared Director As String = "DIRECTOR"
        Public Shared Vice_Presidente As String = "VICE_PRESIDENTE"
        Public Shared Adjunto As String = "ADJUNTO"
        Public Shared N_Elementos As String = "N_ELEMENTOS"
        Public Shared Gf_7ano As String = "GF_7ANO"
        Public Shared Gf_8ano As String = "GF_8ANO"
        Public Shared Gf_9ano As String = "GF_9ANO"
        Public Shared Codigonovo As String = "CODIGONOVO"
        Public Shared Cod_Cliente As String = "Cod_Cliente"
        Public Shared RegimeSubstituicao As String = "RegimeSubstituicao"
        ''' <summary>
        ''' The field is Codigo_Sae and the value is "Codigo_SAE". The value, not the field name, is
        ''' what matches the schema.
        ''' </summary>
        Public Shared Codigo_Sae As String = "Codigo_SAE"
        Public Shared Telefone_Cae As String = "Telefone_CAE"
        Public Shared Fax_Cae As String = "Fax_CAE"
        Public Shared Id_Codigo_Postal_Cae As String = "ID_Codigo_Postal_CAE"
        Public Shared Morada_Cae As String = "Morada_CAE"
        Public Shared EMail_Cae As String = "EMail_CAE"
        Public Shared Abreviatura As String = "Abreviatura"
        Public Shared Tesoureiro As String = "Tesoureiro"
        Public Shared SexoTesoureiro As String = "SexoTesoureiro"
        Public Shared AreaWebPrograma As String = "AreaWebPrograma"
        Public Shared CodigoCGA As String = "CodigoCGA"
        Public Shared DescricaoCGA As String = "DescricaoCGA"
        Public Shared NumGuiaCGA As String = "NumGuiaCGA"
        Public Shared DescricaoCGD As String = "DescricaoCGD"
        Public Shared EscolaMin As String = "EscolaMin"
        Public Shared EscolaSE As String = "EscolaSE"
        Public Shared EscolaCap As String = "EscolaCap"
        Public Shared EscolaDiv As String = "EscolaDiv"
        Public Shared EscolaSub As String = "EscolaSub"
        Public Shared Id_Distrito As String = "ID_Distrito"
        Public Shared Id_Concelho As String = "ID_Concelho"
        Public Shared ReferenciaTransfCGA As String = "ReferenciaTransfCGA"
        Public Shared CodigoSS As String = "CodigoSS"
        Public Shared DescricaoSS As String = "DescricaoSS"
        Public Shared NumeroSS As String = "NumeroSS"
        Public Shared NomeEscolaImprimir As String = "NomeEscolaImprimir"
        Public Shared AutonomiaPedagogica As String = "AutonomiaPedagogica"
        Public Shared TipoEntidadeTitular As String = "TipoEntidadeTitular"
        Public Shared EntidadeTitular As String = "EntidadeTitular"
        Public Shared Data1Autorizacao As String = "Data1Autorizacao"
        Public Shared NumAlvara As String = "NumAlvara"
        Public Shared DataAlvara As String = "DataAlvara"
        Public Shared NumAutorizacaoDef As String = "NumAutorizacaoDef"
        Public Shared DataAutorizacao As String = "DataAutorizacao"
        Public Shared NumTurmas As String = "NumTurmas"
        Public Shared SeguradoraEscola As String = "SeguradoraEscola"
        Public Shared RazaoSocialCGA As String = "RazaoSocialCGA"
        Public Shared NumApoliceSeguro As String = "NumApoliceSeguro"
        Public Shared CodigoSeguradora As String = "CodigoSeguradora"
        Public Shared NIFRepresentanteLegal As String = "NIFRepresentanteLegal"
        Public Shared Iban As String = "IBAN"
        Public Shared Swift_Bic As String = "SWIFT_BIC"
        ''' <summary>
        ''' The primary key column name.
        ''' </summary>
        Public Shared Id As String = "ID"
        ''' <summary>
        ''' FK_DRE follows ID here as in the Add order. The order of fields in this structure has no
        ''' effect on the index-based accessors, which depend only on GetTableSchema.
        ''' </summary>
        Public Shared Fk_Dre As String = "FK_DRE"
        Public Shared NomeDiretor As String = "NomeDiretor"
        Public Shared NIFDiretor As String = "NIFDiretor"
        Public Shared NomeDiretorPedagogico As String = "NomeDiretorPedagogico"
        Public Shared NIFDiretorPedagogico As String = "NIFDiretorPedagogico"
        ''' <summary>
        ''' The last field, matching the last Add. A new column needs a field here, a TableColumn in
        ''' GetTableSchema, a property, a typed-column accessor, and a parameter and an assignment
        ''' in both Insert and Update.
        ''' </summary>
        Public Shared EntidadeAutorDefinitiva As String = "EntidadeAutorDefinitiva"

    End Structure

#End Region
End Class
End Namespace
