' Maps one row of the dbo table FicheiroSegurosValoresLOG, reached through the SubSonic provider
' SubSonicProviderVencimentosP, onto a SubSonic ActiveRecord object with one typed property per
' column. GetTableSchema builds the table description once, on first use, and stores it in the
' shared BaseSchema. Every constructor, the Schema property and CreateQuery pass through
' SetSQLProps, so the schema exists before any value is read, written or loaded. Row values live
' in the base class column store and are reached by name through the strings in the Columns
' structure, while the indexed *Column properties depend on the order in which columns are added
' to the schema. The shared Insert and Update helpers fill every column from arguments and save
' under the name of the current web user or thread principal.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC

''' <summary>
''' One instance holds one row. The class declares no instance fields of its own, so all row data
''' sits in the ActiveRecord base and is reached through GetColumnValue and SetColumnValue, keyed by
''' the Columns names. Serializable allows binary serialization, and the XmlAttribute markers below
''' put each column on its own XML attribute.
''' </summary>
<Serializable()>
Public Class FicheiroSegurosValoresLOG
    Inherits SubSonic.ActiveRecord(Of FicheiroSegurosValoresLOG)
    
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates an empty row meant for insertion. The schema is set up first so the column list
    ''' exists before defaults are applied. The row is then flagged new so that a later Save inserts
    ''' it rather than updating an existing row.
    ''' </summary>
    Public Sub New()
    
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
        
    End Sub
    
    ''' <summary>
    ''' Creates a new row whose defaults come from the database, through ForceDefaults, when
    ''' useDatabaseDefaults is True. When it is False, neither ForceDefaults nor SetDefaults runs,
    ''' unlike the parameterless constructor, so the row starts with only what the base class gives
    ''' it. Either way the row is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
    
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If 
        MarkNew()
        
    End Sub
    
    ''' <summary>
    ''' Shared default-setting step used by the parameterless constructor and by both loading
    ''' constructors. A change here affects those three constructors but not the Boolean one, which
    ''' bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by its primary-key value. Defaults are applied first and the load then
    ''' writes over them. Unlike the two constructors that create new rows, this one does not call
    ''' MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
    
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
        
    End Sub
    
    ''' <summary>
    ''' Loads a row by matching one column to a value. columnName should be one of the Columns
    ''' strings, for example Columns.Fk_Pessoal, so that it names a column declared in the schema.
    ''' Like the key constructor, it sets defaults first and does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
    
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
        
    End Sub
    
