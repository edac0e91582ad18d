Imports System
Imports SubSonic
Imports System.Data
Imports System.Data.Common
Imports System.Xml.Serialization
Namespace LorroTix.DALVENC
	''' <summary>
	''' This is an ActiveRecord class which wraps the FicheiroCGAValores table.
	''' </summary>
	<Serializable> _
	Partial Public Class FicheiroCGAValore
	    Inherits ActiveRecord(Of FicheiroCGAValore)

#Region " Constructors "

	    ''' <summary>
	    ''' Creates a blank row for inserting. The schema is built first because the defaults are
	    ''' taken from its columns. MarkNew makes the next Save an insert, so the database assigns
	    ''' PK_FicheiroCGAValores.
	    ''' </summary>
	    Public Sub New()
	        ' On the first construction in the process, this call performs the whole
	        ' GetTableSchema build. Every later construction, from any constructor, only passes
	        ' through the IsSchemaInitialized check and returns at once.
	        SetSQLProps()
	        ' InitSetDefaults is a one-line wrapper around SetDefaults. The parameterless, keyID
	        ' and column-name constructors all reach defaults through it, so a change to how
	        ' defaults are applied can be made in that one private method.
	        InitSetDefaults()
	        ' MarkNew runs after the defaults, so the object leaves the constructor flagged for
	        ' insert whatever SetDefaults assigned. Update relies on this and clears the flag by
	        ' hand before its Save, because it also starts from this constructor.
	        MarkNew()
	    End Sub
	    
	    ''' <summary>
	    ''' With useDatabaseDefaults False, no defaults are applied and columns start unset. With
	    ''' True, ForceDefaults is used instead of SetDefaults. Either way the object ends up marked
	    ''' new.
	    ''' </summary>
	    Public Sub New(ByVal useDatabaseDefaults As Boolean)
	        ' The schema is built here too, before ForceDefaults or MarkNew touch any column. This
	        ' constructor shares the same one-time build as the others.
	        SetSQLProps()
	        ' In the False branch no defaults are applied, so every property reads its null form.
	        ' Integer and Double properties read 0, RegistoManual reads False, the four DateTime
	        ' properties read 1 Jan 1900 and the string properties read Nothing.
	        If useDatabaseDefaults Then
	            ' ForceDefaults takes the place of InitSetDefaults here. This is the only
	            ' constructor that never calls SetDefaults.
	            ForceDefaults()
	        End If
	        MarkNew()
	    End Sub
	    
	    ''' <summary>
	    ''' Called by the parameterless, keyID and column-name constructors, and never by the
	    ''' Boolean one. Each of those callers runs SetSQLProps before it, so the schema is always
	    ''' in place when this runs.
	    ''' </summary>
	    Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

	    ''' <summary>
	    ''' Loads the row whose primary key equals keyID. Defaults are set before the load, so the
	    ''' load overwrites them.
	    ''' </summary>
	    Public Sub New(ByVal keyID As Object)
	        ' LoadByKey works against the single key column declared in GetTableSchema,
	        ' PK_FicheiroCGAValores. The schema must therefore exist before the load runs.
	        SetSQLProps()
	        InitSetDefaults()
		    ' keyID is typed Object, so a caller may pass an Integer, a String or anything else.
		    ' Nothing in this constructor checks it against the Int32 key type before it is handed
		    ' to LoadByKey.
		    LoadByKey(keyID)
	    End Sub
	    
		 ''' <summary>
		 ''' Loads by a named column. columnName is a database column name, as held in Columns, not
		 ''' a property name.
		 ''' </summary>
		 Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
	        ' Same order as the key constructor: schema first, then defaults, then the load.
	        SetSQLProps()
	        InitSetDefaults()
		    ' columnName is matched against schema names. For example, passing Columns.Fk_Pessoal
		    ' gives "FK_Pessoal", which matches the schema. Passing the property name "Fk_Pessoal"
		    ' differs in the case of its prefix.
		    LoadByParam(columnName, columnValue)
	    End Sub
		

#End Region
		
