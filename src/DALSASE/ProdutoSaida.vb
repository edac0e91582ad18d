' Maps rows of the dbo.P_ProdutoSaida table onto a SubSonic ActiveRecord object with typed
' properties, one per column. A shared schema object is built once by GetTableSchema, stored in
' BaseSchema and registered with the "SubSonicProviderGallerex" provider, and every constructor,
' the Schema property, CreateQuery and the typed column accessors go through it. Instance
' properties read and write column values by name through the Columns structure. Nullable columns
' pair a typed property with a HasValue property, because the typed getters turn NULL into a
' default value. The shared Insert and Update helpers fill a fresh instance and save it under the
' caller's identity name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE

''' <summary>
''' ActiveRecord class which wraps the P_ProdutoSaida table.
''' </summary>
<Serializable()> _
Public Class ProdutoSaida
    Inherits ActiveRecord(Of ProdutoSaida)
    ''' <summary>
    ''' Creates an empty record for insertion: the schema must be built first so that SetDefaults
    ''' and MarkNew have column metadata to work with, and MarkNew leaves the object flagged as new
    ''' so a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
	    SetSQLProps
		InitSetDefaults
		MarkNew
		
    End Sub
	
	''' <summary>
	''' Creates an empty new record but skips InitSetDefaults; column defaults are applied only when
	''' useDatabaseDefaults is True, so passing False leaves every column at whatever the base class
	''' starts with.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
	    SetSQLProps
		If useDatabaseDefaults
			' Runs only on the True branch, which is the sole difference between the two outcomes
			' of this constructor.
			ForceDefaults
		End If		
		' Marking the object new regardless of the defaults choice keeps Save on the insert path
		' for both branches.
		MarkNew
	End Sub
	
	''' <summary>
	''' A thin private wrapper so that each constructor applies the base-class defaults through one
	''' call; it must run after SetSQLProps because defaults come from the schema columns.
	''' </summary>
	Private Sub InitSetDefaults()
        SetDefaults
	End Sub
	
	''' <summary>
	''' Builds the schema, applies defaults and then loads the row whose primary key equals keyID,
	''' so loaded column values overwrite the defaults that were set just before.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps
		InitSetDefaults
		' The load happens last; reversing it with InitSetDefaults would wipe the loaded values
		' back to defaults.
		LoadByKey(keyID)
	End Sub
	 
	''' <summary>
	''' Same sequence as the key constructor, but the row is selected by matching columnName against
	''' columnValue; columnName should be one of the strings in the Columns structure so that it
	''' names a column of this table.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps
        InitSetDefaults
		LoadByParam(columnName,columnValue)
    End Sub
	
    ''' <summary>
    ''' Shared entry point that every constructor and the Schema getter calls before touching column
    ''' metadata; it is cheap after the first call because GetTableSchema returns early once the
    ''' schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps() 
		GetTableSchema()        
    End Sub
    
	
	''' <summary>
	''' Lazily exposes the shared table schema; the typed column accessors and CreateQuery reach the
	''' metadata only through here, so the first access from any of them triggers schema
	''' construction.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
	    Get
	        ' BaseSchema stays Nothing until GetTableSchema assigns it, so this check is what
	        ' makes the first access build it.
	        If BaseSchema Is Nothing Then
	            SetSQLProps
	        End If
	        Return BaseSchema
	    End Get
	End Property
	
	''' <summary>
	''' Builds the column metadata for P_ProdutoSaida exactly once per process, then publishes it
	''' both as BaseSchema and to the named provider so that later queries against this table name
	''' can resolve it.
	''' </summary>
	Private Shared Sub GetTableSchema() 
		' Guards the whole construction; without it every constructor call would rebuild the
		' column list and register the schema with the provider again.
		If Not IsSchemaInitialized Then
			' Make sure to assign this inside the script, otherwise the offline tables 
			' may get stamped with the wrong provider (when the .util is used)
			Dim schemaTable As New TableSchema.Table("P_ProdutoSaida", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
			' Starts with an empty collection; the Add calls below fill it in a fixed order, and
			' that order defines the indexes used by the typed column accessors near the end of
			' the class.
			schemaTable.Columns = New TableSchema.TableColumnCollection()
			' Qualifies the table with the dbo schema.
			schemaTable.SchemaName = "dbo"
			'columns
			Dim colvarPkProdutoSaida As New TableSchema.TableColumn(schemaTable)
			colvarPkProdutoSaida.ColumnName = "PK_ProdutoSaida"
			colvarPkProdutoSaida.DataType = DbType.Int32
			colvarPkProdutoSaida.MaxLength = 0
			' The key is generated by the database, so code that inserts through this class should
			' not rely on a value assigned to Pk_ProdutoSaida before Save.
			colvarPkProdutoSaida.AutoIncrement = True
			colvarPkProdutoSaida.IsNullable = False
			colvarPkProdutoSaida.IsPrimaryKey = True
			' No column in this schema is flagged as a foreign key, including those whose names
			' start with FK, so the metadata carries no relation information.
			colvarPkProdutoSaida.IsForeignKey = False
			colvarPkProdutoSaida.IsReadOnly = False
			
			' Index 0 of the collection; Pk_ProdutoSaidaColumn depends on this being the first
			' Add.
			schemaTable.Columns.Add(colvarPkProdutoSaida)
				
			Dim colvarAnoEconomico As New TableSchema.TableColumn(schemaTable)
			colvarAnoEconomico.ColumnName = "AnoEconomico"
			colvarAnoEconomico.DataType = DbType.Int32
			colvarAnoEconomico.MaxLength = 0
			colvarAnoEconomico.AutoIncrement = False
			' Every column except the primary key is declared nullable, which is why the matching
			' properties come with a HasValue companion.
			colvarAnoEconomico.IsNullable = True
			colvarAnoEconomico.IsPrimaryKey = False
			colvarAnoEconomico.IsForeignKey = False
			colvarAnoEconomico.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarAnoEconomico)
				
			Dim colvarFkProdutoConfiguracao As New TableSchema.TableColumn(schemaTable)
			colvarFkProdutoConfiguracao.ColumnName = "FK_ProdutoConfiguracao"
			colvarFkProdutoConfiguracao.DataType = DbType.Int32
			colvarFkProdutoConfiguracao.MaxLength = 0
			colvarFkProdutoConfiguracao.AutoIncrement = False
			colvarFkProdutoConfiguracao.IsNullable = True
			colvarFkProdutoConfiguracao.IsPrimaryKey = False
			colvarFkProdutoConfiguracao.IsForeignKey = False
			colvarFkProdutoConfiguracao.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarFkProdutoConfiguracao)
				
			Dim colvarFkFornecedor As New TableSchema.TableColumn(schemaTable)
			colvarFkFornecedor.ColumnName = "FK_Fornecedor"
			colvarFkFornecedor.DataType = DbType.Int32
			colvarFkFornecedor.MaxLength = 0
			colvarFkFornecedor.AutoIncrement = False
			colvarFkFornecedor.IsNullable = True
			colvarFkFornecedor.IsPrimaryKey = False
			colvarFkFornecedor.IsForeignKey = False
			colvarFkFornecedor.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarFkFornecedor)
				
			Dim colvarFkTipoSaida As New TableSchema.TableColumn(schemaTable)
			colvarFkTipoSaida.ColumnName = "FK_TipoSaida"
			colvarFkTipoSaida.DataType = DbType.Int32
			colvarFkTipoSaida.MaxLength = 0
			colvarFkTipoSaida.AutoIncrement = False
			colvarFkTipoSaida.IsNullable = True
			colvarFkTipoSaida.IsPrimaryKey = False
			colvarFkTipoSaida.IsForeignKey = False
			colvarFkTipoSaida.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarFkTipoSaida)
				
			Dim colvarFkArmazem As New TableSchema.TableColumn(schemaTable)
			colvarFkArmazem.ColumnName = "FK_Armazem"
			colvarFkArmazem.DataType = DbType.Int32
			colvarFkArmazem.MaxLength = 0
			colvarFkArmazem.AutoIncrement = False
			colvarFkArmazem.IsNullable = True
			colvarFkArmazem.IsPrimaryKey = False
			colvarFkArmazem.IsForeignKey = False
			colvarFkArmazem.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarFkArmazem)
				
			Dim colvarStockAtual As New TableSchema.TableColumn(schemaTable)
			colvarStockAtual.ColumnName = "StockAtual"
			' Stock, quantity and total value columns are typed as Double, so their properties
			' carry floating point values and read 0 when NULL.
			colvarStockAtual.DataType = DbType.Double
			colvarStockAtual.MaxLength = 0
			colvarStockAtual.AutoIncrement = False
			colvarStockAtual.IsNullable = True
			colvarStockAtual.IsPrimaryKey = False
			colvarStockAtual.IsForeignKey = False
			colvarStockAtual.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarStockAtual)
				
			Dim colvarQuantidadeSaida As New TableSchema.TableColumn(schemaTable)
			colvarQuantidadeSaida.ColumnName = "QuantidadeSaida"
			colvarQuantidadeSaida.DataType = DbType.Double
			colvarQuantidadeSaida.MaxLength = 0
			colvarQuantidadeSaida.AutoIncrement = False
			colvarQuantidadeSaida.IsNullable = True
			colvarQuantidadeSaida.IsPrimaryKey = False
			colvarQuantidadeSaida.IsForeignKey = False
			colvarQuantidadeSaida.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarQuantidadeSaida)
				
			Dim colvarDataSaida As New TableSchema.TableColumn(schemaTable)
			colvarDataSaida.ColumnName = "DataSaida"
			' DateTime columns read back as a fixed sentinel DateTime from their getters when
			' NULL, not as an empty value.
			colvarDataSaida.DataType = DbType.DateTime
			colvarDataSaida.MaxLength = 0
			colvarDataSaida.AutoIncrement = False
			colvarDataSaida.IsNullable = True
			colvarDataSaida.IsPrimaryKey = False
			colvarDataSaida.IsForeignKey = False
			colvarDataSaida.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarDataSaida)
				
			Dim colvarFkMovimentoProgramaExterno As New TableSchema.TableColumn(schemaTable)
			colvarFkMovimentoProgramaExterno.ColumnName = "FK_MovimentoProgramaExterno"
			colvarFkMovimentoProgramaExterno.DataType = DbType.Int32
			colvarFkMovimentoProgramaExterno.MaxLength = 0
			colvarFkMovimentoProgramaExterno.AutoIncrement = False
			colvarFkMovimentoProgramaExterno.IsNullable = True
			colvarFkMovimentoProgramaExterno.IsPrimaryKey = False
			colvarFkMovimentoProgramaExterno.IsForeignKey = False
			colvarFkMovimentoProgramaExterno.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarFkMovimentoProgramaExterno)
				
			Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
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
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			' CreatedBy and ModifiedBy are limited to 50 ANSI characters, the same length bound
			' the schema gives both of them.
			colvarCreatedBy.MaxLength = 50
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
			colvarModifiedBy.MaxLength = 50
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarModifiedBy)
				
			Dim colvarValorTotalSaida As New TableSchema.TableColumn(schemaTable)
			colvarValorTotalSaida.ColumnName = "ValorTotalSaida"
			colvarValorTotalSaida.DataType = DbType.Double
			colvarValorTotalSaida.MaxLength = 0
			colvarValorTotalSaida.AutoIncrement = False
			colvarValorTotalSaida.IsNullable = True
			colvarValorTotalSaida.IsPrimaryKey = False
			colvarValorTotalSaida.IsForeignKey = False
			colvarValorTotalSaida.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarValorTotalSaida)
				
			Dim colvarSaidaManual As New TableSchema.TableColumn(schemaTable)
			colvarSaidaManual.ColumnName = "SaidaManual"
			' The single Boolean column; its getter cannot distinguish NULL from False, so check
			' SaidaManualHasValue when that matters.
			colvarSaidaManual.DataType = DbType.Boolean
			colvarSaidaManual.MaxLength = 0
			colvarSaidaManual.AutoIncrement = False
			colvarSaidaManual.IsNullable = True
			colvarSaidaManual.IsPrimaryKey = False
			colvarSaidaManual.IsForeignKey = False
			colvarSaidaManual.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarSaidaManual)
				
			Dim colvarFkSaidaProdutoPrincipal As New TableSchema.TableColumn(schemaTable)
			' This column name uses the mixed-case "Fk_" prefix, unlike the "FK_" columns above,
			' and the matching entry in the Columns structure repeats it exactly.
			colvarFkSaidaProdutoPrincipal.ColumnName = "Fk_SaidaProdutoPrincipal"
			colvarFkSaidaProdutoPrincipal.DataType = DbType.Int32
			colvarFkSaidaProdutoPrincipal.MaxLength = 0
			colvarFkSaidaProdutoPrincipal.AutoIncrement = False
			colvarFkSaidaProdutoPrincipal.IsNullable = True
			colvarFkSaidaProdutoPrincipal.IsPrimaryKey = False
			colvarFkSaidaProdutoPrincipal.IsForeignKey = False
			colvarFkSaidaProdutoPrincipal.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarFkSaidaProdutoPrincipal)
				
			Dim colvarDescricaoDoMovimento As New TableSchema.TableColumn(schemaTable)
			colvarDescricaoDoMovimento.ColumnName = "DescricaoDoMovimento"
			colvarDescricaoDoMovimento.DataType = DbType.AnsiString
			' The movement description is the widest column, declared as ANSI text up to 8000
			' characters.
			colvarDescricaoDoMovimento.MaxLength = 8000
			colvarDescricaoDoMovimento.AutoIncrement = False
			colvarDescricaoDoMovimento.IsNullable = True
			colvarDescricaoDoMovimento.IsPrimaryKey = False
			colvarDescricaoDoMovimento.IsForeignKey = False
			colvarDescricaoDoMovimento.IsReadOnly = False
			
			schemaTable.Columns.Add(colvarDescricaoDoMovimento)
				
			' Assigning BaseSchema before registering with the provider means the Schema property
			' stops rebuilding from here on; the provider registration under the table name lets
			' later queries against this table find the same schema object.
			BaseSchema = schemaTable
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderGallerex").AddSchema("P_ProdutoSaida",schemaTable)
		End If
	End Sub
	
	''' <summary>
	''' Returns a SubSonic Query bound to this table's schema; going through Schema guarantees the
	''' schema exists before the query is built.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	
	#Region "Props"
	  
	''' <summary>
	''' Primary key accessor with no NULL handling, because the key column is declared not nullable
	''' and auto-incremented.
	''' </summary>
	<XmlAttribute("Pk_ProdutoSaida")> _
	Public Property Pk_ProdutoSaida As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_ProdutoSaida)
		End Get
		Set
			SetColumnValue(Columns.Pk_ProdutoSaida, Value)
		End Set
	End Property
	  
	''' <summary>
	''' Nullable Integer column exposed as a plain Integer; read AnoEconomicoHasValue to tell a
	''' stored 0 from a NULL.
	''' </summary>
	<XmlAttribute("AnoEconomico")> _
	Public Property AnoEconomico As Integer
		Get
			' Reads the column as Nullable(Of Integer) first so a database NULL does not fail
			' conversion to Integer.
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico)
						If Not retVal.HasValue Then
				' Returning Nothing from an Integer getter yields 0 in Visual Basic, so a NULL
				' AnoEconomico reads as 0.
				Return Nothing
			Else
				return retVal.Value
			End If
		End Get
		Set
			' The setter always stores an Integer, so this property can never write NULL; clearing
			' the column goes through AnoEconomicoHasValue instead.
			SetColumnValue(Columns.AnoEconomico, Value)
		End Set
	End Property
	
	''' <summary>
	''' Reports and controls NULL for AnoEconomico. Example: column NULL, so the getter here returns
	''' False and AnoEconomico reads 0; setting this to True stores 0, after which it returns True
	''' and AnoEconomico still reads 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property AnoEconomicoHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		' The current value is read before deciding, so setting True does not overwrite a value
		' already present.
		Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			' Writes NULL into the column; AnoEconomico will then read 0 until a real value is
			' set.
			SetColumnValue(Columns.AnoEconomico, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				' Only reached when the column was NULL; if AnoEconomico already held 5, setting
				' True leaves the 5 in place.
				SetColumnValue(Columns.AnoEconomico, 0)
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' Same NULL-to-0 reading as AnoEconomico; use Fk_ProdutoConfiguracaoHasValue to see whether
	''' the column really holds a value.
	''' </summary>
	<XmlAttribute("Fk_ProdutoConfiguracao")> _
	Public Property Fk_ProdutoConfiguracao As Integer
		Get
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoConfiguracao)
						If Not retVal.HasValue Then
				Return Nothing
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.Fk_ProdutoConfiguracao, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Fk_ProdutoConfiguracaoHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoConfiguracao)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		' Setting False clears the column to NULL; setting True fills it with 0 only when it is
		' NULL at that moment.
		Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoConfiguracao)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.Fk_ProdutoConfiguracao, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				SetColumnValue(Columns.Fk_ProdutoConfiguracao, 0)
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable Integer column exposed as Integer, so a NULL reads as 0 and a written value is
	''' never NULL.
	''' </summary>
	<XmlAttribute("Fk_Fornecedor")> _
	Public Property Fk_Fornecedor As Integer
		Get
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Fornecedor)
						If Not retVal.HasValue Then
				Return Nothing
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.Fk_Fornecedor, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Fk_FornecedorHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Fornecedor)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		' Same rules as the other HasValue setters: False stores NULL, True stores 0 only if the
		' column is currently NULL.
		Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Fornecedor)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.Fk_Fornecedor, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				SetColumnValue(Columns.Fk_Fornecedor, 0)
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' A NULL in FK_TipoSaida reads back as 0 through this getter.
	''' </summary>
	<XmlAttribute("Fk_TipoSaida")> _
	Public Property Fk_TipoSaida As Integer
		Get
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoSaida)
						If Not retVal.HasValue Then
				Return Nothing
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.Fk_TipoSaida, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Fk_TipoSaidaHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoSaida)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		' Setting Fk_TipoSaidaHasValue True on a NULL column stores 0, which then reads the same
		' as the earlier NULL through Fk_TipoSaida.
		Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoSaida)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.Fk_TipoSaida, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				SetColumnValue(Columns.Fk_TipoSaida, 0)
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' A NULL in FK_Armazem reads back as 0; Fk_ArmazemHasValue distinguishes the two cases.
	''' </summary>
	<XmlAttribute("Fk_Armazem")> _
	Public Property Fk_Armazem As Integer
		Get
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Armazem)
						If Not retVal.HasValue Then
				Return Nothing
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.Fk_Armazem, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Fk_ArmazemHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Armazem)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		' Clearing with False is the only way this class writes NULL into FK_Armazem.
		Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Armazem)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.Fk_Armazem, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				SetColumnValue(Columns.Fk_Armazem, 0)
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable Double exposed as Double; Nothing converts to 0.0, so a NULL stock reads the same
	''' as zero stock.
	''' </summary>
	<XmlAttribute("StockAtual")> _
	Public Property StockAtual As Double
		Get
			Dim retVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.StockAtual)
						If Not retVal.HasValue Then
				Return Nothing
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.StockAtual, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property StockAtualHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.StockAtual)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		Dim retVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.StockAtual)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.StockAtual, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				' Fills a NULL StockAtual with 0 when HasValue is set True; an existing value such
				' as 12.5 stays untouched.
				SetColumnValue(Columns.StockAtual, 0)
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' A NULL QuantidadeSaida reads as 0.0, the same as a recorded zero quantity;
	''' QuantidadeSaidaHasValue separates them.
	''' </summary>
	<XmlAttribute("QuantidadeSaida")> _
	Public Property QuantidadeSaida As Double
		Get
			Dim retVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.QuantidadeSaida)
						If Not retVal.HasValue Then
				Return Nothing
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.QuantidadeSaida, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property QuantidadeSaidaHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.QuantidadeSaida)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		Dim retVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.QuantidadeSaida)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.QuantidadeSaida, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				' True only fills a NULL quantity with 0; it never resets an existing quantity.
				SetColumnValue(Columns.QuantidadeSaida, 0)
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable DateTime column exposed as DateTime, with a fixed sentinel in place of NULL.
	''' </summary>
	<XmlAttribute("DataSaida")> _
	Public Property DataSaida As DateTime
		Get
			Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSaida)
						If Not retVal.HasValue Then
				' This sentinel is what callers see for a NULL DataSaida; code comparing dates
				' must treat it as "no date" or use DataSaidaHasValue.
				Return New DateTime(1900, 1, 1)
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.DataSaida, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DataSaidaHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSaida)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSaida)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.DataSaida, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				' Setting DataSaidaHasValue True on a NULL column stores the same sentinel the
				' getter returns, so the getter's output does not change but the column stops
				' being NULL.
				SetColumnValue(Columns.DataSaida, New DateTime(1900, 1, 1))
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' A NULL FK_MovimentoProgramaExterno reads back as 0.
	''' </summary>
	<XmlAttribute("Fk_MovimentoProgramaExterno")> _
	Public Property Fk_MovimentoProgramaExterno As Integer
		Get
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MovimentoProgramaExterno)
						If Not retVal.HasValue Then
				Return Nothing
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.Fk_MovimentoProgramaExterno, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Fk_MovimentoProgramaExternoHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MovimentoProgramaExterno)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		' Same rules as the other HasValue setters: False stores NULL, True stores 0 only if the
		' column is currently NULL.
		Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MovimentoProgramaExterno)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.Fk_MovimentoProgramaExterno, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				SetColumnValue(Columns.Fk_MovimentoProgramaExterno, 0)
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' A NULL CreatedOn reads as the sentinel DateTime, not as the current time.
	''' </summary>
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn As DateTime
		Get
			Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
						If Not retVal.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.CreatedOn, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property CreatedOnHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.CreatedOn, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				' Storing the sentinel here makes CreatedOnHasValue report True while the getter's
				' result stays the same.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' String columns need no HasValue companion; the value is returned as GetColumnValue gives it,
	''' without any substitution for NULL.
	''' </summary>
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set
			SetColumnValue(Columns.CreatedBy, Value)
		End Set
	End Property
	
	''' <summary>
	''' Same sentinel handling as CreatedOn: a NULL ModifiedOn reads as the fixed DateTime.
	''' </summary>
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn As DateTime
		Get
			Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
						If Not retVal.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.ModifiedOn, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		' The read happens before the branch, so setting True on a filled column keeps its
		' existing timestamp.
		Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.ModifiedOn, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' Returned as GetColumnValue gives it, with no default substitution for NULL.
	''' </summary>
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set
			SetColumnValue(Columns.ModifiedBy, Value)
		End Set
	End Property
	
	''' <summary>
	''' A NULL total value reads as 0.0.
	''' </summary>
	<XmlAttribute("ValorTotalSaida")> _
	Public Property ValorTotalSaida As Double
		Get
			Dim retVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalSaida)
						If Not retVal.HasValue Then
				Return Nothing
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.ValorTotalSaida, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ValorTotalSaidaHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalSaida)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		Dim retVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalSaida)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.ValorTotalSaida, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				' Fills a NULL total with 0 only; an existing total is kept.
				SetColumnValue(Columns.ValorTotalSaida, 0)
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' A NULL SaidaManual reads as False, the same as a stored False.
	''' </summary>
	<XmlAttribute("SaidaManual")> _
	Public Property SaidaManual As Boolean
		Get
			Dim retVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.SaidaManual)
						If Not retVal.HasValue Then
				Return False
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.SaidaManual, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property SaidaManualHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.SaidaManual)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		Dim retVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.SaidaManual)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.SaidaManual, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				' Setting SaidaManualHasValue True on a NULL column stores False, so the getter's
				' result is unchanged and only the NULL state goes away.
				SetColumnValue(Columns.SaidaManual, False)
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' A NULL Fk_SaidaProdutoPrincipal reads back as 0.
	''' </summary>
	<XmlAttribute("Fk_SaidaProdutoPrincipal")> _
	Public Property Fk_SaidaProdutoPrincipal As Integer
		Get
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SaidaProdutoPrincipal)
						If Not retVal.HasValue Then
				Return Nothing
			Else
				return retVal.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.Fk_SaidaProdutoPrincipal, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Fk_SaidaProdutoPrincipalHasValue As Boolean
		Get
			' See if we are full of NULLs.
			Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SaidaProdutoPrincipal)
			If (retVal.HasValue = False) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
		Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SaidaProdutoPrincipal)			  
		' Set or clear the value based on the passed in value.
		If (Value = False) Then
			SetColumnValue(Columns.Fk_SaidaProdutoPrincipal, Nothing)
		Else
			' If the value passed is "true", and we haven't already filled this in as a non-null value, then set a default.
			If ((Value = True) And (retVal.HasValue = False)) Then
				' Fills a NULL column with 0 when HasValue is set True, matching the getter's
				' reading of NULL.
				SetColumnValue(Columns.Fk_SaidaProdutoPrincipal, 0)
			End If
		End If
		End Set
	End Property
	
	''' <summary>
	''' Text of up to the schema's 8000-character limit, returned without NULL substitution.
	''' </summary>
	<XmlAttribute("DescricaoDoMovimento")> _
	Public Property DescricaoDoMovimento As String
		Get
			Return GetColumnValue(Of String)(Columns.DescricaoDoMovimento)
		End Get
		Set
			SetColumnValue(Columns.DescricaoDoMovimento, Value)
		End Set
	End Property
	
	#End Region
	
	
	#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names as shared strings, one per column, for use with
	''' GetColumnValue, SetColumnValue and the key-value constructor; each value matches a
	''' ColumnName set in GetTableSchema.
	''' </summary>
	Public Structure Columns
		Dim x As Integer ' Used to prevent the "Structure Columns must contain at least one variable or event" Error
		''' <summary>
		''' The property is named Pk_ProdutoSaida while the stored name is "PK_ProdutoSaida"; the
		''' string value, not the field name, is what reaches the column lookups.
		''' </summary>
		Public Shared Pk_ProdutoSaida As String = "PK_ProdutoSaida"
		Public Shared AnoEconomico As String = "AnoEconomico"
		Public Shared Fk_ProdutoConfiguracao As String = "FK_ProdutoConfiguracao"
		Public Shared Fk_Fornecedor As String = "FK_Fornecedor"
		Public Shared Fk_TipoSaida As String = "FK_TipoSaida"
		Public Shared Fk_Armazem As String = "FK_Armazem"
		Public Shared StockAtual As String = "StockAtual"
		Public Shared QuantidadeSaida As String = "QuantidadeSaida"
		Public Shared DataSaida As String = "DataSaida"
		Public Shared Fk_MovimentoProgramaExterno As String = "FK_MovimentoProgramaExterno"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared ValorTotalSaida As String = "ValorTotalSaida"
		Public Shared SaidaManual As String = "SaidaManual"
		''' <summary>
		''' Keeps the mixed-case "Fk_" spelling used for this column in the schema.
		''' </summary>
		Public Shared Fk_SaidaProdutoPrincipal As String = "Fk_SaidaProdutoPrincipal"
		Public Shared DescricaoDoMovimento As String = "DescricaoDoMovimento"
	End Structure
	#End Region	
	
	#Region "Querying"	
	''' <summary>
	''' Inserts one row from plain values: every parameter is non-nullable, so this helper cannot
	''' write NULL into any column, and Integer 0 or the DateTime passed in is stored as given.
	''' </summary>
	Public Shared Sub Insert(	 
						varAnoEconomico As Integer, 
						varFk_ProdutoConfiguracao As Integer, 
						varFk_Fornecedor As Integer, 
						varFk_TipoSaida As Integer, 
						varFk_Armazem As Integer, 
						varStockAtual As Double, 
						varQuantidadeSaida As Double, 
						varDataSaida As DateTime, 
						varFk_MovimentoProgramaExterno As Integer, 
						varCreatedOn As DateTime, 
						varCreatedBy As String, 
						varModifiedOn As DateTime, 
						varModifiedBy As String, 
						varValorTotalSaida As Double, 
						varSaidaManual As Boolean, 
						varFk_SaidaProdutoPrincipal As Integer, 
						varDescricaoDoMovimento As String	)
	' The parameterless constructor marks the object new and applies defaults, so Save below
	' issues an insert and the primary key comes from the database.
	Dim item As New ProdutoSaida()
				
		 ' All seventeen non-key columns are assigned through their properties; Pk_ProdutoSaida is
		 ' not set because the column is auto-incremented.
		 item.AnoEconomico = varAnoEconomico
			item.Fk_ProdutoConfiguracao = varFk_ProdutoConfiguracao
			item.Fk_Fornecedor = varFk_Fornecedor
			item.Fk_TipoSaida = varFk_TipoSaida
			item.Fk_Armazem = varFk_Armazem
			item.StockAtual = varStockAtual
			item.QuantidadeSaida = varQuantidadeSaida
			item.DataSaida = varDataSaida
			item.Fk_MovimentoProgramaExterno = varFk_MovimentoProgramaExterno
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.ValorTotalSaida = varValorTotalSaida
			item.SaidaManual = varSaidaManual
			item.Fk_SaidaProdutoPrincipal = varFk_SaidaProdutoPrincipal
			item.DescricaoDoMovimento = varDescricaoDoMovimento
		
		' Inside a web request the saving identity comes from the request user; otherwise it falls
		' back to the current thread principal.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			' Used outside a web request, for example by batch or desktop callers.
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If			
	End Sub
	
	
	''' <summary>
	''' Overwrites an existing row identified by varPk_ProdutoSaida with the given values, without
	''' loading it first; every column is replaced, including CreatedOn and CreatedBy, so callers
	''' must pass the values they want kept.
	''' </summary>
	Public Shared Sub Update(		 
						varPk_ProdutoSaida As Integer, 
						varAnoEconomico As Integer, 
						varFk_ProdutoConfiguracao As Integer, 
						varFk_Fornecedor As Integer, 
						varFk_TipoSaida As Integer, 
						varFk_Armazem As Integer, 
						varStockAtual As Double, 
						varQuantidadeSaida As Double, 
						varDataSaida As DateTime, 
						varFk_MovimentoProgramaExterno As Integer, 
						varCreatedOn As DateTime, 
						varCreatedBy As String, 
						varModifiedOn As DateTime, 
						varModifiedBy As String, 
						varValorTotalSaida As Double, 
						varSaidaManual As Boolean, 
						varFk_SaidaProdutoPrincipal As Integer, 
						varDescricaoDoMovimento As String				)
	    ' A fresh object is used instead of loading the row, so nothing already stored is merged
	    ' in.
	    Dim item As New ProdutoSaida()
		
			' The key value selects which row Save updates once the object is no longer treated as
			' new.
			item.Pk_ProdutoSaida = varPk_ProdutoSaida
			item.AnoEconomico = varAnoEconomico
			item.Fk_ProdutoConfiguracao = varFk_ProdutoConfiguracao
			item.Fk_Fornecedor = varFk_Fornecedor
			item.Fk_TipoSaida = varFk_TipoSaida
			item.Fk_Armazem = varFk_Armazem
			item.StockAtual = varStockAtual
			item.QuantidadeSaida = varQuantidadeSaida
			item.DataSaida = varDataSaida
			item.Fk_MovimentoProgramaExterno = varFk_MovimentoProgramaExterno
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.ValorTotalSaida = varValorTotalSaida
			item.SaidaManual = varSaidaManual
			item.Fk_SaidaProdutoPrincipal = varFk_SaidaProdutoPrincipal
			item.DescricaoDoMovimento = varDescricaoDoMovimento
	      ' The constructor marked the object new; flipping IsNew here is what makes Save update
	      ' the existing row instead of inserting a new one.
	      item.IsNew = false
	      
	    ' The same identity choice as in Insert: the request user when a web context exists,
	    ' otherwise the thread principal.
	    If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

	#End Region	
	
	#Region "Typed Columns"
	
	''' <summary>
	''' Typed column accessors index Schema.Columns by position, so each index must match the order
	''' of the Add calls in GetTableSchema; reordering those calls would silently point these
	''' properties at other columns.
	''' </summary>
	Public Shared ReadOnly Property Pk_ProdutoSaidaColumn() As TableSchema.TableColumn
		Get
			' Index 0 is the primary key, the first column added.
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property AnoEconomicoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_ProdutoConfiguracaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_FornecedorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_TipoSaidaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_ArmazemColumn() As TableSchema.TableColumn
		Get
			' Index 5 corresponds to FK_Armazem, the sixth column added.
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property StockAtualColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property QuantidadeSaidaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property DataSaidaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_MovimentoProgramaExternoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			' Index 12 is ModifiedOn, added right after CreatedBy.
			Return Schema.Columns(12)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(13)
		End Get
	End Property
	
	Public Shared ReadOnly Property ValorTotalSaidaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(14)
		End Get
	End Property
	
	Public Shared ReadOnly Property SaidaManualColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(15)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_SaidaProdutoPrincipalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(16)
		End Get
	End Property
	
	Public Shared ReadOnly Property DescricaoDoMovimentoColumn() As TableSchema.TableColumn
		Get
			' Index 17 is the last column added, DescricaoDoMovimento; the schema holds 18
			' columns, indexed 0 to 17.
			Return Schema.Columns(17)
		End Get
	End Property
	
	
	#End Region	
End Class
End Namespace