#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Shared entry point that makes sure the schema is built. Constructors and the Schema property
    ''' call it; repeat calls do no rebuilding because GetTableSchema skips the work once
    ''' IsSchemaInitialized reports the schema is in place.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
    ''' <summary>
    ''' Returns the shared table description, building it on first access. CreateQuery and every
    ''' *Column property go through here, so they work even before any instance has been
    ''' constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
        Get
            ' A null BaseSchema means nothing has been built yet, so the build runs before the
            ' value is returned.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' Builds the table description by creating, configuring and adding each TableColumn in turn.
    ''' The order of the Add calls fixes each column's index, and the *Column properties below read
    ''' columns by that number: PK_FicheiroSegurosValoresLOG is index 0 and DeletedBy is index 28,
    ''' 29 columns in all. Inserting a column anywhere but the end shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        ' Runs the build only when the base class reports that no schema exists yet, so the
        ' columns are not added twice.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tableSchema As New SubSonic.TableSchema.Table("FicheiroSegurosValoresLOG", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            tableSchema.Columns = New SubSonic.TableSchema.TableColumnCollection()
            ' Owner schema that is used together with the table name.
            tableSchema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_FicheiroSegurosValoresLOG As New SubSonic.TableSchema.TableColumn(tableSchema)
            ' Primary key: a non-nullable, auto-increment Int32. The database assigns its value on
            ' insert, which is why the Insert helper never sets it.
            colvarPk_FicheiroSegurosValoresLOG.ColumnName = "PK_FicheiroSegurosValoresLOG"
            colvarPk_FicheiroSegurosValoresLOG.DataType = DbType.Int32
            colvarPk_FicheiroSegurosValoresLOG.MaxLength = 0
            colvarPk_FicheiroSegurosValoresLOG.AutoIncrement = True
            colvarPk_FicheiroSegurosValoresLOG.IsNullable = False
            colvarPk_FicheiroSegurosValoresLOG.IsPrimaryKey = True
            colvarPk_FicheiroSegurosValoresLOG.IsForeignKey = False
            colvarPk_FicheiroSegurosValoresLOG.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarPk_FicheiroSegurosValoresLOG)
            
            ' Text columns use AnsiString (non-Unicode text), and MaxLength gives the declared
            ' size, here 255. Numeric and date columns carry MaxLength 0 because no length applies
            ' to them.
            Dim colvarTipoLog As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarTipoLog.ColumnName = "TipoLog"
            colvarTipoLog.DataType = DbType.AnsiString
            colvarTipoLog.MaxLength = 255
            colvarTipoLog.AutoIncrement = False
            colvarTipoLog.IsNullable = True
            colvarTipoLog.IsPrimaryKey = False
            colvarTipoLog.IsForeignKey = False
            colvarTipoLog.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarTipoLog)
            
            ' Ano and Mes are nullable integers. Every column after the key is declared nullable,
            ' which is why each value-type property below, except the key, is paired with a
            ' HasValue property.
            Dim colvarAno As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarAno)
            
            Dim colvarMes As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarMes)
            
            ' The three FK_ columns are declared as plain nullable Int32 with IsForeignKey False.
            ' The schema therefore records no link to another table, and they behave as ordinary
            ' integer columns here.
            Dim colvarFk_FicheiroSeguros As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarFk_FicheiroSeguros.ColumnName = "FK_FicheiroSeguros"
            colvarFk_FicheiroSeguros.DataType = DbType.Int32
            colvarFk_FicheiroSeguros.MaxLength = 0
            colvarFk_FicheiroSeguros.AutoIncrement = False
            colvarFk_FicheiroSeguros.IsNullable = True
            colvarFk_FicheiroSeguros.IsPrimaryKey = False
            colvarFk_FicheiroSeguros.IsForeignKey = False
            colvarFk_FicheiroSeguros.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarFk_FicheiroSeguros)
            
            Dim colvarFk_FicheiroSegurosValores As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarFk_FicheiroSegurosValores.ColumnName = "FK_FicheiroSegurosValores"
            colvarFk_FicheiroSegurosValores.DataType = DbType.Int32
            colvarFk_FicheiroSegurosValores.MaxLength = 0
            colvarFk_FicheiroSegurosValores.AutoIncrement = False
            colvarFk_FicheiroSegurosValores.IsNullable = True
            colvarFk_FicheiroSegurosValores.IsPrimaryKey = False
            colvarFk_FicheiroSegurosValores.IsForeignKey = False
            colvarFk_FicheiroSegurosValores.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarFk_FicheiroSegurosValores)
            
            Dim colvarFk_Pessoal As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = False
            colvarFk_Pessoal.IsNullable = True
            colvarFk_Pessoal.IsPrimaryKey = False
            colvarFk_Pessoal.IsForeignKey = False
            colvarFk_Pessoal.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarFk_Pessoal)
            
            ' NomeBeneficiario is nullable text of up to 255 characters.
            Dim colvarNomeBeneficiario As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
            colvarNomeBeneficiario.DataType = DbType.AnsiString
            colvarNomeBeneficiario.MaxLength = 255
            colvarNomeBeneficiario.AutoIncrement = False
            colvarNomeBeneficiario.IsNullable = True
            colvarNomeBeneficiario.IsPrimaryKey = False
            colvarNomeBeneficiario.IsForeignKey = False
            colvarNomeBeneficiario.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarNomeBeneficiario)
            
            ' NumeroSS is held as text of up to 50 characters, not as a number, so its content is
            ' whatever string callers store.
            Dim colvarNumeroSS As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarNumeroSS.ColumnName = "NumeroSS"
            colvarNumeroSS.DataType = DbType.AnsiString
            colvarNumeroSS.MaxLength = 50
            colvarNumeroSS.AutoIncrement = False
            colvarNumeroSS.IsNullable = True
            colvarNumeroSS.IsPrimaryKey = False
            colvarNumeroSS.IsForeignKey = False
            colvarNumeroSS.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarNumeroSS)
            
            ' NumeroProcesso, by contrast, is a nullable Int32.
            Dim colvarNumeroProcesso As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            colvarNumeroProcesso.DataType = DbType.Int32
            colvarNumeroProcesso.MaxLength = 0
            colvarNumeroProcesso.AutoIncrement = False
            colvarNumeroProcesso.IsNullable = True
            colvarNumeroProcesso.IsPrimaryKey = False
            colvarNumeroProcesso.IsForeignKey = False
            colvarNumeroProcesso.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarNumeroProcesso)
            
            ' From here, six columns ending in Inicial (three 50-character AnsiString columns,
            ' then three Double columns) are matched one for one by the six columns from
            ' MesReferencia to TaxaFuncionario. The two sets have the same types and lengths, so a
            ' row holds two parallel sets of the same fields.
            Dim colvarMesReferenciaInicial As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarMesReferenciaInicial.ColumnName = "MesReferenciaInicial"
            colvarMesReferenciaInicial.DataType = DbType.AnsiString
            colvarMesReferenciaInicial.MaxLength = 50
            colvarMesReferenciaInicial.AutoIncrement = False
            colvarMesReferenciaInicial.IsNullable = True
            colvarMesReferenciaInicial.IsPrimaryKey = False
            colvarMesReferenciaInicial.IsForeignKey = False
            colvarMesReferenciaInicial.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarMesReferenciaInicial)
            
            Dim colvarNaturezaInicial As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarNaturezaInicial.ColumnName = "NaturezaInicial"
            colvarNaturezaInicial.DataType = DbType.AnsiString
            colvarNaturezaInicial.MaxLength = 50
            colvarNaturezaInicial.AutoIncrement = False
            colvarNaturezaInicial.IsNullable = True
            colvarNaturezaInicial.IsPrimaryKey = False
            colvarNaturezaInicial.IsForeignKey = False
            colvarNaturezaInicial.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarNaturezaInicial)
            
            Dim colvarSinalInicial As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarSinalInicial.ColumnName = "SinalInicial"
            colvarSinalInicial.DataType = DbType.AnsiString
            colvarSinalInicial.MaxLength = 50
            colvarSinalInicial.AutoIncrement = False
            colvarSinalInicial.IsNullable = True
            colvarSinalInicial.IsPrimaryKey = False
            colvarSinalInicial.IsForeignKey = False
            colvarSinalInicial.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarSinalInicial)
            
            ' The Double columns are read and written through Double properties, which fall back
            ' to 0.0 when the column is null.
            Dim colvarNumeroDiasInicial As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarNumeroDiasInicial.ColumnName = "NumeroDiasInicial"
            colvarNumeroDiasInicial.DataType = DbType.Double
            colvarNumeroDiasInicial.MaxLength = 0
            colvarNumeroDiasInicial.AutoIncrement = False
            colvarNumeroDiasInicial.IsNullable = True
            colvarNumeroDiasInicial.IsPrimaryKey = False
            colvarNumeroDiasInicial.IsForeignKey = False
            colvarNumeroDiasInicial.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarNumeroDiasInicial)
            
            Dim colvarRemuneracaoInicial As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarRemuneracaoInicial.ColumnName = "RemuneracaoInicial"
            colvarRemuneracaoInicial.DataType = DbType.Double
            colvarRemuneracaoInicial.MaxLength = 0
            colvarRemuneracaoInicial.AutoIncrement = False
            colvarRemuneracaoInicial.IsNullable = True
            colvarRemuneracaoInicial.IsPrimaryKey = False
            colvarRemuneracaoInicial.IsForeignKey = False
            colvarRemuneracaoInicial.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarRemuneracaoInicial)
            
            Dim colvarTaxaFuncionarioInicial As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarTaxaFuncionarioInicial.ColumnName = "TaxaFuncionarioInicial"
            colvarTaxaFuncionarioInicial.DataType = DbType.Double
            colvarTaxaFuncionarioInicial.MaxLength = 0
            colvarTaxaFuncionarioInicial.AutoIncrement = False
            colvarTaxaFuncionarioInicial.IsNullable = True
            colvarTaxaFuncionarioInicial.IsPrimaryKey = False
            colvarTaxaFuncionarioInicial.IsForeignKey = False
            colvarTaxaFuncionarioInicial.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarTaxaFuncionarioInicial)
            
            ' Second set, mirroring MesReferenciaInicial, NaturezaInicial and SinalInicial in type
            ' and length.
            Dim colvarMesReferencia As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarMesReferencia.ColumnName = "MesReferencia"
            colvarMesReferencia.DataType = DbType.AnsiString
            colvarMesReferencia.MaxLength = 50
            colvarMesReferencia.AutoIncrement = False
            colvarMesReferencia.IsNullable = True
            colvarMesReferencia.IsPrimaryKey = False
            colvarMesReferencia.IsForeignKey = False
            colvarMesReferencia.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarMesReferencia)
            
            Dim colvarNatureza As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarNatureza.ColumnName = "Natureza"
            colvarNatureza.DataType = DbType.AnsiString
            colvarNatureza.MaxLength = 50
            colvarNatureza.AutoIncrement = False
            colvarNatureza.IsNullable = True
            colvarNatureza.IsPrimaryKey = False
            colvarNatureza.IsForeignKey = False
            colvarNatureza.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarNatureza)
            
            Dim colvarSinal As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarSinal.ColumnName = "Sinal"
            colvarSinal.DataType = DbType.AnsiString
            colvarSinal.MaxLength = 50
            colvarSinal.AutoIncrement = False
            colvarSinal.IsNullable = True
            colvarSinal.IsPrimaryKey = False
            colvarSinal.IsForeignKey = False
            colvarSinal.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarSinal)
            
            ' NumeroDias, Remuneracao and TaxaFuncionario mirror the three Double columns of the
            ' Inicial set.
            Dim colvarNumeroDias As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarNumeroDias.ColumnName = "NumeroDias"
            colvarNumeroDias.DataType = DbType.Double
            colvarNumeroDias.MaxLength = 0
            colvarNumeroDias.AutoIncrement = False
            colvarNumeroDias.IsNullable = True
            colvarNumeroDias.IsPrimaryKey = False
            colvarNumeroDias.IsForeignKey = False
            colvarNumeroDias.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarNumeroDias)
            
            Dim colvarRemuneracao As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarRemuneracao.ColumnName = "Remuneracao"
            colvarRemuneracao.DataType = DbType.Double
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = False
            colvarRemuneracao.IsNullable = True
            colvarRemuneracao.IsPrimaryKey = False
            colvarRemuneracao.IsForeignKey = False
            colvarRemuneracao.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarRemuneracao)
            
            Dim colvarTaxaFuncionario As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarTaxaFuncionario.ColumnName = "TaxaFuncionario"
            colvarTaxaFuncionario.DataType = DbType.Double
            colvarTaxaFuncionario.MaxLength = 0
            colvarTaxaFuncionario.AutoIncrement = False
            colvarTaxaFuncionario.IsNullable = True
            colvarTaxaFuncionario.IsPrimaryKey = False
            colvarTaxaFuncionario.IsForeignKey = False
            colvarTaxaFuncionario.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarTaxaFuncionario)
            
            ' Utilizador is a 255-character text column, separate from CreatedBy, ModifiedBy and
            ' DeletedBy, which are 250 characters.
            Dim colvarUtilizador As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarUtilizador.ColumnName = "Utilizador"
            colvarUtilizador.DataType = DbType.AnsiString
            colvarUtilizador.MaxLength = 255
            colvarUtilizador.AutoIncrement = False
            colvarUtilizador.IsNullable = True
            colvarUtilizador.IsPrimaryKey = False
            colvarUtilizador.IsForeignKey = False
            colvarUtilizador.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarUtilizador)
            
            ' Audit columns: three nullable DateTime columns, each followed by a 250-character
            ' AnsiString column.
            Dim colvarCreatedOn As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarModifiedBy)
            
            Dim colvarDeletedOn As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarDeletedOn)
            
            Dim colvarDeletedBy As New SubSonic.TableSchema.TableColumn(tableSchema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            
            tableSchema.Columns.Add(colvarDeletedBy)
            
            ' Publishes the finished schema to the shared BaseSchema that the Schema property
            ' returns. It is assigned only after all 29 columns have been added.
            BaseSchema = tableSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FicheiroSegurosValoresLOG",tableSchema)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a new SubSonic Query over this table. Reading Schema builds the schema first if
    ''' needed, so this works before any instance exists.
    ''' </summary>
    Public Shared Function CreateQuery() As SubSonic.Query
        Return New SubSonic.Query(Schema)
    End Function
    
#End Region

#Region "Props"
    
    ''' <summary>
    ''' Primary-key accessor. It reads the column as a plain Integer because the column is not
    ''' nullable, and the Update helper sets it to choose which row is written.
    ''' </summary>
    <XmlAttribute("Pk_FicheiroSegurosValoresLOG")> 
    Public Property Pk_FicheiroSegurosValoresLOG As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroSegurosValoresLOG)
        End Get
		Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_FicheiroSegurosValoresLOG, value)
        End Set
    End Property
    
    ''' <summary>
    ''' String properties pass the stored value straight through. They have no substitute value and
    ''' no HasValue companion, unlike the nullable numeric and date properties.
    ''' </summary>
    <XmlAttribute("TipoLog")> 
    Public Property TipoLog As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoLog)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.TipoLog, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Exposes a nullable integer as a plain Integer, so a null column reads as 0 and 0 cannot be
    ''' told apart from null here. For example, a row with Ano null gives Ano = 0 and AnoHasValue =
    ''' False, while a row with Ano stored as 0 gives Ano = 0 and AnoHasValue = True.
    ''' </summary>
    <XmlAttribute("Ano")> 
    Public Property Ano As Integer
        Get
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As Integer)
            ' The setter always stores a value, so assigning any Integer, 0 included, leaves the
            ' column non-null. Only setting AnoHasValue to False writes null.
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Companion flag, kept out of XML by XmlIgnore, that reports and controls whether Ano is null.
    ''' </summary>
    <XmlIgnore()>
    Public Property AnoHasValue As Boolean
        Get
            ' Reads the column as Integer? and compares it with Nothing, so the result is True
            ' exactly when a value is stored.
            Return Not GetColumnValue(Of Integer?)(Columns.Ano) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            ' False clears the column to null, whatever it held.
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same scheme as Ano: null reads as 0, and MesHasValue separates null from a stored 0.
    ''' </summary>
    <XmlAttribute("Mes")> 
    Public Property Mes As Integer
        Get
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Same null flag as AnoHasValue: False writes null, and True writes 0 only when the column is
    ''' null.
    ''' </summary>
    <XmlIgnore()>
    Public Property MesHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Integer?)(Columns.Mes) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A null reference reads as 0. Check Fk_FicheiroSegurosHasValue before treating 0 as a real
    ''' value.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroSeguros")> 
    Public Property Fk_FicheiroSeguros As Integer
        Get
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSeguros)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FicheiroSeguros, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Setting False clears FK_FicheiroSeguros; setting True fills it with 0 only if it is null.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_FicheiroSegurosHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSeguros) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSeguros)
            If Not value Then
                SetColumnValue(Columns.Fk_FicheiroSeguros, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Fk_FicheiroSeguros, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A null FK_FicheiroSegurosValores reads as 0, the same as a stored 0.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroSegurosValores")> 
    Public Property Fk_FicheiroSegurosValores As Integer
        Get
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSegurosValores)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FicheiroSegurosValores, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Reports or sets whether FK_FicheiroSegurosValores is null, using the same rules as the other
    ''' flags.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_FicheiroSegurosValoresHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSegurosValores) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSegurosValores)
            If Not value Then
                SetColumnValue(Columns.Fk_FicheiroSegurosValores, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Fk_FicheiroSegurosValores, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A null FK_Pessoal reads as 0. Callers that filter on this value should also consult
    ''' Fk_PessoalHasValue.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> 
    Public Property Fk_Pessoal As Integer
        Get
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Setting False nulls FK_Pessoal; setting True leaves an existing value and otherwise stores
    ''' 0.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_PessoalHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The 255-character limit comes from the schema; this property does no length handling of its
    ''' own.
    ''' </summary>
    <XmlAttribute("NomeBeneficiario")> 
    Public Property NomeBeneficiario As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.NomeBeneficiario, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NumeroSS is stored and returned as text, in line with its AnsiString column.
    ''' </summary>
    <XmlAttribute("NumeroSS")> 
    Public Property NumeroSS As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroSS)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.NumeroSS, value)
        End Set
    End Property
    
    ''' <summary>
    ''' A null NumeroProcesso reads as 0. Use NumeroProcessoHasValue to tell whether a number is
    ''' actually stored.
    ''' </summary>
    <XmlAttribute("NumeroProcesso")> 
    Public Property NumeroProcesso As Integer
        Get
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroProcesso, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Same flag rules: False writes null, and True writes 0 only over a null.
    ''' </summary>
    <XmlIgnore()>
    Public Property NumeroProcessoHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Integer?)(Columns.NumeroProcesso) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
            If Not value Then
                SetColumnValue(Columns.NumeroProcesso, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.NumeroProcesso, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' MesReferenciaInicial is text of up to 50 characters rather than a date or number, so its
    ''' format is whatever callers write.
    ''' </summary>
    <XmlAttribute("MesReferenciaInicial")> 
    Public Property MesReferenciaInicial As String
        Get
            Return GetColumnValue(Of String)(Columns.MesReferenciaInicial)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.MesReferenciaInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NaturezaInicial is 50-character text, passed through unchanged.
    ''' </summary>
    <XmlAttribute("NaturezaInicial")> 
    Public Property NaturezaInicial As String
        Get
            Return GetColumnValue(Of String)(Columns.NaturezaInicial)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.NaturezaInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' SinalInicial is also 50-character text, with no interpretation applied here.
    ''' </summary>
    <XmlAttribute("SinalInicial")> 
    Public Property SinalInicial As String
        Get
            Return GetColumnValue(Of String)(Columns.SinalInicial)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.SinalInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Double columns follow the same scheme, with 0.0 as the substitute for null.
    ''' NumeroDiasInicialHasValue separates null from a genuine 0.0.
    ''' </summary>
    <XmlAttribute("NumeroDiasInicial")> 
    Public Property NumeroDiasInicial As Double
        Get
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.NumeroDiasInicial)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As Double)
            SetColumnValue(Columns.NumeroDiasInicial, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Flag over NumeroDiasInicial, excluded from XML like the other HasValue properties.
    ''' </summary>
    <XmlIgnore()>
    Public Property NumeroDiasInicialHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.NumeroDiasInicial) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.NumeroDiasInicial)
            If Not value Then
                SetColumnValue(Columns.NumeroDiasInicial, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                ' Setting True replaces a null with 0 and leaves any stored number as it is.
                SetColumnValue(Columns.NumeroDiasInicial, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A null RemuneracaoInicial reads as 0.0. The getter alone cannot show whether an amount was
    ''' ever recorded.
    ''' </summary>
    <XmlAttribute("RemuneracaoInicial")> 
    Public Property RemuneracaoInicial As Double
        Get
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoInicial)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As Double)
            SetColumnValue(Columns.RemuneracaoInicial, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Reports whether RemuneracaoInicial holds a value; setting False clears it.
    ''' </summary>
    <XmlIgnore()>
    Public Property RemuneracaoInicialHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.RemuneracaoInicial) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoInicial)
            If Not value Then
                SetColumnValue(Columns.RemuneracaoInicial, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.RemuneracaoInicial, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A null TaxaFuncionarioInicial reads as 0.0.
    ''' </summary>
    <XmlAttribute("TaxaFuncionarioInicial")> 
    Public Property TaxaFuncionarioInicial As Double
        Get
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaFuncionarioInicial, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Same flag rules for TaxaFuncionarioInicial: True fills 0 only where the column is null.
    ''' </summary>
    <XmlIgnore()>
    Public Property TaxaFuncionarioInicialHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial)
            If Not value Then
                SetColumnValue(Columns.TaxaFuncionarioInicial, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.TaxaFuncionarioInicial, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Text column of the second set, parallel to MesReferenciaInicial.
    ''' </summary>
    <XmlAttribute("MesReferencia")> 
    Public Property MesReferencia As String
        Get
            Return GetColumnValue(Of String)(Columns.MesReferencia)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.MesReferencia, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Parallel to NaturezaInicial; plain 50-character text.
    ''' </summary>
    <XmlAttribute("Natureza")> 
    Public Property Natureza As String
        Get
            Return GetColumnValue(Of String)(Columns.Natureza)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.Natureza, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Parallel to SinalInicial; plain 50-character text.
    ''' </summary>
    <XmlAttribute("Sinal")> 
    Public Property Sinal As String
        Get
            Return GetColumnValue(Of String)(Columns.Sinal)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.Sinal, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Parallel to NumeroDiasInicial: a null value reads as 0.0.
    ''' </summary>
    <XmlAttribute("NumeroDias")> 
    Public Property NumeroDias As Double
        Get
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As Double)
            SetColumnValue(Columns.NumeroDias, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Flag for NumeroDias, following the same rules as NumeroDiasInicialHasValue.
    ''' </summary>
    <XmlIgnore()>
    Public Property NumeroDiasHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.NumeroDias) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
            If Not value Then
                SetColumnValue(Columns.NumeroDias, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.NumeroDias, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Parallel to RemuneracaoInicial: a null value reads as 0.0.
    ''' </summary>
    <XmlAttribute("Remuneracao")> 
    Public Property Remuneracao As Double
        Get
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Reports or sets whether Remuneracao is null.
    ''' </summary>
    <XmlIgnore()>
    Public Property RemuneracaoHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.Remuneracao) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
            If Not value Then
                SetColumnValue(Columns.Remuneracao, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Remuneracao, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Parallel to TaxaFuncionarioInicial: a null value reads as 0.0.
    ''' </summary>
    <XmlAttribute("TaxaFuncionario")> 
    Public Property TaxaFuncionario As Double
        Get
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaFuncionario, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Flag for TaxaFuncionario; setting True never overwrites a stored rate.
    ''' </summary>
    <XmlIgnore()>
    Public Property TaxaFuncionarioHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.TaxaFuncionario) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
            If Not value Then
                SetColumnValue(Columns.TaxaFuncionario, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.TaxaFuncionario, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Utilizador is a free-text column that this class fills only when a caller sets it, including
    ''' through the Insert and Update arguments.
    ''' </summary>
    <XmlAttribute("Utilizador")> 
    Public Property Utilizador As String
        Get
            Return GetColumnValue(Of String)(Columns.Utilizador)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.Utilizador, value)
        End Set
    End Property
    
    ''' <summary>
    ''' A null CreatedOn reads as the fixed fallback date built here, not as an error. Treat that
    ''' value as "no date" unless CreatedOnHasValue is True.
    ''' </summary>
    <XmlAttribute("CreatedOn")> 
    Public Property CreatedOn As DateTime
        Get
            Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900,1,1)
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Reports whether CreatedOn holds a stored date, as opposed to the fallback the getter
    ''' returns.
    ''' </summary>
    <XmlIgnore()>
    Public Property CreatedOnHasValue As Boolean
        Get
            Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                ' When forced non-null, the column receives the same fallback date the getter uses
                ' for null, so CreatedOn reads the same before and after and only the flag
                ' changes.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedBy")> 
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    ''' <summary>
    ''' A null ModifiedOn reads as the same fallback date as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> 
    Public Property ModifiedOn As DateTime
        Get
            Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900,1,1)
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Setting False nulls ModifiedOn; setting True stores the fallback date only if the column is
    ''' null.
    ''' </summary>
    <XmlIgnore()>
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
            End If
        End Set
    End Property
    
    <XmlAttribute("ModifiedBy")> 
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
    ''' <summary>
    ''' A row with no DeletedOn reads the fallback date. DeletedOnHasValue is the reliable test for
    ''' whether the column holds a value.
    ''' </summary>
    <XmlAttribute("DeletedOn")> 
    Public Property DeletedOn As DateTime
        Get
            Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900,1,1)
            Else
                Return prop.Value
            End If
        End Get
		Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Same flag rules for DeletedOn as for the other two date columns.
    ''' </summary>
    <XmlIgnore()>
    Public Property DeletedOnHasValue As Boolean
        Get
            Return Not GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' DeletedBy is 250-character text, passed through like the other audit name columns.
    ''' </summary>
    <XmlAttribute("DeletedBy")> 
    Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property
    
#End Region


    'no foreign key tables defined (0)

    
#Region "Shared Query Helpers"
	#Region "Update and Insert PARAMS, use thse for Insert & Update Queries"
	
    ''' <summary>
    ''' Inserts one row built from the arguments. A fresh object, marked new by the parameterless
    ''' constructor, receives every column except the auto-increment key and is then saved.
    ''' Value-type arguments cannot be Nothing, so every nullable numeric and date column is written
    ''' with a value: passing 0 for varAno stores 0, not null, and the audit dates are stored
    ''' exactly as passed. Nothing is returned, so the generated key is not available to the caller.
    ''' </summary>
    Public Shared Sub Insert(ByVal varTipoLog As String, varAno As Integer, varMes As Integer, varFk_FicheiroSeguros As Integer, varFk_FicheiroSegurosValores As Integer, varFk_Pessoal As Integer, varNomeBeneficiario As String, varNumeroSS As String, varNumeroProcesso As Integer, varMesReferenciaInicial As String, varNaturezaInicial As String, varSinalInicial As String, varNumeroDiasInicial As Double, varRemuneracaoInicial As Double, varTaxaFuncionarioInicial As Double, varMesReferencia As String, varNatureza As String, varSinal As String, varNumeroDias As Double, varRemuneracao As Double, varTaxaFuncionario As Double, varUtilizador As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        ' The parameterless constructor builds the schema, applies defaults and marks the object
        ' new before any column is assigned.
        Dim item As New FicheiroSegurosValoresLOG()
	    item.TipoLog = varTipoLog
	    ' Each assignment goes through the property setter, and therefore through SetColumnValue
	    ' under its Columns name, which makes the column non-null.
	    item.Ano = varAno
	    item.Mes = varMes
	    item.Fk_FicheiroSeguros = varFk_FicheiroSeguros
	    item.Fk_FicheiroSegurosValores = varFk_FicheiroSegurosValores
	    item.Fk_Pessoal = varFk_Pessoal
	    item.NomeBeneficiario = varNomeBeneficiario
	    item.NumeroSS = varNumeroSS
	    item.NumeroProcesso = varNumeroProcesso
	    item.MesReferenciaInicial = varMesReferenciaInicial
	    item.NaturezaInicial = varNaturezaInicial
	    item.SinalInicial = varSinalInicial
	    item.NumeroDiasInicial = varNumeroDiasInicial
	    item.RemuneracaoInicial = varRemuneracaoInicial
	    item.TaxaFuncionarioInicial = varTaxaFuncionarioInicial
	    item.MesReferencia = varMesReferencia
	    item.Natureza = varNatureza
	    item.Sinal = varSinal
	    item.NumeroDias = varNumeroDias
	    item.Remuneracao = varRemuneracao
	    item.TaxaFuncionario = varTaxaFuncionario
	    item.Utilizador = varUtilizador
	    ' CreatedOn and the other audit fields are taken only from the arguments; this helper sets
	    ' none of them itself.
	    item.CreatedOn = varCreatedOn
	    item.CreatedBy = varCreatedBy
	    item.ModifiedOn = varModifiedOn
	    item.ModifiedBy = varModifiedBy
	    item.DeletedOn = varDeletedOn
	    item.DeletedBy = varDeletedBy
	
	    ' The save name comes from the web request's user while a request is in progress, and
	    ' otherwise from the thread's current principal, so the same helper serves both web and
	    ' non-web callers.
	    If Web.HttpContext.Current IsNot Nothing
	    	item.Save(Web.HttpContext.Current.User.Identity.Name)
	    Else
	    	item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
    End Sub
	
	''' <summary>
	''' Overwrites the row whose key is varPk_FicheiroSegurosValoresLOG with all the given values,
	''' without loading it first. Any column that should stay unchanged must therefore be passed its
	''' current value, and, as with Insert, no column can be set to null through this helper.
	''' </summary>
	Public Shared Sub Update(ByVal varPk_FicheiroSegurosValoresLOG As Integer, varTipoLog As String, varAno As Integer, varMes As Integer, varFk_FicheiroSeguros As Integer, varFk_FicheiroSegurosValores As Integer, varFk_Pessoal As Integer, varNomeBeneficiario As String, varNumeroSS As String, varNumeroProcesso As Integer, varMesReferenciaInicial As String, varNaturezaInicial As String, varSinalInicial As String, varNumeroDiasInicial As Double, varRemuneracaoInicial As Double, varTaxaFuncionarioInicial As Double, varMesReferencia As String, varNatureza As String, varSinal As String, varNumeroDias As Double, varRemuneracao As Double, varTaxaFuncionario As Double, varUtilizador As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
	    ' A new, empty object stands in for the stored row. The key is assigned first and the new
	    ' flag is cleared before saving.
	    Dim item As New FicheiroSegurosValoresLOG()
		' The key selects the target row. Unlike Insert, this helper writes the auto-increment
		' column directly.
		item.Pk_FicheiroSegurosValoresLOG = varPk_FicheiroSegurosValoresLOG
	    item.TipoLog = varTipoLog
	    item.Ano = varAno
	    item.Mes = varMes
	    item.Fk_FicheiroSeguros = varFk_FicheiroSeguros
	    item.Fk_FicheiroSegurosValores = varFk_FicheiroSegurosValores
	    item.Fk_Pessoal = varFk_Pessoal
	    item.NomeBeneficiario = varNomeBeneficiario
	    item.NumeroSS = varNumeroSS
	    item.NumeroProcesso = varNumeroProcesso
	    item.MesReferenciaInicial = varMesReferenciaInicial
	    item.NaturezaInicial = varNaturezaInicial
	    item.SinalInicial = varSinalInicial
	    item.NumeroDiasInicial = varNumeroDiasInicial
	    item.RemuneracaoInicial = varRemuneracaoInicial
	    item.TaxaFuncionarioInicial = varTaxaFuncionarioInicial
	    item.MesReferencia = varMesReferencia
	    item.Natureza = varNatureza
	    item.Sinal = varSinal
	    item.NumeroDias = varNumeroDias
	    item.Remuneracao = varRemuneracao
	    item.TaxaFuncionario = varTaxaFuncionario
	    item.Utilizador = varUtilizador
	    item.CreatedOn = varCreatedOn
	    item.CreatedBy = varCreatedBy
	    item.ModifiedOn = varModifiedOn
	    item.ModifiedBy = varModifiedBy
	    item.DeletedOn = varDeletedOn
	    item.DeletedBy = varDeletedBy
	    ' Clearing IsNew makes Save write an update keyed on the primary key instead of an insert;
	    ' without this line the object would still be flagged new from its constructor.
	    item.IsNew = False
	
	    ' Same choice of save name as in Insert.
	    If Web.HttpContext.Current IsNot Nothing
        	item.Save(Web.HttpContext.Current.User.Identity.Name)
	    Else
        	item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
    End Sub
	
	#End Region
	
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Indexed accessors: each returns the TableColumn at a fixed position in Schema.Columns,
    ''' matching the Add order in GetTableSchema, with index 0 being the key.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FicheiroSegurosValoresLOGColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property TipoLogColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As SubSonic.TableSchema.TableColumn
        Get
            ' Index 2 is Ano, the third column added.
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FicheiroSegurosColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FicheiroSegurosValoresColumn() As SubSonic.TableSchema.TableColumn
        Get
            ' Index 5 is FK_FicheiroSegurosValores, between FK_FicheiroSeguros at 4 and FK_Pessoal
            ' at 6.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property NomeBeneficiarioColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroSSColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroProcessoColumn() As SubSonic.TableSchema.TableColumn
        Get
            ' Index 9 is NumeroProcesso, the tenth column added.
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property MesReferenciaInicialColumn() As SubSonic.TableSchema.TableColumn
        Get
            ' Indexes 10 to 15 are the six Inicial columns in the order they were added.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property NaturezaInicialColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property SinalInicialColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDiasInicialColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoInicialColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaFuncionarioInicialColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property MesReferenciaColumn() As SubSonic.TableSchema.TableColumn
        Get
            ' Indexes 16 to 21 are the second set, each six positions after its Inicial
            ' counterpart; for example, Sinal at 18 pairs with SinalInicial at 12.
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property NaturezaColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property SinalColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDiasColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaFuncionarioColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property UtilizadorColumn() As SubSonic.TableSchema.TableColumn
        Get
            ' Index 22 is Utilizador, just ahead of the audit columns.
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As SubSonic.TableSchema.TableColumn
        Get
            ' Indexes 23 to 28 are the audit columns, in the order CreatedOn, CreatedBy,
            ' ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As SubSonic.TableSchema.TableColumn
        Get
            ' Index 28 is the last column; a column appended to the schema would take index 29.
            Return Schema.Columns(28)
        End Get
    End Property

    ''' <summary>
    ''' Column-name strings used as keys by every property getter and setter, and usable with
    ''' LoadByParam. Each value must equal the ColumnName given in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' The field is spelled Pk_, but its value keeps the PK_ casing of the schema's ColumnName.
        ''' The value, not the field name, is what matches the column.
        ''' </summary>
        Public Shared Pk_FicheiroSegurosValoresLOG As String = "PK_FicheiroSegurosValoresLOG"
        Public Shared TipoLog As String = "TipoLog"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        ''' <summary>
        ''' As with the key, these three fields use Fk_ while their values keep the FK_ casing of
        ''' the schema.
        ''' </summary>
        Public Shared Fk_FicheiroSeguros As String = "FK_FicheiroSeguros"
        Public Shared Fk_FicheiroSegurosValores As String = "FK_FicheiroSegurosValores"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared NomeBeneficiario As String = "NomeBeneficiario"
        Public Shared NumeroSS As String = "NumeroSS"
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        Public Shared MesReferenciaInicial As String = "MesReferenciaInicial"
        Public Shared NaturezaInicial As String = "NaturezaInicial"
        Public Shared SinalInicial As String = "SinalInicial"
        Public Shared NumeroDiasInicial As String = "NumeroDiasInicial"
        Public Shared RemuneracaoInicial As String = "RemuneracaoInicial"
        Public Shared TaxaFuncionarioInicial As String = "TaxaFuncionarioInicial"
        Public Shared MesReferencia As String = "MesReferencia"
        Public Shared Natureza As String = "Natureza"
        Public Shared Sinal As String = "Sinal"
        Public Shared NumeroDias As String = "NumeroDias"
        Public Shared Remuneracao As String = "Remuneracao"
        Public Shared TaxaFuncionario As String = "TaxaFuncionario"
        Public Shared Utilizador As String = "Utilizador"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        ''' <summary>
        ''' Visual Basic requires a structure to declare at least one instance member, and every
        ''' other member here is Shared, so this field exists to satisfy that rule.
        ''' </summary>
        Dim x As Integer
    End Structure
#End Region
End Class
End Namespace