#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' Every constructor and static accessor goes through here. The work happens only once, because
    ''' GetTableSchema checks IsSchemaInitialized, so repeated calls cost little.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' Shared and Protected, so it works for the type rather than for one instance. A single
        ' build serves every FicheiroCGAValore object, the Schema property, CreatedQuery and all
        ' the typed column properties.
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema lazily on first access. This lets static callers such as CreateQuery and
    ''' the typed column properties work before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
        	' BaseSchema is the shared field that GetTableSchema fills at the very end of its
        	' build. It stays Nothing until that first build has finished.
        	If BaseSchema Is Nothing Then
				' Uses SetSQLProps rather than calling GetTableSchema directly, which is the same
				' entry point the constructors use.
				SetSQLProps()
			End If
			' After the build this is the table assigned in GetTableSchema. Every typed column
			' property indexes into its Columns collection.
			Return BaseSchema
        End Get
    End Property
    
    
    ''' <summary>
    ''' Builds the column list for FicheiroCGAValores once per type. The order of the Columns.Add
    ''' calls is a contract: the typed column properties read Schema.Columns by position, from 0 to
    ''' 30. Adding, removing or reordering a column here means renumbering every one of those
    ''' properties.
    ''' </summary>
    Private Shared Sub GetTableSchema()
    
        ' Everything inside runs only while IsSchemaInitialized is False. BaseSchema is assigned
        ' only after the last column is added, so the Schema property never hands out a
        ' half-filled column list from this block.
        If Not IsSchemaInitialized Then
		'Schema declaration
		Dim schema As New TableSchema.Table("FicheiroCGAValores", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            ' Starts from a fresh, empty collection. The Add calls below fill it strictly in
            ' order, so the n-th Add lands at index n - 1. That ordering is what the typed column
            ' properties depend on.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Places the table definition under the dbo schema owner. A copy of this table under
            ' another owner would need this string changed.
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_FicheiroCGAValores As New TableSchema.TableColumn(schema)
            ' This exact string, with its upper-case PK prefix, must equal
            ' Columns.Pk_FicheiroCGAValores. The Pk_FicheiroCGAValores property looks the value up
            ' by that name.
            colvarPk_FicheiroCGAValores.ColumnName = "PK_FicheiroCGAValores"
            colvarPk_FicheiroCGAValores.DataType = DbType.Int32
            colvarPk_FicheiroCGAValores.MaxLength = 0
            ' AutoIncrement together with IsPrimaryKey makes this the database-assigned identity
            ' key. It is the only column of the 31 flagged as primary key, so LoadByKey and
            ' Update's row selection both rest on this single Int32.
            colvarPk_FicheiroCGAValores.AutoIncrement = True
            ' This is the only column here that is not nullable. Each of the other 30 columns
            ' below sets IsNullable to True.
            colvarPk_FicheiroCGAValores.IsNullable = False
            colvarPk_FicheiroCGAValores.IsPrimaryKey = True
            colvarPk_FicheiroCGAValores.IsForeignKey = False
            colvarPk_FicheiroCGAValores.IsReadOnly = False
            
            ' Added first, which is why Pk_FicheiroCGAValoresColumn reads index 0.
            schema.Columns.Add(colvarPk_FicheiroCGAValores)
            
            ' The three FK_ columns are nullable Int32 and are not flagged as foreign keys here.
            ' Their Integer properties read null as 0.
            Dim colvarFk_FicheiroCGA As New TableSchema.TableColumn(schema)
            colvarFk_FicheiroCGA.ColumnName = "FK_FicheiroCGA"
            colvarFk_FicheiroCGA.DataType = DbType.Int32
            colvarFk_FicheiroCGA.MaxLength = 0
            colvarFk_FicheiroCGA.AutoIncrement = False
            colvarFk_FicheiroCGA.IsNullable = True
            colvarFk_FicheiroCGA.IsPrimaryKey = False
            colvarFk_FicheiroCGA.IsForeignKey = False
            colvarFk_FicheiroCGA.IsReadOnly = False
            
            ' Index 1, which is read by Fk_FicheiroCGAColumn.
            schema.Columns.Add(colvarFk_FicheiroCGA)
            
            ' FK_Vencimento follows the same pattern as FK_FicheiroCGA: a nullable Int32 with
            ' IsForeignKey set to False.
            Dim colvarFk_Vencimento As New TableSchema.TableColumn(schema)
            colvarFk_Vencimento.ColumnName = "FK_Vencimento"
            colvarFk_Vencimento.DataType = DbType.Int32
            colvarFk_Vencimento.MaxLength = 0
            colvarFk_Vencimento.AutoIncrement = False
            colvarFk_Vencimento.IsNullable = True
            colvarFk_Vencimento.IsPrimaryKey = False
            colvarFk_Vencimento.IsForeignKey = False
            colvarFk_Vencimento.IsReadOnly = False
            
            ' Index 2, which is read by Fk_VencimentoColumn.
            schema.Columns.Add(colvarFk_Vencimento)
            
            Dim colvarFk_Pessoal As New TableSchema.TableColumn(schema)
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = False
            colvarFk_Pessoal.IsNullable = True
            colvarFk_Pessoal.IsPrimaryKey = False
            colvarFk_Pessoal.IsForeignKey = False
            colvarFk_Pessoal.IsReadOnly = False
            
            ' Index 3. This is the last of the three FK_ columns.
            schema.Columns.Add(colvarFk_Pessoal)
            
            ' Non-Unicode text. NomeBeneficiario and CategoriaProfissional are limited to 255
            ' characters, NumeroCGA and CodigoSituacao to 50, and the audit user names to 250.
            Dim colvarNomeBeneficiario As New TableSchema.TableColumn(schema)
            colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
            colvarNomeBeneficiario.DataType = DbType.AnsiString
            ' The 255 limit is recorded only in the schema. The NomeBeneficiario property setter
            ' does no trimming or length check of its own.
            colvarNomeBeneficiario.MaxLength = 255
            colvarNomeBeneficiario.AutoIncrement = False
            colvarNomeBeneficiario.IsNullable = True
            colvarNomeBeneficiario.IsPrimaryKey = False
            colvarNomeBeneficiario.IsForeignKey = False
            colvarNomeBeneficiario.IsReadOnly = False
            
            ' Index 4. This is the first text column.
            schema.Columns.Add(colvarNomeBeneficiario)
            
            Dim colvarNumeroCGA As New TableSchema.TableColumn(schema)
            colvarNumeroCGA.ColumnName = "NumeroCGA"
            colvarNumeroCGA.DataType = DbType.AnsiString
            colvarNumeroCGA.MaxLength = 50
            colvarNumeroCGA.AutoIncrement = False
            colvarNumeroCGA.IsNullable = True
            colvarNumeroCGA.IsPrimaryKey = False
            colvarNumeroCGA.IsForeignKey = False
            colvarNumeroCGA.IsReadOnly = False
            
            ' Index 5.
            schema.Columns.Add(colvarNumeroCGA)
            
            Dim colvarCodigoSituacao As New TableSchema.TableColumn(schema)
            colvarCodigoSituacao.ColumnName = "CodigoSituacao"
            colvarCodigoSituacao.DataType = DbType.AnsiString
            colvarCodigoSituacao.MaxLength = 50
            colvarCodigoSituacao.AutoIncrement = False
            colvarCodigoSituacao.IsNullable = True
            colvarCodigoSituacao.IsPrimaryKey = False
            colvarCodigoSituacao.IsForeignKey = False
            colvarCodigoSituacao.IsReadOnly = False
            
            ' Index 6.
            schema.Columns.Add(colvarCodigoSituacao)
            
            Dim colvarDataEfeito As New TableSchema.TableColumn(schema)
            colvarDataEfeito.ColumnName = "DataEfeito"
            ' This is the first of four DateTime columns. The other three are the audit dates at
            ' indexes 25, 27 and 29.
            colvarDataEfeito.DataType = DbType.DateTime
            colvarDataEfeito.MaxLength = 0
            colvarDataEfeito.AutoIncrement = False
            colvarDataEfeito.IsNullable = True
            colvarDataEfeito.IsPrimaryKey = False
            colvarDataEfeito.IsForeignKey = False
            colvarDataEfeito.IsReadOnly = False
            
            ' Index 7, which is read by DataEfeitoColumn.
            schema.Columns.Add(colvarDataEfeito)
            
            Dim colvarMovimento As New TableSchema.TableColumn(schema)
            colvarMovimento.ColumnName = "Movimento"
            ' Movimento is Int32 rather than Double. Unlike NumeroDias, it holds whole numbers
            ' only.
            colvarMovimento.DataType = DbType.Int32
            colvarMovimento.MaxLength = 0
            colvarMovimento.AutoIncrement = False
            colvarMovimento.IsNullable = True
            colvarMovimento.IsPrimaryKey = False
            colvarMovimento.IsForeignKey = False
            colvarMovimento.IsReadOnly = False
            
            ' Index 8.
            schema.Columns.Add(colvarMovimento)
            
            ' NumeroDias and both Horario columns are Double, so fractional days and hours can be
            ' stored.
            Dim colvarNumeroDias As New TableSchema.TableColumn(schema)
            colvarNumeroDias.ColumnName = "NumeroDias"
            colvarNumeroDias.DataType = DbType.Double
            colvarNumeroDias.MaxLength = 0
            colvarNumeroDias.AutoIncrement = False
            colvarNumeroDias.IsNullable = True
            colvarNumeroDias.IsPrimaryKey = False
            colvarNumeroDias.IsForeignKey = False
            colvarNumeroDias.IsReadOnly = False
            
            ' Index 9.
            schema.Columns.Add(colvarNumeroDias)
            
            Dim colvarHorarioParcial As New TableSchema.TableColumn(schema)
            colvarHorarioParcial.ColumnName = "HorarioParcial"
            colvarHorarioParcial.DataType = DbType.Double
            colvarHorarioParcial.MaxLength = 0
            colvarHorarioParcial.AutoIncrement = False
            colvarHorarioParcial.IsNullable = True
            colvarHorarioParcial.IsPrimaryKey = False
            colvarHorarioParcial.IsForeignKey = False
            colvarHorarioParcial.IsReadOnly = False
            
            ' Index 10.
            schema.Columns.Add(colvarHorarioParcial)
            
            Dim colvarHorarioCompleto As New TableSchema.TableColumn(schema)
            colvarHorarioCompleto.ColumnName = "HorarioCompleto"
            colvarHorarioCompleto.DataType = DbType.Double
            colvarHorarioCompleto.MaxLength = 0
            colvarHorarioCompleto.AutoIncrement = False
            colvarHorarioCompleto.IsNullable = True
            colvarHorarioCompleto.IsPrimaryKey = False
            colvarHorarioCompleto.IsForeignKey = False
            colvarHorarioCompleto.IsReadOnly = False
            
            ' Index 11, which closes the three Double columns that start at NumeroDias.
            schema.Columns.Add(colvarHorarioCompleto)
            
            Dim colvarCategoriaProfissional As New TableSchema.TableColumn(schema)
            colvarCategoriaProfissional.ColumnName = "CategoriaProfissional"
            colvarCategoriaProfissional.DataType = DbType.AnsiString
            colvarCategoriaProfissional.MaxLength = 255
            colvarCategoriaProfissional.AutoIncrement = False
            colvarCategoriaProfissional.IsNullable = True
            colvarCategoriaProfissional.IsPrimaryKey = False
            colvarCategoriaProfissional.IsForeignKey = False
            colvarCategoriaProfissional.IsReadOnly = False
            
            ' Index 12. This is the last text column before the amounts.
            schema.Columns.Add(colvarCategoriaProfissional)
            
            ' The 111 and 242 groups each hold a pay, quota and contribution amount. They are
            ' followed by the overall Remuneracao, Quota and Contribuicao and the two rates. All
            ' are nullable Double.
            Dim colvarRemuneracao111Valor As New TableSchema.TableColumn(schema)
            colvarRemuneracao111Valor.ColumnName = "Remuneracao111Valor"
            colvarRemuneracao111Valor.DataType = DbType.Double
            colvarRemuneracao111Valor.MaxLength = 0
            colvarRemuneracao111Valor.AutoIncrement = False
            colvarRemuneracao111Valor.IsNullable = True
            colvarRemuneracao111Valor.IsPrimaryKey = False
            colvarRemuneracao111Valor.IsForeignKey = False
            colvarRemuneracao111Valor.IsReadOnly = False
            
            ' Index 13, which starts the 111 group at indexes 13 to 15. The 242 group follows at
            ' 16 to 18, and the overall totals sit at 19 to 21.
            schema.Columns.Add(colvarRemuneracao111Valor)
            
            Dim colvarQuota111Valor As New TableSchema.TableColumn(schema)
            colvarQuota111Valor.ColumnName = "Quota111Valor"
            colvarQuota111Valor.DataType = DbType.Double
            colvarQuota111Valor.MaxLength = 0
            colvarQuota111Valor.AutoIncrement = False
            colvarQuota111Valor.IsNullable = True
            colvarQuota111Valor.IsPrimaryKey = False
            colvarQuota111Valor.IsForeignKey = False
            colvarQuota111Valor.IsReadOnly = False
            
            schema.Columns.Add(colvarQuota111Valor)
            
            Dim colvarContribuicao111Valor As New TableSchema.TableColumn(schema)
            colvarContribuicao111Valor.ColumnName = "Contribuicao111Valor"
            colvarContribuicao111Valor.DataType = DbType.Double
            colvarContribuicao111Valor.MaxLength = 0
            colvarContribuicao111Valor.AutoIncrement = False
            colvarContribuicao111Valor.IsNullable = True
            colvarContribuicao111Valor.IsPrimaryKey = False
            colvarContribuicao111Valor.IsForeignKey = False
            colvarContribuicao111Valor.IsReadOnly = False
            
            schema.Columns.Add(colvarContribuicao111Valor)
            
            Dim colvarRemuneracao242Valor As New TableSchema.TableColumn(schema)
            colvarRemuneracao242Valor.ColumnName = "Remuneracao242Valor"
            colvarRemuneracao242Valor.DataType = DbType.Double
            colvarRemuneracao242Valor.MaxLength = 0
            colvarRemuneracao242Valor.AutoIncrement = False
            colvarRemuneracao242Valor.IsNullable = True
            colvarRemuneracao242Valor.IsPrimaryKey = False
            colvarRemuneracao242Valor.IsForeignKey = False
            colvarRemuneracao242Valor.IsReadOnly = False
            
            ' Index 16, the first of the 242 group.
            schema.Columns.Add(colvarRemuneracao242Valor)
            
            Dim colvarQuota242Valor As New TableSchema.TableColumn(schema)
            colvarQuota242Valor.ColumnName = "Quota242Valor"
            colvarQuota242Valor.DataType = DbType.Double
            colvarQuota242Valor.MaxLength = 0
            colvarQuota242Valor.AutoIncrement = False
            colvarQuota242Valor.IsNullable = True
            colvarQuota242Valor.IsPrimaryKey = False
            colvarQuota242Valor.IsForeignKey = False
            colvarQuota242Valor.IsReadOnly = False
            
            schema.Columns.Add(colvarQuota242Valor)
            
            Dim colvarContribuicao242Valor As New TableSchema.TableColumn(schema)
            colvarContribuicao242Valor.ColumnName = "Contribuicao242Valor"
            colvarContribuicao242Valor.DataType = DbType.Double
            colvarContribuicao242Valor.MaxLength = 0
            colvarContribuicao242Valor.AutoIncrement = False
            colvarContribuicao242Valor.IsNullable = True
            colvarContribuicao242Valor.IsPrimaryKey = False
            colvarContribuicao242Valor.IsForeignKey = False
            colvarContribuicao242Valor.IsReadOnly = False
            
            schema.Columns.Add(colvarContribuicao242Valor)
            
            Dim colvarRemuneracao As New TableSchema.TableColumn(schema)
            colvarRemuneracao.ColumnName = "Remuneracao"
            colvarRemuneracao.DataType = DbType.Double
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = False
            colvarRemuneracao.IsNullable = True
            colvarRemuneracao.IsPrimaryKey = False
            colvarRemuneracao.IsForeignKey = False
            colvarRemuneracao.IsReadOnly = False
            
            ' Index 19, the first of the overall totals.
            schema.Columns.Add(colvarRemuneracao)
            
            Dim colvarQuota As New TableSchema.TableColumn(schema)
            colvarQuota.ColumnName = "Quota"
            colvarQuota.DataType = DbType.Double
            colvarQuota.MaxLength = 0
            colvarQuota.AutoIncrement = False
            colvarQuota.IsNullable = True
            colvarQuota.IsPrimaryKey = False
            colvarQuota.IsForeignKey = False
            colvarQuota.IsReadOnly = False
            
            schema.Columns.Add(colvarQuota)
            
            Dim colvarContribuicao As New TableSchema.TableColumn(schema)
            colvarContribuicao.ColumnName = "Contribuicao"
            colvarContribuicao.DataType = DbType.Double
            colvarContribuicao.MaxLength = 0
            colvarContribuicao.AutoIncrement = False
            colvarContribuicao.IsNullable = True
            colvarContribuicao.IsPrimaryKey = False
            colvarContribuicao.IsForeignKey = False
            colvarContribuicao.IsReadOnly = False
            
            schema.Columns.Add(colvarContribuicao)
            
            Dim colvarTaxaFuncionario As New TableSchema.TableColumn(schema)
            colvarTaxaFuncionario.ColumnName = "TaxaFuncionario"
            colvarTaxaFuncionario.DataType = DbType.Double
            colvarTaxaFuncionario.MaxLength = 0
            colvarTaxaFuncionario.AutoIncrement = False
            colvarTaxaFuncionario.IsNullable = True
            colvarTaxaFuncionario.IsPrimaryKey = False
            colvarTaxaFuncionario.IsForeignKey = False
            colvarTaxaFuncionario.IsReadOnly = False
            
            ' TaxaFuncionario sits at index 22, with TaxaEntidade right after it at 23.
            schema.Columns.Add(colvarTaxaFuncionario)
            
            Dim colvarTaxaEntidade As New TableSchema.TableColumn(schema)
            colvarTaxaEntidade.ColumnName = "TaxaEntidade"
            colvarTaxaEntidade.DataType = DbType.Double
            colvarTaxaEntidade.MaxLength = 0
            colvarTaxaEntidade.AutoIncrement = False
            colvarTaxaEntidade.IsNullable = True
            colvarTaxaEntidade.IsPrimaryKey = False
            colvarTaxaEntidade.IsForeignKey = False
            colvarTaxaEntidade.IsReadOnly = False
            
            schema.Columns.Add(colvarTaxaEntidade)
            
            ' Nullable Boolean. Its property reads null as False.
            Dim colvarRegistoManual As New TableSchema.TableColumn(schema)
            colvarRegistoManual.ColumnName = "RegistoManual"
            ' RegistoManual is the only Boolean column in the table.
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            
            ' Index 24, which is read by RegistoManualColumn.
            schema.Columns.Add(colvarRegistoManual)
            
            ' The six audit columns are all nullable. Their values come from whatever is assigned
            ' to the properties or passed to Insert and Update.
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            ' Index 25. The audit columns alternate date and user name from here to the end.
            schema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            ' Index 26.
            schema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            ' Index 27.
            schema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            ' Index 28.
            schema.Columns.Add(colvarModifiedBy)
            
            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            
            ' Index 29.
            schema.Columns.Add(colvarDeletedOn)
            
            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            
            ' This is the final Add. A column appended after it would get index 31 and would need
            ' its own Columns field, property and typed column property.
            schema.Columns.Add(colvarDeletedBy)
            
            ' From here on, the Schema property returns this table definition.
            BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FicheiroCGAValores",schema)
        End If
    End Sub
	
	''' <summary>
	''' Returns a Query over this table. Going through Schema ensures the schema is built first.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		' Each call returns a new Query object built on the shared schema. Filters added to one
		' query do not carry over into the next.
		Return New Query(Schema)
	End Function
	
#End Region

#Region " Props "
	  
	''' <summary>
	''' The XML attribute names follow the property names, not the database column names. Here it is
	''' "Pk_FicheiroCGAValores", not "PK_FicheiroCGAValores".
	''' </summary>
	<XmlAttribute("Pk_FicheiroCGAValores")> _
    Public Property Pk_FicheiroCGAValores As Integer
		Get
			' Read as a plain Integer with no null branch, because the schema declares this column
			' not nullable. On an object from New() that has not been saved, the database has not
			' assigned a key yet.
			Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroCGAValores)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_FicheiroCGAValores, value)
		End Set
	End Property
	  
	''' <summary>
	''' When the column is null this returns Nothing. For an Integer return type Nothing becomes 0,
	''' so a stored 0 and a null look the same here. Fk_FicheiroCGAHasValue tells them apart. The
	''' other Integer, Double and Boolean properties below follow the same rule.
	''' </summary>
	<XmlAttribute("Fk_FicheiroCGA")> _
    Public Property Fk_FicheiroCGA As Integer
		Get
			' The nullable read decides the branch. When the column has a value, it is read a
			' second time as a plain Integer in the Else.
			If GetColumnValue(Of Integer?)(Columns.Fk_FicheiroCGA) Is Nothing Then
				Return Nothing
			Else
				' Reached only when the column holds a value, so this non-nullable read never
				' meets a null.
				Return GetColumnValue(Of Integer)(Columns.Fk_FicheiroCGA)
			End If
		End Get
		Set(ByVal value As Integer)
			' Any Integer assigned here, 0 included, leaves the column non-null. Setting
			' Fk_FicheiroCGAHasValue to False is the only setter in this class that writes null to
			' it.
			SetColumnValue(Columns.Fk_FicheiroCGA, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting False writes null. Setting True writes 0 only when the column is currently null, and
	''' an existing value is kept. For example, null then True gives 0, and 42 then True stays 42.
	''' XmlIgnore keeps this flag out of serialized output, so there a null column appears as its 0
	''' value.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_FicheiroCGAHasValue As Boolean
		Get
			' True whenever a value is stored, 0 included. Check this before trusting a 0 read
			' from Fk_FicheiroCGA.
			Return Not GetColumnValue(Of Integer?)(Columns.Fk_FicheiroCGA) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			' Captured before any write, so the True branch can tell a null column from one that
			' already holds a value.
			Dim IsNewImpl As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroCGA) Is Nothing
			If Not value Then
				' Nothing is passed to an Object parameter here, so it arrives as null rather than
				' being turned into 0 as it would be in an Integer.
				SetColumnValue(Columns.Fk_FicheiroCGA, Nothing)
			ElseIf value And IsNewImpl Then
				' The ElseIf uses the non-short-circuit And, but with two Booleans the result
				' equals AndAlso. Since value is already True on this path, the test rests on
				' IsNewImpl alone.
				SetColumnValue(Columns.Fk_FicheiroCGA, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Same null-to-0 reading as Fk_FicheiroCGA. A stored 0 and a null can be told apart only
	''' through Fk_VencimentoHasValue.
	''' </summary>
	<XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento As Integer
		Get
			If GetColumnValue(Of Integer?)(Columns.Fk_Vencimento) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Integer)(Columns.Fk_Vencimento)
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Vencimento, value)
		End Set
	End Property
	
	''' <summary>
	''' Same rules as Fk_FicheiroCGAHasValue: False writes null, and True writes 0 only over a null.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_VencimentoHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Integer?)(Columns.Fk_Vencimento) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento) Is Nothing
			If Not value Then
				SetColumnValue(Columns.Fk_Vencimento, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.Fk_Vencimento, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Null reads as 0 here as well. Insert and Update take this value as a plain Integer, so a row
	''' saved through either of them never keeps a null FK_Pessoal.
	''' </summary>
	<XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal As Integer
		Get
			If GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Integer)(Columns.Fk_Pessoal)
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Pessoal, value)
		End Set
	End Property
	
	''' <summary>
	''' Reports whether FK_Pessoal is non-null. Setting it True on a null column stores 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_PessoalHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing
			If Not value Then
				SetColumnValue(Columns.Fk_Pessoal, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.Fk_Pessoal, 0)
			End If
		End Set
	End Property
		  
	<XmlAttribute("NomeBeneficiario")> _
    Public Property NomeBeneficiario As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
		End Get
		Set(ByVal value As String)
			' The setter passes the string on as given. A Nothing value reaches the column as
			' null, and there is no trimming against the 255 given in the schema.
			SetColumnValue(Columns.NomeBeneficiario, value)
		End Set
	End Property
		  
	''' <summary>
	''' Held as text rather than a number, so leading zeros or letters in the value survive a round
	''' trip.
	''' </summary>
	<XmlAttribute("NumeroCGA")> _
    Public Property NumeroCGA As String
		Get
			Return GetColumnValue(Of String)(Columns.NumeroCGA)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.NumeroCGA, value)
		End Set
	End Property
		  
	''' <summary>
	''' Text of up to 50 characters in the schema, with no check in this setter. Null reads back as
	''' Nothing.
	''' </summary>
	<XmlAttribute("CodigoSituacao")> _
    Public Property CodigoSituacao As String
		Get
			Return GetColumnValue(Of String)(Columns.CodigoSituacao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CodigoSituacao, value)
		End Set
	End Property
		  
	''' <summary>
	''' A null DataEfeito reads as 1 Jan 1900, not as DateTime.MinValue. DataEfeitoHasValue writes
	''' the same date when set True on a null column. A real stored 1 Jan 1900 can therefore only be
	''' told apart from null through DataEfeitoHasValue. CreatedOn, ModifiedOn and DeletedOn follow
	''' the same rule.
	''' </summary>
	<XmlAttribute("DataEfeito")> _
    Public Property DataEfeito As DateTime
		Get
			' Checked through DateTime? first. A non-null date is then read again as a plain
			' DateTime.
			If GetColumnValue(Of DateTime?)(Columns.DataEfeito) Is Nothing Then
				' A new DateTime for midnight on 1 Jan 1900, with Kind Unspecified, is built on
				' each read of a null column.
				Return New DateTime(1900, 1, 1)
			Else
				Return GetColumnValue(Of DateTime)(Columns.DataEfeito)
			End If
		End Get
		Set(ByVal value As DateTime)
			' DateTime is a value type, so this setter cannot clear the column. Assigning Nothing
			' stores DateTime.MinValue, 1 Jan 0001, which is not the 1900 date that a null reads
			' as.
			SetColumnValue(Columns.DataEfeito, value)
		End Set
	End Property
	
	''' <summary>
	''' False writes null. True writes 1 Jan 1900 only when the column is null, and an existing date
	''' is kept.
	''' </summary>
	<XmlIgnore()> _
	Public Property DataEfeitoHasValue As Boolean
		Get
			Return Not GetColumnValue(Of DateTime?)(Columns.DataEfeito) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of DateTime?)(Columns.DataEfeito) Is Nothing
			If Not value Then
				SetColumnValue(Columns.DataEfeito, Nothing)
			ElseIf value And IsNewImpl Then
				' Writes the same 1900 date that the getter already returns for null. After
				' setting True, DataEfeito reads the same value as before, but the column is no
				' longer null.
				SetColumnValue(Columns.DataEfeito, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
		  
	''' <summary>
	''' A whole-number column read as Integer. Null reads as 0, and MovimentoHasValue tells the two
	''' apart.
	''' </summary>
	<XmlAttribute("Movimento")> _
    Public Property Movimento As Integer
		Get
			If GetColumnValue(Of Integer?)(Columns.Movimento) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Integer)(Columns.Movimento)
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Movimento, value)
		End Set
	End Property
	
	''' <summary>
	''' False writes null. True writes 0 only when Movimento is currently null.
	''' </summary>
	<XmlIgnore()> _
	Public Property MovimentoHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Integer?)(Columns.Movimento) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Integer?)(Columns.Movimento) Is Nothing
			If Not value Then
				SetColumnValue(Columns.Movimento, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.Movimento, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Returning Nothing from a Double property yields 0.0. A null NumeroDias therefore reads the
	''' same as zero days.
	''' </summary>
	<XmlAttribute("NumeroDias")> _
    Public Property NumeroDias As Double
		Get
			If GetColumnValue(Of Double?)(Columns.NumeroDias) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.NumeroDias)
			End If
		End Get
		Set(ByVal value As Double)
			' Fractions such as 0.5 are stored as given, because the column is Double.
			SetColumnValue(Columns.NumeroDias, value)
		End Set
	End Property
	
	''' <summary>
	''' Tells a null NumeroDias from a stored 0.0. True over a null stores 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property NumeroDiasHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.NumeroDias) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.NumeroDias) Is Nothing
			If Not value Then
				SetColumnValue(Columns.NumeroDias, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.NumeroDias, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Double column: null reads 0.0, and HorarioParcialHasValue tells it from a stored zero.
	''' </summary>
	<XmlAttribute("HorarioParcial")> _
    Public Property HorarioParcial As Double
		Get
			If GetColumnValue(Of Double?)(Columns.HorarioParcial) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.HorarioParcial)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.HorarioParcial, value)
		End Set
	End Property
	
	''' <summary>
	''' Same rules as the other HasValue properties, applied to HorarioParcial.
	''' </summary>
	<XmlIgnore()> _
	Public Property HorarioParcialHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.HorarioParcial) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.HorarioParcial) Is Nothing
			If Not value Then
				SetColumnValue(Columns.HorarioParcial, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.HorarioParcial, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Double column: null reads 0.0, and HorarioCompletoHasValue tells it from a stored zero.
	''' </summary>
	<XmlAttribute("HorarioCompleto")> _
    Public Property HorarioCompleto As Double
		Get
			If GetColumnValue(Of Double?)(Columns.HorarioCompleto) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.HorarioCompleto)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.HorarioCompleto, value)
		End Set
	End Property
	
	''' <summary>
	''' Same rules as the other HasValue properties, applied to HorarioCompleto.
	''' </summary>
	<XmlIgnore()> _
	Public Property HorarioCompletoHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.HorarioCompleto) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.HorarioCompleto) Is Nothing
			If Not value Then
				SetColumnValue(Columns.HorarioCompleto, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.HorarioCompleto, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Text of up to 255 characters in the schema. Null reads back as Nothing, so it has no
	''' HasValue property.
	''' </summary>
	<XmlAttribute("CategoriaProfissional")> _
    Public Property CategoriaProfissional As String
		Get
			Return GetColumnValue(Of String)(Columns.CategoriaProfissional)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CategoriaProfissional, value)
		End Set
	End Property
		  
	''' <summary>
	''' First amount of the 111 group. Null reads 0.0, and Remuneracao111ValorHasValue separates
	''' that from a stored 0.
	''' </summary>
	<XmlAttribute("Remuneracao111Valor")> _
    Public Property Remuneracao111Valor As Double
		Get
			If GetColumnValue(Of Double?)(Columns.Remuneracao111Valor) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.Remuneracao111Valor)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Remuneracao111Valor, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Remuneracao111ValorHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.Remuneracao111Valor) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor) Is Nothing
			If Not value Then
				SetColumnValue(Columns.Remuneracao111Valor, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.Remuneracao111Valor, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Second amount of the 111 group. It follows the same null-to-0.0 reading.
	''' </summary>
	<XmlAttribute("Quota111Valor")> _
    Public Property Quota111Valor As Double
		Get
			If GetColumnValue(Of Double?)(Columns.Quota111Valor) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.Quota111Valor)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Quota111Valor, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Quota111ValorHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.Quota111Valor) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.Quota111Valor) Is Nothing
			If Not value Then
				SetColumnValue(Columns.Quota111Valor, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.Quota111Valor, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Third amount of the 111 group. It follows the same null-to-0.0 reading.
	''' </summary>
	<XmlAttribute("Contribuicao111Valor")> _
    Public Property Contribuicao111Valor As Double
		Get
			If GetColumnValue(Of Double?)(Columns.Contribuicao111Valor) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.Contribuicao111Valor)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Contribuicao111Valor, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Contribuicao111ValorHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.Contribuicao111Valor) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.Contribuicao111Valor) Is Nothing
			If Not value Then
				SetColumnValue(Columns.Contribuicao111Valor, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.Contribuicao111Valor, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' First amount of the 242 group. It mirrors Remuneracao111Valor.
	''' </summary>
	<XmlAttribute("Remuneracao242Valor")> _
    Public Property Remuneracao242Valor As Double
		Get
			If GetColumnValue(Of Double?)(Columns.Remuneracao242Valor) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.Remuneracao242Valor)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Remuneracao242Valor, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Remuneracao242ValorHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.Remuneracao242Valor) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor) Is Nothing
			If Not value Then
				SetColumnValue(Columns.Remuneracao242Valor, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.Remuneracao242Valor, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Second amount of the 242 group. It mirrors Quota111Valor.
	''' </summary>
	<XmlAttribute("Quota242Valor")> _
    Public Property Quota242Valor As Double
		Get
			If GetColumnValue(Of Double?)(Columns.Quota242Valor) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.Quota242Valor)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Quota242Valor, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Quota242ValorHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.Quota242Valor) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.Quota242Valor) Is Nothing
			If Not value Then
				SetColumnValue(Columns.Quota242Valor, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.Quota242Valor, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Third amount of the 242 group. It mirrors Contribuicao111Valor.
	''' </summary>
	<XmlAttribute("Contribuicao242Valor")> _
    Public Property Contribuicao242Valor As Double
		Get
			If GetColumnValue(Of Double?)(Columns.Contribuicao242Valor) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.Contribuicao242Valor)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Contribuicao242Valor, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Contribuicao242ValorHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.Contribuicao242Valor) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.Contribuicao242Valor) Is Nothing
			If Not value Then
				SetColumnValue(Columns.Contribuicao242Valor, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.Contribuicao242Valor, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' No code in this class derives this total from the 111 and 242 amounts. It is stored and read
	''' as its own column, so keeping it consistent with them is up to the caller.
	''' </summary>
	<XmlAttribute("Remuneracao")> _
    Public Property Remuneracao As Double
		Get
			If GetColumnValue(Of Double?)(Columns.Remuneracao) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.Remuneracao)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Remuneracao, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property RemuneracaoHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.Remuneracao) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.Remuneracao) Is Nothing
			If Not value Then
				SetColumnValue(Columns.Remuneracao, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.Remuneracao, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Like Remuneracao, this is a stored column, not one computed from Quota111Valor and
	''' Quota242Valor.
	''' </summary>
	<XmlAttribute("Quota")> _
    Public Property Quota As Double
		Get
			If GetColumnValue(Of Double?)(Columns.Quota) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.Quota)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Quota, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property QuotaHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.Quota) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.Quota) Is Nothing
			If Not value Then
				SetColumnValue(Columns.Quota, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.Quota, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Like Remuneracao, this is a stored column, not one computed from the two Contribuicao group
	''' amounts.
	''' </summary>
	<XmlAttribute("Contribuicao")> _
    Public Property Contribuicao As Double
		Get
			If GetColumnValue(Of Double?)(Columns.Contribuicao) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.Contribuicao)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Contribuicao, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ContribuicaoHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.Contribuicao) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.Contribuicao) Is Nothing
			If Not value Then
				SetColumnValue(Columns.Contribuicao, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.Contribuicao, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Stored as a plain Double with no scaling in this class. Whether a rate is held as 11 or 0.11
	''' is left to the caller.
	''' </summary>
	<XmlAttribute("TaxaFuncionario")> _
    Public Property TaxaFuncionario As Double
		Get
			If GetColumnValue(Of Double?)(Columns.TaxaFuncionario) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.TaxaFuncionario)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.TaxaFuncionario, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property TaxaFuncionarioHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.TaxaFuncionario) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.TaxaFuncionario) Is Nothing
			If Not value Then
				SetColumnValue(Columns.TaxaFuncionario, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.TaxaFuncionario, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Same as TaxaFuncionario: a plain Double, with no scaling applied here.
	''' </summary>
	<XmlAttribute("TaxaEntidade")> _
    Public Property TaxaEntidade As Double
		Get
			If GetColumnValue(Of Double?)(Columns.TaxaEntidade) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Double)(Columns.TaxaEntidade)
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.TaxaEntidade, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property TaxaEntidadeHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.TaxaEntidade) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Double?)(Columns.TaxaEntidade) Is Nothing
			If Not value Then
				SetColumnValue(Columns.TaxaEntidade, Nothing)
			ElseIf value And IsNewImpl Then
				SetColumnValue(Columns.TaxaEntidade, 0)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' A null RegistoManual reads as False. Setting RegistoManualHasValue to True on a null column
	''' stores False.
	''' </summary>
	<XmlAttribute("RegistoManual")> _
    Public Property RegistoManual As Boolean
		Get
			' Reading through Boolean? lets the getter tell null from False. The two are then
			' merged on return.
			If GetColumnValue(Of Boolean?)(Columns.RegistoManual) Is Nothing Then
				Return Nothing
			Else
				Return GetColumnValue(Of Boolean)(Columns.RegistoManual)
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.RegistoManual, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property RegistoManualHasValue As Boolean
		Get
			Return Not GetColumnValue(Of Boolean?)(Columns.RegistoManual) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of Boolean?)(Columns.RegistoManual) Is Nothing
			If Not value Then
				SetColumnValue(Columns.RegistoManual, Nothing)
			ElseIf value And IsNewImpl Then
				' False is stored, so RegistoManual still reads False after this call.
				' RegistoManualHasValue, however, now reports True.
				SetColumnValue(Columns.RegistoManual, False)
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Null reads as 1 Jan 1900, as with DataEfeito. This class never fills in a creation time by
	''' itself.
	''' </summary>
	<XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
		Get
			If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
				Return New DateTime(1900, 1, 1)
			Else
				Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property CreatedOnHasValue As Boolean
		Get
			Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf value And IsNewImpl Then
				' Stores the same 1900 date that the getter already returned for null.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
		  
	''' <summary>
	''' String columns pass null through as Nothing, so they have no HasValue companion.
	''' </summary>
	<XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
		Get
			' Insert and Update fill this from their varCreatedBy parameter. The user name those
			' methods pass to Save is a separate value.
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
		  
	''' <summary>
	''' Null reads as 1 Jan 1900. Update writes whatever date it is given here and computes no time
	''' of its own.
	''' </summary>
	<XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
		Get
			If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
				Return New DateTime(1900, 1, 1)
			Else
				Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue As Boolean
		Get
			Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf value And IsNewImpl Then
				' Same pattern as CreatedOnHasValue, applied to ModifiedOn.
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
		  
	''' <summary>
	''' A Nothing value passes through to the column as null.
	''' </summary>
	<XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property
		  
	''' <summary>
	''' Storing a date here does not remove the row. This class only records the value given.
	''' </summary>
	<XmlAttribute("DeletedOn")> _
    Public Property DeletedOn As DateTime
		Get
			If GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing Then
				Return New DateTime(1900, 1, 1)
			Else
				Return GetColumnValue(Of DateTime)(Columns.DeletedOn)
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.DeletedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DeletedOnHasValue As Boolean
		Get
			Return Not GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim IsNewImpl As Boolean = GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing
			If Not value Then
				SetColumnValue(Columns.DeletedOn, Nothing)
			ElseIf value And IsNewImpl Then
				' Same pattern as CreatedOnHasValue, applied to DeletedOn.
				SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
		  
	''' <summary>
	''' Last property. Null passes through as Nothing.
	''' </summary>
	<XmlAttribute("DeletedBy")> _
    Public Property DeletedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.DeletedBy, value)
		End Set
	End Property
	
#End Region

#Region " ForeignKey Properties "

#End Region
	
#Region " Columns Struct "
	''' <summary>
	''' These are the database column names, used as keys by GetColumnValue, SetColumnValue and the
	''' loaders. Each string must match the ColumnName given in GetTableSchema exactly, including
	''' case, as in "PK_FicheiroCGAValores". That case differs from the property name
	''' Pk_FicheiroCGAValores.
	''' </summary>
	Public Structure Columns
		 ''' <summary>
		 ''' A Visual Basic Structure must declare at least one instance member, and Shared fields
		 ''' do not count. This field lets the type compile.
		 ''' </summary>
		 Dim x As Integer
	   ''' <summary>
	   ''' These are Shared fields, not constants. Every property, loader and query reads the
	   ''' current string on each use.
	   ''' </summary>
	   Public Shared Pk_FicheiroCGAValores As String = "PK_FicheiroCGAValores"
	   ''' <summary>
	   ''' The three FK_ names keep the schema's upper-case prefix, while their properties use a
	   ''' mixed-case Fk_ prefix.
	   ''' </summary>
	   Public Shared Fk_FicheiroCGA As String = "FK_FicheiroCGA"
	   Public Shared Fk_Vencimento As String = "FK_Vencimento"
	   Public Shared Fk_Pessoal As String = "FK_Pessoal"
	   ''' <summary>
	   ''' From here down to DeletedBy, each field name and its column string are identical.
	   ''' </summary>
	   Public Shared NomeBeneficiario As String = "NomeBeneficiario"
	   Public Shared NumeroCGA As String = "NumeroCGA"
	   Public Shared CodigoSituacao As String = "CodigoSituacao"
	   Public Shared DataEfeito As String = "DataEfeito"
	   Public Shared Movimento As String = "Movimento"
	   Public Shared NumeroDias As String = "NumeroDias"
	   Public Shared HorarioParcial As String = "HorarioParcial"
	   Public Shared HorarioCompleto As String = "HorarioCompleto"
	   Public Shared CategoriaProfissional As String = "CategoriaProfissional"
	   Public Shared Remuneracao111Valor As String = "Remuneracao111Valor"
	   Public Shared Quota111Valor As String = "Quota111Valor"
	   Public Shared Contribuicao111Valor As String = "Contribuicao111Valor"
	   Public Shared Remuneracao242Valor As String = "Remuneracao242Valor"
	   Public Shared Quota242Valor As String = "Quota242Valor"
	   Public Shared Contribuicao242Valor As String = "Contribuicao242Valor"
	   Public Shared Remuneracao As String = "Remuneracao"
	   Public Shared Quota As String = "Quota"
	   Public Shared Contribuicao As String = "Contribuicao"
	   Public Shared TaxaFuncionario As String = "TaxaFuncionario"
	   Public Shared TaxaEntidade As String = "TaxaEntidade"
	   Public Shared RegistoManual As String = "RegistoManual"
	   Public Shared CreatedOn As String = "CreatedOn"
	   Public Shared CreatedBy As String = "CreatedBy"
	   Public Shared ModifiedOn As String = "ModifiedOn"
	   Public Shared ModifiedBy As String = "ModifiedBy"
	   Public Shared DeletedOn As String = "DeletedOn"
	   ''' <summary>
	   ''' 31 fields in all, one per schema column, in the same order as the Add calls in
	   ''' GetTableSchema.
	   ''' </summary>
	   Public Shared DeletedBy As String = "DeletedBy"
	End Structure
	
#End Region

	''' <summary>
	''' Builds a new row from all thirty non-key values and saves it. Every numeric, date and
	''' Boolean parameter is a value type, so this method cannot store null in those nullable
	''' columns. A 0, False or a date is always written. The audit columns are written exactly as
	''' the caller passes them.
	''' </summary>
	Public Shared Sub Insert(varFk_FicheiroCGA As Integer, varFk_Vencimento As Integer, varFk_Pessoal As Integer, varNomeBeneficiario As String, varNumeroCGA As String, varCodigoSituacao As String, varDataEfeito As DateTime, varMovimento As Integer, varNumeroDias As Double, varHorarioParcial As Double, varHorarioCompleto As Double, varCategoriaProfissional As String, varRemuneracao111Valor As Double, varQuota111Valor As Double, varContribuicao111Valor As Double, varRemuneracao242Valor As Double, varQuota242Valor As Double, varContribuicao242Valor As Double, varRemuneracao As Double, varQuota As Double, varContribuicao As Double, varTaxaFuncionario As Double, varTaxaEntidade As Double, varRegistoManual As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
		' New() applies the defaults and marks the object new, so the Save below inserts. Each
		' default is then overwritten by the assignments that follow.
		Dim item As New FicheiroCGAValore()
		
		' Each assignment goes through its property setter. Every value-typed parameter, even 0 or
		' 1 Jan 1900, is therefore stored as a non-null value.
		item.Fk_FicheiroCGA = varFk_FicheiroCGA
		
		item.Fk_Vencimento = varFk_Vencimento
		
		item.Fk_Pessoal = varFk_Pessoal
		
		' A Nothing string here does reach the column as null, unlike the value-typed parameters.
		item.NomeBeneficiario = varNomeBeneficiario
		
		item.NumeroCGA = varNumeroCGA
		
		item.CodigoSituacao = varCodigoSituacao
		
		' Passing 1 Jan 1900 writes a real date rather than null, even though the getter reads the
		' two the same way.
		item.DataEfeito = varDataEfeito
		
		item.Movimento = varMovimento
		
		item.NumeroDias = varNumeroDias
		
		item.HorarioParcial = varHorarioParcial
		
		item.HorarioCompleto = varHorarioCompleto
		
		item.CategoriaProfissional = varCategoriaProfissional
		
		item.Remuneracao111Valor = varRemuneracao111Valor
		
		item.Quota111Valor = varQuota111Valor
		
		item.Contribuicao111Valor = varContribuicao111Valor
		
		item.Remuneracao242Valor = varRemuneracao242Valor
		
		item.Quota242Valor = varQuota242Valor
		
		item.Contribuicao242Valor = varContribuicao242Valor
		
		item.Remuneracao = varRemuneracao
		
		item.Quota = varQuota
		
		item.Contribuicao = varContribuicao
		
		item.TaxaFuncionario = varTaxaFuncionario
		
		item.TaxaEntidade = varTaxaEntidade
		
		' A False argument is written as False, never as null.
		item.RegistoManual = varRegistoManual
		
		' Stored exactly as passed. A caller that wants the current time must pass it.
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.DeletedOn = varDeletedOn
		
		item.DeletedBy = varDeletedBy
	
		' The user name comes from the current web request's user when running under ASP.NET.
		' Otherwise it comes from the thread principal, as in a batch or service run. The name is
		' handed to Save as the acting user.
		If System.Web.HttpContext.Current IsNot Nothing Then
		' Save receives Identity.Name as its user argument. This method never copies that name
		' into CreatedBy or ModifiedBy itself.
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
		' Outside ASP.NET, this is whatever principal the host process has set on the current
		' thread.
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	 ''' <summary>
	 ''' Overwrites all thirty non-key columns of the row whose key is varPk_FicheiroCGAValores. The
	 ''' row is not read first, so every column the caller does not mean to change must be passed
	 ''' its current value. That includes the Created and Deleted audit columns. As in Insert, the
	 ''' value-typed parameters cannot carry null. A column that was null is written back as 0,
	 ''' False or 1 Jan 1900.
	 ''' </summary>
	 Public Shared Sub Update(varPk_FicheiroCGAValores As Integer, varFk_FicheiroCGA As Integer, varFk_Vencimento As Integer, varFk_Pessoal As Integer, varNomeBeneficiario As String, varNumeroCGA As String, varCodigoSituacao As String, varDataEfeito As DateTime, varMovimento As Integer, varNumeroDias As Double, varHorarioParcial As Double, varHorarioCompleto As Double, varCategoriaProfissional As String, varRemuneracao111Valor As Double, varQuota111Valor As Double, varContribuicao111Valor As Double, varRemuneracao242Valor As Double, varQuota242Valor As Double, varContribuicao242Valor As Double, varRemuneracao As Double, varQuota As Double, varContribuicao As Double, varTaxaFuncionario As Double, varTaxaEntidade As Double, varRegistoManual As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
		' This object is not loaded from the database. It only holds the key and the values
		' assigned below.
		Dim item As New FicheiroCGAValore()
		
		' The key picks the row that Save updates. The other assignments only supply column
		' values.
		item.Pk_FicheiroCGAValores = varPk_FicheiroCGAValores
		
		' These are the same thirty assignments as Insert, in the same order. A change to one
		' method's parameter list needs the matching change in the other.
		item.Fk_FicheiroCGA = varFk_FicheiroCGA
		
		item.Fk_Vencimento = varFk_Vencimento
		
		item.Fk_Pessoal = varFk_Pessoal
		
		' A Nothing string writes null to this column. Only the string parameters let Update clear
		' a value.
		item.NomeBeneficiario = varNomeBeneficiario
		
		item.NumeroCGA = varNumeroCGA
		
		item.CodigoSituacao = varCodigoSituacao
		
		item.DataEfeito = varDataEfeito
		
		item.Movimento = varMovimento
		
		item.NumeroDias = varNumeroDias
		
		item.HorarioParcial = varHorarioParcial
		
		item.HorarioCompleto = varHorarioCompleto
		
		item.CategoriaProfissional = varCategoriaProfissional
		
		item.Remuneracao111Valor = varRemuneracao111Valor
		
		item.Quota111Valor = varQuota111Valor
		
		item.Contribuicao111Valor = varContribuicao111Valor
		
		item.Remuneracao242Valor = varRemuneracao242Valor
		
		item.Quota242Valor = varQuota242Valor
		
		item.Contribuicao242Valor = varContribuicao242Valor
		
		item.Remuneracao = varRemuneracao
		
		item.Quota = varQuota
		
		item.Contribuicao = varContribuicao
		
		item.TaxaFuncionario = varTaxaFuncionario
		
		item.TaxaEntidade = varTaxaEntidade
		
		item.RegistoManual = varRegistoManual
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.DeletedOn = varDeletedOn
		
		item.DeletedBy = varDeletedBy
	    ' IsNew must be cleared after the values are assigned and before Save. The object comes
	    ' from New(), which marks it new. Without this line Save would insert a new row with a
	    ' fresh key instead of updating the row keyed by varPk_FicheiroCGAValores.
	    item.IsNew = False
	    
		' Picks the user name the same way Insert does: the web request user when an HttpContext
		' exists, otherwise the thread principal.
		If System.Web.HttpContext.Current IsNot Nothing Then
        ' Runs with IsNew already False, so this Save goes to the row chosen by the key assigned
        ' above.
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
        ' Same thread-principal fallback as Insert.
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
	
#Region " Typed Columns "

	  
	''' <summary>
	''' Position 0 is the first column added in GetTableSchema. Each property below reads the next
	''' index, in the same order the columns are added.
	''' </summary>
	Public Shared ReadOnly Property Pk_FicheiroCGAValoresColumn() As TableSchema.TableColumn
		Get
			' Reads through Schema rather than BaseSchema, so the first call from anywhere
			' triggers the build instead of indexing into Nothing.
			Return Schema.Columns(0)
		End Get
	End Property
	  
	Public Shared ReadOnly Property Fk_FicheiroCGAColumn() As TableSchema.TableColumn
		Get
			' Index 1, FK_FicheiroCGA, is the second Add.
			Return Schema.Columns(1)
		End Get
	End Property
	  
	Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	  
	Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	  
	Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
		Get
			' Index 4, NomeBeneficiario, is the first text column.
			Return Schema.Columns(4)
		End Get
	End Property
	  
	Public Shared ReadOnly Property NumeroCGAColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	  
	Public Shared ReadOnly Property CodigoSituacaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	  
	Public Shared ReadOnly Property DataEfeitoColumn() As TableSchema.TableColumn
		Get
			' Index 7, DataEfeito. A column inserted earlier in GetTableSchema would shift this
			' index and every later one by one.
			Return Schema.Columns(7)
		End Get
	End Property
	  
	Public Shared ReadOnly Property MovimentoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	  
	Public Shared ReadOnly Property NumeroDiasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	  
	Public Shared ReadOnly Property HorarioParcialColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	  
	Public Shared ReadOnly Property HorarioCompletoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	  
	Public Shared ReadOnly Property CategoriaProfissionalColumn() As TableSchema.TableColumn
		Get
			' Schema.Columns(12) is CategoriaProfissional because it is the thirteenth Add.
			Return Schema.Columns(12)
		End Get
	End Property
	  
	Public Shared ReadOnly Property Remuneracao111ValorColumn() As TableSchema.TableColumn
		Get
			' Index 13 starts the 111 group.
			Return Schema.Columns(13)
		End Get
	End Property
	  
	Public Shared ReadOnly Property Quota111ValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(14)
		End Get
	End Property
	  
	Public Shared ReadOnly Property Contribuicao111ValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(15)
		End Get
	End Property
	  
	Public Shared ReadOnly Property Remuneracao242ValorColumn() As TableSchema.TableColumn
		Get
			' Index 16 starts the 242 group.
			Return Schema.Columns(16)
		End Get
	End Property
	  
	Public Shared ReadOnly Property Quota242ValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(17)
		End Get
	End Property
	  
	Public Shared ReadOnly Property Contribuicao242ValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(18)
		End Get
	End Property
	  
	Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
		Get
			' Index 19 starts the overall totals.
			Return Schema.Columns(19)
		End Get
	End Property
	  
	Public Shared ReadOnly Property QuotaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(20)
		End Get
	End Property
	  
	Public Shared ReadOnly Property ContribuicaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(21)
		End Get
	End Property
	  
	Public Shared ReadOnly Property TaxaFuncionarioColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(22)
		End Get
	End Property
	  
	Public Shared ReadOnly Property TaxaEntidadeColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(23)
		End Get
	End Property
	  
	Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
		Get
			' Index 24 is the only Boolean column.
			Return Schema.Columns(24)
		End Get
	End Property
	  
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			' Index 25, CreatedOn, is the first audit column.
			Return Schema.Columns(25)
		End Get
	End Property
	  
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(26)
		End Get
	End Property
	  
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(27)
		End Get
	End Property
	  
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(28)
		End Get
	End Property
	  
	Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
		Get
			' Index 29, DeletedOn, is the last DateTime column.
			Return Schema.Columns(29)
		End Get
	End Property
	  
	''' <summary>
	''' Comes from the same shared schema as the others, so each call returns the TableColumn object
	''' that GetTableSchema added last.
	''' </summary>
	Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
		Get
			' Index 30 is the last of the 31 columns added in GetTableSchema.
			Return Schema.Columns(30)
		End Get
	End Property
	
#End Region
	
End Class
End Namespace
