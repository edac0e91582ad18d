Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' ActiveRecord class for the FicheiroSSValoresLOG table.
    ''' </summary>
    <Serializable()> _
    Public Class FicheiroSSValoresLOG
        Inherits ActiveRecord(Of FicheiroSSValoresLOG)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved row. SetDefaults runs first, then MarkNew, so a later Save issues an
        ''' INSERT. Insert depends on this constructor marking the row new.
        ''' </summary>
        Public Sub New()
            ' Building the schema comes before defaults and before MarkNew, so both later calls
            ' find the 34 columns that GetTableSchema registers. After the first build,
            ' SetSQLProps returns without rebuilding as long as IsSchemaInitialized stays True.
            SetSQLProps()
            InitSetDefaults()
            ' Update creates its instance through this constructor too, so before it saves it has
            ' to undo this mark by setting IsNew to False. Insert keeps the mark, so its Save
            ' inserts.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. With
        ''' useDatabaseDefaults True, ForceDefaults is applied instead; with False, no defaults are
        ''' applied at all. The row is marked new in both cases.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' This is the same first step as in the other constructors. ForceDefaults below runs
            ' against the schema this call has just made sure exists.
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Every constructor except New(Boolean) applies defaults through this method, before it
        ''' either marks the row new or loads it.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' New() and New(True) differ only in which defaults routine runs, SetDefaults here or
            ' ForceDefaults there. Both then reach MarkNew, so the saved result differs only in
            ' the starting column values.
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. Defaults are set before the load, so
        ''' columns the load fills replace them. MarkNew is not called here, unlike the two
        ''' constructors above.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' keyID is matched against PK_FicheiroSSValorLOG, the one column the schema marks
            ' IsPrimaryKey. It should therefore be an Int32 value such as 42, not a column name or
            ' a string holding one.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' The columnName must match a schema ColumnName exactly, so take it from the Columns
        ''' structure. For example, Columns.Fk_Pessoal holds "FK_Pessoal". Defaults are set before
        ''' the load, as with the key constructor.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' One instance holds the values of one row. If columnValue matches several rows, for
            ' example Mes = 3 shared by many log entries, this instance reflects only one of them.
            LoadByParam(columnName,columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Every constructor calls this first, so the schema is built before any column value is read
    ''' or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      ' GetTableSchema is Private, so this Protected Shared wrapper is how the constructors, the
      ' Schema property and any derived type reach it.
      GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema the first time it is asked for. This lets shared members such as
    ''' CreateQuery and the ...Column properties work before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
      Get
        ' BaseSchema stays Nothing until GetTableSchema assigns it, so this check only triggers
        ' the build on first use.
        If BaseSchema Is Nothing Then
          SetSQLProps
        End If
        ' Every caller of Schema receives this same shared Table instance. That includes
        ' CreateQuery and all 34 ...Column properties, so a change made to it through one caller
        ' is seen by all the others.
        Return BaseSchema
      End Get
    End Property

    ''' <summary>
    ''' Runs the build only while IsSchemaInitialized is False. The order of the Columns.Add calls
    ''' below fixes the indexes used by the ...Column properties: 0 is PK_FicheiroSSValorLOG and 33
    ''' is Remuneracao123Valor. Inserting, removing or reordering a column here shifts every later
    ''' index.
    ''' </summary>
    Private Shared Sub GetTableSchema()           
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("FicheiroSSValoresLOG", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))                
            ' The table is bound to the provider named SubSonicProviderInovarPessoal, and
            ' AddSchema at the end registers it under the same provider name. Queries built from
            ' this schema and saves of this record therefore both go through that provider.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' All queries built from this schema address dbo.FicheiroSSValoresLOG.
            schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarPkFicheiroSSValorLOG As New TableSchema.TableColumn(schemaTable)
            ' The database spelling uses upper-case PK_, and Columns.Pk_FicheiroSSValorLOG repeats
            ' it character for character. The property above uses Pk_ instead.
            colvarPkFicheiroSSValorLOG.ColumnName = "PK_FicheiroSSValorLOG"
            colvarPkFicheiroSSValorLOG.DataType = DbType.Int32
            ' Every numeric and date column in this table sets MaxLength to 0. Only the AnsiString
            ' columns give a length, either 255 or 50.
            colvarPkFicheiroSSValorLOG.MaxLength = 0
            ' The database generates the key, so Insert never assigns it. Update must be given the
            ' key of an existing row.
            colvarPkFicheiroSSValorLOG.AutoIncrement = True
            colvarPkFicheiroSSValorLOG.IsNullable = False
            ' This is the only non-nullable column. Every other column may hold NULL, which the
            ' numeric and date properties report as 0 or 1900-01-01.
            colvarPkFicheiroSSValorLOG.IsPrimaryKey = True
            ' The key column is left IsReadOnly False, even though the database generates it. That
            ' is what lets the Pk_FicheiroSSValorLOG setter assign it, and Update relies on this
            ' to name the row it overwrites.
            colvarPkFicheiroSSValorLOG.IsForeignKey = False
            colvarPkFicheiroSSValorLOG.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarPkFicheiroSSValorLOG)
            
            Dim colvarTipoLog As New TableSchema.TableColumn(schemaTable)
            colvarTipoLog.ColumnName = "TipoLog"
            ' AnsiString is a non-Unicode string type; TipoLog holds at most 255 characters.
            colvarTipoLog.DataType = DbType.AnsiString
            colvarTipoLog.MaxLength = 255
            colvarTipoLog.AutoIncrement = False
            ' Because TipoLog is nullable, a log row can be saved without a type. Insert passes
            ' its varTipoLog argument straight to the setter, Nothing included.
            colvarTipoLog.IsNullable = True
            colvarTipoLog.IsPrimaryKey = False
            colvarTipoLog.IsForeignKey = False
            colvarTipoLog.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarTipoLog)
            
            ' FK_Escola and the other FK_ columns are declared with IsForeignKey False. The schema
            ' therefore records no relation for them, and they are handled as plain Int32 values.
            Dim colvarFkEscola As New TableSchema.TableColumn(schemaTable)
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            ' This IsNullable True is what allows Fk_EscolaHasValue = False to store NULL. Each
            ' FK_ column below repeats the same pair of flags.
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarFkEscola)
            
            ' Ano and Mes are plain Int32 columns, and nothing in this class checks their range. A
            ' month of 13 or a negative year is accepted by the setters and by Insert, and is
            ' saved as given.
            Dim colvarAno As New TableSchema.TableColumn(schemaTable)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarAno)
            
            Dim colvarMes As New TableSchema.TableColumn(schemaTable)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarMes)
            
            Dim colvarFkFicheiroSS As New TableSchema.TableColumn(schemaTable)
            ' FK_FicheiroSS and FK_FicheiroSSValores are two separate Int32 columns at indexes 5
            ' and 6. Nothing in this class checks that they are consistent with each other.
            colvarFkFicheiroSS.ColumnName = "FK_FicheiroSS"
            colvarFkFicheiroSS.DataType = DbType.Int32
            colvarFkFicheiroSS.MaxLength = 0
            colvarFkFicheiroSS.AutoIncrement = False
            colvarFkFicheiroSS.IsNullable = True
            colvarFkFicheiroSS.IsPrimaryKey = False
            colvarFkFicheiroSS.IsForeignKey = False
            colvarFkFicheiroSS.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarFkFicheiroSS)
            
            Dim colvarFkFicheiroSSValores As New TableSchema.TableColumn(schemaTable)
            colvarFkFicheiroSSValores.ColumnName = "FK_FicheiroSSValores"
            colvarFkFicheiroSSValores.DataType = DbType.Int32
            colvarFkFicheiroSSValores.MaxLength = 0
            colvarFkFicheiroSSValores.AutoIncrement = False
            colvarFkFicheiroSSValores.IsNullable = True
            colvarFkFicheiroSSValores.IsPrimaryKey = False
            colvarFkFicheiroSSValores.IsForeignKey = False
            colvarFkFicheiroSSValores.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarFkFicheiroSSValores)
            
            Dim colvarFkPessoal As New TableSchema.TableColumn(schemaTable)
            ' FK_Pessoal sits at index 7. Fk_PessoalColumn returns it, and Columns.Fk_Pessoal is
            ' the key that the property uses.
            colvarFkPessoal.ColumnName = "FK_Pessoal"
            colvarFkPessoal.DataType = DbType.Int32
            colvarFkPessoal.MaxLength = 0
            colvarFkPessoal.AutoIncrement = False
            colvarFkPessoal.IsNullable = True
            colvarFkPessoal.IsPrimaryKey = False
            colvarFkPessoal.IsForeignKey = False
            colvarFkPessoal.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarFkPessoal)
            
            Dim colvarNomeBeneficiario As New TableSchema.TableColumn(schemaTable)
            colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
            ' AnsiString maps to a non-Unicode string type. Characters that the database code page
            ' cannot represent may not survive being saved and read back.
            colvarNomeBeneficiario.DataType = DbType.AnsiString
            ' Up to 255 characters, the same limit as TipoLog, Utilizador and the Created/Modified
            ' By columns.
            colvarNomeBeneficiario.MaxLength = 255
            colvarNomeBeneficiario.AutoIncrement = False
            colvarNomeBeneficiario.IsNullable = True
            colvarNomeBeneficiario.IsPrimaryKey = False
            colvarNomeBeneficiario.IsForeignKey = False
            colvarNomeBeneficiario.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarNomeBeneficiario)
            
            ' NumeroSS is text of up to 50 characters, whereas NumeroProcesso below is Int32.
            Dim colvarNumeroSS As New TableSchema.TableColumn(schemaTable)
            colvarNumeroSS.ColumnName = "NumeroSS"
            colvarNumeroSS.DataType = DbType.AnsiString
            ' A width of 50 is shared with MesReferencia, Natureza and Sinal and with their three
            ' Inicial counterparts. Only TipoLog, NomeBeneficiario, Utilizador and the two By
            ' columns are wider, at 255.
            colvarNumeroSS.MaxLength = 50
            colvarNumeroSS.AutoIncrement = False
            colvarNumeroSS.IsNullable = True
            colvarNumeroSS.IsPrimaryKey = False
            colvarNumeroSS.IsForeignKey = False
            colvarNumeroSS.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarNumeroSS)
            
            Dim colvarNumeroProcesso As New TableSchema.TableColumn(schemaTable)
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            ' Because NumeroProcesso is Int32, a process number written with leading zeros, such
            ' as 0042, is stored and read back as 42. NumeroSS keeps such text exactly as given.
            colvarNumeroProcesso.DataType = DbType.Int32
            colvarNumeroProcesso.MaxLength = 0
            colvarNumeroProcesso.AutoIncrement = False
            colvarNumeroProcesso.IsNullable = True
            colvarNumeroProcesso.IsPrimaryKey = False
            colvarNumeroProcesso.IsForeignKey = False
            colvarNumeroProcesso.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarNumeroProcesso)
            
            ' From here to index 18 come the ...Inicial columns. Each one pairs with a column of
            ' the same name without the suffix, at indexes 19 to 26.
            Dim colvarMesReferenciaInicial As New TableSchema.TableColumn(schemaTable)
            ' The reference month is stored as text, not as a date or a number. Nothing here
            ' relates it to the Int32 Ano and Mes columns, so the two may disagree.
            colvarMesReferenciaInicial.ColumnName = "MesReferenciaInicial"
            colvarMesReferenciaInicial.DataType = DbType.AnsiString
            colvarMesReferenciaInicial.MaxLength = 50
            colvarMesReferenciaInicial.AutoIncrement = False
            colvarMesReferenciaInicial.IsNullable = True
            colvarMesReferenciaInicial.IsPrimaryKey = False
            colvarMesReferenciaInicial.IsForeignKey = False
            colvarMesReferenciaInicial.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarMesReferenciaInicial)
            
            Dim colvarNaturezaInicial As New TableSchema.TableColumn(schemaTable)
            colvarNaturezaInicial.ColumnName = "NaturezaInicial"
            colvarNaturezaInicial.DataType = DbType.AnsiString
            colvarNaturezaInicial.MaxLength = 50
            colvarNaturezaInicial.AutoIncrement = False
            colvarNaturezaInicial.IsNullable = True
            colvarNaturezaInicial.IsPrimaryKey = False
            colvarNaturezaInicial.IsForeignKey = False
            colvarNaturezaInicial.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarNaturezaInicial)
            
            Dim colvarSinalInicial As New TableSchema.TableColumn(schemaTable)
            ' Sinal and SinalInicial are 50-character strings. Nothing in this class applies them
            ' to the amount columns or validates what they contain.
            colvarSinalInicial.ColumnName = "SinalInicial"
            colvarSinalInicial.DataType = DbType.AnsiString
            colvarSinalInicial.MaxLength = 50
            colvarSinalInicial.AutoIncrement = False
            colvarSinalInicial.IsNullable = True
            colvarSinalInicial.IsPrimaryKey = False
            colvarSinalInicial.IsForeignKey = False
            colvarSinalInicial.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarSinalInicial)
            
            ' NumeroDiasInicial is a Double, so a fractional day count such as 15.5 can be stored.
            Dim colvarNumeroDiasInicial As New TableSchema.TableColumn(schemaTable)
            colvarNumeroDiasInicial.ColumnName = "NumeroDiasInicial"
            ' Double is binary floating point, so a value such as 0.1 is held approximately. Sums
            ' of the Double properties can differ from decimal arithmetic in their last digits.
            colvarNumeroDiasInicial.DataType = DbType.Double
            colvarNumeroDiasInicial.MaxLength = 0
            colvarNumeroDiasInicial.AutoIncrement = False
            colvarNumeroDiasInicial.IsNullable = True
            colvarNumeroDiasInicial.IsPrimaryKey = False
            colvarNumeroDiasInicial.IsForeignKey = False
            colvarNumeroDiasInicial.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarNumeroDiasInicial)
            
            ' Amounts and rates are all Double. The 111, 242 and 123 in the names are used as they
            ' stand.
            Dim colvarRemuneracao111ValorInicial As New TableSchema.TableColumn(schemaTable)
            colvarRemuneracao111ValorInicial.ColumnName = "Remuneracao111ValorInicial"
            colvarRemuneracao111ValorInicial.DataType = DbType.Double
            colvarRemuneracao111ValorInicial.MaxLength = 0
            colvarRemuneracao111ValorInicial.AutoIncrement = False
            colvarRemuneracao111ValorInicial.IsNullable = True
            colvarRemuneracao111ValorInicial.IsPrimaryKey = False
            colvarRemuneracao111ValorInicial.IsForeignKey = False
            colvarRemuneracao111ValorInicial.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarRemuneracao111ValorInicial)
            
            Dim colvarRemuneracao242ValorInicial As New TableSchema.TableColumn(schemaTable)
            colvarRemuneracao242ValorInicial.ColumnName = "Remuneracao242ValorInicial"
            colvarRemuneracao242ValorInicial.DataType = DbType.Double
            colvarRemuneracao242ValorInicial.MaxLength = 0
            colvarRemuneracao242ValorInicial.AutoIncrement = False
            colvarRemuneracao242ValorInicial.IsNullable = True
            colvarRemuneracao242ValorInicial.IsPrimaryKey = False
            colvarRemuneracao242ValorInicial.IsForeignKey = False
            colvarRemuneracao242ValorInicial.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarRemuneracao242ValorInicial)
            
            ' RemuneracaoInicial has a column of its own. Nothing in this class computes it from
            ' the 111, 242 or 123 amounts, so any relation between them is up to the callers.
            Dim colvarRemuneracaoInicial As New TableSchema.TableColumn(schemaTable)
            colvarRemuneracaoInicial.ColumnName = "RemuneracaoInicial"
            colvarRemuneracaoInicial.DataType = DbType.Double
            colvarRemuneracaoInicial.MaxLength = 0
            colvarRemuneracaoInicial.AutoIncrement = False
            colvarRemuneracaoInicial.IsNullable = True
            colvarRemuneracaoInicial.IsPrimaryKey = False
            colvarRemuneracaoInicial.IsForeignKey = False
            colvarRemuneracaoInicial.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarRemuneracaoInicial)
            
            Dim colvarTaxaFuncionarioInicial As New TableSchema.TableColumn(schemaTable)
            ' The rate is stored as a Double with no range check. A negative value, or one above
            ' 100, is saved as given, and the schema does not say whether it is a fraction or a
            ' percentage.
            colvarTaxaFuncionarioInicial.ColumnName = "TaxaFuncionarioInicial"
            colvarTaxaFuncionarioInicial.DataType = DbType.Double
            colvarTaxaFuncionarioInicial.MaxLength = 0
            colvarTaxaFuncionarioInicial.AutoIncrement = False
            colvarTaxaFuncionarioInicial.IsNullable = True
            colvarTaxaFuncionarioInicial.IsPrimaryKey = False
            colvarTaxaFuncionarioInicial.IsForeignKey = False
            colvarTaxaFuncionarioInicial.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarTaxaFuncionarioInicial)
            
            Dim colvarMesReferencia As New TableSchema.TableColumn(schemaTable)
            ' This is the first of the current-value block. It is the counterpart of
            ' MesReferenciaInicial and has the same AnsiString type and 50-character width.
            colvarMesReferencia.ColumnName = "MesReferencia"
            colvarMesReferencia.DataType = DbType.AnsiString
            colvarMesReferencia.MaxLength = 50
            colvarMesReferencia.AutoIncrement = False
            colvarMesReferencia.IsNullable = True
            colvarMesReferencia.IsPrimaryKey = False
            colvarMesReferencia.IsForeignKey = False
            colvarMesReferencia.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarMesReferencia)
            
            Dim colvarNatureza As New TableSchema.TableColumn(schemaTable)
            colvarNatureza.ColumnName = "Natureza"
            colvarNatureza.DataType = DbType.AnsiString
            colvarNatureza.MaxLength = 50
            colvarNatureza.AutoIncrement = False
            colvarNatureza.IsNullable = True
            colvarNatureza.IsPrimaryKey = False
            colvarNatureza.IsForeignKey = False
            colvarNatureza.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarNatureza)
            
            Dim colvarSinal As New TableSchema.TableColumn(schemaTable)
            colvarSinal.ColumnName = "Sinal"
            colvarSinal.DataType = DbType.AnsiString
            colvarSinal.MaxLength = 50
            colvarSinal.AutoIncrement = False
            colvarSinal.IsNullable = True
            colvarSinal.IsPrimaryKey = False
            colvarSinal.IsForeignKey = False
            colvarSinal.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarSinal)
            
            Dim colvarNumeroDias As New TableSchema.TableColumn(schemaTable)
            colvarNumeroDias.ColumnName = "NumeroDias"
            ' NumeroDias uses the same Double type as NumeroDiasInicial, so the difference between
            ' the two can be taken without conversion. For example, 22 minus 15.5 gives 6.5.
            colvarNumeroDias.DataType = DbType.Double
            colvarNumeroDias.MaxLength = 0
            colvarNumeroDias.AutoIncrement = False
            colvarNumeroDias.IsNullable = True
            colvarNumeroDias.IsPrimaryKey = False
            colvarNumeroDias.IsForeignKey = False
            colvarNumeroDias.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarNumeroDias)
            
            Dim colvarRemuneracao111Valor As New TableSchema.TableColumn(schemaTable)
            colvarRemuneracao111Valor.ColumnName = "Remuneracao111Valor"
            colvarRemuneracao111Valor.DataType = DbType.Double
            colvarRemuneracao111Valor.MaxLength = 0
            colvarRemuneracao111Valor.AutoIncrement = False
            colvarRemuneracao111Valor.IsNullable = True
            colvarRemuneracao111Valor.IsPrimaryKey = False
            colvarRemuneracao111Valor.IsForeignKey = False
            colvarRemuneracao111Valor.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarRemuneracao111Valor)
            
            Dim colvarRemuneracao242Valor As New TableSchema.TableColumn(schemaTable)
            colvarRemuneracao242Valor.ColumnName = "Remuneracao242Valor"
            colvarRemuneracao242Valor.DataType = DbType.Double
            colvarRemuneracao242Valor.MaxLength = 0
            colvarRemuneracao242Valor.AutoIncrement = False
            colvarRemuneracao242Valor.IsNullable = True
            colvarRemuneracao242Valor.IsPrimaryKey = False
            colvarRemuneracao242Valor.IsForeignKey = False
            colvarRemuneracao242Valor.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarRemuneracao242Valor)
            
            Dim colvarRemuneracao As New TableSchema.TableColumn(schemaTable)
            ' Like RemuneracaoInicial, the current Remuneracao is stored directly and not derived
            ' from the 111, 242 and 123 current values.
            colvarRemuneracao.ColumnName = "Remuneracao"
            colvarRemuneracao.DataType = DbType.Double
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = False
            colvarRemuneracao.IsNullable = True
            colvarRemuneracao.IsPrimaryKey = False
            colvarRemuneracao.IsForeignKey = False
            colvarRemuneracao.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarRemuneracao)
            
            Dim colvarTaxaFuncionario As New TableSchema.TableColumn(schemaTable)
            colvarTaxaFuncionario.ColumnName = "TaxaFuncionario"
            ' TaxaFuncionario mirrors TaxaFuncionarioInicial. It has the same Double type, accepts
            ' any value and has no range check.
            colvarTaxaFuncionario.DataType = DbType.Double
            colvarTaxaFuncionario.MaxLength = 0
            colvarTaxaFuncionario.AutoIncrement = False
            colvarTaxaFuncionario.IsNullable = True
            colvarTaxaFuncionario.IsPrimaryKey = False
            colvarTaxaFuncionario.IsForeignKey = False
            colvarTaxaFuncionario.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarTaxaFuncionario)
            
            ' Utilizador is a separate column from CreatedBy and ModifiedBy. Insert and Update
            ' copy it from their arguments and never derive it from the saving user.
            Dim colvarUtilizador As New TableSchema.TableColumn(schemaTable)
            colvarUtilizador.ColumnName = "Utilizador"
            colvarUtilizador.DataType = DbType.AnsiString
            colvarUtilizador.MaxLength = 255
            colvarUtilizador.AutoIncrement = False
            colvarUtilizador.IsNullable = True
            colvarUtilizador.IsPrimaryKey = False
            colvarUtilizador.IsForeignKey = False
            colvarUtilizador.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarUtilizador)
            
            ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy sit at indexes 28 to 31.
            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' This DateTime column records no time zone. The value goes to the record through the
            ' CreatedOn setter, which Insert and Update call with their varCreatedOn argument.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            ' CreatedBy is an ordinary nullable AnsiString column in this schema, and nothing in
            ' this class reads it back for any decision.
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            ' ModifiedOn takes the same DateTime type and nullability as CreatedOn, so its getter
            ' and HasValue property follow the same 1900-01-01 rules.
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
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarModifiedBy)
            
            ' The two Remuneracao123 columns come after the audit columns, at indexes 32 and 33,
            ' not next to the other amounts. The Insert and Update parameter lists follow the same
            ' order.
            Dim colvarRemuneracao123ValorInicial As New TableSchema.TableColumn(schemaTable)
            colvarRemuneracao123ValorInicial.ColumnName = "Remuneracao123ValorInicial"
            colvarRemuneracao123ValorInicial.DataType = DbType.Double
            colvarRemuneracao123ValorInicial.MaxLength = 0
            colvarRemuneracao123ValorInicial.AutoIncrement = False
            colvarRemuneracao123ValorInicial.IsNullable = True
            colvarRemuneracao123ValorInicial.IsPrimaryKey = False
            colvarRemuneracao123ValorInicial.IsForeignKey = False
            colvarRemuneracao123ValorInicial.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarRemuneracao123ValorInicial)
            
            Dim colvarRemuneracao123Valor As New TableSchema.TableColumn(schemaTable)
            ' Index 33 is the last column added. Schema.Columns therefore holds 34 entries,
            ' counted 0 to 33.
            colvarRemuneracao123Valor.ColumnName = "Remuneracao123Valor"
            colvarRemuneracao123Valor.DataType = DbType.Double
            colvarRemuneracao123Valor.MaxLength = 0
            colvarRemuneracao123Valor.AutoIncrement = False
            colvarRemuneracao123Valor.IsNullable = True
            colvarRemuneracao123Valor.IsPrimaryKey = False
            colvarRemuneracao123Valor.IsForeignKey = False
            colvarRemuneracao123Valor.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarRemuneracao123Valor)
            
            ' BaseSchema is assigned before the provider registration, so Schema returns this
            ' table from this point on.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroSSValoresLOG",schemaTable)
        End If

    End Sub

    ''' <summary>
    ''' Each call returns a new Query over this table. It goes through Schema, so it builds the
    ''' schema first if no instance has done so yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' The query starts from Schema, so its column names come from the ColumnName values set in
        ' GetTableSchema, such as FK_Escola, and not from the property spellings.
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"
          
        ''' <summary>
        ''' XmlAttribute names use the property spelling (Pk_, Fk_), not the database spelling (PK_,
        ''' FK_). Renaming either one changes the serialized form.
        ''' </summary>
        <XmlAttribute("Pk_FicheiroSSValorLOG")> _
        Public Property Pk_FicheiroSSValorLOG As Integer
            Get
                ' The key column is not nullable, so it is read as a plain Integer with no
                ' HasValue companion.
                Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroSSValorLOG)
            End Get
            Set(ByVal value As Integer)
                ' Update assigns this key before it sets IsNew to False. The value therefore picks
                ' which existing row the later Save overwrites.
                SetColumnValue(Columns.Pk_FicheiroSSValorLOG, value)
            End Set
        End Property
          
        <XmlAttribute("TipoLog")> _
        Public Property TipoLog As String
            Get
                ' The stored string is returned as it is, with no trimming and no fallback for
                ' NULL.
                Return GetColumnValue(Of String)(Columns.TipoLog)
            End Get
            Set(ByVal value As String)
                ' There is no length check in this setter. A value longer than the schema's 255
                ' characters is passed on to the save unchanged.
                SetColumnValue(Columns.TipoLog, value)
            End Set
        End Property
          
        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola As Integer
            Get
                ' A NULL FK_Escola reads as 0, so a missing school and school 0 look the same
                ' here. Use Fk_EscolaHasValue to tell them apart.
                Dim ret = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                If ret.HasValue Then
                    ' ret is an Integer?, and returning it from an Integer property converts the
                    ' present value. A stored 12 comes back as 12.
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                ' This setter always stores a number. The only way to write NULL is to set
                ' Fk_EscolaHasValue to False.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property
        ''' <summary>
        ''' The HasValue setter has three outcomes. False writes NULL. True on a NULL column writes
        ''' 0. True on a column that already holds a value, such as 7, leaves the 7 unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                ' This compares the nullable value with Nothing. A stored 0 gives True and a NULL
                ' gives False, which the Fk_Escola getter alone cannot tell apart.
                Return Not GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is Nothing
            End Get
            Set
                ' oVal is read before any write, so the True branch can tell a NULL column from
                ' one that already holds a number.
                Dim oVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Ano")> _
        Public Property Ano As Integer
            Get
                ' A NULL Ano reads as 0. Check AnoHasValue before treating the year as set.
                Dim ret = GetColumnValue(Of Integer?)(Columns.Ano)
                If ret.HasValue Then
                    ' The present year is returned unchanged. For example, a stored 2021 reads as
                    ' 2021.
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property AnoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Integer?)(Columns.Ano) Is Nothing
            End Get
            Set
                ' For example, when Ano holds 2021, AnoHasValue = True reads 2021 into oVal.
                ' Neither branch matches, so Ano stays 2021.
                Dim oVal As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
                If Not value Then
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    ' Setting AnoHasValue to True on a NULL year stores 0. Ano reads 0 before and
                    ' after, but AnoHasValue turns True and a save then writes 0 instead of NULL.
                    SetColumnValue(Columns.Ano, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Mes")> _
        Public Property Mes As Integer
            Get
                ' A NULL Mes reads as 0, which the getter returns the same way as a stored 0.
                Dim ret = GetColumnValue(Of Integer?)(Columns.Mes)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                ' The setter stores the Integer even when it is 0. After Mes = 0, MesHasValue
                ' reads True, so setting Mes can never bring back NULL.
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Integer?)(Columns.Mes) Is Nothing
            End Get
            Set
                Dim oVal As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                If Not value Then
                    ' After MesHasValue = False, the column holds NULL again, and the Mes getter
                    ' falls back to 0 through its Else branch.
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Fk_FicheiroSS")> _
        Public Property Fk_FicheiroSS As Integer
            Get
                ' A NULL FK_FicheiroSS reads as 0. Use Fk_FicheiroSSHasValue to distinguish it
                ' from a stored 0.
                Dim ret = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSS)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                ' This stores the given number, including negatives and 0. No lookup or existence
                ' check against another table happens here.
                SetColumnValue(Columns.Fk_FicheiroSS, value)
            End Set
        End Property
        ''' <summary>
        ''' Because the HasValue property is XmlIgnore, serialized XML carries only the
        ''' Fk_FicheiroSS attribute. A NULL there is written as 0, the same as a stored 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_FicheiroSSHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSS) Is Nothing
            End Get
            Set
                Dim oVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSS)
                If Not value Then
                    SetColumnValue(Columns.Fk_FicheiroSS, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.Fk_FicheiroSS, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Fk_FicheiroSSValores")> _
        Public Property Fk_FicheiroSSValores As Integer
            Get
                ' A NULL FK_FicheiroSSValores reads as 0, following the same rule as the other FK_
                ' columns.
                Dim ret = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSSValores)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                ' This stores any Integer as given, following the same rule as the other FK_
                ' setters.
                SetColumnValue(Columns.Fk_FicheiroSSValores, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_FicheiroSSValoresHasValue() As Boolean
            Get
                ' The result is True only when FK_FicheiroSSValores holds a number, 0 included.
                Return Not GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSSValores) Is Nothing
            End Get
            Set
                Dim oVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSSValores)
                If Not value Then
                    SetColumnValue(Columns.Fk_FicheiroSSValores, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.Fk_FicheiroSSValores, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal As Integer
            Get
                ' A NULL FK_Pessoal reads as 0. Check Fk_PessoalHasValue before using it as a
                ' person reference.
                Dim ret = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                ' Any Integer is accepted, negatives included, and no person is looked up here.
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_PessoalHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing
            End Get
            Set
                Dim oVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If Not value Then
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("NomeBeneficiario")> _
        Public Property NomeBeneficiario As String
            Get
                ' This returns whatever GetColumnValue gives for the column. Unlike the numeric
                ' getters, there is no fallback for NULL.
                Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
            End Get
            Set(ByVal value As String)
                ' No trimming or length check happens here. Up to 255 characters fits the schema
                ' column.
                SetColumnValue(Columns.NomeBeneficiario, value)
            End Set
        End Property
          
        <XmlAttribute("NumeroSS")> _
        Public Property NumeroSS As String
            Get
                Return GetColumnValue(Of String)(Columns.NumeroSS)
            End Get
            Set(ByVal value As String)
                ' NumeroSS is stored as text, so any characters and leading zeros are kept exactly
                ' as given, up to the schema's 50-character width.
                SetColumnValue(Columns.NumeroSS, value)
            End Set
        End Property
          
        <XmlAttribute("NumeroProcesso")> _
        Public Property NumeroProcesso As Integer
            Get
                ' A NULL NumeroProcesso reads as 0.
                Dim ret = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                ' Setting NumeroProcesso to 0 stores 0 and makes NumeroProcessoHasValue True. Only
                ' NumeroProcessoHasValue = False can store NULL.
                SetColumnValue(Columns.NumeroProcesso, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NumeroProcessoHasValue() As Boolean
            Get
                ' The result is True for any stored process number, including 0, and False only
                ' for NULL.
                Return Not GetColumnValue(Of Integer?)(Columns.NumeroProcesso) Is Nothing
            End Get
            Set
                Dim oVal As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
                If Not value Then
                    SetColumnValue(Columns.NumeroProcesso, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.NumeroProcesso, 0)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' String columns have no HasValue companion. Their getters return whatever GetColumnValue
        ''' gives for NULL, with no fallback.
        ''' </summary>
        <XmlAttribute("MesReferenciaInicial")> _
        Public Property MesReferenciaInicial As String
            Get
                Return GetColumnValue(Of String)(Columns.MesReferenciaInicial)
            End Get
            Set(ByVal value As String)
                ' The value is stored as given. Nothing checks it against MesReferencia or against
                ' the Ano and Mes columns.
                SetColumnValue(Columns.MesReferenciaInicial, value)
            End Set
        End Property
          
        <XmlAttribute("NaturezaInicial")> _
        Public Property NaturezaInicial As String
            Get
                ' This returns the stored text for the initial nature unchanged. Natureza holds
                ' the current value separately.
                Return GetColumnValue(Of String)(Columns.NaturezaInicial)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NaturezaInicial, value)
            End Set
        End Property
          
        <XmlAttribute("SinalInicial")> _
        Public Property SinalInicial As String
            Get
                ' This returns SinalInicial's stored text, with no fallback and no interpretation
                ' of it as a sign.
                Return GetColumnValue(Of String)(Columns.SinalInicial)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.SinalInicial, value)
            End Set
        End Property
          
        <XmlAttribute("NumeroDiasInicial")> _
        Public Property NumeroDiasInicial As Double
            Get
                ' A NULL day count reads as 0.0, so NumeroDiasInicialHasValue is the only way to
                ' tell "not recorded" from "zero days".
                Dim ret = GetColumnValue(Of Double?)(Columns.NumeroDiasInicial)
                If ret.HasValue Then
                    ' ret is a Double?, and the present value is returned unchanged. For example,
                    ' a stored 15.5 reads as 15.5.
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                ' Assigning 0 stores 0.0 and makes NumeroDiasInicialHasValue read True. There is
                ' no Double value that this setter turns into NULL.
                SetColumnValue(Columns.NumeroDiasInicial, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NumeroDiasInicialHasValue() As Boolean
            Get
                ' The result is True when the day count is present, including 0.0, and False only
                ' for NULL.
                Return Not GetColumnValue(Of Double?)(Columns.NumeroDiasInicial) Is Nothing
            End Get
            Set
                Dim oVal As Double? = GetColumnValue(Of Double?)(Columns.NumeroDiasInicial)
                If Not value Then
                    SetColumnValue(Columns.NumeroDiasInicial, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.NumeroDiasInicial, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Remuneracao111ValorInicial")> _
        Public Property Remuneracao111ValorInicial As Double
            Get
                ' Every Double getter from here on returns 0 for NULL. Summing these properties
                ' therefore treats missing amounts as zero.
                Dim ret = GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                ' Any Double is stored, including negatives, and nothing relates it to
                ' RemuneracaoInicial.
                SetColumnValue(Columns.Remuneracao111ValorInicial, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Remuneracao111ValorInicialHasValue() As Boolean
            Get
                ' Use this before summing Remuneracao111ValorInicial when a missing amount must
                ' not count as zero.
                Return Not GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial) Is Nothing
            End Get
            Set
                Dim oVal As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial)
                If Not value Then
                    SetColumnValue(Columns.Remuneracao111ValorInicial, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.Remuneracao111ValorInicial, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Remuneracao242ValorInicial")> _
        Public Property Remuneracao242ValorInicial As Double
            Get
                ' This reads the 242 initial amount as a Double?. A NULL takes the Else branch and
                ' returns 0.
                Dim ret = GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                ' The 242 initial amount is stored as given. The 111 and 123 amounts live in
                ' separate columns.
                SetColumnValue(Columns.Remuneracao242ValorInicial, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Remuneracao242ValorInicialHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial) Is Nothing
            End Get
            Set
                Dim oVal As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial)
                If Not value Then
                    SetColumnValue(Columns.Remuneracao242ValorInicial, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.Remuneracao242ValorInicial, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("RemuneracaoInicial")> _
        Public Property RemuneracaoInicial As Double
            Get
                ' RemuneracaoInicial is read on its own. No sum of the 111, 242 or 123 amounts
                ' takes part.
                Dim ret = GetColumnValue(Of Double?)(Columns.RemuneracaoInicial)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                ' Stores RemuneracaoInicial exactly as given. Nothing recomputes it when the
                ' component amounts change.
                SetColumnValue(Columns.RemuneracaoInicial, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property RemuneracaoInicialHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.RemuneracaoInicial) Is Nothing
            End Get
            Set
                Dim oVal As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoInicial)
                If Not value Then
                    SetColumnValue(Columns.RemuneracaoInicial, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.RemuneracaoInicial, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("TaxaFuncionarioInicial")> _
        Public Property TaxaFuncionarioInicial As Double
            Get
                ' A NULL rate reads as 0, the same as a stored zero rate.
                Dim ret = GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                ' No range check happens, so any Double rate, negative ones included, is kept.
                SetColumnValue(Columns.TaxaFuncionarioInicial, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TaxaFuncionarioInicialHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial) Is Nothing
            End Get
            Set
                Dim oVal As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial)
                If Not value Then
                    SetColumnValue(Columns.TaxaFuncionarioInicial, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.TaxaFuncionarioInicial, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("MesReferencia")> _
        Public Property MesReferencia As String
            Get
                ' This returns MesReferencia's stored text. It is a 50-character string, not a
                ' parsed month.
                Return GetColumnValue(Of String)(Columns.MesReferencia)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.MesReferencia, value)
            End Set
        End Property
          
        <XmlAttribute("Natureza")> _
        Public Property Natureza As String
            Get
                ' This returns the current Natureza text unchanged, independent of
                ' NaturezaInicial.
                Return GetColumnValue(Of String)(Columns.Natureza)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Natureza, value)
            End Set
        End Property
          
        <XmlAttribute("Sinal")> _
        Public Property Sinal As String
            Get
                ' This returns the current Sinal text unchanged, independent of SinalInicial.
                Return GetColumnValue(Of String)(Columns.Sinal)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Sinal, value)
            End Set
        End Property
          
        <XmlAttribute("NumeroDias")> _
        Public Property NumeroDias As Double
            Get
                ' NumeroDias pairs with NumeroDiasInicial and follows the same NULL-to-0 rule.
                Dim ret = GetColumnValue(Of Double?)(Columns.NumeroDias)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                ' Any Double day count is stored, including fractions such as 0.5. The getter
                ' reads back exactly the value assigned.
                SetColumnValue(Columns.NumeroDias, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NumeroDiasHasValue() As Boolean
            Get
                ' The result is True when NumeroDias holds a number, 0.0 included.
                Return Not GetColumnValue(Of Double?)(Columns.NumeroDias) Is Nothing
            End Get
            Set
                Dim oVal As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
                If Not value Then
                    SetColumnValue(Columns.NumeroDias, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.NumeroDias, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Remuneracao111Valor")> _
        Public Property Remuneracao111Valor As Double
            Get
                ' This reads the current 111 amount. It returns 0 for NULL, so a missing amount
                ' adds nothing to a sum.
                Dim ret = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                ' Assigning 0 stores 0.0, and Remuneracao111ValorHasValue then reads True.
                SetColumnValue(Columns.Remuneracao111Valor, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Remuneracao111ValorHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Remuneracao111Valor) Is Nothing
            End Get
            Set
                Dim oVal As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor)
                If Not value Then
                    SetColumnValue(Columns.Remuneracao111Valor, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.Remuneracao111Valor, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Remuneracao242Valor")> _
        Public Property Remuneracao242Valor As Double
            Get
                ' This reads the current 242 amount as a Double?, with the same NULL-to-0
                ' fallback.
                Dim ret = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                ' The current 242 amount is stored exactly as given.
                SetColumnValue(Columns.Remuneracao242Valor, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Remuneracao242ValorHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Remuneracao242Valor) Is Nothing
            End Get
            Set
                Dim oVal As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor)
                If Not value Then
                    SetColumnValue(Columns.Remuneracao242Valor, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.Remuneracao242Valor, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Remuneracao")> _
        Public Property Remuneracao As Double
            Get
                ' Remuneracao is read directly from its column. It is not computed from the 111,
                ' 242 or 123 values.
                Dim ret = GetColumnValue(Of Double?)(Columns.Remuneracao)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                ' This stores the current Remuneracao as given. Keeping it consistent with the
                ' component amounts is left to callers.
                SetColumnValue(Columns.Remuneracao, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property RemuneracaoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Remuneracao) Is Nothing
            End Get
            Set
                Dim oVal As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
                If Not value Then
                    SetColumnValue(Columns.Remuneracao, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.Remuneracao, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("TaxaFuncionario")> _
        Public Property TaxaFuncionario As Double
            Get
                ' A NULL TaxaFuncionario reads as 0.
                Dim ret = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                ' Any Double rate is stored, with no range check.
                SetColumnValue(Columns.TaxaFuncionario, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TaxaFuncionarioHasValue() As Boolean
            Get
                ' The result is True for any stored rate, including 0.0.
                Return Not GetColumnValue(Of Double?)(Columns.TaxaFuncionario) Is Nothing
            End Get
            Set
                Dim oVal As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
                If Not value Then
                    SetColumnValue(Columns.TaxaFuncionario, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.TaxaFuncionario, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Utilizador")> _
        Public Property Utilizador As String
            Get
                ' This returns the stored Utilizador text as is. It is not read from the current
                ' user.
                Return GetColumnValue(Of String)(Columns.Utilizador)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Utilizador, value)
            End Set
        End Property
          
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
                ' A NULL CreatedOn reads as 1 January 1900, not DateTime.MinValue. Callers
                ' comparing against MinValue will not detect a missing date.
                Dim ret = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If ret.HasValue Then
                    Return ret
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                ' The setter stores any DateTime as given. After CreatedOn is set to 1900-01-01,
                ' the getter reads the same as for NULL, and only CreatedOnHasValue tells the two
                ' apart.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                ' The result is True when a creation date is stored, including 1900-01-01, and
                ' False only for NULL.
                Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
            End Get
            Set
                ' oVal is a DateTime?, so HasValue separates NULL from the 1900-01-01 fallback
                ' that the getter would otherwise show.
                Dim oVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    ' Setting CreatedOnHasValue to True on a NULL column stores the same
                    ' 1900-01-01 that the getter already returned. CreatedOn therefore reads the
                    ' same before and after; only HasValue and the stored column change.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
          
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                ' This returns CreatedBy's stored text unchanged, with no fallback for NULL.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
          
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
                Dim ret = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If ret.HasValue Then
                    Return ret
                Else
                    ' A NULL ModifiedOn reads as 1900-01-01, the same fallback used for CreatedOn.
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Any DateTime is stored as given. As with CreatedOn, storing 1900-01-01 makes the
                ' getter look the same as for NULL.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                ' The result is True when ModifiedOn holds any date, False only for NULL.
                Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
            End Get
            Set
                Dim oVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    ' As with CreatedOn, True on a NULL column stores the getter's own fallback
                    ' date.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
          
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                ' This returns ModifiedBy's stored text unchanged, with no fallback for NULL.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
          
        <XmlAttribute("Remuneracao123ValorInicial")> _
        Public Property Remuneracao123ValorInicial As Double
            Get
                ' A NULL Remuneracao123ValorInicial reads as 0.
                Dim ret = GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                ' The 123 initial amount is stored as given. Its column is at index 32, after the
                ' audit columns.
                SetColumnValue(Columns.Remuneracao123ValorInicial, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Remuneracao123ValorInicialHasValue() As Boolean
            Get
                ' The result is True when the 123 initial amount is present, including 0.0.
                Return Not GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial) Is Nothing
            End Get
            Set
                Dim oVal As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial)
                If Not value Then
                    SetColumnValue(Columns.Remuneracao123ValorInicial, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.Remuneracao123ValorInicial, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Remuneracao123Valor")> _
        Public Property Remuneracao123Valor As Double
            Get
                ' A NULL Remuneracao123Valor reads as 0.
                Dim ret = GetColumnValue(Of Double?)(Columns.Remuneracao123Valor)
                If ret.HasValue Then
                    Return ret
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                ' The current 123 amount is stored as given, in the last schema column, index 33.
                SetColumnValue(Columns.Remuneracao123Valor, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Remuneracao123ValorHasValue() As Boolean
            Get
                ' The result is True when the current 123 amount is present, including 0.0.
                Return Not GetColumnValue(Of Double?)(Columns.Remuneracao123Valor) Is Nothing
            End Get
            Set
                Dim oVal As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123Valor)
                If Not value Then
                    SetColumnValue(Columns.Remuneracao123Valor, Nothing)
                ElseIf value And Not oVal.HasValue Then
                    SetColumnValue(Columns.Remuneracao123Valor, 0)
                End If
            End Set
        End Property

#End Region


#Region "ar functions"
    ''' <summary>
    ''' Every Integer, Double and DateTime argument goes through a non-nullable setter, so no
    ''' nullable numeric or date column is left NULL. Passing 0 stores 0, not NULL. The key is not
    ''' set because the database generates it. CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are
    ''' stored exactly as passed.
    ''' </summary>
    Public Shared Sub Insert(ByVal varTipoLog As String,varFk_Escola As Integer,varAno As Integer,varMes As Integer,varFk_FicheiroSS As Integer,varFk_FicheiroSSValores As Integer,varFk_Pessoal As Integer,varNomeBeneficiario As String,varNumeroSS As String,varNumeroProcesso As Integer,varMesReferenciaInicial As String,varNaturezaInicial As String,varSinalInicial As String,varNumeroDiasInicial As Double,varRemuneracao111ValorInicial As Double,varRemuneracao242ValorInicial As Double,varRemuneracaoInicial As Double,varTaxaFuncionarioInicial As Double,varMesReferencia As String,varNatureza As String,varSinal As String,varNumeroDias As Double,varRemuneracao111Valor As Double,varRemuneracao242Valor As Double,varRemuneracao As Double,varTaxaFuncionario As Double,varUtilizador As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varRemuneracao123ValorInicial As Double,varRemuneracao123Valor As Double)
        ' New() calls MarkNew, so the Save below inserts a row.
        Dim item As New FicheiroSSValoresLOG()
        
        ' The assignments follow the GetTableSchema column order from index 1 to 33 and skip only
        ' the key at index 0.
        item.TipoLog = varTipoLog
        
        ' A varFk_Escola of 0 cannot mean "no school" here. The row reads back with Fk_Escola 0
        ' and Fk_EscolaHasValue True.
        item.Fk_Escola = varFk_Escola
        
        item.Ano = varAno
        
        item.Mes = varMes
        
        item.Fk_FicheiroSS = varFk_FicheiroSS
        
        item.Fk_FicheiroSSValores = varFk_FicheiroSSValores
        
        item.Fk_Pessoal = varFk_Pessoal
        
        ' String arguments go through as they are. Passing Nothing for a text column, such as
        ' varNomeBeneficiario, leaves it without a value, which the numeric and date columns
        ' cannot do through this method.
        item.NomeBeneficiario = varNomeBeneficiario
        
        item.NumeroSS = varNumeroSS
        
        item.NumeroProcesso = varNumeroProcesso
        
        item.MesReferenciaInicial = varMesReferenciaInicial
        
        item.NaturezaInicial = varNaturezaInicial
        
        item.SinalInicial = varSinalInicial
        
        ' Double arguments keep fractions. For example, a varNumeroDiasInicial of 15.5 reads back
        ' as 15.5.
        item.NumeroDiasInicial = varNumeroDiasInicial
        
        item.Remuneracao111ValorInicial = varRemuneracao111ValorInicial
        
        item.Remuneracao242ValorInicial = varRemuneracao242ValorInicial
        
        item.RemuneracaoInicial = varRemuneracaoInicial
        
        item.TaxaFuncionarioInicial = varTaxaFuncionarioInicial
        
        item.MesReferencia = varMesReferencia
        
        item.Natureza = varNatureza
        
        item.Sinal = varSinal
        
        item.NumeroDias = varNumeroDias
        
        item.Remuneracao111Valor = varRemuneracao111Valor
        
        item.Remuneracao242Valor = varRemuneracao242Valor
        
        item.Remuneracao = varRemuneracao
        
        item.TaxaFuncionario = varTaxaFuncionario
        
        item.Utilizador = varUtilizador
        
        ' varCreatedOn is a non-nullable DateTime, so every call must supply some date. The
        ' getter's own fallback value, 1900-01-01, is one such date.
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.Remuneracao123ValorInicial = varRemuneracao123ValorInicial
        
        ' The Remuneracao123 pair is assigned last, matching its position after the audit columns.
        item.Remuneracao123Valor = varRemuneracao123Valor
        
        ' Under an ASP.NET request, the name passed to Save comes from the request's user.
        ' Otherwise it comes from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' Only the identity's name string is passed to Save. Neither the user object nor the
            ' principal is kept on the record.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Outside an ASP.NET request, for example in a console or service process,
            ' Thread.CurrentPrincipal supplies the name instead.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If            
    End Sub
    
    ''' <summary>
    ''' The row is not loaded first. Every column is overwritten with the arguments, so a field that
    ''' should not change must be passed with its current value. Passing 0 or 1900-01-01 stores that
    ''' value, not NULL.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FicheiroSSValorLOG As Integer,varTipoLog As String,varFk_Escola As Integer,varAno As Integer,varMes As Integer,varFk_FicheiroSS As Integer,varFk_FicheiroSSValores As Integer,varFk_Pessoal As Integer,varNomeBeneficiario As String,varNumeroSS As String,varNumeroProcesso As Integer,varMesReferenciaInicial As String,varNaturezaInicial As String,varSinalInicial As String,varNumeroDiasInicial As Double,varRemuneracao111ValorInicial As Double,varRemuneracao242ValorInicial As Double,varRemuneracaoInicial As Double,varTaxaFuncionarioInicial As Double,varMesReferencia As String,varNatureza As String,varSinal As String,varNumeroDias As Double,varRemuneracao111Valor As Double,varRemuneracao242Valor As Double,varRemuneracao As Double,varTaxaFuncionario As Double,varUtilizador As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varRemuneracao123ValorInicial As Double,varRemuneracao123Valor As Double)
        ' New() marks this instance new, which the IsNew assignment below must reverse.
        Dim item As New FicheiroSSValoresLOG()
        
            ' This key selects the row to overwrite. It must be the key of an existing row.
            item.Pk_FicheiroSSValorLOG = varPk_FicheiroSSValorLOG
        
            ' Every column from TipoLog to Remuneracao123Valor is set through its public setter in
            ' schema order. No setter reads the row's stored value first.
            item.TipoLog = varTipoLog
        
            ' A varFk_Escola of 0 replaces any school the row held with 0, not with NULL.
            item.Fk_Escola = varFk_Escola
        
            item.Ano = varAno
        
            item.Mes = varMes
        
            item.Fk_FicheiroSS = varFk_FicheiroSS
        
            item.Fk_FicheiroSSValores = varFk_FicheiroSSValores
        
            item.Fk_Pessoal = varFk_Pessoal
        
            item.NomeBeneficiario = varNomeBeneficiario
        
            item.NumeroSS = varNumeroSS
        
            item.NumeroProcesso = varNumeroProcesso
        
            item.MesReferenciaInicial = varMesReferenciaInicial
        
            item.NaturezaInicial = varNaturezaInicial
        
            item.SinalInicial = varSinalInicial
        
            item.NumeroDiasInicial = varNumeroDiasInicial
        
            item.Remuneracao111ValorInicial = varRemuneracao111ValorInicial
        
            item.Remuneracao242ValorInicial = varRemuneracao242ValorInicial
        
            item.RemuneracaoInicial = varRemuneracaoInicial
        
            item.TaxaFuncionarioInicial = varTaxaFuncionarioInicial
        
            item.MesReferencia = varMesReferencia
        
            item.Natureza = varNatureza
        
            item.Sinal = varSinal
        
            item.NumeroDias = varNumeroDias
        
            item.Remuneracao111Valor = varRemuneracao111Valor
        
            item.Remuneracao242Valor = varRemuneracao242Valor
        
            item.Remuneracao = varRemuneracao
        
            item.TaxaFuncionario = varTaxaFuncionario
        
            item.Utilizador = varUtilizador
        
            ' CreatedOn is overwritten along with everything else. For example, passing 1900-01-01
            ' makes CreatedOn read 1900-01-01 afterwards while CreatedOnHasValue reads True.
            item.CreatedOn = varCreatedOn
        
            item.CreatedBy = varCreatedBy
        
            item.ModifiedOn = varModifiedOn
        
            item.ModifiedBy = varModifiedBy
        
            item.Remuneracao123ValorInicial = varRemuneracao123ValorInicial
        
            ' After this last assignment, all 33 non-key columns carry the arguments. Only the
            ' key, set first, keeps the role of selecting the row.
            item.Remuneracao123Valor = varRemuneracao123Valor
        
        ' Without this line, the instance created by New() is still marked new, and Save would
        ' insert another row instead of updating the row with this key.
        item.IsNew = False
        ' The name passed to Save comes from the same sources as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' This returns the TableColumn object from the shared schema, not the name string.
    ''' Columns.Pk_FicheiroSSValorLOG supplies the name where only a string is needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FicheiroSSValorLOGColumn() As TableSchema.TableColumn
      Get
        ' Index 0 matches the first Columns.Add in GetTableSchema. All of these indexes break if
        ' that order changes.
        Return Schema.Columns(0)
      End Get
    End Property
    
    Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(1)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
      Get
        ' Going through Schema means the first access from anywhere builds the table, so this
        ' works before any instance exists.
        Return Schema.Columns(2)
      End Get
    End Property
    
    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(3)
      End Get
    End Property
    
    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(4)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_FicheiroSSColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(5)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_FicheiroSSValoresColumn() As TableSchema.TableColumn
      Get
        ' Index 6 follows FK_FicheiroSS at 5. Moving either Columns.Add call would swap what these
        ' two properties return.
        Return Schema.Columns(6)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(7)
      End Get
    End Property
    
    Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(8)
      End Get
    End Property
    
    Public Shared ReadOnly Property NumeroSSColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(9)
      End Get
    End Property
    
    Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
      Get
        ' Index 10 is the last column before the Inicial block, which starts at 11.
        Return Schema.Columns(10)
      End Get
    End Property
    
    Public Shared ReadOnly Property MesReferenciaInicialColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(11)
      End Get
    End Property
    
    Public Shared ReadOnly Property NaturezaInicialColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(12)
      End Get
    End Property
    
    Public Shared ReadOnly Property SinalInicialColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(13)
      End Get
    End Property
    
    Public Shared ReadOnly Property NumeroDiasInicialColumn() As TableSchema.TableColumn
      Get
        ' The index is 14 because MesReferenciaInicial, NaturezaInicial and SinalInicial take 11,
        ' 12 and 13.
        Return Schema.Columns(14)
      End Get
    End Property
    
    Public Shared ReadOnly Property Remuneracao111ValorInicialColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(15)
      End Get
    End Property
    
    Public Shared ReadOnly Property Remuneracao242ValorInicialColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(16)
      End Get
    End Property
    
    Public Shared ReadOnly Property RemuneracaoInicialColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(17)
      End Get
    End Property
    
    Public Shared ReadOnly Property TaxaFuncionarioInicialColumn() As TableSchema.TableColumn
      Get
        ' Index 18 ends the Inicial block. Adding 8 gives 26, which is TaxaFuncionario.
        Return Schema.Columns(18)
      End Get
    End Property
    
    Public Shared ReadOnly Property MesReferenciaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(19)
      End Get
    End Property
    
    ''' <summary>
    ''' Index 20 is Natureza. NaturezaInicial is at 12, and the paired columns are eight positions
    ''' apart.
    ''' </summary>
    Public Shared ReadOnly Property NaturezaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(20)
      End Get
    End Property
    
    Public Shared ReadOnly Property SinalColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(21)
      End Get
    End Property
    
    Public Shared ReadOnly Property NumeroDiasColumn() As TableSchema.TableColumn
      Get
        ' NumeroDias at 22 pairs with NumeroDiasInicial at 14, eight positions apart.
        Return Schema.Columns(22)
      End Get
    End Property
    
    Public Shared ReadOnly Property Remuneracao111ValorColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(23)
      End Get
    End Property
    
    Public Shared ReadOnly Property Remuneracao242ValorColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(24)
      End Get
    End Property
    
    Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(25)
      End Get
    End Property
    
    Public Shared ReadOnly Property TaxaFuncionarioColumn() As TableSchema.TableColumn
      Get
        ' Index 26 ends the current-value block, and 26 minus 8 is 18, which is
        ' TaxaFuncionarioInicial.
        Return Schema.Columns(26)
      End Get
    End Property
    
    Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
      Get
        ' Utilizador at 27 has no Inicial partner. It sits between the current-value block and the
        ' audit columns.
        Return Schema.Columns(27)
      End Get
    End Property
    
    ''' <summary>
    ''' Indexes 28 to 31 are the audit columns.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(28)
      End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(29)
      End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(30)
      End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(31)
      End Get
    End Property
    
    ''' <summary>
    ''' Indexes 32 and 33 follow the audit columns, as in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Remuneracao123ValorInicialColumn() As TableSchema.TableColumn
      Get
        ' The 123 pair breaks the eight-apart pattern. Remuneracao123ValorInicial is at 32 and
        ' Remuneracao123Valor at 33, only one position apart.
        Return Schema.Columns(32)
      End Get
    End Property
    
    Public Shared ReadOnly Property Remuneracao123ValorColumn() As TableSchema.TableColumn
      Get
        ' This is the highest valid index, since Schema.Columns holds 34 entries. An index of 34
        ' would fall outside the collection.
        Return Schema.Columns(33)
      End Get
    End Property
    
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These strings are the keys for GetColumnValue and SetColumnValue and must equal the schema
    ''' ColumnName values exactly. For example, property Fk_Escola maps to "FK_Escola".
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member. This field satisfies
        ''' that rule and is not read anywhere in the class.
        ''' </summary>
        Dim x As Integer
        
        ''' <summary>
        ''' These are shared fields, not constants. Every property getter and setter reads its
        ''' column name through them at run time.
        ''' </summary>
        Public Shared Pk_FicheiroSSValorLOG As String = "PK_FicheiroSSValorLOG"
        ''' <summary>
        ''' For TipoLog and most other fields the string equals the field name. Only the key and the
        ''' FK_ fields differ, and only in the case of their prefix.
        ''' </summary>
        Public Shared TipoLog As String = "TipoLog"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        ''' <summary>
        ''' These are mutable Shared fields. Assigning a different string to one at run time would
        ''' redirect every getter and setter for that column across all instances.
        ''' </summary>
        Public Shared Fk_FicheiroSS As String = "FK_FicheiroSS"
        Public Shared Fk_FicheiroSSValores As String = "FK_FicheiroSSValores"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared NomeBeneficiario As String = "NomeBeneficiario"
        Public Shared NumeroSS As String = "NumeroSS"
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        Public Shared MesReferenciaInicial As String = "MesReferenciaInicial"
        Public Shared NaturezaInicial As String = "NaturezaInicial"
        Public Shared SinalInicial As String = "SinalInicial"
        Public Shared NumeroDiasInicial As String = "NumeroDiasInicial"
        Public Shared Remuneracao111ValorInicial As String = "Remuneracao111ValorInicial"
        Public Shared Remuneracao242ValorInicial As String = "Remuneracao242ValorInicial"
        Public Shared RemuneracaoInicial As String = "RemuneracaoInicial"
        Public Shared TaxaFuncionarioInicial As String = "TaxaFuncionarioInicial"
        Public Shared MesReferencia As String = "MesReferencia"
        Public Shared Natureza As String = "Natureza"
        Public Shared Sinal As String = "Sinal"
        Public Shared NumeroDias As String = "NumeroDias"
        Public Shared Remuneracao111Valor As String = "Remuneracao111Valor"
        Public Shared Remuneracao242Valor As String = "Remuneracao242Valor"
        Public Shared Remuneracao As String = "Remuneracao"
        Public Shared TaxaFuncionario As String = "TaxaFuncionario"
        Public Shared Utilizador As String = "Utilizador"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Remuneracao123ValorInicial As String = "Remuneracao123ValorInicial"
        ''' <summary>
        ''' This is the last of 34 names, one per schema column. Adding a column needs a field here,
        ''' a Columns.Add in GetTableSchema, a property, a ...Column accessor at the next index and
        ''' a parameter in Insert and Update.
        ''' </summary>
        Public Shared Remuneracao123Valor As String = "Remuneracao123Valor"
        
    End Structure
#End Region
    End Class
End Namespace
