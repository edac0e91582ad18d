Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
'''<summary>
''' ActiveRecord class which wraps the FicheiroIRSValores table.
'''</summary> 
<Serializable> _
Public Class FicheiroIRSValore
    Inherits ActiveRecord(Of FicheiroIRSValore)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' The default constructor builds the schema, applies the column defaults, and marks the record
    ''' as new, so the first Save inserts.
    ''' </summary>
    Public Sub New()
        ' SetSQLProps has to run first, because SetDefaults and MarkNew both act on columns that
        ' exist only after GetTableSchema has built the column list. XmlSerializer needs a public
        ' parameterless constructor, and this is the only one in the class. A record read back
        ' from XML therefore also passes through here: it gets the defaults and the new mark
        ' before the serializer assigns any of its attributes.
        SetSQLProps()
        ' Defaults are applied before MarkNew and before any caller assigns a property. A value
        ' set after construction replaces the default, rather than being replaced by it.
        InitSetDefaults()
        ' The new mark set here is only a starting state. Insert keeps it, so its Save adds a row.
        ' Update calls this same constructor and then turns the mark off with IsNew = False before
        ' saving.
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults False, neither SetDefaults nor ForceDefaults runs, so the record
    ''' starts with no defaults at all. With True, the defaults come from ForceDefaults instead of
    ''' SetDefaults. Either way the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' As in every other constructor, the schema comes first, because ForceDefaults and MarkNew
        ' below both need the column list that GetTableSchema builds.
        SetSQLProps()
        If useDatabaseDefaults Then
            ' This is the only place ForceDefaults is reached. No other member of the class calls
            ' it, and the other three constructors go through InitSetDefaults instead.
            ForceDefaults()
        End If
        ' MarkNew sits outside the If, so both branches end with a record that Save treats as new
        ' unless IsNew is changed afterwards.
        MarkNew()
    End Sub

    ''' <summary>
    ''' A private wrapper around SetDefaults, shared by three constructors: the parameterless one
    ''' and the two that load a row. A change made here reaches all three at once. New(Boolean) is
    ''' not affected, because it never calls this method.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key is keyID. The schema is built first because loading needs
    ''' the column list. The record is not marked new here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        ' Defaults are set before the load, so the values LoadByKey reads replace them. Swapping
        ' InitSetDefaults and LoadByKey would write the defaults over the loaded data.
        InitSetDefaults()
        ' keyID is an Object but is matched against PK_FicheiroIRSValor, an Int32 column. An
        ' Integer such as 42 selects the row whose key is 42.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName must be a database column name as listed in Columns, for example Columns.Nif,
    ''' which is "NIF", not "Nif".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        ' The order matches the key constructor: defaults first, so whatever row LoadByParam finds
        ' overwrites them.
        InitSetDefaults()
        ' LoadByParam takes the column name as a plain string. A property name passed in its
        ' place, such as Isentos_Irs where the column is Isentos_IRS, spells the column
        ' differently, so pass the matching Columns field, which holds the exact name. When
        ' several rows share columnValue, LoadByParam decides which one is loaded; this class adds
        ' no check of its own.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this before touching any column, because defaults, loading and
    ''' property access all look columns up in the schema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' SetSQLProps is Shared and Protected, so a derived class can build the schema without
        ' creating an instance. It only forwards to GetTableSchema, which holds the once-only
        ' check.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Every shared accessor goes through this property rather than through BaseSchema. CreateQuery
    ''' and all forty typed column properties read Schema, so whichever of them runs first triggers
    ''' the build.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Schema can be reached from shared members, such as the typed column accessors and
            ' CreateQuery, before any instance exists. This check builds it on first use.
            If BaseSchema Is Nothing Then
                ' GetTableSchema assigns BaseSchema near its end, so after this call the Return
                ' below hands back the table it has just built.
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The schema is built once per provider registration. Later calls skip straight past, so
        ' every constructor can call SetSQLProps without rebuilding the column list.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("FicheiroIRSValores", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' Each TableColumn below is created with schemaTable as its owner and then added with
            ' Columns.Add. A column created without that Add call would be missing from the list
            ' that the properties, queries and typed accessors all read.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' SchemaName records dbo as the owner of FicheiroIRSValores, next to the table name
            ' and provider given to the Table constructor on the line above.
            schemaTable.SchemaName = "dbo"
            'columns
            Dim colvarPkFicheiroIRSValor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' This name is the key used by LoadByKey and by the Update helper. AutoIncrement means
            ' inserts leave the value to the database.
            colvarPkFicheiroIRSValor.ColumnName = "PK_FicheiroIRSValor"
            ' Int32 caps the key at 2147483647, the same range as the Integer property that
            ' exposes it.
            colvarPkFicheiroIRSValor.DataType = DbType.Int32
            ' MaxLength is 0 on every non-text column in this method. Only the six AnsiString
            ' columns declare a length: 255 for NomeBeneficiario, CreatedBy and ModifiedBy, and 50
            ' for NIF, TipoRendimento and LocalRendimento.
            colvarPkFicheiroIRSValor.MaxLength = 0
            ' Because the key is AutoIncrement, Insert never assigns it. Only Update sets it, to
            ' choose the row.
            colvarPkFicheiroIRSValor.AutoIncrement = True
            ' This is the only column declared not nullable; the other 39 all set IsNullable True.
            ' That is why the typed getters for numbers, booleans and dates map a missing value to
            ' 0, False or 1900-01-01.
            colvarPkFicheiroIRSValor.IsNullable = False
            ' This is the only IsPrimaryKey True in the table. LoadByKey and the row choice in
            ' Update both depend on this single key column.
            colvarPkFicheiroIRSValor.IsPrimaryKey = True
            ' IsForeignKey is False on all forty columns, so this schema declares no relationship
            ' to any other table.
            colvarPkFicheiroIRSValor.IsForeignKey = False
            ' IsReadOnly is False on every column added in this method, the key included.
            colvarPkFicheiroIRSValor.IsReadOnly = False
            ' This is the first Add, so the column sits at index 0, the position
            ' Pk_FicheiroIRSValorColumn returns.
            schemaTable.Columns.Add(colvarPkFicheiroIRSValor)
            
            Dim colvarFkFicheiroIRS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Although the name suggests a link to the file record, IsForeignKey is False, so this
            ' schema describes no relationship. The value is a plain nullable integer.
            colvarFkFicheiroIRS.ColumnName = "FK_FicheiroIRS"
            ' This is a plain Int32 like the key, but it is nullable and not auto-incremented, so
            ' its value comes only from what the caller assigns.
            colvarFkFicheiroIRS.DataType = DbType.Int32
            colvarFkFicheiroIRS.MaxLength = 0
            colvarFkFicheiroIRS.AutoIncrement = False
            colvarFkFicheiroIRS.IsNullable = True
            colvarFkFicheiroIRS.IsPrimaryKey = False
            colvarFkFicheiroIRS.IsForeignKey = False
            colvarFkFicheiroIRS.IsReadOnly = False
            ' Index 1, which Fk_FicheiroIRSColumn reads back.
            schemaTable.Columns.Add(colvarFkFicheiroIRS)
            
            Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' As with FK_FicheiroIRS, IsForeignKey is False, so nothing in this schema ties the
            ' value to a personnel row.
            colvarFkPessoal.ColumnName = "FK_Pessoal"
            ' The settings match FK_FicheiroIRS at index 1: a nullable Int32 with no key flags.
            ' This column sits at index 2.
            colvarFkPessoal.DataType = DbType.Int32
            colvarFkPessoal.MaxLength = 0
            colvarFkPessoal.AutoIncrement = False
            colvarFkPessoal.IsNullable = True
            colvarFkPessoal.IsPrimaryKey = False
            colvarFkPessoal.IsForeignKey = False
            colvarFkPessoal.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkPessoal)
            
            Dim colvarNomeBeneficiario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' This is the first text column, at index 3. Its 255-character limit matches CreatedBy
            ' and ModifiedBy further down.
            colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
            ' AnsiString is non-Unicode text, and 255 is the declared maximum length in
            ' characters. Names longer than that, or with characters outside the database code
            ' page, may not be stored as given.
            colvarNomeBeneficiario.DataType = DbType.AnsiString
            colvarNomeBeneficiario.MaxLength = 255
            colvarNomeBeneficiario.AutoIncrement = False
            colvarNomeBeneficiario.IsNullable = True
            colvarNomeBeneficiario.IsPrimaryKey = False
            colvarNomeBeneficiario.IsForeignKey = False
            colvarNomeBeneficiario.IsReadOnly = False
            schemaTable.Columns.Add(colvarNomeBeneficiario)
            
            Dim colvarNumeroProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            ' This is an Int32, unlike NIF, which is text. A process number entered as 00123 is
            ' kept as 123, and characters other than digits cannot be stored here at all.
            colvarNumeroProcesso.DataType = DbType.Int32
            colvarNumeroProcesso.MaxLength = 0
            colvarNumeroProcesso.AutoIncrement = False
            colvarNumeroProcesso.IsNullable = True
            colvarNumeroProcesso.IsPrimaryKey = False
            colvarNumeroProcesso.IsForeignKey = False
            colvarNumeroProcesso.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroProcesso)
            
            Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The NIF is held as text of up to 50 characters, not as a number. Leading zeros and
            ' separators are stored as given.
            colvarNif.ColumnName = "NIF"
            colvarNif.DataType = DbType.AnsiString
            colvarNif.MaxLength = 50
            colvarNif.AutoIncrement = False
            colvarNif.IsNullable = True
            colvarNif.IsPrimaryKey = False
            colvarNif.IsForeignKey = False
            colvarNif.IsReadOnly = False
            ' Index 5 is the column NifColumn returns.
            schemaTable.Columns.Add(colvarNif)
            
            Dim colvarValorAnosAnteriores As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValorAnosAnteriores.ColumnName = "ValorAnosAnteriores"
            ' Amounts are stored as Double, which is binary floating point. For example, 0.1 + 0.2
            ' gives 0.30000000000000004, so round totals of these columns before comparing them or
            ' writing them to a file.
            colvarValorAnosAnteriores.DataType = DbType.Double
            colvarValorAnosAnteriores.MaxLength = 0
            colvarValorAnosAnteriores.AutoIncrement = False
            colvarValorAnosAnteriores.IsNullable = True
            colvarValorAnosAnteriores.IsPrimaryKey = False
            colvarValorAnosAnteriores.IsForeignKey = False
            colvarValorAnosAnteriores.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorAnosAnteriores)
            
            Dim colvarNumeroAnosAnteriores As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroAnosAnteriores.ColumnName = "NumeroAnosAnteriores"
            ' NumeroAnosAnteriores is the Int32 at index 7, right after the Double
            ' ValorAnosAnteriores at index 6. They are independent columns, and nothing in this
            ' schema keeps the count and the amount consistent with each other.
            colvarNumeroAnosAnteriores.DataType = DbType.Int32
            colvarNumeroAnosAnteriores.MaxLength = 0
            colvarNumeroAnosAnteriores.AutoIncrement = False
            colvarNumeroAnosAnteriores.IsNullable = True
            colvarNumeroAnosAnteriores.IsPrimaryKey = False
            colvarNumeroAnosAnteriores.IsForeignKey = False
            colvarNumeroAnosAnteriores.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroAnosAnteriores)
            
            Dim colvarRendimentosAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' RendimentosAno (index 8) and RetencaoAno (index 9) are nullable Doubles with the
            ' same settings as ValorAnosAnteriores.
            colvarRendimentosAno.ColumnName = "RendimentosAno"
            colvarRendimentosAno.DataType = DbType.Double
            colvarRendimentosAno.MaxLength = 0
            colvarRendimentosAno.AutoIncrement = False
            colvarRendimentosAno.IsNullable = True
            colvarRendimentosAno.IsPrimaryKey = False
            colvarRendimentosAno.IsForeignKey = False
            colvarRendimentosAno.IsReadOnly = False
            schemaTable.Columns.Add(colvarRendimentosAno)
            
            Dim colvarRetencaoAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarRetencaoAno.ColumnName = "RetencaoAno"
            colvarRetencaoAno.DataType = DbType.Double
            colvarRetencaoAno.MaxLength = 0
            colvarRetencaoAno.AutoIncrement = False
            colvarRetencaoAno.IsNullable = True
            colvarRetencaoAno.IsPrimaryKey = False
            colvarRetencaoAno.IsForeignKey = False
            colvarRetencaoAno.IsReadOnly = False
            schemaTable.Columns.Add(colvarRetencaoAno)
            
            Dim colvarContribuicoesCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' ContribuicoesCGA, ContribuicoesSS, ContribuicoesADSE and QuotizacaoSindicatos occupy
            ' indexes 10 to 13 with identical settings: nullable Double, MaxLength 0 and no key
            ' flags. Only their names tell them apart.
            colvarContribuicoesCGA.ColumnName = "ContribuicoesCGA"
            colvarContribuicoesCGA.DataType = DbType.Double
            colvarContribuicoesCGA.MaxLength = 0
            colvarContribuicoesCGA.AutoIncrement = False
            colvarContribuicoesCGA.IsNullable = True
            colvarContribuicoesCGA.IsPrimaryKey = False
            colvarContribuicoesCGA.IsForeignKey = False
            colvarContribuicoesCGA.IsReadOnly = False
            schemaTable.Columns.Add(colvarContribuicoesCGA)
            
            Dim colvarContribuicoesSS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarContribuicoesSS.ColumnName = "ContribuicoesSS"
            colvarContribuicoesSS.DataType = DbType.Double
            colvarContribuicoesSS.MaxLength = 0
            colvarContribuicoesSS.AutoIncrement = False
            colvarContribuicoesSS.IsNullable = True
            colvarContribuicoesSS.IsPrimaryKey = False
            colvarContribuicoesSS.IsForeignKey = False
            colvarContribuicoesSS.IsReadOnly = False
            schemaTable.Columns.Add(colvarContribuicoesSS)
            
            Dim colvarContribuicoesADSE As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarContribuicoesADSE.ColumnName = "ContribuicoesADSE"
            colvarContribuicoesADSE.DataType = DbType.Double
            colvarContribuicoesADSE.MaxLength = 0
            colvarContribuicoesADSE.AutoIncrement = False
            colvarContribuicoesADSE.IsNullable = True
            colvarContribuicoesADSE.IsPrimaryKey = False
            colvarContribuicoesADSE.IsForeignKey = False
            colvarContribuicoesADSE.IsReadOnly = False
            schemaTable.Columns.Add(colvarContribuicoesADSE)
            
            Dim colvarQuotizacaoSindicatos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarQuotizacaoSindicatos.ColumnName = "QuotizacaoSindicatos"
            colvarQuotizacaoSindicatos.DataType = DbType.Double
            colvarQuotizacaoSindicatos.MaxLength = 0
            colvarQuotizacaoSindicatos.AutoIncrement = False
            colvarQuotizacaoSindicatos.IsNullable = True
            colvarQuotizacaoSindicatos.IsPrimaryKey = False
            colvarQuotizacaoSindicatos.IsForeignKey = False
            colvarQuotizacaoSindicatos.IsReadOnly = False
            schemaTable.Columns.Add(colvarQuotizacaoSindicatos)
            
            Dim colvarTipoRendimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTipoRendimento.ColumnName = "TipoRendimento"
            ' TipoRendimento and LocalRendimento are free text of up to 50 characters. This class
            ' applies no list of allowed values.
            colvarTipoRendimento.DataType = DbType.AnsiString
            colvarTipoRendimento.MaxLength = 50
            colvarTipoRendimento.AutoIncrement = False
            colvarTipoRendimento.IsNullable = True
            colvarTipoRendimento.IsPrimaryKey = False
            colvarTipoRendimento.IsForeignKey = False
            colvarTipoRendimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarTipoRendimento)
            
            Dim colvarLocalRendimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarLocalRendimento.ColumnName = "LocalRendimento"
            colvarLocalRendimento.DataType = DbType.AnsiString
            colvarLocalRendimento.MaxLength = 50
            colvarLocalRendimento.AutoIncrement = False
            colvarLocalRendimento.IsNullable = True
            colvarLocalRendimento.IsPrimaryKey = False
            colvarLocalRendimento.IsForeignKey = False
            colvarLocalRendimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarLocalRendimento)
            
            Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarRegistoManual.ColumnName = "RegistoManual"
            ' Nullable boolean. The typed property reads NULL as False, so RegistoManualHasValue
            ' is needed to tell "not set" from "not manual".
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            schemaTable.Columns.Add(colvarRegistoManual)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' CreatedOn and ModifiedOn are nullable here, but the typed properties never return
            ' NULL; they return the 1900-01-01 sentinel.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The audit columns run from index 17 to 20 in the order CreatedOn, CreatedBy,
            ' ModifiedOn, ModifiedBy. They alternate between a nullable DateTime and a
            ' 255-character AnsiString.
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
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
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)
            
            Dim colvarTributavelIRSSupl As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' TributavelIRSSupl (index 21) and DescontoIRSSupl (index 22) come after the audit
            ' columns rather than with the other yearly amounts, so their indexes are not next to
            ' RetencaoAno at 9.
            colvarTributavelIRSSupl.ColumnName = "TributavelIRSSupl"
            colvarTributavelIRSSupl.DataType = DbType.Double
            colvarTributavelIRSSupl.MaxLength = 0
            colvarTributavelIRSSupl.AutoIncrement = False
            colvarTributavelIRSSupl.IsNullable = True
            colvarTributavelIRSSupl.IsPrimaryKey = False
            colvarTributavelIRSSupl.IsForeignKey = False
            colvarTributavelIRSSupl.IsReadOnly = False
            schemaTable.Columns.Add(colvarTributavelIRSSupl)
            
            Dim colvarDescontoIRSSupl As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDescontoIRSSupl.ColumnName = "DescontoIRSSupl"
            colvarDescontoIRSSupl.DataType = DbType.Double
            colvarDescontoIRSSupl.MaxLength = 0
            colvarDescontoIRSSupl.AutoIncrement = False
            colvarDescontoIRSSupl.IsNullable = True
            colvarDescontoIRSSupl.IsPrimaryKey = False
            colvarDescontoIRSSupl.IsForeignKey = False
            colvarDescontoIRSSupl.IsReadOnly = False
            schemaTable.Columns.Add(colvarDescontoIRSSupl)
            
            Dim colvarSujeitos_Rendimentos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Indexes 23 to 37 hold three groups of five nullable Doubles: Sujeitos_, NaoSujeitos_
            ' and Isentos_. Each group uses the suffixes Rendimentos, IRS, Contribuicoes,
            ' Sindicatos and Sobretaxa, in that order. A column's index is its group start (23, 28
            ' or 33) plus the suffix position, 0 to 4. For example, Isentos_Sindicatos is 33 + 3 =
            ' 36.
            colvarSujeitos_Rendimentos.ColumnName = "Sujeitos_Rendimentos"
            colvarSujeitos_Rendimentos.DataType = DbType.Double
            colvarSujeitos_Rendimentos.MaxLength = 0
            colvarSujeitos_Rendimentos.AutoIncrement = False
            colvarSujeitos_Rendimentos.IsNullable = True
            colvarSujeitos_Rendimentos.IsPrimaryKey = False
            colvarSujeitos_Rendimentos.IsForeignKey = False
            colvarSujeitos_Rendimentos.IsReadOnly = False
            schemaTable.Columns.Add(colvarSujeitos_Rendimentos)
            
            Dim colvarSujeitos_Irs As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The column is named Sujeitos_IRS in upper case. The property and the Columns field
            ' are spelled Sujeitos_Irs.
            colvarSujeitos_Irs.ColumnName = "Sujeitos_IRS"
            colvarSujeitos_Irs.DataType = DbType.Double
            colvarSujeitos_Irs.MaxLength = 0
            colvarSujeitos_Irs.AutoIncrement = False
            colvarSujeitos_Irs.IsNullable = True
            colvarSujeitos_Irs.IsPrimaryKey = False
            colvarSujeitos_Irs.IsForeignKey = False
            colvarSujeitos_Irs.IsReadOnly = False
            schemaTable.Columns.Add(colvarSujeitos_Irs)
            
            Dim colvarSujeitos_Contribuicoes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSujeitos_Contribuicoes.ColumnName = "Sujeitos_Contribuicoes"
            colvarSujeitos_Contribuicoes.DataType = DbType.Double
            colvarSujeitos_Contribuicoes.MaxLength = 0
            colvarSujeitos_Contribuicoes.AutoIncrement = False
            colvarSujeitos_Contribuicoes.IsNullable = True
            colvarSujeitos_Contribuicoes.IsPrimaryKey = False
            colvarSujeitos_Contribuicoes.IsForeignKey = False
            colvarSujeitos_Contribuicoes.IsReadOnly = False
            schemaTable.Columns.Add(colvarSujeitos_Contribuicoes)
            
            Dim colvarSujeitos_Sindicatos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSujeitos_Sindicatos.ColumnName = "Sujeitos_Sindicatos"
            colvarSujeitos_Sindicatos.DataType = DbType.Double
            colvarSujeitos_Sindicatos.MaxLength = 0
            colvarSujeitos_Sindicatos.AutoIncrement = False
            colvarSujeitos_Sindicatos.IsNullable = True
            colvarSujeitos_Sindicatos.IsPrimaryKey = False
            colvarSujeitos_Sindicatos.IsForeignKey = False
            colvarSujeitos_Sindicatos.IsReadOnly = False
            schemaTable.Columns.Add(colvarSujeitos_Sindicatos)
            
            Dim colvarSujeitos_Sobretaxa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSujeitos_Sobretaxa.ColumnName = "Sujeitos_Sobretaxa"
            colvarSujeitos_Sobretaxa.DataType = DbType.Double
            colvarSujeitos_Sobretaxa.MaxLength = 0
            colvarSujeitos_Sobretaxa.AutoIncrement = False
            colvarSujeitos_Sobretaxa.IsNullable = True
            colvarSujeitos_Sobretaxa.IsPrimaryKey = False
            colvarSujeitos_Sobretaxa.IsForeignKey = False
            colvarSujeitos_Sobretaxa.IsReadOnly = False
            schemaTable.Columns.Add(colvarSujeitos_Sobretaxa)
            
            Dim colvarNaoSujeitos_Rendimentos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The second group of five starts here at index 28. NaoSujeitos_Rendimentos mirrors
            ' Sujeitos_Rendimentos at index 23.
            colvarNaoSujeitos_Rendimentos.ColumnName = "NaoSujeitos_Rendimentos"
            colvarNaoSujeitos_Rendimentos.DataType = DbType.Double
            colvarNaoSujeitos_Rendimentos.MaxLength = 0
            colvarNaoSujeitos_Rendimentos.AutoIncrement = False
            colvarNaoSujeitos_Rendimentos.IsNullable = True
            colvarNaoSujeitos_Rendimentos.IsPrimaryKey = False
            colvarNaoSujeitos_Rendimentos.IsForeignKey = False
            colvarNaoSujeitos_Rendimentos.IsReadOnly = False
            schemaTable.Columns.Add(colvarNaoSujeitos_Rendimentos)
            
            Dim colvarNaoSujeitos_Irs As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The column name ends in upper-case IRS, as in Sujeitos_IRS, while the matching
            ' Columns field and property are spelled NaoSujeitos_Irs.
            colvarNaoSujeitos_Irs.ColumnName = "NaoSujeitos_IRS"
            colvarNaoSujeitos_Irs.DataType = DbType.Double
            colvarNaoSujeitos_Irs.MaxLength = 0
            colvarNaoSujeitos_Irs.AutoIncrement = False
            colvarNaoSujeitos_Irs.IsNullable = True
            colvarNaoSujeitos_Irs.IsPrimaryKey = False
            colvarNaoSujeitos_Irs.IsForeignKey = False
            colvarNaoSujeitos_Irs.IsReadOnly = False
            schemaTable.Columns.Add(colvarNaoSujeitos_Irs)
            
            Dim colvarNaoSujeitos_Contribuicoes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNaoSujeitos_Contribuicoes.ColumnName = "NaoSujeitos_Contribuicoes"
            colvarNaoSujeitos_Contribuicoes.DataType = DbType.Double
            colvarNaoSujeitos_Contribuicoes.MaxLength = 0
            colvarNaoSujeitos_Contribuicoes.AutoIncrement = False
            colvarNaoSujeitos_Contribuicoes.IsNullable = True
            colvarNaoSujeitos_Contribuicoes.IsPrimaryKey = False
            colvarNaoSujeitos_Contribuicoes.IsForeignKey = False
            colvarNaoSujeitos_Contribuicoes.IsReadOnly = False
            schemaTable.Columns.Add(colvarNaoSujeitos_Contribuicoes)
            
            Dim colvarNaoSujeitos_Sindicatos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNaoSujeitos_Sindicatos.ColumnName = "NaoSujeitos_Sindicatos"
            colvarNaoSujeitos_Sindicatos.DataType = DbType.Double
            colvarNaoSujeitos_Sindicatos.MaxLength = 0
            colvarNaoSujeitos_Sindicatos.AutoIncrement = False
            colvarNaoSujeitos_Sindicatos.IsNullable = True
            colvarNaoSujeitos_Sindicatos.IsPrimaryKey = False
            colvarNaoSujeitos_Sindicatos.IsForeignKey = False
            colvarNaoSujeitos_Sindicatos.IsReadOnly = False
            schemaTable.Columns.Add(colvarNaoSujeitos_Sindicatos)
            
            Dim colvarNaoSujeitos_Sobretaxa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNaoSujeitos_Sobretaxa.ColumnName = "NaoSujeitos_Sobretaxa"
            colvarNaoSujeitos_Sobretaxa.DataType = DbType.Double
            colvarNaoSujeitos_Sobretaxa.MaxLength = 0
            colvarNaoSujeitos_Sobretaxa.AutoIncrement = False
            colvarNaoSujeitos_Sobretaxa.IsNullable = True
            colvarNaoSujeitos_Sobretaxa.IsPrimaryKey = False
            colvarNaoSujeitos_Sobretaxa.IsForeignKey = False
            colvarNaoSujeitos_Sobretaxa.IsReadOnly = False
            schemaTable.Columns.Add(colvarNaoSujeitos_Sobretaxa)
            
            Dim colvarIsentos_Rendimentos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The third group starts here at index 33. Its last column, Isentos_Sobretaxa, lands
            ' at 37.
            colvarIsentos_Rendimentos.ColumnName = "Isentos_Rendimentos"
            colvarIsentos_Rendimentos.DataType = DbType.Double
            colvarIsentos_Rendimentos.MaxLength = 0
            colvarIsentos_Rendimentos.AutoIncrement = False
            colvarIsentos_Rendimentos.IsNullable = True
            colvarIsentos_Rendimentos.IsPrimaryKey = False
            colvarIsentos_Rendimentos.IsForeignKey = False
            colvarIsentos_Rendimentos.IsReadOnly = False
            schemaTable.Columns.Add(colvarIsentos_Rendimentos)
            
            Dim colvarIsentos_Irs As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Isentos_IRS at index 34 uses the same upper-case IRS spelling as the matching
            ' columns in the other two groups.
            colvarIsentos_Irs.ColumnName = "Isentos_IRS"
            colvarIsentos_Irs.DataType = DbType.Double
            colvarIsentos_Irs.MaxLength = 0
            colvarIsentos_Irs.AutoIncrement = False
            colvarIsentos_Irs.IsNullable = True
            colvarIsentos_Irs.IsPrimaryKey = False
            colvarIsentos_Irs.IsForeignKey = False
            colvarIsentos_Irs.IsReadOnly = False
            schemaTable.Columns.Add(colvarIsentos_Irs)
            
            Dim colvarIsentos_Contribuicoes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIsentos_Contribuicoes.ColumnName = "Isentos_Contribuicoes"
            colvarIsentos_Contribuicoes.DataType = DbType.Double
            colvarIsentos_Contribuicoes.MaxLength = 0
            colvarIsentos_Contribuicoes.AutoIncrement = False
            colvarIsentos_Contribuicoes.IsNullable = True
            colvarIsentos_Contribuicoes.IsPrimaryKey = False
            colvarIsentos_Contribuicoes.IsForeignKey = False
            colvarIsentos_Contribuicoes.IsReadOnly = False
            schemaTable.Columns.Add(colvarIsentos_Contribuicoes)
            
            Dim colvarIsentos_Sindicatos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIsentos_Sindicatos.ColumnName = "Isentos_Sindicatos"
            colvarIsentos_Sindicatos.DataType = DbType.Double
            colvarIsentos_Sindicatos.MaxLength = 0
            colvarIsentos_Sindicatos.AutoIncrement = False
            colvarIsentos_Sindicatos.IsNullable = True
            colvarIsentos_Sindicatos.IsPrimaryKey = False
            colvarIsentos_Sindicatos.IsForeignKey = False
            colvarIsentos_Sindicatos.IsReadOnly = False
            schemaTable.Columns.Add(colvarIsentos_Sindicatos)
            
            Dim colvarIsentos_Sobretaxa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIsentos_Sobretaxa.ColumnName = "Isentos_Sobretaxa"
            colvarIsentos_Sobretaxa.DataType = DbType.Double
            colvarIsentos_Sobretaxa.MaxLength = 0
            colvarIsentos_Sobretaxa.AutoIncrement = False
            colvarIsentos_Sobretaxa.IsNullable = True
            colvarIsentos_Sobretaxa.IsPrimaryKey = False
            colvarIsentos_Sobretaxa.IsForeignKey = False
            colvarIsentos_Sobretaxa.IsReadOnly = False
            schemaTable.Columns.Add(colvarIsentos_Sobretaxa)
            
            Dim colvarContribuicoesFacultativas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' ContribuicoesFacultativas at index 38 is the last Double column and stands outside
            ' the three groups above it.
            colvarContribuicoesFacultativas.ColumnName = "ContribuicoesFacultativas"
            colvarContribuicoesFacultativas.DataType = DbType.Double
            colvarContribuicoesFacultativas.MaxLength = 0
            colvarContribuicoesFacultativas.AutoIncrement = False
            colvarContribuicoesFacultativas.IsNullable = True
            colvarContribuicoesFacultativas.IsPrimaryKey = False
            colvarContribuicoesFacultativas.IsForeignKey = False
            colvarContribuicoesFacultativas.IsReadOnly = False
            schemaTable.Columns.Add(colvarContribuicoesFacultativas)
            
            Dim colvarAlteracaoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' This is the last column, at index 39, and the second of the two nullable Booleans;
            ' the first is RegistoManual at index 16.
            colvarAlteracaoManual.ColumnName = "AlteracaoManual"
            colvarAlteracaoManual.DataType = DbType.Boolean
            colvarAlteracaoManual.MaxLength = 0
            colvarAlteracaoManual.AutoIncrement = False
            colvarAlteracaoManual.IsNullable = True
            colvarAlteracaoManual.IsPrimaryKey = False
            colvarAlteracaoManual.IsForeignKey = False
            colvarAlteracaoManual.IsReadOnly = False
            schemaTable.Columns.Add(colvarAlteracaoManual)
            
            ' BaseSchema is assigned before the schema is registered with the provider. The
            ' provider name here and the one given to DataService.GetInstance above must stay
            ' identical, or queries built from this schema look in a different provider from the
            ' one that owns it.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroIRSValores", schemaTable)
        End If
    End Sub

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' Going through Schema instead of BaseSchema makes sure the schema exists before the query is
    ''' created.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call returns a new Query over the one shared schema. Conditions added to one query
        ' stay on that Query object and do not carry over into the next call.
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The primary key is read as a plain Integer with no null handling, because the column is
    ''' declared not nullable.
    ''' </summary>
    <XmlAttribute("Pk_FicheiroIRSValor")> _
    Public Property Pk_FicheiroIRSValor() As Integer
        Get
            ' The XML attribute Pk_FicheiroIRSValor and the column PK_FicheiroIRSValor differ only
            ' in case. The getter and setter go through Columns.Pk_FicheiroIRSValor, which holds
            ' the column's spelling.
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroIRSValor)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_FicheiroIRSValor, value)
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute is Fk_FicheiroIRS, while Columns.Fk_FicheiroIRS holds FK_FicheiroIRS. XML
    ''' output and SQL therefore spell the same value with different case.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroIRS")> _
    Public Property Fk_FicheiroIRS() As Integer
        Get
            ' A NULL FK_FicheiroIRS reads as 0. Code that branches on this property cannot tell
            ' "no file" from a file whose key is 0; check Fk_FicheiroIRSHasValue when that
            ' matters.
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroIRS)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter takes a plain Integer, so it can never write NULL. The only way to clear
            ' the column through this class is to set Fk_FicheiroIRSHasValue to False.
            SetColumnValue(Columns.Fk_FicheiroIRS, value)
        End Set
    End Property

    ''' <summary>
    ''' Like every HasValue flag in this class, this is marked XmlIgnore. After an XML round trip a
    ''' NULL column comes back as 0 (or False, or 1900-01-01 for dates), and the NULL is lost.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_FicheiroIRSHasValue]() As Boolean
        Get
            ' True only when the column actually holds a value. This is the only way to tell a
            ' stored NULL from a stored 0, because the Fk_FicheiroIRS getter returns 0 for both.
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroIRS) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears the column to NULL. Setting True only fills in 0 when the
            ' column is NULL and leaves an existing value untouched. For example, 42 stays 42, and
            ' NULL becomes 0.
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroIRS)
            ' The If handles value = False, so the ElseIf below is only reached with value True.
            ' Its condition comes down to Not currentValue.HasValue alone.
            If Not value Then
                SetColumnValue(Columns.Fk_FicheiroIRS, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Fk_FicheiroIRS, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter maps NULL to 0, as Fk_FicheiroIRS does. It is serialized as Fk_Pessoal, while the
    ''' column is FK_Pessoal. Insert and Update take this value as a plain Integer, so rows written
    ''' through them hold a number here.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    ''' <summary>
    ''' This reads the raw Nullable value and compares it with Nothing, bypassing the Fk_Pessoal
    ''' getter, which would turn NULL into 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_PessoalHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Trace: with FK_Pessoal holding 7, setting True leaves 7. Setting False then stores
            ' NULL, after which Fk_Pessoal reads 0 and this property reads False. Setting True
            ' once more stores 0.
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue companion. A NULL reads back as Nothing, which callers must
    ''' handle themselves.
    ''' </summary>
    <XmlAttribute("NomeBeneficiario")> _
    Public Property NomeBeneficiario() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
        End Get
        Set(ByVal value As String)
            ' The value goes straight to SetColumnValue; this setter does not trim it or compare
            ' it with the 255-character limit declared in the schema.
            SetColumnValue(Columns.NomeBeneficiario, value)
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0, so a missing process number and a process number of 0 look the same; check
    ''' NumeroProcessoHasValue.
    ''' </summary>
    <XmlAttribute("NumeroProcesso")> _
    Public Property NumeroProcesso() As Integer
        Get
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' A 0 written here is a real value. Afterwards NumeroProcesso reads 0, exactly as it
            ' would for NULL, but NumeroProcessoHasValue reads True.
            SetColumnValue(Columns.NumeroProcesso, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [NumeroProcessoHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Trace on a new record with NumeroProcesso NULL: setting True stores 0. Setting True
            ' a second time does nothing, because currentValue now has a value. Setting False
            ' brings back NULL.
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso)
            If Not value Then
                SetColumnValue(Columns.NumeroProcesso, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.NumeroProcesso, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nif is a string with no HasValue pair. Its XML attribute is Nif, while the column it reads
    ''' and writes is NIF.
    ''' </summary>
    <XmlAttribute("Nif")> _
    Public Property Nif() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nif)
        End Get
        Set(ByVal value As String)
            ' The setter applies no format, checksum or length check before the value goes to the
            ' column.
            SetColumnValue(Columns.Nif, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL amount reads as 0. Totals computed from these properties count missing values as
    ''' zero.
    ''' </summary>
    <XmlAttribute("ValorAnosAnteriores")> _
    Public Property ValorAnosAnteriores() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAnosAnteriores)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorAnosAnteriores, value)
        End Set
    End Property

    ''' <summary>
    ''' A stored 0.0 and a NULL both make ValorAnosAnteriores return 0, and only this flag separates
    ''' them. Code that must skip missing amounts has to test it before adding the value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [ValorAnosAnterioresHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorAnosAnteriores) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL column writes the literal 0. A column that already holds 12.5
            ' keeps 12.5.
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAnosAnteriores)
            If Not value Then
                SetColumnValue(Columns.ValorAnosAnteriores, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.ValorAnosAnteriores, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the Integer companion of ValorAnosAnteriores. A missing count and a count of 0 both
    ''' read as 0 here; NumeroAnosAnterioresHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("NumeroAnosAnteriores")> _
    Public Property NumeroAnosAnteriores() As Integer
        Get
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroAnosAnteriores)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter takes a plain Integer. It does not check that the count is not negative
            ' or that it agrees with ValorAnosAnteriores.
            SetColumnValue(Columns.NumeroAnosAnteriores, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [NumeroAnosAnterioresHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroAnosAnteriores) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroAnosAnteriores)
            If Not value Then
                SetColumnValue(Columns.NumeroAnosAnteriores, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.NumeroAnosAnteriores, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like every Double amount in the class, the getter reads Nullable(Of Double) and replaces a
    ''' missing value with 0. Any stored value, negative ones included, comes back unchanged,
    ''' because no range check is applied.
    ''' </summary>
    <XmlAttribute("RendimentosAno")> _
    Public Property RendimentosAno() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RendimentosAno)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The value is written as given, with no rounding in this setter, so a figure such as
            ' 1234.567 reaches the column with whatever precision Double gives it.
            SetColumnValue(Columns.RendimentosAno, value)
        End Set
    End Property

    ''' <summary>
    ''' Example: with RendimentosAno NULL, the RendimentosAno getter returns 0 and this flag is
    ''' False. After RendimentosAno = 0, the getter still returns 0, but this flag is True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [RendimentosAnoHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.RendimentosAno) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RendimentosAno)
            If Not value Then
                SetColumnValue(Columns.RendimentosAno, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.RendimentosAno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter reads NULL as 0, as RendimentosAno does. The two are separate columns, and
    ''' nothing here keeps RetencaoAno in any relation to RendimentosAno.
    ''' </summary>
    <XmlAttribute("RetencaoAno")> _
    Public Property RetencaoAno() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RetencaoAno)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.RetencaoAno, value)
        End Set
    End Property

    ''' <summary>
    ''' This checks the raw column against Nothing. A row with RetencaoAno NULL and a row with
    ''' RetencaoAno 0 differ only in this flag.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [RetencaoAnoHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.RetencaoAno) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RetencaoAno)
            If Not value Then
                SetColumnValue(Columns.RetencaoAno, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.RetencaoAno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' ContribuicoesCGA, like the three amounts that follow it, reads NULL as 0 and writes any
    ''' Double it is given. Telling a missing figure apart is left to the HasValue pair.
    ''' </summary>
    <XmlAttribute("ContribuicoesCGA")> _
    Public Property ContribuicoesCGA() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ContribuicoesCGA)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ContribuicoesCGA, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting this to True on a NULL ContribuicoesCGA stores 0, so the amount then counts as
    ''' entered even though no figure was supplied.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [ContribuicoesCGAHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ContribuicoesCGA) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ContribuicoesCGA)
            If Not value Then
                SetColumnValue(Columns.ContribuicoesCGA, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.ContribuicoesCGA, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This follows the same pattern as ContribuicoesCGA: a Nullable read, 0 for NULL, and a plain
    ''' write.
    ''' </summary>
    <XmlAttribute("ContribuicoesSS")> _
    Public Property ContribuicoesSS() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ContribuicoesSS)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ContribuicoesSS, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [ContribuicoesSSHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ContribuicoesSS) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Trace: with ContribuicoesSS NULL, setting True writes 0 and setting False leaves
            ' NULL. With ContribuicoesSS at 80, setting True leaves 80 and setting False clears it
            ' to NULL.
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ContribuicoesSS)
            If Not value Then
                SetColumnValue(Columns.ContribuicoesSS, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.ContribuicoesSS, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The property reads and writes through Columns.ContribuicoesADSE, whose value matches the
    ''' property name exactly, unlike the IRS columns further down.
    ''' </summary>
    <XmlAttribute("ContribuicoesADSE")> _
    Public Property ContribuicoesADSE() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ContribuicoesADSE)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ContribuicoesADSE, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [ContribuicoesADSEHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ContribuicoesADSE) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ContribuicoesADSE)
            If Not value Then
                SetColumnValue(Columns.ContribuicoesADSE, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.ContribuicoesADSE, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' QuotizacaoSindicatos closes the run of four contribution amounts at indexes 10 to 13. Its
    ''' getter and its HasValue pair follow the same rules as the other three.
    ''' </summary>
    <XmlAttribute("QuotizacaoSindicatos")> _
    Public Property QuotizacaoSindicatos() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.QuotizacaoSindicatos)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.QuotizacaoSindicatos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [QuotizacaoSindicatosHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.QuotizacaoSindicatos) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.QuotizacaoSindicatos)
            If Not value Then
                SetColumnValue(Columns.QuotizacaoSindicatos, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.QuotizacaoSindicatos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text has no HasValue pair, so whether TipoRendimento is set has to be judged from the string
    ''' itself. The getter returns what GetColumnValue(Of String) gives and substitutes nothing.
    ''' </summary>
    <XmlAttribute("TipoRendimento")> _
    Public Property TipoRendimento() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoRendimento)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoRendimento, value)
        End Set
    End Property

    ''' <summary>
    ''' LocalRendimento mirrors TipoRendimento: a plain string property over a 50-character column,
    ''' serialized under the same name as the column.
    ''' </summary>
    <XmlAttribute("LocalRendimento")> _
    Public Property LocalRendimento() As String
        Get
            Return GetColumnValue(Of String)(Columns.LocalRendimento)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LocalRendimento, value)
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as False. Filtering rows on this property includes rows where the flag was never
    ''' set.
    ''' </summary>
    <XmlAttribute("RegistoManual")> _
    Public Property RegistoManual() As Boolean
        Get
            Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
            If Not currentValue.HasValue Then
                Return False
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The setter writes only True or False, never NULL. To clear the flag back to NULL,
            ' set RegistoManualHasValue to False.
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property

    ''' <summary>
    ''' The three stored states read as follows. NULL gives RegistoManual False and this flag False.
    ''' A stored False gives False and True. A stored True gives True and True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [RegistoManualHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
            If Not value Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                ' For booleans, setting HasValue to True on a NULL column stores False, not True.
                SetColumnValue(Columns.RegistoManual, False)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' The Nullable read decides whether the column is empty. Only when it is not does the
            ' Else branch read it a second time as a plain DateTime, so that conversion never
            ' meets a NULL.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                ' A NULL CreatedOn reads as 1 January 1900, not as DateTime.MinValue. Code
                ' comparing against this date cannot tell an unset value from a real 1900-01-01
                ' value; use CreatedOnHasValue.
                Return CType(New DateTime(1900, 1, 1), DateTime)
            Else
                Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
            End If
        End Get
        Set(ByVal value As DateTime)
            ' The setter takes a non-nullable DateTime. Copying the getter's result back, for
            ' example record.CreatedOn = record.CreatedOn on an empty column, stores 1900-01-01 as
            ' a real date and turns CreatedOnHasValue True.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [CreatedOnHasValue]() As Boolean
        Get
            ' Unlike the CreatedOn getter, this looks only at the raw column. It is False for
            ' NULL, even though CreatedOn returns 1900-01-01 in that case.
            Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                ' Setting CreatedOnHasValue to True on a NULL column stores 1900-01-01 as a real
                ' value. From then on the getter returns the same date, but CreatedOnHasValue is
                ' True.
                SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreatedBy is a plain string with no mapping for NULL. Within this class, only Insert and
    ''' Update assign it, from varCreatedBy.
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

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' This uses the same two-step read as CreatedOn: the Nullable check guards the plain
            ' DateTime read in the Else branch.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                ' Same sentinel as CreatedOn: a NULL ModifiedOn reads as 1900-01-01, so sort or
                ' filter on ModifiedOnHasValue rather than on this date when unset rows matter.
                Return CType(New DateTime(1900, 1, 1), DateTime)
            Else
                Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Copying ModifiedOn from one record to another carries the sentinel with it. If the
            ' source column was NULL, the target stores 1900-01-01 and its ModifiedOnHasValue
            ' becomes True.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [ModifiedOnHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                ' Storing the 1900-01-01 sentinel turns a NULL ModifiedOn into a real date, which
                ' then counts as set.
                SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    ''' <summary>
    ''' ModifiedBy is a plain string over a 255-character column. Like CreatedBy, within this class
    ''' it is assigned only by Insert and Update, from varModifiedBy.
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
    ''' Nullable Double with the same rule as the other amounts: NULL reads as 0, and the HasValue
    ''' pair tells them apart.
    ''' </summary>
    <XmlAttribute("TributavelIRSSupl")> _
    Public Property TributavelIRSSupl() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelIRSSupl)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TributavelIRSSupl, value)
        End Set
    End Property

    ''' <summary>
    ''' With TributavelIRSSupl NULL, the getter returns 0 and this flag is False. After
    ''' TributavelIRSSuplHasValue = True, the getter still returns 0, but the flag is True, because
    ''' 0 is now stored.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [TributavelIRSSuplHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.TributavelIRSSupl) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelIRSSupl)
            If Not value Then
                SetColumnValue(Columns.TributavelIRSSupl, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.TributavelIRSSupl, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' DescontoIRSSupl sits at column index 22, right after TributavelIRSSupl at 21. Both are
    ''' nullable Doubles, and nothing here links their values.
    ''' </summary>
    <XmlAttribute("DescontoIRSSupl")> _
    Public Property DescontoIRSSupl() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoIRSSupl)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DescontoIRSSupl, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears DescontoIRSSupl to NULL even if it held a figure; the DescontoIRSSupl
    ''' getter then returns 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [DescontoIRSSuplHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.DescontoIRSSupl) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoIRSSupl)
            If Not value Then
                SetColumnValue(Columns.DescontoIRSSupl, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.DescontoIRSSupl, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the first of fifteen Double properties in three groups of five: Sujeitos_,
    ''' NaoSujeitos_ and Isentos_. Each reads NULL as 0 through Nullable(Of Double) and has its own
    ''' HasValue pair.
    ''' </summary>
    <XmlAttribute("Sujeitos_Rendimentos")> _
    Public Property Sujeitos_Rendimentos() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Rendimentos)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Sujeitos_Rendimentos, value)
        End Set
    End Property

    ''' <summary>
    ''' This checks only for Nothing in the raw column, so a stored 0 makes it True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Sujeitos_RendimentosHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Rendimentos) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Rendimentos)
            If Not value Then
                SetColumnValue(Columns.Sujeitos_Rendimentos, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Sujeitos_Rendimentos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute is Sujeitos_Irs, while the database column is Sujeitos_IRS. XML consumers
    ''' and SQL queries use different spellings of the same value.
    ''' </summary>
    <XmlAttribute("Sujeitos_Irs")> _
    Public Property Sujeitos_Irs() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Irs)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Sujeitos_Irs, value)
        End Set
    End Property

    ''' <summary>
    ''' The lookup goes through Columns.Sujeitos_Irs, which holds Sujeitos_IRS, so it uses the
    ''' column's spelling even though the property is named Sujeitos_Irs.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Sujeitos_IrsHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Irs) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Irs)
            If Not value Then
                SetColumnValue(Columns.Sujeitos_Irs, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Sujeitos_Irs, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sujeitos_Contribuicoes uses the same spelling in XML, in the property and in the Columns
    ''' field; NULL reads as 0.
    ''' </summary>
    <XmlAttribute("Sujeitos_Contribuicoes")> _
    Public Property Sujeitos_Contribuicoes() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Contribuicoes)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Sujeitos_Contribuicoes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [Sujeitos_ContribuicoesHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Contribuicoes) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Contribuicoes)
            If Not value Then
                SetColumnValue(Columns.Sujeitos_Contribuicoes, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Sujeitos_Contribuicoes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0, as in the rest of the group. The setter writes any Double, negative values
    ''' included.
    ''' </summary>
    <XmlAttribute("Sujeitos_Sindicatos")> _
    Public Property Sujeitos_Sindicatos() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Sindicatos)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Sujeitos_Sindicatos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [Sujeitos_SindicatosHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Sindicatos) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Sindicatos)
            If Not value Then
                SetColumnValue(Columns.Sujeitos_Sindicatos, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Sujeitos_Sindicatos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the last of the Sujeitos_ group, at column index 27.
    ''' </summary>
    <XmlAttribute("Sujeitos_Sobretaxa")> _
    Public Property Sujeitos_Sobretaxa() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Sobretaxa)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Sujeitos_Sobretaxa, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [Sujeitos_SobretaxaHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Sobretaxa) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Trace: with Sujeitos_Sobretaxa at 3.5, setting True keeps 3.5 and setting False
            ' stores NULL. Starting from NULL, setting True stores 0.
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Sujeitos_Sobretaxa)
            If Not value Then
                SetColumnValue(Columns.Sujeitos_Sobretaxa, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Sujeitos_Sobretaxa, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The NaoSujeitos_ group starts here, at index 28. Its getter and setter follow the same rules
    ''' as Sujeitos_Rendimentos.
    ''' </summary>
    <XmlAttribute("NaoSujeitos_Rendimentos")> _
    Public Property NaoSujeitos_Rendimentos() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Rendimentos)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NaoSujeitos_Rendimentos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [NaoSujeitos_RendimentosHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Rendimentos) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Rendimentos)
            If Not value Then
                SetColumnValue(Columns.NaoSujeitos_Rendimentos, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.NaoSujeitos_Rendimentos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute is NaoSujeitos_Irs, while Columns.NaoSujeitos_Irs holds NaoSujeitos_IRS.
    ''' This is the same case split as in Sujeitos_Irs and Isentos_Irs.
    ''' </summary>
    <XmlAttribute("NaoSujeitos_Irs")> _
    Public Property NaoSujeitos_Irs() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Irs)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NaoSujeitos_Irs, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [NaoSujeitos_IrsHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Irs) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Irs)
            If Not value Then
                SetColumnValue(Columns.NaoSujeitos_Irs, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.NaoSujeitos_Irs, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0, so a stored 0 and a NULL differ only in NaoSujeitos_ContribuicoesHasValue.
    ''' </summary>
    <XmlAttribute("NaoSujeitos_Contribuicoes")> _
    Public Property NaoSujeitos_Contribuicoes() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Contribuicoes)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NaoSujeitos_Contribuicoes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [NaoSujeitos_ContribuicoesHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Contribuicoes) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Contribuicoes)
            If Not value Then
                SetColumnValue(Columns.NaoSujeitos_Contribuicoes, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.NaoSujeitos_Contribuicoes, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NaoSujeitos_Sindicatos")> _
    Public Property NaoSujeitos_Sindicatos() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Sindicatos)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NaoSujeitos_Sindicatos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [NaoSujeitos_SindicatosHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Sindicatos) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Sindicatos)
            If Not value Then
                SetColumnValue(Columns.NaoSujeitos_Sindicatos, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.NaoSujeitos_Sindicatos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This closes the NaoSujeitos_ group, at column index 32.
    ''' </summary>
    <XmlAttribute("NaoSujeitos_Sobretaxa")> _
    Public Property NaoSujeitos_Sobretaxa() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Sobretaxa)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NaoSujeitos_Sobretaxa, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [NaoSujeitos_SobretaxaHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Sobretaxa) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NaoSujeitos_Sobretaxa)
            If Not value Then
                SetColumnValue(Columns.NaoSujeitos_Sobretaxa, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.NaoSujeitos_Sobretaxa, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Isentos_ group starts here, at index 33. Its five properties repeat the rules of the
    ''' Sujeitos_ and NaoSujeitos_ groups.
    ''' </summary>
    <XmlAttribute("Isentos_Rendimentos")> _
    Public Property Isentos_Rendimentos() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Rendimentos)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Isentos_Rendimentos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [Isentos_RendimentosHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Rendimentos) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Rendimentos)
            If Not value Then
                SetColumnValue(Columns.Isentos_Rendimentos, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Isentos_Rendimentos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is serialized as Isentos_Irs, while the column is Isentos_IRS.
    ''' </summary>
    <XmlAttribute("Isentos_Irs")> _
    Public Property Isentos_Irs() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Irs)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Isentos_Irs, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [Isentos_IrsHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Irs) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Irs)
            If Not value Then
                SetColumnValue(Columns.Isentos_Irs, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Isentos_Irs, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Isentos_Contribuicoes")> _
    Public Property Isentos_Contribuicoes() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Contribuicoes)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Isentos_Contribuicoes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [Isentos_ContribuicoesHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Contribuicoes) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Contribuicoes)
            If Not value Then
                SetColumnValue(Columns.Isentos_Contribuicoes, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Isentos_Contribuicoes, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Isentos_Sindicatos")> _
    Public Property Isentos_Sindicatos() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Sindicatos)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Isentos_Sindicatos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [Isentos_SindicatosHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Sindicatos) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Sindicatos)
            If Not value Then
                SetColumnValue(Columns.Isentos_Sindicatos, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Isentos_Sindicatos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the last of the fifteen grouped amounts, at column index 37.
    ''' </summary>
    <XmlAttribute("Isentos_Sobretaxa")> _
    Public Property Isentos_Sobretaxa() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Sobretaxa)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Isentos_Sobretaxa, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [Isentos_SobretaxaHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Sobretaxa) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Isentos_Sobretaxa)
            If Not value Then
                SetColumnValue(Columns.Isentos_Sobretaxa, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Isentos_Sobretaxa, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the last Double property, at column index 38, outside the three groups. NULL reads
    ''' as 0, and ContribuicoesFacultativasHasValue separates a NULL from a stored 0.
    ''' </summary>
    <XmlAttribute("ContribuicoesFacultativas")> _
    Public Property ContribuicoesFacultativas() As Double
        Get
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ContribuicoesFacultativas)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ContribuicoesFacultativas, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [ContribuicoesFacultativasHasValue]() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ContribuicoesFacultativas) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL column stores 0. On a stored value such as 25, nothing
            ' changes.
            Dim currentValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ContribuicoesFacultativas)
            If Not value Then
                SetColumnValue(Columns.ContribuicoesFacultativas, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.ContribuicoesFacultativas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like RegistoManual, a NULL AlteracaoManual reads as False; AlteracaoManualHasValue tells the
    ''' two apart.
    ''' </summary>
    <XmlAttribute("AlteracaoManual")> _
    Public Property AlteracaoManual() As Boolean
        Get
            Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AlteracaoManual)
            If Not currentValue.HasValue Then
                Return False
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The setter writes only True or False. To clear the column back to NULL, set
            ' AlteracaoManualHasValue to False.
            SetColumnValue(Columns.AlteracaoManual, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [AlteracaoManualHasValue]() As Boolean
        Get
            ' This reads the raw column. A NULL and a stored False both make AlteracaoManual read
            ' False, but only the stored False makes this flag True.
            Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.AlteracaoManual) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AlteracaoManual)
            If Not value Then
                SetColumnValue(Columns.AlteracaoManual, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                ' Setting AlteracaoManualHasValue to True on a NULL column stores False.
                SetColumnValue(Columns.AlteracaoManual, False)
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_FicheiroIRSValorColumn() As TableSchema.TableColumn
        Get
            ' Each typed column accessor picks its column by position, not by name. These indexes
            ' follow the exact order of the Columns.Add calls in GetTableSchema, 0 for
            ' PK_FicheiroIRSValor up to 39 for AlteracaoManual. Inserting or removing a column in
            ' the middle of that list shifts every later index, so all accessors after it must be
            ' renumbered too.
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' This returns the TableColumn description for FK_FicheiroIRS, not its value. It comes from
    ''' the shared schema, so every caller gets the same object.
    ''' </summary>
    Public Shared ReadOnly Property Fk_FicheiroIRSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    ''' <summary>
    ''' Index 2. This accessor and Fk_FicheiroIRSColumn at index 1 return the two nullable Int32
    ''' columns that follow the key.
    ''' </summary>
    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4 is NumeroProcesso, the Int32 column between the two text columns NomeBeneficiario
    ''' and NIF.
    ''' </summary>
    Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Index 5 returns the NIF column, whose ColumnName is NIF even though the accessor is named
    ''' NifColumn.
    ''' </summary>
    Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 6 and 7 pair ValorAnosAnteriores, a Double, with NumeroAnosAnteriores, an Int32.
    ''' </summary>
    Public Shared ReadOnly Property ValorAnosAnterioresColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroAnosAnterioresColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property RendimentosAnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property RetencaoAnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 10 to 13 are the four contribution amounts, ContribuicoesCGA through
    ''' QuotizacaoSindicatos.
    ''' </summary>
    Public Shared ReadOnly Property ContribuicoesCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ContribuicoesSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ContribuicoesADSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property QuotizacaoSindicatosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property TipoRendimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property LocalRendimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    ''' <summary>
    ''' Index 16 is RegistoManual, the first of the two Boolean columns. AlteracaoManualColumn, at
    ''' 39, returns the other.
    ''' </summary>
    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 17 to 20 are the audit columns CreatedOn, CreatedBy, ModifiedOn and ModifiedBy, in
    ''' that order.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    ''' <summary>
    ''' Index 21 is TributavelIRSSupl and index 22 is DescontoIRSSupl, both placed after the audit
    ''' columns.
    ''' </summary>
    Public Shared ReadOnly Property TributavelIRSSuplColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property DescontoIRSSuplColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 23 to 27 are the Sujeitos_ group; the next two groups start at 28 and 33.
    ''' </summary>
    Public Shared ReadOnly Property Sujeitos_RendimentosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    ''' <summary>
    ''' Index 24 returns the column named Sujeitos_IRS.
    ''' </summary>
    Public Shared ReadOnly Property Sujeitos_IrsColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property Sujeitos_ContribuicoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property Sujeitos_SindicatosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property Sujeitos_SobretaxaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 28 to 32 are the NaoSujeitos_ group.
    ''' </summary>
    Public Shared ReadOnly Property NaoSujeitos_RendimentosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property NaoSujeitos_IrsColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property NaoSujeitos_ContribuicoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property NaoSujeitos_SindicatosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property NaoSujeitos_SobretaxaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 33 to 37 are the Isentos_ group.
    ''' </summary>
    Public Shared ReadOnly Property Isentos_RendimentosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property Isentos_IrsColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property Isentos_ContribuicoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property Isentos_SindicatosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property Isentos_SobretaxaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property

    ''' <summary>
    ''' Index 38 is the one Double column that follows the three groups.
    ''' </summary>
    Public Shared ReadOnly Property ContribuicoesFacultativasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property

    Public Shared ReadOnly Property AlteracaoManualColumn() As TableSchema.TableColumn
        Get
            ' Index 39 is the last column added in GetTableSchema. A new column appended there
            ' gets index 40.
            Return Schema.Columns(39)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Holds the column names as shared strings, so callers can build queries and LoadByParam calls
    ''' without literal names.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        ''' <summary>
        ''' These strings must match the database column names exactly, because the properties and
        ''' LoadByParam pass them straight to the column lookup. They also name the same columns as
        ''' GetTableSchema. Renaming a column in one place without the other breaks property access
        ''' for that column.
        ''' </summary>
        Public Shared Pk_FicheiroIRSValor As String = "PK_FicheiroIRSValor"
        ''' <summary>
        ''' These are Shared fields, not Const, so their values are read at run time. Every typed
        ''' property reaches its column through one of them; for example, Fk_FicheiroIRS uses the
        ''' string FK_FicheiroIRS.
        ''' </summary>
        Public Shared Fk_FicheiroIRS As String = "FK_FicheiroIRS"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared NomeBeneficiario As String = "NomeBeneficiario"
        ''' <summary>
        ''' NumeroProcesso, like most fields here, has the same spelling as its column. Seven fields
        ''' differ from their columns in case: Pk_FicheiroIRSValor, Fk_FicheiroIRS, Fk_Pessoal, Nif
        ''' and the three Irs fields.
        ''' </summary>
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        ''' <summary>
        ''' Field Nif names the column NIF.
        ''' </summary>
        Public Shared Nif As String = "NIF"
        Public Shared ValorAnosAnteriores As String = "ValorAnosAnteriores"
        Public Shared NumeroAnosAnteriores As String = "NumeroAnosAnteriores"
        Public Shared RendimentosAno As String = "RendimentosAno"
        Public Shared RetencaoAno As String = "RetencaoAno"
        Public Shared ContribuicoesCGA As String = "ContribuicoesCGA"
        Public Shared ContribuicoesSS As String = "ContribuicoesSS"
        Public Shared ContribuicoesADSE As String = "ContribuicoesADSE"
        Public Shared QuotizacaoSindicatos As String = "QuotizacaoSindicatos"
        Public Shared TipoRendimento As String = "TipoRendimento"
        Public Shared LocalRendimento As String = "LocalRendimento"
        ''' <summary>
        ''' RegistoManual and AlteracaoManual name the two Boolean columns.
        ''' </summary>
        Public Shared RegistoManual As String = "RegistoManual"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared TributavelIRSSupl As String = "TributavelIRSSupl"
        Public Shared DescontoIRSSupl As String = "DescontoIRSSupl"
        Public Shared Sujeitos_Rendimentos As String = "Sujeitos_Rendimentos"
        ''' <summary>
        ''' The field is spelled Sujeitos_Irs, but the column it names is Sujeitos_IRS. Searches by
        ''' column name should use the value, not the field name.
        ''' </summary>
        Public Shared Sujeitos_Irs As String = "Sujeitos_IRS"
        Public Shared Sujeitos_Contribuicoes As String = "Sujeitos_Contribuicoes"
        Public Shared Sujeitos_Sindicatos As String = "Sujeitos_Sindicatos"
        Public Shared Sujeitos_Sobretaxa As String = "Sujeitos_Sobretaxa"
        Public Shared NaoSujeitos_Rendimentos As String = "NaoSujeitos_Rendimentos"
        ''' <summary>
        ''' Field NaoSujeitos_Irs names the column NaoSujeitos_IRS.
        ''' </summary>
        Public Shared NaoSujeitos_Irs As String = "NaoSujeitos_IRS"
        Public Shared NaoSujeitos_Contribuicoes As String = "NaoSujeitos_Contribuicoes"
        Public Shared NaoSujeitos_Sindicatos As String = "NaoSujeitos_Sindicatos"
        Public Shared NaoSujeitos_Sobretaxa As String = "NaoSujeitos_Sobretaxa"
        Public Shared Isentos_Rendimentos As String = "Isentos_Rendimentos"
        ''' <summary>
        ''' Field Isentos_Irs names the column Isentos_IRS.
        ''' </summary>
        Public Shared Isentos_Irs As String = "Isentos_IRS"
        Public Shared Isentos_Contribuicoes As String = "Isentos_Contribuicoes"
        Public Shared Isentos_Sindicatos As String = "Isentos_Sindicatos"
        Public Shared Isentos_Sobretaxa As String = "Isentos_Sobretaxa"
        Public Shared ContribuicoesFacultativas As String = "ContribuicoesFacultativas"
        ''' <summary>
        ''' This is the last field. The list follows the order of the columns in GetTableSchema and
        ''' ends with AlteracaoManual at index 39.
        ''' </summary>
        Public Shared AlteracaoManual As String = "AlteracaoManual"
    End Structure

#End Region

#Region "Shared Factory methods"

    ''' <summary>
    ''' Insert adds one new row from the given values. PK_FicheiroIRSValor is not a parameter
    ''' because the schema marks it AutoIncrement, so the database assigns it. Every other parameter
    ''' is a non-nullable value type except the strings, so this helper never stores NULL in a
    ''' numeric, boolean or date column. It writes 0, False or the passed date instead.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_FicheiroIRS As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeBeneficiario As String, ByVal varNumeroProcesso As Integer, ByVal varNif As String, ByVal varValorAnosAnteriores As Double, ByVal varNumeroAnosAnteriores As Integer, ByVal varRendimentosAno As Double, ByVal varRetencaoAno As Double, ByVal varContribuicoesCGA As Double, ByVal varContribuicoesSS As Double, ByVal varContribuicoesADSE As Double, ByVal varQuotizacaoSindicatos As Double, ByVal varTipoRendimento As String, ByVal varLocalRendimento As String, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varTributavelIRSSupl As Double, ByVal varDescontoIRSSupl As Double, ByVal varSujeitos_Rendimentos As Double, ByVal varSujeitos_Irs As Double, ByVal varSujeitos_Contribuicoes As Double, ByVal varSujeitos_Sindicatos As Double, ByVal varSujeitos_Sobretaxa As Double, ByVal varNaoSujeitos_Rendimentos As Double, ByVal varNaoSujeitos_Irs As Double, ByVal varNaoSujeitos_Contribuicoes As Double, ByVal varNaoSujeitos_Sindicatos As Double, ByVal varNaoSujeitos_Sobretaxa As Double, ByVal varIsentos_Rendimentos As Double, ByVal varIsentos_Irs As Double, ByVal varIsentos_Contribuicoes As Double, ByVal varIsentos_Sindicatos As Double, ByVal varIsentos_Sobretaxa As Double, ByVal varContribuicoesFacultativas As Double, ByVal varAlteracaoManual As Boolean)
        ' The default constructor marks this record new, so the Save below inserts a row rather
        ' than updating one.
        Dim item As New FicheiroIRSValore()

        ' Assigning through the typed property always writes the value, so an unknown
        ' FK_FicheiroIRS passed as 0 is stored as 0, not NULL. Any code that treats NULL as "no
        ' file" will see these rows as belonging to 0.
        item.Fk_FicheiroIRS = varFk_FicheiroIRS

        ' Parameters are assigned in the order of the columns in GetTableSchema, so each line can
        ' be checked against the schema to confirm that none of the 39 non-key columns is skipped.
        item.Fk_Pessoal = varFk_Pessoal

        item.NomeBeneficiario = varNomeBeneficiario

        item.NumeroProcesso = varNumeroProcesso

        ' The NIF is passed through as given. This method runs no format or length check of its
        ' own against the 50 characters declared in the schema.
        item.Nif = varNif

        ' Amounts are assigned exactly as passed. A caller that rounds before calling decides the
        ' stored precision, because this method does no rounding.
        item.ValorAnosAnteriores = varValorAnosAnteriores

        item.NumeroAnosAnteriores = varNumeroAnosAnteriores

        item.RendimentosAno = varRendimentosAno

        item.RetencaoAno = varRetencaoAno

        item.ContribuicoesCGA = varContribuicoesCGA

        item.ContribuicoesSS = varContribuicoesSS

        item.ContribuicoesADSE = varContribuicoesADSE

        item.QuotizacaoSindicatos = varQuotizacaoSindicatos

        item.TipoRendimento = varTipoRendimento

        item.LocalRendimento = varLocalRendimento

        ' RegistoManual is a Boolean parameter, so the column is assigned True or False and
        ' RegistoManualHasValue is True on the record that is saved.
        item.RegistoManual = varRegistoManual

        ' CreatedOn is a DateTime parameter, so it cannot be left empty. Passing Nothing gives
        ' DateTime.MinValue (0001-01-01), not NULL.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        ' ModifiedOn is also assigned from the argument, so a record created through Insert
        ' already has ModifiedOnHasValue True before its Save.
        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.TributavelIRSSupl = varTributavelIRSSupl

        item.DescontoIRSSupl = varDescontoIRSSupl

        item.Sujeitos_Rendimentos = varSujeitos_Rendimentos

        item.Sujeitos_Irs = varSujeitos_Irs

        item.Sujeitos_Contribuicoes = varSujeitos_Contribuicoes

        item.Sujeitos_Sindicatos = varSujeitos_Sindicatos

        item.Sujeitos_Sobretaxa = varSujeitos_Sobretaxa

        item.NaoSujeitos_Rendimentos = varNaoSujeitos_Rendimentos

        item.NaoSujeitos_Irs = varNaoSujeitos_Irs

        item.NaoSujeitos_Contribuicoes = varNaoSujeitos_Contribuicoes

        item.NaoSujeitos_Sindicatos = varNaoSujeitos_Sindicatos

        item.NaoSujeitos_Sobretaxa = varNaoSujeitos_Sobretaxa

        item.Isentos_Rendimentos = varIsentos_Rendimentos

        item.Isentos_Irs = varIsentos_Irs

        item.Isentos_Contribuicoes = varIsentos_Contribuicoes

        item.Isentos_Sindicatos = varIsentos_Sindicatos

        item.Isentos_Sobretaxa = varIsentos_Sobretaxa

        item.ContribuicoesFacultativas = varContribuicoesFacultativas

        ' Every column except the key has been assigned by this point. A column added to the
        ' schema later would keep its default unless a parameter and an assignment are added here
        ' and in Update.
        item.AlteracaoManual = varAlteracaoManual

        ' The name passed to Save is the user the save is attributed to. During a web request it
        ' is the request's user. Outside a request, for example in a service or a background
        ' thread, HttpContext.Current is Nothing, so the thread's current principal is used
        ' instead.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Update builds a fresh record from the arguments alone and never reads the stored row first.
    ''' Whatever the caller passes becomes the row's new content, including CreatedOn and CreatedBy.
    ''' A caller that only wants to change one amount must first read the row and pass every other
    ''' value back unchanged.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FicheiroIRSValor As Integer, ByVal varFk_FicheiroIRS As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeBeneficiario As String, ByVal varNumeroProcesso As Integer, ByVal varNif As String, ByVal varValorAnosAnteriores As Double, ByVal varNumeroAnosAnteriores As Integer, ByVal varRendimentosAno As Double, ByVal varRetencaoAno As Double, ByVal varContribuicoesCGA As Double, ByVal varContribuicoesSS As Double, ByVal varContribuicoesADSE As Double, ByVal varQuotizacaoSindicatos As Double, ByVal varTipoRendimento As String, ByVal varLocalRendimento As String, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varTributavelIRSSupl As Double, ByVal varDescontoIRSSupl As Double, ByVal varSujeitos_Rendimentos As Double, ByVal varSujeitos_Irs As Double, ByVal varSujeitos_Contribuicoes As Double, ByVal varSujeitos_Sindicatos As Double, ByVal varSujeitos_Sobretaxa As Double, ByVal varNaoSujeitos_Rendimentos As Double, ByVal varNaoSujeitos_Irs As Double, ByVal varNaoSujeitos_Contribuicoes As Double, ByVal varNaoSujeitos_Sindicatos As Double, ByVal varNaoSujeitos_Sobretaxa As Double, ByVal varIsentos_Rendimentos As Double, ByVal varIsentos_Irs As Double, ByVal varIsentos_Contribuicoes As Double, ByVal varIsentos_Sindicatos As Double, ByVal varIsentos_Sobretaxa As Double, ByVal varContribuicoesFacultativas As Double, ByVal varAlteracaoManual As Boolean)
        ' Built with the default constructor, so defaults are applied and the record is marked new
        ' before the arguments overwrite every column.
        Dim item As New FicheiroIRSValore()

        ' The key must be assigned here because this record was never loaded. It is the only thing
        ' tying the update to a stored row, so a key that matches no row leaves nothing to update.
        item.Pk_FicheiroIRSValor = varPk_FicheiroIRSValor

        ' Every argument overwrites its column. Passing 0 for Fk_FicheiroIRS replaces whatever
        ' value the row held with 0, because this record never read the stored value.
        item.Fk_FicheiroIRS = varFk_FicheiroIRS

        item.Fk_Pessoal = varFk_Pessoal

        item.NomeBeneficiario = varNomeBeneficiario

        item.NumeroProcesso = varNumeroProcesso

        item.Nif = varNif

        item.ValorAnosAnteriores = varValorAnosAnteriores

        item.NumeroAnosAnteriores = varNumeroAnosAnteriores

        item.RendimentosAno = varRendimentosAno

        item.RetencaoAno = varRetencaoAno

        item.ContribuicoesCGA = varContribuicoesCGA

        item.ContribuicoesSS = varContribuicoesSS

        item.ContribuicoesADSE = varContribuicoesADSE

        item.QuotizacaoSindicatos = varQuotizacaoSindicatos

        item.TipoRendimento = varTipoRendimento

        item.LocalRendimento = varLocalRendimento

        ' RegistoManual is assigned from a Boolean, so after an Update a row whose flag was NULL
        ' holds True or False.
        item.RegistoManual = varRegistoManual

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.TributavelIRSSupl = varTributavelIRSSupl

        item.DescontoIRSSupl = varDescontoIRSSupl

        item.Sujeitos_Rendimentos = varSujeitos_Rendimentos

        item.Sujeitos_Irs = varSujeitos_Irs

        item.Sujeitos_Contribuicoes = varSujeitos_Contribuicoes

        item.Sujeitos_Sindicatos = varSujeitos_Sindicatos

        item.Sujeitos_Sobretaxa = varSujeitos_Sobretaxa

        item.NaoSujeitos_Rendimentos = varNaoSujeitos_Rendimentos

        item.NaoSujeitos_Irs = varNaoSujeitos_Irs

        item.NaoSujeitos_Contribuicoes = varNaoSujeitos_Contribuicoes

        item.NaoSujeitos_Sindicatos = varNaoSujeitos_Sindicatos

        item.NaoSujeitos_Sobretaxa = varNaoSujeitos_Sobretaxa

        item.Isentos_Rendimentos = varIsentos_Rendimentos

        item.Isentos_Irs = varIsentos_Irs

        item.Isentos_Contribuicoes = varIsentos_Contribuicoes

        item.Isentos_Sindicatos = varIsentos_Sindicatos

        item.Isentos_Sobretaxa = varIsentos_Sobretaxa

        item.ContribuicoesFacultativas = varContribuicoesFacultativas

        ' As in Insert, every column has now been set from the arguments. A new column would need
        ' a parameter and an assignment here too, or Update would write its default over the
        ' stored value.
        item.AlteracaoManual = varAlteracaoManual

        ' Setting IsNew to False makes Save treat this record as an existing row identified by
        ' varPk_FicheiroIRSValor, rather than inserting a new one. It has to come after the
        ' property assignments and before Save, because the constructor used above calls MarkNew.
        item.IsNew = False
        ' Same user choice as in Insert: the web request's user when there is one, otherwise the
        ' thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

End Class
End Namespace
