Imports System.Xml.Serialization
Imports SubSonic
Namespace LorroTix.DALVENC

''' <summary>
''' One instance is one row of FicheiroIRSValores. Every property reads and writes through column
''' names declared in GetTableSchema and the Columns structure, so those three places must stay in
''' step.
''' </summary>
<Serializable()> Public Class FicheiroIRSValore
    Inherits ActiveRecord(Of FicheiroIRSValore)
    ''' <summary>
    ''' Insert and Update both build their record through this constructor. Each record therefore
    ''' starts with the SetDefaults values and is marked new before any property is assigned. Insert
    ''' keeps that state, which is what makes its Save add a row. Update clears IsNew itself before
    ''' saving.
    ''' </summary>
    Public Sub New()
        ' The shared schema is built before defaults are applied and the record is marked new, so
        ' those steps find this table's columns. The other constructors keep the same order for
        ' the same reason.
        SetSQLProps()
        ' SetDefaults is reached only through InitSetDefaults. That call is made here and in the
        ' two loading constructors, but not in New(useDatabaseDefaults). New() and New(False)
        ' therefore do not start from the same column values, even though both end up marked new.
        InitSetDefaults()
        ' Because the record is marked new, a later Save inserts a row.
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Unlike New(), this constructor never calls SetDefaults. With False the record starts without
    ''' those defaults. With True ForceDefaults is applied instead.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        ' The flag chooses between two starting states only. True applies ForceDefaults, and False
        ' applies nothing after the schema step. MarkNew follows in both cases, so the flag
        ' changes what the first Save writes, not whether that Save inserts.
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        ' Marked new regardless of the flag, so a later Save inserts a row.
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Private wrapper around the base class's SetDefaults. It is called from New(), New(keyID) and
    ''' New(columnName, columnValue), each time straight after SetSQLProps. New(useDatabaseDefaults)
    ''' never calls it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' The record is loaded by primary key and is not marked new, so saving it updates the loaded
    ''' row. Defaults are set first and then overwritten by the loaded values.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' keyID is typed Object, but it is matched against PK_FicheiroIRSValores, the one column
        ' declared IsPrimaryKey and Int32 in GetTableSchema. An Integer such as 42 is therefore
        ' the natural argument, not a String or a Long.
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' columnName should be one of the Columns names, for example Columns.Nif for "NIF", so it
    ''' matches a column in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        ' This constructor differs from New(keyID) only in the load call at the end. Both build
        ' the schema and apply SetDefaults first, and neither calls MarkNew, so the load is left
        ' to decide the record's state.
        SetSQLProps()
        InitSetDefaults()
        ' columnValue is passed on as Object with no conversion here, so its type should suit the
        ' chosen column. For example, Columns.NumeroProcesso takes an Integer such as 1234, and
        ' Columns.Nif takes a String such as "012345678".
        LoadByParam(columnName, columnValue)
    End Sub
    
    ''' <summary>
    ''' This is called by every constructor and by Schema. After the first call it does nothing,
    ''' because GetTableSchema checks IsSchemaInitialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' It is Shared, so it runs without an instance, and Protected, so it can also be reached
        ' from derived classes. All the work, including the once-only guard, lives in
        ' GetTableSchema.
        GetTableSchema()
    End Sub
    
    ''' <summary>
    ''' Static callers such as CreateQuery and the typed column accessors can run before any
    ''' instance exists. This getter builds the schema on first use in that case.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' The test is on BaseSchema itself rather than on IsSchemaInitialized. GetTableSchema
            ' assigns BaseSchema only after all 42 columns have been added. A non-Nothing value
            ' here therefore means the full column list is ready for the positional lookups in the
            ' Typed Columns region.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            ' CreateQuery and every typed column accessor read the table through this property.
            ' They all share the one TableSchema.Table built by GetTableSchema instead of each
            ' building its own.
            Return BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' Builds the single description of FicheiroIRSValores that all instances and shared members
    ''' use: table name, provider, schema name and 42 columns in a fixed order. The Typed Columns
    ''' region indexes into that add order. For that reason, a new column belongs after
    ''' ContribuicaoFinal and not between existing Adds.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The guard makes the schema build once. Without it, every construction would rebuild all
        ' 42 columns and register the table with the provider again.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("FicheiroIRSValores", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            ' The collection starts empty and each Columns.Add below appends to it. The first Add
            ' takes position 0 and the last one, ContribuicaoFinal, takes position 41.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' Queries go to the dbo schema of the database behind that provider.
            schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_FicheiroIRSValores As New TableSchema.TableColumn(schemaTable)
            ' The primary key is auto-increment and not nullable. Insert relies on this and never
            ' sets it.
            colvarPk_FicheiroIRSValores.ColumnName = "PK_FicheiroIRSValores"
            ' The key is declared Int32. That is why its property is a plain Integer, and why
            ' Update takes varPk_FicheiroIRSValores as an Integer.
            colvarPk_FicheiroIRSValores.DataType = DbType.Int32
            ' MaxLength stays 0 for each non-text column in this table. Only the AnsiString
            ' columns set a length: 255 for NomeBeneficiario, 50 for NIF, TipoRendimento and
            ' LocalRendimento, and 250 for the three ...By audit columns.
            colvarPk_FicheiroIRSValores.MaxLength = 0
            colvarPk_FicheiroIRSValores.AutoIncrement = True
            colvarPk_FicheiroIRSValores.IsNullable = False
            ' This is the only column with IsPrimaryKey True and the only one declared not
            ' nullable. Every other column added below has IsNullable True.
            colvarPk_FicheiroIRSValores.IsPrimaryKey = True
            colvarPk_FicheiroIRSValores.IsForeignKey = False
            colvarPk_FicheiroIRSValores.IsReadOnly = False
            ' This is the first Add, so the key sits at index 0, the position
            ' Pk_FicheiroIRSValoresColumn reads.
            schemaTable.Columns.Add(colvarPk_FicheiroIRSValores)
            
            ' FK_FicheiroIRS and FK_Pessoal are plain nullable Int32 columns. Nothing in this
            ' schema links them to other tables.
            Dim colvarFk_FicheiroIRS As New TableSchema.TableColumn(schemaTable)
            ' Index 1. The stored name uses the capital "FK_" prefix, while the property and the
            ' Columns field are spelt Fk_FicheiroIRS. The Columns field holds the stored spelling,
            ' so lookups by name find this column.
            colvarFk_FicheiroIRS.ColumnName = "FK_FicheiroIRS"
            colvarFk_FicheiroIRS.DataType = DbType.Int32
            colvarFk_FicheiroIRS.MaxLength = 0
            colvarFk_FicheiroIRS.AutoIncrement = False
            ' Each nullable numeric, Boolean or date column gets a HasValue companion property.
            ' The non-nullable key has none. The nullable text columns have none either, because
            ' for them Nothing already stands for NULL.
            colvarFk_FicheiroIRS.IsNullable = True
            colvarFk_FicheiroIRS.IsPrimaryKey = False
            ' Because both reference columns are declared with IsForeignKey False, this class has
            ' no related-record properties, and the ForeignKey Properties region is empty.
            colvarFk_FicheiroIRS.IsForeignKey = False
            colvarFk_FicheiroIRS.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_FicheiroIRS)
            
            Dim colvarFk_Pessoal As New TableSchema.TableColumn(schemaTable)
            ' Index 2, read by Fk_PessoalColumn. It is declared exactly like FK_FicheiroIRS: a
            ' nullable Int32 with IsForeignKey False.
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = False
            colvarFk_Pessoal.IsNullable = True
            colvarFk_Pessoal.IsPrimaryKey = False
            colvarFk_Pessoal.IsForeignKey = False
            colvarFk_Pessoal.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Pessoal)
            
            Dim colvarNomeBeneficiario As New TableSchema.TableColumn(schemaTable)
            ' Index 3, the first text column. The 255-character limit is declared only in the
            ' schema. The NomeBeneficiario setter passes its string through without checking the
            ' length.
            colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
            ' AnsiString is non-Unicode text. The name holds at most 255 characters.
            colvarNomeBeneficiario.DataType = DbType.AnsiString
            colvarNomeBeneficiario.MaxLength = 255
            colvarNomeBeneficiario.AutoIncrement = False
            colvarNomeBeneficiario.IsNullable = True
            colvarNomeBeneficiario.IsPrimaryKey = False
            colvarNomeBeneficiario.IsForeignKey = False
            colvarNomeBeneficiario.IsReadOnly = False
            schemaTable.Columns.Add(colvarNomeBeneficiario)
            
            Dim colvarNumeroProcesso As New TableSchema.TableColumn(schemaTable)
            ' Index 4. NumeroProcesso is an Int32, so unlike NIF just below it cannot keep leading
            ' zeros. Its property reads NULL as 0.
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            colvarNumeroProcesso.DataType = DbType.Int32
            colvarNumeroProcesso.MaxLength = 0
            colvarNumeroProcesso.AutoIncrement = False
            colvarNumeroProcesso.IsNullable = True
            colvarNumeroProcesso.IsPrimaryKey = False
            colvarNumeroProcesso.IsForeignKey = False
            colvarNumeroProcesso.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroProcesso)
            
            Dim colvarNif As New TableSchema.TableColumn(schemaTable)
            ' Index 5. The stored name is all capitals, "NIF", and Columns.Nif holds that
            ' spelling. A query or LoadByParam call built from Columns.Nif therefore names the
            ' column exactly as declared here.
            colvarNif.ColumnName = "NIF"
            colvarNif.DataType = DbType.AnsiString
            ' NIF is held as text of up to 50 characters, not as a number, so a value such as
            ' "012345678" keeps its leading zero.
            colvarNif.MaxLength = 50
            colvarNif.AutoIncrement = False
            colvarNif.IsNullable = True
            colvarNif.IsPrimaryKey = False
            colvarNif.IsForeignKey = False
            colvarNif.IsReadOnly = False
            schemaTable.Columns.Add(colvarNif)
            
            Dim colvarValorAnosAnteriores As New TableSchema.TableColumn(schemaTable)
            ' Index 6. ValorAnosAnteriores and NumeroAnosAnteriores are adjacent as columns 6 and
            ' 7, and as Insert parameters 6 and 7. The first is a Double and the second an
            ' Integer, so swapping the two arguments is a compile-time concern only where the
            ' value cannot be converted implicitly.
            colvarValorAnosAnteriores.ColumnName = "ValorAnosAnteriores"
            ' All money and tax amounts in this table are DbType.Double, both in the schema and in
            ' the properties, and are read into Double values.
            colvarValorAnosAnteriores.DataType = DbType.Double
            colvarValorAnosAnteriores.MaxLength = 0
            colvarValorAnosAnteriores.AutoIncrement = False
            colvarValorAnosAnteriores.IsNullable = True
            colvarValorAnosAnteriores.IsPrimaryKey = False
            colvarValorAnosAnteriores.IsForeignKey = False
            colvarValorAnosAnteriores.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorAnosAnteriores)
            
            ' Index 7, read back by NumeroAnosAnterioresColumn.
            Dim colvarNumeroAnosAnteriores As New TableSchema.TableColumn(schemaTable)
            colvarNumeroAnosAnteriores.ColumnName = "NumeroAnosAnteriores"
            ' NumeroAnosAnteriores is a whole-number count held as Int32, unlike the Double amount
            ' in ValorAnosAnteriores next to it.
            colvarNumeroAnosAnteriores.DataType = DbType.Int32
            colvarNumeroAnosAnteriores.MaxLength = 0
            colvarNumeroAnosAnteriores.AutoIncrement = False
            colvarNumeroAnosAnteriores.IsNullable = True
            colvarNumeroAnosAnteriores.IsPrimaryKey = False
            colvarNumeroAnosAnteriores.IsForeignKey = False
            colvarNumeroAnosAnteriores.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroAnosAnteriores)
            
            ' Index 8. Columns 8 to 13 are declared identically apart from the name: nullable
            ' Double with no length. They are RendimentosAno, RetencaoAno, ContribuicoesCGA,
            ' ContribuicoesSS, ContribuicoesADSE and QuotizacaoSindicatos.
            Dim colvarRendimentosAno As New TableSchema.TableColumn(schemaTable)
            colvarRendimentosAno.ColumnName = "RendimentosAno"
            colvarRendimentosAno.DataType = DbType.Double
            colvarRendimentosAno.MaxLength = 0
            colvarRendimentosAno.AutoIncrement = False
            colvarRendimentosAno.IsNullable = True
            colvarRendimentosAno.IsPrimaryKey = False
            colvarRendimentosAno.IsForeignKey = False
            colvarRendimentosAno.IsReadOnly = False
            schemaTable.Columns.Add(colvarRendimentosAno)
            
            Dim colvarRetencaoAno As New TableSchema.TableColumn(schemaTable)
            colvarRetencaoAno.ColumnName = "RetencaoAno"
            colvarRetencaoAno.DataType = DbType.Double
            colvarRetencaoAno.MaxLength = 0
            colvarRetencaoAno.AutoIncrement = False
            colvarRetencaoAno.IsNullable = True
            colvarRetencaoAno.IsPrimaryKey = False
            colvarRetencaoAno.IsForeignKey = False
            colvarRetencaoAno.IsReadOnly = False
            schemaTable.Columns.Add(colvarRetencaoAno)
            
            Dim colvarContribuicoesCGA As New TableSchema.TableColumn(schemaTable)
            colvarContribuicoesCGA.ColumnName = "ContribuicoesCGA"
            colvarContribuicoesCGA.DataType = DbType.Double
            colvarContribuicoesCGA.MaxLength = 0
            colvarContribuicoesCGA.AutoIncrement = False
            colvarContribuicoesCGA.IsNullable = True
            colvarContribuicoesCGA.IsPrimaryKey = False
            colvarContribuicoesCGA.IsForeignKey = False
            colvarContribuicoesCGA.IsReadOnly = False
            schemaTable.Columns.Add(colvarContribuicoesCGA)
            
            Dim colvarContribuicoesSS As New TableSchema.TableColumn(schemaTable)
            colvarContribuicoesSS.ColumnName = "ContribuicoesSS"
            colvarContribuicoesSS.DataType = DbType.Double
            colvarContribuicoesSS.MaxLength = 0
            colvarContribuicoesSS.AutoIncrement = False
            colvarContribuicoesSS.IsNullable = True
            colvarContribuicoesSS.IsPrimaryKey = False
            colvarContribuicoesSS.IsForeignKey = False
            colvarContribuicoesSS.IsReadOnly = False
            schemaTable.Columns.Add(colvarContribuicoesSS)
            
            Dim colvarContribuicoesADSE As New TableSchema.TableColumn(schemaTable)
            colvarContribuicoesADSE.ColumnName = "ContribuicoesADSE"
            colvarContribuicoesADSE.DataType = DbType.Double
            colvarContribuicoesADSE.MaxLength = 0
            colvarContribuicoesADSE.AutoIncrement = False
            colvarContribuicoesADSE.IsNullable = True
            colvarContribuicoesADSE.IsPrimaryKey = False
            colvarContribuicoesADSE.IsForeignKey = False
            colvarContribuicoesADSE.IsReadOnly = False
            schemaTable.Columns.Add(colvarContribuicoesADSE)
            
            ' Index 13, the last of the six amounts declared together. The two 50-character text
            ' columns follow at 14 and 15.
            Dim colvarQuotizacaoSindicatos As New TableSchema.TableColumn(schemaTable)
            colvarQuotizacaoSindicatos.ColumnName = "QuotizacaoSindicatos"
            colvarQuotizacaoSindicatos.DataType = DbType.Double
            colvarQuotizacaoSindicatos.MaxLength = 0
            colvarQuotizacaoSindicatos.AutoIncrement = False
            colvarQuotizacaoSindicatos.IsNullable = True
            colvarQuotizacaoSindicatos.IsPrimaryKey = False
            colvarQuotizacaoSindicatos.IsForeignKey = False
            colvarQuotizacaoSindicatos.IsReadOnly = False
            schemaTable.Columns.Add(colvarQuotizacaoSindicatos)
            
            ' Index 14. TipoRendimento and LocalRendimento (index 15) are both AnsiString of 50,
            ' the same limit as NIF. Like NomeBeneficiario, neither has a HasValue companion.
            Dim colvarTipoRendimento As New TableSchema.TableColumn(schemaTable)
            colvarTipoRendimento.ColumnName = "TipoRendimento"
            colvarTipoRendimento.DataType = DbType.AnsiString
            colvarTipoRendimento.MaxLength = 50
            colvarTipoRendimento.AutoIncrement = False
            colvarTipoRendimento.IsNullable = True
            colvarTipoRendimento.IsPrimaryKey = False
            colvarTipoRendimento.IsForeignKey = False
            colvarTipoRendimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarTipoRendimento)
            
            Dim colvarLocalRendimento As New TableSchema.TableColumn(schemaTable)
            colvarLocalRendimento.ColumnName = "LocalRendimento"
            colvarLocalRendimento.DataType = DbType.AnsiString
            colvarLocalRendimento.MaxLength = 50
            colvarLocalRendimento.AutoIncrement = False
            colvarLocalRendimento.IsNullable = True
            colvarLocalRendimento.IsPrimaryKey = False
            colvarLocalRendimento.IsForeignKey = False
            colvarLocalRendimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarLocalRendimento)
            
            ' Index 16, the only Boolean column in the table.
            Dim colvarRegistoManual As New TableSchema.TableColumn(schemaTable)
            colvarRegistoManual.ColumnName = "RegistoManual"
            ' RegistoManual is a nullable Boolean: True, False or NULL.
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            schemaTable.Columns.Add(colvarRegistoManual)
            
            ' Index 17. TributavelIRSSupl and DescontoIRSSupl (index 18) are a second pair of
            ' nullable Double amounts. They sit between the Boolean column and the first
            ' five-column block.
            Dim colvarTributavelIRSSupl As New TableSchema.TableColumn(schemaTable)
            colvarTributavelIRSSupl.ColumnName = "TributavelIRSSupl"
            colvarTributavelIRSSupl.DataType = DbType.Double
            colvarTributavelIRSSupl.MaxLength = 0
            colvarTributavelIRSSupl.AutoIncrement = False
            colvarTributavelIRSSupl.IsNullable = True
            colvarTributavelIRSSupl.IsPrimaryKey = False
            colvarTributavelIRSSupl.IsForeignKey = False
            colvarTributavelIRSSupl.IsReadOnly = False
            schemaTable.Columns.Add(colvarTributavelIRSSupl)
            
            Dim colvarDescontoIRSSupl As New TableSchema.TableColumn(schemaTable)
            colvarDescontoIRSSupl.ColumnName = "DescontoIRSSupl"
            colvarDescontoIRSSupl.DataType = DbType.Double
            colvarDescontoIRSSupl.MaxLength = 0
            colvarDescontoIRSSupl.AutoIncrement = False
            colvarDescontoIRSSupl.IsNullable = True
            colvarDescontoIRSSupl.IsPrimaryKey = False
            colvarDescontoIRSSupl.IsForeignKey = False
            colvarDescontoIRSSupl.IsReadOnly = False
            schemaTable.Columns.Add(colvarDescontoIRSSupl)
            
            ' Index 19. Three blocks of five follow: Sujeitos (19 to 23), NaoSujeitos (24 to 28)
            ' and Isentos (29 to 33). Each block uses the same suffix order: Rendimentos, IRS,
            ' Contribuicoes, Sindicatos, Sobretaxa. All fifteen are nullable Double.
            Dim colvarSujeitos_Rendimentos As New TableSchema.TableColumn(schemaTable)
            colvarSujeitos_Rendimentos.ColumnName = "Sujeitos_Rendimentos"
            colvarSujeitos_Rendimentos.DataType = DbType.Double
            colvarSujeitos_Rendimentos.MaxLength = 0
            colvarSujeitos_Rendimentos.AutoIncrement = False
            colvarSujeitos_Rendimentos.IsNullable = True
            colvarSujeitos_Rendimentos.IsPrimaryKey = False
            colvarSujeitos_Rendimentos.IsForeignKey = False
            colvarSujeitos_Rendimentos.IsReadOnly = False
            schemaTable.Columns.Add(colvarSujeitos_Rendimentos)
            
            Dim colvarSujeitos_Irs As New TableSchema.TableColumn(schemaTable)
            ' The stored name ends in upper-case "IRS", while the local variable, the property and
            ' the Columns field end in "Irs". Only the ColumnName string here decides what the
            ' database sees.
            colvarSujeitos_Irs.ColumnName = "Sujeitos_IRS"
            colvarSujeitos_Irs.DataType = DbType.Double
            colvarSujeitos_Irs.MaxLength = 0
            colvarSujeitos_Irs.AutoIncrement = False
            colvarSujeitos_Irs.IsNullable = True
            colvarSujeitos_Irs.IsPrimaryKey = False
            colvarSujeitos_Irs.IsForeignKey = False
            colvarSujeitos_Irs.IsReadOnly = False
            schemaTable.Columns.Add(colvarSujeitos_Irs)
            
            Dim colvarSujeitos_Contribuicoes As New TableSchema.TableColumn(schemaTable)
            colvarSujeitos_Contribuicoes.ColumnName = "Sujeitos_Contribuicoes"
            colvarSujeitos_Contribuicoes.DataType = DbType.Double
            colvarSujeitos_Contribuicoes.MaxLength = 0
            colvarSujeitos_Contribuicoes.AutoIncrement = False
            colvarSujeitos_Contribuicoes.IsNullable = True
            colvarSujeitos_Contribuicoes.IsPrimaryKey = False
            colvarSujeitos_Contribuicoes.IsForeignKey = False
            colvarSujeitos_Contribuicoes.IsReadOnly = False
            schemaTable.Columns.Add(colvarSujeitos_Contribuicoes)
            
            Dim colvarSujeitos_Sindicatos As New TableSchema.TableColumn(schemaTable)
            colvarSujeitos_Sindicatos.ColumnName = "Sujeitos_Sindicatos"
            colvarSujeitos_Sindicatos.DataType = DbType.Double
            colvarSujeitos_Sindicatos.MaxLength = 0
            colvarSujeitos_Sindicatos.AutoIncrement = False
            colvarSujeitos_Sindicatos.IsNullable = True
            colvarSujeitos_Sindicatos.IsPrimaryKey = False
            colvarSujeitos_Sindicatos.IsForeignKey = False
            colvarSujeitos_Sindicatos.IsReadOnly = False
            schemaTable.Columns.Add(colvarSujeitos_Sindicatos)
            
            Dim colvarSujeitos_Sobretaxa As New TableSchema.TableColumn(schemaTable)
            colvarSujeitos_Sobretaxa.ColumnName = "Sujeitos_Sobretaxa"
            colvarSujeitos_Sobretaxa.DataType = DbType.Double
            colvarSujeitos_Sobretaxa.MaxLength = 0
            colvarSujeitos_Sobretaxa.AutoIncrement = False
            colvarSujeitos_Sobretaxa.IsNullable = True
            colvarSujeitos_Sobretaxa.IsPrimaryKey = False
            colvarSujeitos_Sobretaxa.IsForeignKey = False
            colvarSujeitos_Sobretaxa.IsReadOnly = False
            schemaTable.Columns.Add(colvarSujeitos_Sobretaxa)
            
            ' Index 24, the first of the NaoSujeitos block. It mirrors the Sujeitos columns
            ' position for position, five places later.
            Dim colvarNaoSujeitos_Rendimentos As New TableSchema.TableColumn(schemaTable)
            colvarNaoSujeitos_Rendimentos.ColumnName = "NaoSujeitos_Rendimentos"
            colvarNaoSujeitos_Rendimentos.DataType = DbType.Double
            colvarNaoSujeitos_Rendimentos.MaxLength = 0
            colvarNaoSujeitos_Rendimentos.AutoIncrement = False
            colvarNaoSujeitos_Rendimentos.IsNullable = True
            colvarNaoSujeitos_Rendimentos.IsPrimaryKey = False
            colvarNaoSujeitos_Rendimentos.IsForeignKey = False
            colvarNaoSujeitos_Rendimentos.IsReadOnly = False
            schemaTable.Columns.Add(colvarNaoSujeitos_Rendimentos)
            
            Dim colvarNaoSujeitos_Irs As New TableSchema.TableColumn(schemaTable)
            colvarNaoSujeitos_Irs.ColumnName = "NaoSujeitos_IRS"
            colvarNaoSujeitos_Irs.DataType = DbType.Double
            colvarNaoSujeitos_Irs.MaxLength = 0
            colvarNaoSujeitos_Irs.AutoIncrement = False
            colvarNaoSujeitos_Irs.IsNullable = True
            colvarNaoSujeitos_Irs.IsPrimaryKey = False
            colvarNaoSujeitos_Irs.IsForeignKey = False
            colvarNaoSujeitos_Irs.IsReadOnly = False
            schemaTable.Columns.Add(colvarNaoSujeitos_Irs)
            
            Dim colvarNaoSujeitos_Contribuicoes As New TableSchema.TableColumn(schemaTable)
            colvarNaoSujeitos_Contribuicoes.ColumnName = "NaoSujeitos_Contribuicoes"
            colvarNaoSujeitos_Contribuicoes.DataType = DbType.Double
            colvarNaoSujeitos_Contribuicoes.MaxLength = 0
            colvarNaoSujeitos_Contribuicoes.AutoIncrement = False
            colvarNaoSujeitos_Contribuicoes.IsNullable = True
            colvarNaoSujeitos_Contribuicoes.IsPrimaryKey = False
            colvarNaoSujeitos_Contribuicoes.IsForeignKey = False
            colvarNaoSujeitos_Contribuicoes.IsReadOnly = False
            schemaTable.Columns.Add(colvarNaoSujeitos_Contribuicoes)
            
            Dim colvarNaoSujeitos_Sindicatos As New TableSchema.TableColumn(schemaTable)
            colvarNaoSujeitos_Sindicatos.ColumnName = "NaoSujeitos_Sindicatos"
            colvarNaoSujeitos_Sindicatos.DataType = DbType.Double
            colvarNaoSujeitos_Sindicatos.MaxLength = 0
            colvarNaoSujeitos_Sindicatos.AutoIncrement = False
            colvarNaoSujeitos_Sindicatos.IsNullable = True
            colvarNaoSujeitos_Sindicatos.IsPrimaryKey = False
            colvarNaoSujeitos_Sindicatos.IsForeignKey = False
            colvarNaoSujeitos_Sindicatos.IsReadOnly = False
            schemaTable.Columns.Add(colvarNaoSujeitos_Sindicatos)
            
            Dim colvarNaoSujeitos_Sobretaxa As New TableSchema.TableColumn(schemaTable)
            colvarNaoSujeitos_Sobretaxa.ColumnName = "NaoSujeitos_Sobretaxa"
            colvarNaoSujeitos_Sobretaxa.DataType = DbType.Double
            colvarNaoSujeitos_Sobretaxa.MaxLength = 0
            colvarNaoSujeitos_Sobretaxa.AutoIncrement = False
            colvarNaoSujeitos_Sobretaxa.IsNullable = True
            colvarNaoSujeitos_Sobretaxa.IsPrimaryKey = False
            colvarNaoSujeitos_Sobretaxa.IsForeignKey = False
            colvarNaoSujeitos_Sobretaxa.IsReadOnly = False
            schemaTable.Columns.Add(colvarNaoSujeitos_Sobretaxa)
            
            ' Index 29, the first of the Isentos block, again five positions after its NaoSujeitos
            ' counterpart.
            Dim colvarIsentos_Rendimentos As New TableSchema.TableColumn(schemaTable)
            colvarIsentos_Rendimentos.ColumnName = "Isentos_Rendimentos"
            colvarIsentos_Rendimentos.DataType = DbType.Double
            colvarIsentos_Rendimentos.MaxLength = 0
            colvarIsentos_Rendimentos.AutoIncrement = False
            colvarIsentos_Rendimentos.IsNullable = True
            colvarIsentos_Rendimentos.IsPrimaryKey = False
            colvarIsentos_Rendimentos.IsForeignKey = False
            colvarIsentos_Rendimentos.IsReadOnly = False
            schemaTable.Columns.Add(colvarIsentos_Rendimentos)
            
            Dim colvarIsentos_Irs As New TableSchema.TableColumn(schemaTable)
            colvarIsentos_Irs.ColumnName = "Isentos_IRS"
            colvarIsentos_Irs.DataType = DbType.Double
            colvarIsentos_Irs.MaxLength = 0
            colvarIsentos_Irs.AutoIncrement = False
            colvarIsentos_Irs.IsNullable = True
            colvarIsentos_Irs.IsPrimaryKey = False
            colvarIsentos_Irs.IsForeignKey = False
            colvarIsentos_Irs.IsReadOnly = False
            schemaTable.Columns.Add(colvarIsentos_Irs)
            
            Dim colvarIsentos_Contribuicoes As New TableSchema.TableColumn(schemaTable)
            colvarIsentos_Contribuicoes.ColumnName = "Isentos_Contribuicoes"
            colvarIsentos_Contribuicoes.DataType = DbType.Double
            colvarIsentos_Contribuicoes.MaxLength = 0
            colvarIsentos_Contribuicoes.AutoIncrement = False
            colvarIsentos_Contribuicoes.IsNullable = True
            colvarIsentos_Contribuicoes.IsPrimaryKey = False
            colvarIsentos_Contribuicoes.IsForeignKey = False
            colvarIsentos_Contribuicoes.IsReadOnly = False
            schemaTable.Columns.Add(colvarIsentos_Contribuicoes)
            
            Dim colvarIsentos_Sindicatos As New TableSchema.TableColumn(schemaTable)
            colvarIsentos_Sindicatos.ColumnName = "Isentos_Sindicatos"
            colvarIsentos_Sindicatos.DataType = DbType.Double
            colvarIsentos_Sindicatos.MaxLength = 0
            colvarIsentos_Sindicatos.AutoIncrement = False
            colvarIsentos_Sindicatos.IsNullable = True
            colvarIsentos_Sindicatos.IsPrimaryKey = False
            colvarIsentos_Sindicatos.IsForeignKey = False
            colvarIsentos_Sindicatos.IsReadOnly = False
            schemaTable.Columns.Add(colvarIsentos_Sindicatos)
            
            Dim colvarIsentos_Sobretaxa As New TableSchema.TableColumn(schemaTable)
            colvarIsentos_Sobretaxa.ColumnName = "Isentos_Sobretaxa"
            colvarIsentos_Sobretaxa.DataType = DbType.Double
            colvarIsentos_Sobretaxa.MaxLength = 0
            colvarIsentos_Sobretaxa.AutoIncrement = False
            colvarIsentos_Sobretaxa.IsNullable = True
            colvarIsentos_Sobretaxa.IsPrimaryKey = False
            colvarIsentos_Sobretaxa.IsForeignKey = False
            colvarIsentos_Sobretaxa.IsReadOnly = False
            schemaTable.Columns.Add(colvarIsentos_Sobretaxa)
            
            ' The audit columns are all nullable. Dates are DateTime, and user names are
            ' AnsiString of up to 250 characters.
            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            ' Index 34. The six audit columns take indices 34 to 39 in this order: CreatedOn,
            ' CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy. Date and text columns
            ' alternate.
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            ' Index 35. The three ...By columns share the 250-character limit, a little below
            ' NomeBeneficiario's 255.
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)
            
            Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
            ' Index 38. Nothing in this class reads DeletedOn or DeletedBy to exclude rows.
            ' Storing a deletion date changes only what those two columns hold.
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedOn)
            
            Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedBy)
            
            Dim colvarContribuicoesFacultativas As New TableSchema.TableColumn(schemaTable)
            ' Index 40. ContribuicoesFacultativas and ContribuicaoFinal come after the audit
            ' columns, not beside the other amounts. Their indices (40 and 41) and their places at
            ' the end of the Insert and Update parameter lists follow from that placement.
            colvarContribuicoesFacultativas.ColumnName = "ContribuicoesFacultativas"
            colvarContribuicoesFacultativas.DataType = DbType.Double
            colvarContribuicoesFacultativas.MaxLength = 0
            colvarContribuicoesFacultativas.AutoIncrement = False
            colvarContribuicoesFacultativas.IsNullable = True
            colvarContribuicoesFacultativas.IsPrimaryKey = False
            colvarContribuicoesFacultativas.IsForeignKey = False
            colvarContribuicoesFacultativas.IsReadOnly = False
            schemaTable.Columns.Add(colvarContribuicoesFacultativas)
            
            Dim colvarContribuicaoFinal As New TableSchema.TableColumn(schemaTable)
            ' This is the last Add, index 41. The 42 Adds in this method match the 42 accessors in
            ' the Typed Columns region and the 42 name fields in Columns.
            colvarContribuicaoFinal.ColumnName = "ContribuicaoFinal"
            colvarContribuicaoFinal.DataType = DbType.Double
            colvarContribuicaoFinal.MaxLength = 0
            colvarContribuicaoFinal.AutoIncrement = False
            colvarContribuicaoFinal.IsNullable = True
            colvarContribuicaoFinal.IsPrimaryKey = False
            colvarContribuicaoFinal.IsForeignKey = False
            colvarContribuicaoFinal.IsReadOnly = False
            schemaTable.Columns.Add(colvarContribuicaoFinal)
            
            ' BaseSchema is assigned before registration, so Schema and the typed column accessors
            ' can use it from here on.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FicheiroIRSValores", schemaTable)
        End If
    End Sub
    
    ''' <summary>
    ''' Because it goes through Schema, this works before any FicheiroIRSValore has been
    ''' constructed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call builds a fresh Query on the shared Schema, so conditions one caller adds to
        ' its query do not carry into another caller's query.
        Return New Query(Schema)
    End Function
    
#Region "Props"
    
    ''' <summary>
    ''' XML attribute names follow the property spelling, "Pk_FicheiroIRSValores", not the column
    ''' spelling "PK_FicheiroIRSValores". Renaming either the attribute or the property changes the
    ''' XML this class reads and writes.
    ''' </summary>
    <XmlAttribute("Pk_FicheiroIRSValores")> _
    Public Property Pk_FicheiroIRSValores() As Integer
        Get
            ' The key is read as a plain Integer, not Integer?, because the column is declared not
            ' nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroIRSValores)
        End Get
        Set(ByVal value As Integer)
            ' Insert never assigns this property and leaves the key to the database. Update
            ' assigns it first, so that its save after IsNew = False targets the row with that
            ' key, for example the row whose PK_FicheiroIRSValores is 42.
            SetColumnValue(Columns.Pk_FicheiroIRSValores, value)
        End Set
    End Property
    
    ''' <summary>
    ''' The XML attribute follows the property spelling "Fk_FicheiroIRS", while the database column
    ''' is "FK_FicheiroIRS". The same split applies to Fk_Pessoal.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroIRS")> _
    Public Property Fk_FicheiroIRS() As Integer
        Get
            ' A NULL column is read back as 0, so a stored 0 and a missing value look the same
            ' here. Callers that must tell them apart read Fk_FicheiroIRSHasValue. Setting this
            ' property to any value, including 0, makes HasValue True.
            Dim columnValue = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRS)
            Return If(columnValue.HasValue, columnValue.Value, 0)
        End Get
        Set(ByVal value As Integer)
            ' The setter takes a plain Integer, so it cannot store NULL. Setting
            ' Fk_FicheiroIRSHasValue to False is the way to clear this column.
            SetColumnValue(Columns.Fk_FicheiroIRS, value)
        End Set
    End Property
    
    ''' <summary>
    ''' The HasValue companions are excluded from XML, so only the defaulted value is serialised.
    ''' For example, a NULL RendimentosAno is written as RendimentosAno="0". When that XML is read
    ''' back the column is set to 0, so RendimentosAnoHasValue becomes True and a later save stores
    ''' 0 instead of NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_FicheiroIRSHasValue() As Boolean
        Get
            ' Reads the same column as Fk_FicheiroIRS but as Integer? and without the 0 fallback.
            ' A stored 0 gives True and NULL gives False.
            Return Not (GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRS) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores NULL in the column.
            If Not value Then
                SetColumnValue(Columns.Fk_FicheiroIRS, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRS) Is Nothing Then
                ' Only a NULL column is filled, and it is filled with 0. If the column already
                ' holds 17, setting True leaves 17 in place. True therefore never overwrites a
                ' value, while False always clears one.
                SetColumnValue(Columns.Fk_FicheiroIRS, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same pattern as Fk_FicheiroIRS, over the FK_Pessoal column: NULL reads as 0, and
    ''' Fk_PessoalHasValue tells a NULL apart from a stored 0.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            Return If(columnValue.HasValue, columnValue.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                ' Clears FK_Pessoal to NULL. Afterwards Fk_Pessoal reads 0 and Fk_PessoalHasValue
                ' reads False.
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' XmlSerializer leaves a Nothing string attribute out of the document. Reading such XML back
    ''' assigns nothing, so NomeBeneficiario keeps whatever value the constructor gave it.
    ''' </summary>
    <XmlAttribute("NomeBeneficiario")> _
    Public Property NomeBeneficiario() As String
        Get
            ' String columns have no HasValue companion. NULL comes back as Nothing, and assigning
            ' Nothing writes NULL.
            Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
        End Get
        Set(ByVal value As String)
            ' The setter does no trimming and no length check. A name longer than the schema's 255
            ' characters reaches Save unchanged.
            SetColumnValue(Columns.NomeBeneficiario, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NumeroProcesso is an Integer that reads NULL as 0, like the two FK columns.
    ''' NumeroProcessoHasValue tells a stored 0 apart from NULL.
    ''' </summary>
    <XmlAttribute("NumeroProcesso")> _
    Public Property NumeroProcesso() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
            Return If(columnValue.HasValue, columnValue.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroProcesso, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property NumeroProcessoHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Integer?)(Columns.NumeroProcesso) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NumeroProcesso, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Integer?)(Columns.NumeroProcesso) Is Nothing Then
                SetColumnValue(Columns.NumeroProcesso, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nif is a String property, so unlike the numeric columns it has no HasValue companion and no
    ''' fallback value. A NULL NIF reads as Nothing and is left out of the XML.
    ''' </summary>
    <XmlAttribute("Nif")> _
    Public Property Nif() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nif)
        End Get
        Set(ByVal value As String)
            ' The string is stored as given, with leading zeros and any spaces included. The
            ' 50-character limit is declared in the schema and is not checked here.
            SetColumnValue(Columns.Nif, value)
        End Set
    End Property
    
    ''' <summary>
    ''' ValorAnosAnteriores is the first of the Double properties. Each of them has the same shape:
    ''' a Double? read with a 0.0 fallback, a Double setter, and a HasValue companion that can clear
    ''' or fill the column.
    ''' </summary>
    <XmlAttribute("ValorAnosAnteriores")> _
    Public Property ValorAnosAnteriores() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.ValorAnosAnteriores)
            ' NULL reads as 0.0 for every Double amount in this class. For example, with
            ' ContribuicoesSS NULL the property returns 0.0 and ContribuicoesSSHasValue returns
            ' False. Setting ContribuicoesSSHasValue to True leaves the property at 0.0, but the
            ' column now holds 0, which Save writes.
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            ' Any Double is accepted, including negative values. Nothing in this class limits the
            ' range of an amount.
            SetColumnValue(Columns.ValorAnosAnteriores, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ValorAnosAnterioresHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.ValorAnosAnteriores) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorAnosAnteriores, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.ValorAnosAnteriores) Is Nothing Then
                SetColumnValue(Columns.ValorAnosAnteriores, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' An Integer count that reads NULL as 0. A stored count of 0 and a missing count look the same
    ''' here. Only NumeroAnosAnterioresHasValue separates them.
    ''' </summary>
    <XmlAttribute("NumeroAnosAnteriores")> _
    Public Property NumeroAnosAnteriores() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Integer?)(Columns.NumeroAnosAnteriores)
            Return If(columnValue.HasValue, columnValue.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroAnosAnteriores, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property NumeroAnosAnterioresHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Integer?)(Columns.NumeroAnosAnteriores) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NumeroAnosAnteriores, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Integer?)(Columns.NumeroAnosAnteriores) Is Nothing Then
                SetColumnValue(Columns.NumeroAnosAnteriores, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("RendimentosAno")> _
    Public Property RendimentosAno() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.RendimentosAno)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            ' Setting 1500.5 stores 1500.5 and makes RendimentosAnoHasValue True. Setting 0.0
            ' stores 0 rather than NULL, so HasValue is True afterwards as well.
            SetColumnValue(Columns.RendimentosAno, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property RendimentosAnoHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.RendimentosAno) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.RendimentosAno, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.RendimentosAno) Is Nothing Then
                SetColumnValue(Columns.RendimentosAno, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("RetencaoAno")> _
    Public Property RetencaoAno() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.RetencaoAno)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.RetencaoAno, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property RetencaoAnoHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.RetencaoAno) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.RetencaoAno, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.RetencaoAno) Is Nothing Then
                SetColumnValue(Columns.RetencaoAno, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ContribuicoesCGA, ContribuicoesSS, ContribuicoesADSE and QuotizacaoSindicatos (columns 10 to
    ''' 13) all follow the Double pattern. Each reads 0.0 when NULL and has its own HasValue
    ''' companion.
    ''' </summary>
    <XmlAttribute("ContribuicoesCGA")> _
    Public Property ContribuicoesCGA() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.ContribuicoesCGA)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ContribuicoesCGA, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ContribuicoesCGAHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.ContribuicoesCGA) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ContribuicoesCGA, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.ContribuicoesCGA) Is Nothing Then
                SetColumnValue(Columns.ContribuicoesCGA, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("ContribuicoesSS")> _
    Public Property ContribuicoesSS() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.ContribuicoesSS)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ContribuicoesSS, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ContribuicoesSSHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.ContribuicoesSS) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ContribuicoesSS, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.ContribuicoesSS) Is Nothing Then
                SetColumnValue(Columns.ContribuicoesSS, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("ContribuicoesADSE")> _
    Public Property ContribuicoesADSE() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.ContribuicoesADSE)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ContribuicoesADSE, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ContribuicoesADSEHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.ContribuicoesADSE) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ContribuicoesADSE, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.ContribuicoesADSE) Is Nothing Then
                SetColumnValue(Columns.ContribuicoesADSE, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("QuotizacaoSindicatos")> _
    Public Property QuotizacaoSindicatos() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatos)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.QuotizacaoSindicatos, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property QuotizacaoSindicatosHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatos) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.QuotizacaoSindicatos, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatos) Is Nothing Then
                SetColumnValue(Columns.QuotizacaoSindicatos, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("TipoRendimento")> _
    Public Property TipoRendimento() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoRendimento)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoRendimento, value)
        End Set
    End Property
    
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
    ''' RegistoManual is serialised as a Boolean attribute, true or false. A NULL column is written
    ''' as false, so the NULL state does not survive an XML round trip.
    ''' </summary>
    <XmlAttribute("RegistoManual")> _
    Public Property RegistoManual() As Boolean
        Get
            Dim columnValue = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
            ' A NULL RegistoManual reads as False, the same as a stored False. The column has
            ' three states, and only RegistoManualHasValue shows whether it is NULL.
            Return If(columnValue.HasValue, columnValue.Value, False)
        End Get
        Set(ByVal value As Boolean)
            ' Assigning False stores False. Through this property that looks the same as NULL, and
            ' only RegistoManualHasValue reveals the difference.
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property RegistoManualHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Boolean?)(Columns.RegistoManual) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Boolean?)(Columns.RegistoManual) Is Nothing Then
                ' For the Boolean column the fill value is False rather than 0, matching what the
                ' getter already returned for NULL.
                SetColumnValue(Columns.RegistoManual, False)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TributavelIRSSupl and DescontoIRSSupl use the Double pattern. Their typed accessors are at
    ''' indices 17 and 18.
    ''' </summary>
    <XmlAttribute("TributavelIRSSupl")> _
    Public Property TributavelIRSSupl() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.TributavelIRSSupl)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TributavelIRSSupl, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property TributavelIRSSuplHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.TributavelIRSSupl) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TributavelIRSSupl, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.TributavelIRSSupl) Is Nothing Then
                SetColumnValue(Columns.TributavelIRSSupl, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("DescontoIRSSupl")> _
    Public Property DescontoIRSSupl() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.DescontoIRSSupl)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DescontoIRSSupl, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DescontoIRSSuplHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.DescontoIRSSupl) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DescontoIRSSupl, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.DescontoIRSSupl) Is Nothing Then
                SetColumnValue(Columns.DescontoIRSSupl, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Sujeitos_Rendimentos opens the fifteen properties of the three blocks. Within a block the
    ''' five properties share the Double pattern and differ only in the column name they pass.
    ''' </summary>
    <XmlAttribute("Sujeitos_Rendimentos")> _
    Public Property Sujeitos_Rendimentos() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.Sujeitos_Rendimentos)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Sujeitos_Rendimentos, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Sujeitos_RendimentosHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.Sujeitos_Rendimentos) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Sujeitos_Rendimentos, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.Sujeitos_Rendimentos) Is Nothing Then
                SetColumnValue(Columns.Sujeitos_Rendimentos, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The XML attribute is "Sujeitos_Irs" while the database column is "Sujeitos_IRS". XML
    ''' documents and the database use different spellings for this value.
    ''' </summary>
    <XmlAttribute("Sujeitos_Irs")> _
    Public Property Sujeitos_Irs() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.Sujeitos_Irs)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Sujeitos_Irs, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Sujeitos_IrsHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.Sujeitos_Irs) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Sujeitos_Irs, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.Sujeitos_Irs) Is Nothing Then
                SetColumnValue(Columns.Sujeitos_Irs, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Sujeitos_Contribuicoes")> _
    Public Property Sujeitos_Contribuicoes() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.Sujeitos_Contribuicoes)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Sujeitos_Contribuicoes, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Sujeitos_ContribuicoesHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.Sujeitos_Contribuicoes) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Sujeitos_Contribuicoes, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.Sujeitos_Contribuicoes) Is Nothing Then
                SetColumnValue(Columns.Sujeitos_Contribuicoes, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Sujeitos_Sindicatos")> _
    Public Property Sujeitos_Sindicatos() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.Sujeitos_Sindicatos)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Sujeitos_Sindicatos, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Sujeitos_SindicatosHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.Sujeitos_Sindicatos) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Sujeitos_Sindicatos, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.Sujeitos_Sindicatos) Is Nothing Then
                SetColumnValue(Columns.Sujeitos_Sindicatos, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Sujeitos_Sobretaxa")> _
    Public Property Sujeitos_Sobretaxa() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.Sujeitos_Sobretaxa)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Sujeitos_Sobretaxa, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Sujeitos_SobretaxaHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.Sujeitos_Sobretaxa) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Sujeitos_Sobretaxa, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.Sujeitos_Sobretaxa) Is Nothing Then
                SetColumnValue(Columns.Sujeitos_Sobretaxa, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The NaoSujeitos block: properties for columns 24 to 28, in the same suffix order as the
    ''' Sujeitos block.
    ''' </summary>
    <XmlAttribute("NaoSujeitos_Rendimentos")> _
    Public Property NaoSujeitos_Rendimentos() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.NaoSujeitos_Rendimentos)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NaoSujeitos_Rendimentos, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property NaoSujeitos_RendimentosHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.NaoSujeitos_Rendimentos) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NaoSujeitos_Rendimentos, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.NaoSujeitos_Rendimentos) Is Nothing Then
                SetColumnValue(Columns.NaoSujeitos_Rendimentos, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("NaoSujeitos_Irs")> _
    Public Property NaoSujeitos_Irs() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.NaoSujeitos_Irs)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NaoSujeitos_Irs, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property NaoSujeitos_IrsHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.NaoSujeitos_Irs) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NaoSujeitos_Irs, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.NaoSujeitos_Irs) Is Nothing Then
                SetColumnValue(Columns.NaoSujeitos_Irs, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("NaoSujeitos_Contribuicoes")> _
    Public Property NaoSujeitos_Contribuicoes() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.NaoSujeitos_Contribuicoes)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NaoSujeitos_Contribuicoes, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property NaoSujeitos_ContribuicoesHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.NaoSujeitos_Contribuicoes) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NaoSujeitos_Contribuicoes, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.NaoSujeitos_Contribuicoes) Is Nothing Then
                SetColumnValue(Columns.NaoSujeitos_Contribuicoes, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("NaoSujeitos_Sindicatos")> _
    Public Property NaoSujeitos_Sindicatos() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.NaoSujeitos_Sindicatos)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NaoSujeitos_Sindicatos, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property NaoSujeitos_SindicatosHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.NaoSujeitos_Sindicatos) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NaoSujeitos_Sindicatos, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.NaoSujeitos_Sindicatos) Is Nothing Then
                SetColumnValue(Columns.NaoSujeitos_Sindicatos, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("NaoSujeitos_Sobretaxa")> _
    Public Property NaoSujeitos_Sobretaxa() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.NaoSujeitos_Sobretaxa)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NaoSujeitos_Sobretaxa, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property NaoSujeitos_SobretaxaHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.NaoSujeitos_Sobretaxa) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NaoSujeitos_Sobretaxa, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.NaoSujeitos_Sobretaxa) Is Nothing Then
                SetColumnValue(Columns.NaoSujeitos_Sobretaxa, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The Isentos block: properties for columns 29 to 33, again in the Rendimentos, IRS,
    ''' Contribuicoes, Sindicatos, Sobretaxa order.
    ''' </summary>
    <XmlAttribute("Isentos_Rendimentos")> _
    Public Property Isentos_Rendimentos() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.Isentos_Rendimentos)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Isentos_Rendimentos, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Isentos_RendimentosHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.Isentos_Rendimentos) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Isentos_Rendimentos, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.Isentos_Rendimentos) Is Nothing Then
                SetColumnValue(Columns.Isentos_Rendimentos, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' As with Sujeitos_Irs, the XML attribute ends in "Irs" while the stored column ends in "IRS".
    ''' NaoSujeitos_Irs has the same split.
    ''' </summary>
    <XmlAttribute("Isentos_Irs")> _
    Public Property Isentos_Irs() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.Isentos_Irs)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Isentos_Irs, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Isentos_IrsHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.Isentos_Irs) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Isentos_Irs, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.Isentos_Irs) Is Nothing Then
                SetColumnValue(Columns.Isentos_Irs, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Isentos_Contribuicoes")> _
    Public Property Isentos_Contribuicoes() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.Isentos_Contribuicoes)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Isentos_Contribuicoes, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Isentos_ContribuicoesHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.Isentos_Contribuicoes) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Isentos_Contribuicoes, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.Isentos_Contribuicoes) Is Nothing Then
                SetColumnValue(Columns.Isentos_Contribuicoes, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Isentos_Sindicatos")> _
    Public Property Isentos_Sindicatos() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.Isentos_Sindicatos)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Isentos_Sindicatos, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Isentos_SindicatosHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.Isentos_Sindicatos) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Isentos_Sindicatos, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.Isentos_Sindicatos) Is Nothing Then
                SetColumnValue(Columns.Isentos_Sindicatos, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Isentos_Sobretaxa")> _
    Public Property Isentos_Sobretaxa() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.Isentos_Sobretaxa)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Isentos_Sobretaxa, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Isentos_SobretaxaHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.Isentos_Sobretaxa) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Isentos_Sobretaxa, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.Isentos_Sobretaxa) Is Nothing Then
                SetColumnValue(Columns.Isentos_Sobretaxa, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A NULL CreatedOn is written to XML as 1 January 1900. Reading that XML back stores that
    ''' date, so the column is no longer NULL afterwards.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim columnValue = GetColumnValue(Of Date?)(Columns.CreatedOn)
            ' A NULL date reads as 1 January 1900, not as DateTime.MinValue. Code that checks for
            ' "no date" by comparing against this value also matches a stored 1 January 1900.
            Return If(columnValue.HasValue, columnValue.Value, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then
                ' Filling a NULL date writes the same 1 January 1900 that the getter already
                ' returned. The property value does not change, but the column stops being NULL.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' CreatedBy is an ordinary column here. Whatever is assigned to it is saved,
            ' independent of the user name passed to Save.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    ''' <summary>
    ''' ModifiedOn has the same 1900 fallback and the same fill value as CreatedOn.
    ''' ModifiedOnHasValue is the only way to see that the column is NULL.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim columnValue = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            Return If(columnValue.HasValue, columnValue.Value, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ModifiedBy, like CreatedBy and DeletedBy, is text of up to 250 characters in the schema. The
    ''' setter stores whatever it is given, including Nothing, which writes NULL.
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
    
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
        Get
            Dim columnValue = GetColumnValue(Of Date?)(Columns.DeletedOn)
            ' DeletedOn uses the same 1 January 1900 fallback. Reading it alone does not show
            ' whether the line was ever deleted. DeletedOnHasValue does.
            Return If(columnValue.HasValue, columnValue.Value, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Date?)(Columns.DeletedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Date?)(Columns.DeletedOn) Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' DeletedBy: Nothing writes NULL and is left out of the XML. Any other string, even an empty
    ''' one, is stored as text.
    ''' </summary>
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property
    
    ''' <summary>
    ''' ContribuicoesFacultativas and ContribuicaoFinal are the last two value properties. They
    ''' match columns 40 and 41 and follow the Double pattern.
    ''' </summary>
    <XmlAttribute("ContribuicoesFacultativas")> _
    Public Property ContribuicoesFacultativas() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.ContribuicoesFacultativas)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ContribuicoesFacultativas, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ContribuicoesFacultativasHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.ContribuicoesFacultativas) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ContribuicoesFacultativas, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.ContribuicoesFacultativas) Is Nothing Then
                SetColumnValue(Columns.ContribuicoesFacultativas, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("ContribuicaoFinal")> _
    Public Property ContribuicaoFinal() As Double
        Get
            Dim columnValue = GetColumnValue(Of Double?)(Columns.ContribuicaoFinal)
            Return If(columnValue.HasValue, columnValue.Value, 0.0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ContribuicaoFinal, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ContribuicaoFinalHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Double?)(Columns.ContribuicaoFinal) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ContribuicaoFinal, Nothing)
            ElseIf value AndAlso GetColumnValue(Of Double?)(Columns.ContribuicaoFinal) Is Nothing Then
                SetColumnValue(Columns.ContribuicaoFinal, 0)
            End If
        End Set
    End Property
    
#End Region
    
    
#Region "ForeignKey Properties"
    
#End Region
    
    
    ''' <summary>
    ''' Pk_FicheiroIRSValores is not a parameter because the column is declared auto-increment, so
    ''' the database assigns the key on insert. Every other column receives a value. Only the String
    ''' parameters can carry Nothing, so numeric, Boolean and date columns are never left NULL by
    ''' this method. For example, passing 0 for ContribuicoesADSE stores 0, not NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_FicheiroIRS As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeBeneficiario As String, ByVal varNumeroProcesso As Integer, ByVal varNif As String, ByVal varValorAnosAnteriores As Double, ByVal varNumeroAnosAnteriores As Integer, ByVal varRendimentosAno As Double, ByVal varRetencaoAno As Double, ByVal varContribuicoesCGA As Double, ByVal varContribuicoesSS As Double, ByVal varContribuicoesADSE As Double, ByVal varQuotizacaoSindicatos As Double, ByVal varTipoRendimento As String, ByVal varLocalRendimento As String, ByVal varRegistoManual As Boolean, ByVal varTributavelIRSSupl As Double, ByVal varDescontoIRSSupl As Double, ByVal varSujeitos_Rendimentos As Double, ByVal varSujeitos_Irs As Double, ByVal varSujeitos_Contribuicoes As Double, ByVal varSujeitos_Sindicatos As Double, ByVal varSujeitos_Sobretaxa As Double, ByVal varNaoSujeitos_Rendimentos As Double, ByVal varNaoSujeitos_Irs As Double, ByVal varNaoSujeitos_Contribuicoes As Double, ByVal varNaoSujeitos_Sindicatos As Double, ByVal varNaoSujeitos_Sobretaxa As Double, ByVal varIsentos_Rendimentos As Double, ByVal varIsentos_Irs As Double, ByVal varIsentos_Contribuicoes As Double, ByVal varIsentos_Sindicatos As Double, ByVal varIsentos_Sobretaxa As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String, ByVal varContribuicoesFacultativas As Double, ByVal varContribuicaoFinal As Double)
        ' The record comes from New(), so it already holds the SetDefaults values and is marked
        ' new. Each of the 41 assignments below then replaces a default, so no default is left in
        ' any column this method passes.
        Dim item As FicheiroIRSValore = New FicheiroIRSValore()
        ' Parameters are assigned in schema order, from index 1 through 41. A missing or repeated
        ' line is easiest to spot by comparing against the Typed Columns list.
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
        ' RegistoManual arrives as a plain Boolean. False is stored as False, and the saved row
        ' has RegistoManualHasValue True.
        item.RegistoManual = varRegistoManual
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
        ' CreatedOn receives exactly what the caller passes. If the caller passes 1 January 1900,
        ' the row stores that date, and reading it back through CreatedOn cannot tell it from a
        ' NULL.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' DeletedOn must be given a date even for a row that is not deleted. Whatever is passed,
        ' the saved row has DeletedOnHasValue True.
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.ContribuicoesFacultativas = varContribuicoesFacultativas
        item.ContribuicaoFinal = varContribuicaoFinal
        ' Inside a web request the saving user is the request's identity name. Outside one, such
        ' as a batch job or test, HttpContext.Current is Nothing and the thread's principal
        ' supplies the name instead.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' Save receives the identity name of the current request's user as its only argument.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            ' This Return keeps the record from being saved a second time under the thread
            ' principal below.
            Return
        End If
        ' Reached only when no HttpContext is current. The item saved is the same as on the web
        ' path; only the name passed to Save differs. The item is local to this method, so the key
        ' the database assigns is not handed back to the caller.
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End Sub
    
    ''' <summary>
    ''' Takes the same 41 values as Insert, in the same order, with the key added in front. That
    ''' makes 42 parameters, one for each schema column.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FicheiroIRSValores As Integer, ByVal varFk_FicheiroIRS As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeBeneficiario As String, ByVal varNumeroProcesso As Integer, ByVal varNif As String, ByVal varValorAnosAnteriores As Double, ByVal varNumeroAnosAnteriores As Integer, ByVal varRendimentosAno As Double, ByVal varRetencaoAno As Double, ByVal varContribuicoesCGA As Double, ByVal varContribuicoesSS As Double, ByVal varContribuicoesADSE As Double, ByVal varQuotizacaoSindicatos As Double, ByVal varTipoRendimento As String, ByVal varLocalRendimento As String, ByVal varRegistoManual As Boolean, ByVal varTributavelIRSSupl As Double, ByVal varDescontoIRSSupl As Double, ByVal varSujeitos_Rendimentos As Double, ByVal varSujeitos_Irs As Double, ByVal varSujeitos_Contribuicoes As Double, ByVal varSujeitos_Sindicatos As Double, ByVal varSujeitos_Sobretaxa As Double, ByVal varNaoSujeitos_Rendimentos As Double, ByVal varNaoSujeitos_Irs As Double, ByVal varNaoSujeitos_Contribuicoes As Double, ByVal varNaoSujeitos_Sindicatos As Double, ByVal varNaoSujeitos_Sobretaxa As Double, ByVal varIsentos_Rendimentos As Double, ByVal varIsentos_Irs As Double, ByVal varIsentos_Contribuicoes As Double, ByVal varIsentos_Sindicatos As Double, ByVal varIsentos_Sobretaxa As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String, ByVal varContribuicoesFacultativas As Double, ByVal varContribuicaoFinal As Double)
        ' The row is rebuilt from the parameters, not loaded first. Every column is overwritten
        ' with the value passed in, including ones the caller did not mean to change. A caller
        ' changing only RetencaoAno must still pass back the current value of every other field.
        Dim item As FicheiroIRSValore = New FicheiroIRSValore()
        ' The key is the only thing that ties this freshly built object to an existing row. For
        ' example, passing 42 makes the save below overwrite the row whose PK_FicheiroIRSValores
        ' is 42.
        item.Pk_FicheiroIRSValores = varPk_FicheiroIRSValores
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
        item.RegistoManual = varRegistoManual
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
        ' CreatedOn and CreatedBy go through the same overwrite. To keep the original creation
        ' details, pass back the values read from the stored row. Passing a new date or user name
        ' replaces them.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        ' ModifiedOn and ModifiedBy are set from the parameters like any other column. This method
        ' does not stamp the current time or user into them itself.
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' DeletedOn takes a non-nullable Date, so this method can never leave it empty. The same
        ' holds for every numeric and Boolean parameter. To store NULL, load an instance, clear
        ' the matching ...HasValue property and save that instance.
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.ContribuicoesFacultativas = varContribuicoesFacultativas
        item.ContribuicaoFinal = varContribuicaoFinal
        ' New() always calls MarkNew, so the fresh object built above counts as a new record.
        ' Clearing IsNew makes Save write to the existing row keyed by Pk_FicheiroIRSValores
        ' instead of inserting a second row with the same data.
        item.IsNew = False
        ' Update uses the same choice of user name as Insert: the web request identity when a
        ' request is current, otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' Same structure as the save in Insert: one Save call for each path, with Return
            ' ending the web path.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Return
        End If
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End Sub
    
    
#Region "Typed Columns"
    
    ''' <summary>
    ''' These return the shared TableColumn objects by position. They are for building queries and
    ''' must follow the add order in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FicheiroIRSValoresColumn() As TableSchema.TableColumn
        Get
            ' Each typed column is fetched by its position in Schema.Columns, not by name.
            ' Position 0 here is PK_FicheiroIRSValores only because it is the first column added
            ' in GetTableSchema. Inserting, removing or reordering any Columns.Add call shifts
            ' every index after it, so each of these accessors would then silently return a
            ' different column.
            Return Schema.Columns(0)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 1, the second Add in GetTableSchema: FK_FicheiroIRS. Each accessor goes through
    ''' Schema, so calling one before any instance exists builds the schema first.
    ''' </summary>
    Public Shared ReadOnly Property Fk_FicheiroIRSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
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
    
    Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 5 is NIF. The ColumnName of the returned column is the upper-case stored name, which
    ''' is the name a query built with it uses.
    ''' </summary>
    Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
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
    
    ''' <summary>
    ''' Index 8 opens the six Double amounts that are declared together in the schema, indices 8 to
    ''' 13.
    ''' </summary>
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
    
    ''' <summary>
    ''' Indices 14 and 15 are the two 50-character text columns that follow the amounts.
    ''' </summary>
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
    ''' Index 16, RegistoManual, the only Boolean column. Under SQL comparison rules, a NULL row
    ''' matches neither a condition for True nor one for False.
    ''' </summary>
    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    
    Public Shared ReadOnly Property TributavelIRSSuplColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    
    Public Shared ReadOnly Property DescontoIRSSuplColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 19 starts the Sujeitos block. Each block is five indices long, so the matching
    ''' NaoSujeitos accessor is at +5 and the Isentos one at +10. For example, Sujeitos_Irs is at
    ''' 20, NaoSujeitos_Irs at 25 and Isentos_Irs at 30.
    ''' </summary>
    Public Shared ReadOnly Property Sujeitos_RendimentosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    
    Public Shared ReadOnly Property Sujeitos_IrsColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    
    Public Shared ReadOnly Property Sujeitos_ContribuicoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    
    Public Shared ReadOnly Property Sujeitos_SindicatosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    
    Public Shared ReadOnly Property Sujeitos_SobretaxaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 24, NaoSujeitos_Rendimentos, five places after Sujeitos_Rendimentos at 19.
    ''' </summary>
    Public Shared ReadOnly Property NaoSujeitos_RendimentosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property
    
    Public Shared ReadOnly Property NaoSujeitos_IrsColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property
    
    Public Shared ReadOnly Property NaoSujeitos_ContribuicoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property
    
    Public Shared ReadOnly Property NaoSujeitos_SindicatosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property
    
    Public Shared ReadOnly Property NaoSujeitos_SobretaxaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 29, Isentos_Rendimentos, the start of the last five-column block.
    ''' </summary>
    Public Shared ReadOnly Property Isentos_RendimentosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property
    
    Public Shared ReadOnly Property Isentos_IrsColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property
    
    Public Shared ReadOnly Property Isentos_ContribuicoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property
    
    Public Shared ReadOnly Property Isentos_SindicatosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property
    
    Public Shared ReadOnly Property Isentos_SobretaxaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property
    
    ''' <summary>
    ''' Indices 34 to 39 are the audit columns. The ...On columns are DateTime and the ...By columns
    ''' are text, and the two kinds alternate.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 38, DeletedOn. A condition meant to find rows with no deletion date has to test this
    ''' column for NULL. Comparing it with the 1900 date that the DeletedOn property returns does
    ''' not match NULL rows in SQL.
    ''' </summary>
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 40, ContribuicoesFacultativas. In the add order it follows DeletedBy, not the other
    ''' amounts.
    ''' </summary>
    Public Shared ReadOnly Property ContribuicoesFacultativasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property
    
    Public Shared ReadOnly Property ContribuicaoFinalColumn() As TableSchema.TableColumn
        Get
            ' Index 41 is the 42nd and last column added in GetTableSchema, ContribuicaoFinal. A
            ' column appended to the schema would be index 42 and needs its own accessor.
            Return Schema.Columns(41)
        End Get
    End Property
    
#End Region
    
    
#Region "Columns Struct"
    ''' <summary>
    ''' Column names as they appear in the database, kept as strings for lookups by name.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance member, and the
        ''' Shared name fields below do not count. Removing this field stops the structure
        ''' compiling, even though nothing in this class ever reads or writes it.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These strings are the keys that GetColumnValue, SetColumnValue and LoadByParam use to
        ''' find a column. Each one must equal, character for character, the ColumnName set in
        ''' GetTableSchema. Keeping the exact case avoids depending on whether the name lookup
        ''' ignores case.
        ''' </summary>
        Public Shared Pk_FicheiroIRSValores As String = "PK_FicheiroIRSValores"
        ''' <summary>
        ''' The stored name has "FK_" in capitals, while the field keeps the "Fk_" spelling of the
        ''' property.
        ''' </summary>
        Public Shared Fk_FicheiroIRS As String = "FK_FicheiroIRS"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared NomeBeneficiario As String = "NomeBeneficiario"
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        ''' <summary>
        ''' The column is named "NIF" in capitals, as at its ColumnName in GetTableSchema, while the
        ''' field and property are spelt Nif.
        ''' </summary>
        Public Shared Nif As String = "NIF"
        ''' <summary>
        ''' Seven fields differ in spelling from the name they hold: Pk_FicheiroIRSValores,
        ''' Fk_FicheiroIRS, Fk_Pessoal, Nif and the three ..._Irs fields. In each of them the field
        ''' follows the property and the string follows the database. From here down to
        ''' Sujeitos_Rendimentos, the field and the string are identical.
        ''' </summary>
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
        ''' Each non-text column name in this list is read by two properties, the value property and
        ''' its HasValue companion. Each text column name is read by one.
        ''' </summary>
        Public Shared RegistoManual As String = "RegistoManual"
        Public Shared TributavelIRSSupl As String = "TributavelIRSSupl"
        Public Shared DescontoIRSSupl As String = "DescontoIRSSupl"
        Public Shared Sujeitos_Rendimentos As String = "Sujeitos_Rendimentos"
        ''' <summary>
        ''' The column name ends in "IRS", while the property and its XML attribute end in "Irs".
        ''' The two spellings must not be unified in one place only. The same applies to
        ''' NaoSujeitos_IRS and Isentos_IRS below.
        ''' </summary>
        Public Shared Sujeitos_Irs As String = "Sujeitos_IRS"
        Public Shared Sujeitos_Contribuicoes As String = "Sujeitos_Contribuicoes"
        Public Shared Sujeitos_Sindicatos As String = "Sujeitos_Sindicatos"
        Public Shared Sujeitos_Sobretaxa As String = "Sujeitos_Sobretaxa"
        Public Shared NaoSujeitos_Rendimentos As String = "NaoSujeitos_Rendimentos"
        Public Shared NaoSujeitos_Irs As String = "NaoSujeitos_IRS"
        Public Shared NaoSujeitos_Contribuicoes As String = "NaoSujeitos_Contribuicoes"
        Public Shared NaoSujeitos_Sindicatos As String = "NaoSujeitos_Sindicatos"
        Public Shared NaoSujeitos_Sobretaxa As String = "NaoSujeitos_Sobretaxa"
        Public Shared Isentos_Rendimentos As String = "Isentos_Rendimentos"
        Public Shared Isentos_Irs As String = "Isentos_IRS"
        Public Shared Isentos_Contribuicoes As String = "Isentos_Contribuicoes"
        Public Shared Isentos_Sindicatos As String = "Isentos_Sindicatos"
        Public Shared Isentos_Sobretaxa As String = "Isentos_Sobretaxa"
        ''' <summary>
        ''' Audit column names, identical to their field names. Insert and Update reach these
        ''' columns only through the properties that use these strings.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared ContribuicoesFacultativas As String = "ContribuicoesFacultativas"
        ''' <summary>
        ''' The last name, for the column added last in GetTableSchema. A new column has to appear
        ''' here, as an Add at the end of GetTableSchema, as a property in the Props region and as a
        ''' typed accessor. It also needs to be added to Insert and Update if they are to set it.
        ''' </summary>
        Public Shared ContribuicaoFinal As String = "ContribuicaoFinal"
        
    End Structure
    
#End Region
    
    
End Class
End Namespace
