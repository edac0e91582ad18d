' Maps one row of the P_ProdutoConfiguracao table onto a SubSonic ActiveRecord, exposing each
' column as a typed property that reads and writes the record's column values by name. The table
' schema is built once on demand, cached in the shared base schema and registered with the
' SubSonicProviderGallerex provider; every constructor, query and typed column accessor goes
' through that step first. Nullable numeric, boolean and date columns are exposed as non-nullable
' values that substitute 0, False or 1900-01-01 for NULL, and each has a HasValue companion that
' reports or forces NULL. Shared Insert and Update helpers copy their arguments into a fresh
' instance and save it under the current web or thread user name. The typed column properties
' index the schema by position, so they depend on the order in which GetTableSchema adds the
' columns.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
	''' <summary>
	''' ActiveRecord class for the P_ProdutoConfiguracao table.
	''' </summary>
    <Serializable()> _
	Public Class ProdutoConfiguracao
		Inherits ActiveRecord(Of ProdutoConfiguracao)
		
		#Region "Default Settings"
		
		''' <summary>
		''' Schema setup must run first so that the default values and later column reads can
		''' resolve names against the columns. MarkNew comes last, so a following Save inserts a row
		''' rather than updating one. Insert and Update both build their instance through this
		''' constructor.
		''' </summary>
		Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults set to True, ForceDefaults runs in place of SetDefaults. With
		''' False, no defaults are applied at all, unlike the parameterless constructor. The record
		''' is marked new in both cases.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Only calls the base SetDefaults, so every constructor that applies defaults goes through
		''' this one method.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Fills the record from the row whose primary key equals keyID. Unlike the first two
		''' constructors it never calls MarkNew, so its new or loaded state is left to the load.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by any single column; columnName should be one of the strings in the Columns
		''' structure so that it matches a schema column.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared so that the Schema property can call it without an instance. The real work is
		''' guarded in GetTableSchema, so repeated calls from every constructor cost only a flag
		''' check.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema()
		End Sub
        #End Region
		
		#Region "Schema Accessor"
		''' <summary>
		''' The schema is built lazily. The first access from anywhere, including CreateQuery and
		''' the typed column properties, triggers the build, and later accesses return the cached
		''' table.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
    ''' <summary>
    ''' The IsSchemaInitialized guard makes the build happen once. Columns are added in a fixed
    ''' order, and that order sets the ordinals 0 to 15 that the typed column properties use, so
    ''' inserting or reordering an Add shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()           
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("P_ProdutoConfiguracao", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarPkProdutoConfiguracao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkProdutoConfiguracao.ColumnName = "PK_ProdutoConfiguracao"
            colvarPkProdutoConfiguracao.DataType = DbType.Int32
            colvarPkProdutoConfiguracao.MaxLength = 0
            colvarPkProdutoConfiguracao.AutoIncrement = True
            colvarPkProdutoConfiguracao.IsNullable = False
            colvarPkProdutoConfiguracao.IsPrimaryKey = True
            colvarPkProdutoConfiguracao.IsForeignKey = False
            colvarPkProdutoConfiguracao.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarPkProdutoConfiguracao)
                
            ' Declared nullable, which is why its property has the HasValue companion.
            ' IsForeignKey is False here, so no related-table accessors are generated for it.
            Dim colvarFkProduto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkProduto.ColumnName = "FK_Produto"
            colvarFkProduto.DataType = DbType.Int32
            colvarFkProduto.MaxLength = 0
            colvarFkProduto.AutoIncrement = False
            colvarFkProduto.IsNullable = True
            colvarFkProduto.IsPrimaryKey = False
            colvarFkProduto.IsForeignKey = False
            colvarFkProduto.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarFkProduto)
                
            Dim colvarFkSector As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkSector.ColumnName = "FK_Sector"
            colvarFkSector.DataType = DbType.Int32
            colvarFkSector.MaxLength = 0
            colvarFkSector.AutoIncrement = False
            colvarFkSector.IsNullable = True
            colvarFkSector.IsPrimaryKey = False
            colvarFkSector.IsForeignKey = False
            colvarFkSector.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarFkSector)
                
            ' Boolean and nullable, so a NULL here reads back through its property as False.
            Dim colvarProdutoComLucro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarProdutoComLucro.ColumnName = "ProdutoComLucro"
            colvarProdutoComLucro.DataType = DbType.Boolean
            colvarProdutoComLucro.MaxLength = 0
            colvarProdutoComLucro.AutoIncrement = False
            colvarProdutoComLucro.IsNullable = True
            colvarProdutoComLucro.IsPrimaryKey = False
            colvarProdutoComLucro.IsForeignKey = False
            colvarProdutoComLucro.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarProdutoComLucro)
                
            ' The price, rate and stock columns are all Double. MaxLength 0 is used for every
            ' non-string column; only the two AnsiString columns carry a length.
            Dim colvarPrecoCustoComIva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPrecoCustoComIva.ColumnName = "PrecoCustoComIva"
            colvarPrecoCustoComIva.DataType = DbType.Double
            colvarPrecoCustoComIva.MaxLength = 0
            colvarPrecoCustoComIva.AutoIncrement = False
            colvarPrecoCustoComIva.IsNullable = True
            colvarPrecoCustoComIva.IsPrimaryKey = False
            colvarPrecoCustoComIva.IsForeignKey = False
            colvarPrecoCustoComIva.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarPrecoCustoComIva)
                
            Dim colvarPrecoSubsidiado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPrecoSubsidiado.ColumnName = "PrecoSubsidiado"
            colvarPrecoSubsidiado.DataType = DbType.Double
            colvarPrecoSubsidiado.MaxLength = 0
            colvarPrecoSubsidiado.AutoIncrement = False
            colvarPrecoSubsidiado.IsNullable = True
            colvarPrecoSubsidiado.IsPrimaryKey = False
            colvarPrecoSubsidiado.IsForeignKey = False
            colvarPrecoSubsidiado.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarPrecoSubsidiado)
                
            Dim colvarPrecoVenda As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPrecoVenda.ColumnName = "PrecoVenda"
            colvarPrecoVenda.DataType = DbType.Double
            colvarPrecoVenda.MaxLength = 0
            colvarPrecoVenda.AutoIncrement = False
            colvarPrecoVenda.IsNullable = True
            colvarPrecoVenda.IsPrimaryKey = False
            colvarPrecoVenda.IsForeignKey = False
            colvarPrecoVenda.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarPrecoVenda)
                
            Dim colvarPercentagemLucro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPercentagemLucro.ColumnName = "PercentagemLucro"
            colvarPercentagemLucro.DataType = DbType.Double
            colvarPercentagemLucro.MaxLength = 0
            colvarPercentagemLucro.AutoIncrement = False
            colvarPercentagemLucro.IsNullable = True
            colvarPercentagemLucro.IsPrimaryKey = False
            colvarPercentagemLucro.IsForeignKey = False
            colvarPercentagemLucro.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarPercentagemLucro)
                
            Dim colvarTaxaIvaCompra As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTaxaIvaCompra.ColumnName = "TaxaIvaCompra"
            colvarTaxaIvaCompra.DataType = DbType.Double
            colvarTaxaIvaCompra.MaxLength = 0
            colvarTaxaIvaCompra.AutoIncrement = False
            colvarTaxaIvaCompra.IsNullable = True
            colvarTaxaIvaCompra.IsPrimaryKey = False
            colvarTaxaIvaCompra.IsForeignKey = False
            colvarTaxaIvaCompra.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarTaxaIvaCompra)
                
            Dim colvarTaxaIvaVenda As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTaxaIvaVenda.ColumnName = "TaxaIvaVenda"
            colvarTaxaIvaVenda.DataType = DbType.Double
            colvarTaxaIvaVenda.MaxLength = 0
            colvarTaxaIvaVenda.AutoIncrement = False
            colvarTaxaIvaVenda.IsNullable = True
            colvarTaxaIvaVenda.IsPrimaryKey = False
            colvarTaxaIvaVenda.IsForeignKey = False
            colvarTaxaIvaVenda.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarTaxaIvaVenda)
                
            Dim colvarStock As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarStock.ColumnName = "Stock"
            colvarStock.DataType = DbType.Double
            colvarStock.MaxLength = 0
            colvarStock.AutoIncrement = False
            colvarStock.IsNullable = True
            colvarStock.IsPrimaryKey = False
            colvarStock.IsForeignKey = False
            colvarStock.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarStock)
                
            Dim colvarActivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarActivo.ColumnName = "Activo"
            colvarActivo.DataType = DbType.Boolean
            colvarActivo.MaxLength = 0
            colvarActivo.AutoIncrement = False
            colvarActivo.IsNullable = True
            colvarActivo.IsPrimaryKey = False
            colvarActivo.IsForeignKey = False
            colvarActivo.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarActivo)
                
            ' The audit date columns are nullable DateTime, and their properties turn NULL into
            ' 1900-01-01.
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
                
            ' AnsiString means a non-Unicode text column, limited here to 50 characters;
            ' ModifiedBy has the same shape.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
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
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarModifiedBy)
                
            ' BaseSchema is assigned before the provider registration, so the Schema property can
            ' return the table as soon as this branch finishes.
            BaseSchema = schemaTable
            
            ' Registers the table under its database name so that provider-level lookups by table
            ' name find this same column set.
            DataService.Providers("SubSonicProviderGallerex").AddSchema("P_ProdutoConfiguracao", schemaTable)
        End If
    End Sub
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Goes through Schema rather than BaseSchema, so a query can be created before any
		''' instance exists.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
	  ''' <summary>
	  ''' The key is read as a plain Integer with no NULL substitution. Setting it is how Update
	  ''' points a fresh instance at an existing row.
	  ''' </summary>
	  <XmlAttribute("Pk_ProdutoConfiguracao")> _
	  Public Property Pk_ProdutoConfiguracao As Integer
			Get
					Return GetColumnValue(Of Integer)(Columns.Pk_ProdutoConfiguracao)
			End Get
			Set(ByVal value As Integer)
				  SetColumnValue(Columns.Pk_ProdutoConfiguracao,value)
            End Set
	  End Property
	  
	  ''' <summary>
	  ''' A NULL column reads as 0, so a stored 0 and NULL look the same here; Fk_ProdutoHasValue
	  ''' tells them apart. The setter always stores a non-null value.
	  ''' </summary>
	  <XmlAttribute("Fk_Produto")> _
	  Public Property Fk_Produto As Integer
			Get
				Dim ret = GetColumnValue(Of Integer?)(Columns.Fk_Produto)
				If Not ret.HasValue Then
					Return 0
				Else
					' ret is Integer? while the property returns Integer. The implicit narrowing
					' compiles only because Option Strict is Off, and HasValue has already been
					' checked, so the conversion cannot fail here.
					Return ret
				End If
			End Get
			Set(ByVal value As Integer)
				  SetColumnValue(Columns.Fk_Produto,value)
            End Set
	  End Property
	  ''' <summary>
	  ''' Setting False writes NULL. Setting True writes 0 only when the column is currently NULL,
	  ''' so an existing value survives. For example, a stored 7 stays 7, and a NULL becomes 0.
	  ''' XmlIgnore keeps this flag out of XML, where only the value attribute appears.
	  ''' </summary>
	  <XmlIgnore()> _
	  Public Property Fk_ProdutoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Produto).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of Integer?)(Columns.Fk_Produto)
				If Not value Then
					SetColumnValue(Columns.Fk_Produto,Nothing)
				ElseIf value And Not ret.HasValue Then
					' The placeholder matches what the getter already reported for NULL, so
					' turning the flag on does not change the visible value, only whether it is
					' stored.
					SetColumnValue(Columns.Fk_Produto,0)
				End If
			End Set
		End Property
	  
	  ''' <summary>
	  ''' Same NULL-as-0 pattern as Fk_Produto; use Fk_SectorHasValue to tell a stored 0 from NULL.
	  ''' </summary>
	  <XmlAttribute("Fk_Sector")> _
	  Public Property Fk_Sector As Integer
			Get
				Dim ret = GetColumnValue(Of Integer?)(Columns.Fk_Sector)
				If Not ret.HasValue Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set(ByVal value As Integer)
				  SetColumnValue(Columns.Fk_Sector,value)
            End Set
	  End Property
	  ''' <summary>
	  ''' Setting True on a NULL column stores 0. Setting True on an existing value leaves it
	  ''' unchanged.
	  ''' </summary>
	  <XmlIgnore()> _
	  Public Property Fk_SectorHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Sector).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of Integer?)(Columns.Fk_Sector)
				If Not value Then
					SetColumnValue(Columns.Fk_Sector,Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.Fk_Sector,0)
				End If
			End Set
		End Property
	  
	  ''' <summary>
	  ''' A NULL column reads as False, so False alone does not say whether the flag was ever
	  ''' stored.
	  ''' </summary>
	  <XmlAttribute("ProdutoComLucro")> _
	  Public Property ProdutoComLucro As Boolean
			Get
				Dim ret = GetColumnValue(Of Boolean?)(Columns.ProdutoComLucro)
				If Not ret.HasValue Then
					Return False
				Else
					Return ret
				End If
			End Get
			Set(ByVal value As Boolean)
				  SetColumnValue(Columns.ProdutoComLucro,value)
            End Set
	  End Property
	  ''' <summary>
	  ''' The placeholder written when set to True is False, not True. After ProdutoComLucroHasValue
	  ''' = True on a NULL column, ProdutoComLucro still reads False, but the column is no longer
	  ''' NULL.
	  ''' </summary>
	  <XmlIgnore()> _
	  Public Property ProdutoComLucroHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.ProdutoComLucro).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of Boolean?)(Columns.ProdutoComLucro)
				If Not value Then
					SetColumnValue(Columns.ProdutoComLucro,Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.ProdutoComLucro,False)
				End If
			End Set
		End Property
	  
	  ''' <summary>
	  ''' A NULL cost reads as 0.0; any calculation that must skip unset prices should check
	  ''' PrecoCustoComIvaHasValue first.
	  ''' </summary>
	  <XmlAttribute("PrecoCustoComIva")> _
	  Public Property PrecoCustoComIva As Double
			Get
				Dim ret = GetColumnValue(Of Double?)(Columns.PrecoCustoComIva)
				If Not ret.HasValue Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set(ByVal value As Double)
				  SetColumnValue(Columns.PrecoCustoComIva,value)
            End Set
	  End Property
	  ''' <summary>
	  ''' False writes NULL. True writes 0 only when the column is NULL.
	  ''' </summary>
	  <XmlIgnore()> _
	  Public Property PrecoCustoComIvaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.PrecoCustoComIva).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of Double?)(Columns.PrecoCustoComIva)
				If Not value Then
					SetColumnValue(Columns.PrecoCustoComIva,Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.PrecoCustoComIva,0)
				End If
			End Set
		End Property
	  
	  ''' <summary>
	  ''' Same NULL-as-0 read as the other Double columns.
	  ''' </summary>
	  <XmlAttribute("PrecoSubsidiado")> _
	  Public Property PrecoSubsidiado As Double
			Get
				Dim ret = GetColumnValue(Of Double?)(Columns.PrecoSubsidiado)
				If Not ret.HasValue Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set(ByVal value As Double)
				  SetColumnValue(Columns.PrecoSubsidiado,value)
            End Set
	  End Property
	  <XmlIgnore()> _
	  Public Property PrecoSubsidiadoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.PrecoSubsidiado).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of Double?)(Columns.PrecoSubsidiado)
				If Not value Then
					SetColumnValue(Columns.PrecoSubsidiado,Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.PrecoSubsidiado,0)
				End If
			End Set
		End Property
	  
	  ''' <summary>
	  ''' A NULL sale price reads as 0.0, which is indistinguishable from a stored zero without
	  ''' PrecoVendaHasValue.
	  ''' </summary>
	  <XmlAttribute("PrecoVenda")> _
	  Public Property PrecoVenda As Double
			Get
				Dim ret = GetColumnValue(Of Double?)(Columns.PrecoVenda)
				If Not ret.HasValue Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set(ByVal value As Double)
				  SetColumnValue(Columns.PrecoVenda,value)
            End Set
	  End Property
	  <XmlIgnore()> _
	  Public Property PrecoVendaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.PrecoVenda).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of Double?)(Columns.PrecoVenda)
				If Not value Then
					SetColumnValue(Columns.PrecoVenda,Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.PrecoVenda,0)
				End If
			End Set
		End Property
	  
	  ''' <summary>
	  ''' The percentage is kept as a raw Double with no range check. Any value, including
	  ''' negatives, is stored as given.
	  ''' </summary>
	  <XmlAttribute("PercentagemLucro")> _
	  Public Property PercentagemLucro As Double
			Get
				Dim ret = GetColumnValue(Of Double?)(Columns.PercentagemLucro)
				If Not ret.HasValue Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set(ByVal value As Double)
				  SetColumnValue(Columns.PercentagemLucro,value)
            End Set
	  End Property
	  <XmlIgnore()> _
	  Public Property PercentagemLucroHasValue() As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.PercentagemLucro).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of Double?)(Columns.PercentagemLucro)
				If Not value Then
					SetColumnValue(Columns.PercentagemLucro,Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.PercentagemLucro,0)
				End If
			End Set
		End Property
	  
	  ''' <summary>
	  ''' The purchase and sale tax rates share the same NULL-as-0 handling, so an unset rate
	  ''' behaves like a zero rate to any caller that reads only the value.
	  ''' </summary>
	  <XmlAttribute("TaxaIvaCompra")> _
	  Public Property TaxaIvaCompra As Double
			Get
				Dim ret = GetColumnValue(Of Double?)(Columns.TaxaIvaCompra)
				If Not ret.HasValue Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set(ByVal value As Double)
				  SetColumnValue(Columns.TaxaIvaCompra,value)
            End Set
	  End Property
	  <XmlIgnore()> _
	  Public Property TaxaIvaCompraHasValue() As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.TaxaIvaCompra).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of Double?)(Columns.TaxaIvaCompra)
				If Not value Then
					SetColumnValue(Columns.TaxaIvaCompra,Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.TaxaIvaCompra,0)
				End If
			End Set
		End Property
	  
	  <XmlAttribute("TaxaIvaVenda")> _
	  Public Property TaxaIvaVenda As Double
			Get
				Dim ret = GetColumnValue(Of Double?)(Columns.TaxaIvaVenda)
				If Not ret.HasValue Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set(ByVal value As Double)
				  SetColumnValue(Columns.TaxaIvaVenda,value)
            End Set
	  End Property
	  <XmlIgnore()> _
	  Public Property TaxaIvaVendaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.TaxaIvaVenda).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of Double?)(Columns.TaxaIvaVenda)
				If Not value Then
					SetColumnValue(Columns.TaxaIvaVenda,Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.TaxaIvaVenda,0)
				End If
			End Set
		End Property
	  
	  ''' <summary>
	  ''' Stock is a Double, so fractional quantities are stored as given; NULL reads as 0.
	  ''' </summary>
	  <XmlAttribute("Stock")> _
	  Public Property Stock As Double
			Get
				Dim ret = GetColumnValue(Of Double?)(Columns.Stock)
				If Not ret.HasValue Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set(ByVal value As Double)
				  SetColumnValue(Columns.Stock,value)
            End Set
	  End Property
	  <XmlIgnore()> _
	  Public Property StockHasValue() As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Stock).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of Double?)(Columns.Stock)
				If Not value Then
					SetColumnValue(Columns.Stock,Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.Stock,0)
				End If
			End Set
		End Property
	  
	  ''' <summary>
	  ''' A NULL column reads as False, the same result as an explicitly inactive row.
	  ''' </summary>
	  <XmlAttribute("Activo")> _
	  Public Property Activo As Boolean
			Get
				Dim ret = GetColumnValue(Of Boolean?)(Columns.Activo)
				If Not ret.HasValue Then
					Return False
				Else
					Return ret
				End If
			End Get
			Set(ByVal value As Boolean)
				  SetColumnValue(Columns.Activo,value)
            End Set
	  End Property
	  ''' <summary>
	  ''' Setting True on a NULL column stores False, so the row stays inactive until Activo itself
	  ''' is set.
	  ''' </summary>
	  <XmlIgnore()> _
	  Public Property ActivoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.Activo).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of Boolean?)(Columns.Activo)
				If Not value Then
					SetColumnValue(Columns.Activo,Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.Activo,False)
				End If
			End Set
		End Property
	  
	  ''' <summary>
	  ''' A NULL date reads as 1900-01-01. That sentinel is returned, not stored, unless
	  ''' CreatedOnHasValue is set to True.
	  ''' </summary>
	  <XmlAttribute("CreatedOn")> _
	  Public Property CreatedOn As Date
			Get
				Dim ret = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not ret.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return ret
				End If
			End Get
			Set(ByVal value as Date)
				  SetColumnValue(Columns.CreatedOn,value)
            End Set
	  End Property
	  ''' <summary>
	  ''' Setting True on a NULL column writes 1900-01-01 into it, so the sentinel becomes real
	  ''' stored data.
	  ''' </summary>
	  <XmlIgnore()> _
	  Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn,Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.CreatedOn,New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
	  
	  ''' <summary>
	  ''' String is a reference type, so no substitution or HasValue companion is used; the value
	  ''' comes back exactly as the record holds it.
	  ''' </summary>
	  <XmlAttribute("CreatedBy")> _
	  Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				  SetColumnValue(Columns.CreatedBy,value)
            End Set
	  End Property
	  
	  ''' <summary>
	  ''' Same 1900-01-01 substitution as CreatedOn; use ModifiedOnHasValue to tell a real date from
	  ''' NULL.
	  ''' </summary>
	  <XmlAttribute("ModifiedOn")> _
	  Public Property ModifiedOn As Date
			Get
				Dim ret = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not ret.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return ret
				End If
			End Get
			Set(ByVal value as Date)
				  SetColumnValue(Columns.ModifiedOn,value)
            End Set
	  End Property
	  <XmlIgnore()> _
	  Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim ret = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn,Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.ModifiedOn,New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
	  
	  ''' <summary>
	  ''' Read and written as given, with no default substitution.
	  ''' </summary>
	  <XmlAttribute("ModifiedBy")> _
	  Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				  SetColumnValue(Columns.ModifiedBy,value)
            End Set
	  End Property
	  
		#End Region
		
		'no foreign key tables defined (0)
		
		#Region "Insert, Update& Delete Helpers"
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
        Public Shared Sub Insert(ByVal varFk_Produto as Integer,ByVal varFk_Sector as Integer,ByVal varProdutoComLucro as Boolean,ByVal varPrecoCustoComIva as Double,ByVal varPrecoSubsidiado as Double,ByVal varPrecoVenda as Double,ByVal varPercentagemLucro as Double,ByVal varTaxaIvaCompra as Double,ByVal varTaxaIvaVenda as Double,ByVal varStock as Double,ByVal varActivo as Boolean,ByVal varCreatedOn as Date,ByVal varCreatedBy as String,ByVal varModifiedOn as Date,ByVal varModifiedBy as String)
			' The parameterless constructor marks the item new, so the Save below inserts. Every
			' column except the key is assigned through a non-nullable setter, so this helper
			' always writes a concrete value and never NULL, even for nullable columns.
			Dim item As New ProdutoConfiguracao()
			
			item.Fk_Produto = varFk_Produto
			
			item.Fk_Sector = varFk_Sector
			
			item.ProdutoComLucro = varProdutoComLucro
			
			item.PrecoCustoComIva = varPrecoCustoComIva
			
			item.PrecoSubsidiado = varPrecoSubsidiado
			
			item.PrecoVenda = varPrecoVenda
			
			item.PercentagemLucro = varPercentagemLucro
			
			item.TaxaIvaCompra = varTaxaIvaCompra
			
			item.TaxaIvaVenda = varTaxaIvaVenda
			
			item.Stock = varStock
			
			item.Activo = varActivo
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			

            ' Inside a web request the request user's name is passed to Save. Otherwise the
            ' current thread principal's name is used.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
        Public Shared Sub Update(ByVal varPk_ProdutoConfiguracao as Integer,ByVal varFk_Produto as Integer,ByVal varFk_Sector as Integer,ByVal varProdutoComLucro as Boolean,ByVal varPrecoCustoComIva as Double,ByVal varPrecoSubsidiado as Double,ByVal varPrecoVenda as Double,ByVal varPercentagemLucro as Double,ByVal varTaxaIvaCompra as Double,ByVal varTaxaIvaVenda as Double,ByVal varStock as Double,ByVal varActivo as Boolean,ByVal varCreatedOn as Date,ByVal varCreatedBy as String,ByVal varModifiedOn as Date,ByVal varModifiedBy as String)
			' Builds a fresh instance instead of loading the row. Every column, including the
			' creation fields, is overwritten with the arguments, so callers must pass the
			' existing values for anything they mean to keep.
			Dim item As New ProdutoConfiguracao()
			
				item.Pk_ProdutoConfiguracao = varPk_ProdutoConfiguracao
				
				item.Fk_Produto = varFk_Produto
				
				item.Fk_Sector = varFk_Sector
				
				item.ProdutoComLucro = varProdutoComLucro
				
				item.PrecoCustoComIva = varPrecoCustoComIva
				
				item.PrecoSubsidiado = varPrecoSubsidiado
				
				item.PrecoVenda = varPrecoVenda
				
				item.PercentagemLucro = varPercentagemLucro
				
				item.TaxaIvaCompra = varTaxaIvaCompra
				
				item.TaxaIvaVenda = varTaxaIvaVenda
				
				item.Stock = varStock
				
				item.Activo = varActivo
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
	        ' The constructor marked the item new. Clearing IsNew makes Save update the row
	        ' identified by Pk_ProdutoConfiguracao; without this line the call would insert a
	        ' second row.
	        item.IsNew = false
            ' The user name is chosen in the same way as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
		#End Region
    
        #Region "Typed Columns"
        
        
            ''' <summary>
            ''' Position 0 is the first column added in GetTableSchema. Each of these accessors is
            ''' tied to that Add order, not to the column name.
            ''' </summary>
            Public Shared ReadOnly Property Pk_ProdutoConfiguracaoColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(0)
                End Get
            End Property
        
            Public Shared ReadOnly Property Fk_ProdutoColumn() As TableSchema.TableColumn
                Get
                    ' Ordinal 1 is FK_Produto because it is the second column added.
                    Return Schema.Columns(1)
                End Get
            End Property
        
            Public Shared ReadOnly Property Fk_SectorColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(2)
                End Get
            End Property
        
            Public Shared ReadOnly Property ProdutoComLucroColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(3)
                End Get
            End Property
        
            Public Shared ReadOnly Property PrecoCustoComIvaColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(4)
                End Get
            End Property
        
            Public Shared ReadOnly Property PrecoSubsidiadoColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(5)
                End Get
            End Property
        
            Public Shared ReadOnly Property PrecoVendaColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(6)
                End Get
            End Property
        
            Public Shared ReadOnly Property PercentagemLucroColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(7)
                End Get
            End Property
        
            Public Shared ReadOnly Property TaxaIvaCompraColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(8)
                End Get
            End Property
        
            Public Shared ReadOnly Property TaxaIvaVendaColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(9)
                End Get
            End Property
        
            Public Shared ReadOnly Property StockColumn() As TableSchema.TableColumn
                Get
                    ' Ordinal 10 is Stock only while the ten columns before it keep their order.
                    Return Schema.Columns(10)
                End Get
            End Property
        
            Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(11)
                End Get
            End Property
        
            Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(12)
                End Get
            End Property
        
            Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(13)
                End Get
            End Property
        
            Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(14)
                End Get
            End Property
        
            Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
                Get
                    ' Ordinal 15 is the last of the sixteen columns added.
                    Return Schema.Columns(15)
                End Get
            End Property
        
        #End Region
    
	#Region "Columns Struct"
	''' <summary>
	''' Holds the exact database column names that every property getter and setter passes to
	''' GetColumnValue and SetColumnValue. Each string must match a ColumnName set in
	''' GetTableSchema, or the lookup finds no column.
	''' </summary>
	Public Structure Columns
	
		 ''' <summary>
		 ''' A Visual Basic Structure must declare at least one instance field or event to compile,
		 ''' and this is its only instance member.
		 ''' </summary>
		 Dim x As integer
		 ''' <summary>
		 ''' The member name differs in case from the database column; the string is what the
		 ''' lookups use.
		 ''' </summary>
		 Public Shared Pk_ProdutoConfiguracao  As String = "PK_ProdutoConfiguracao"
		 Public Shared Fk_Produto  As String = "FK_Produto"
		 Public Shared Fk_Sector  As String = "FK_Sector"
		 Public Shared ProdutoComLucro  As String = "ProdutoComLucro"
		 Public Shared PrecoCustoComIva  As String = "PrecoCustoComIva"
		 Public Shared PrecoSubsidiado  As String = "PrecoSubsidiado"
		 Public Shared PrecoVenda  As String = "PrecoVenda"
		 Public Shared PercentagemLucro  As String = "PercentagemLucro"
		 Public Shared TaxaIvaCompra  As String = "TaxaIvaCompra"
		 Public Shared TaxaIvaVenda  As String = "TaxaIvaVenda"
		 Public Shared Stock  As String = "Stock"
		 Public Shared Activo  As String = "Activo"
		 ''' <summary>
		 ''' The audit column names are looked up through these strings in the same way as the data
		 ''' columns.
		 ''' </summary>
		 Public Shared CreatedOn  As String = "CreatedOn"
		 Public Shared CreatedBy  As String = "CreatedBy"
		 Public Shared ModifiedOn  As String = "ModifiedOn"
		 Public Shared ModifiedBy  As String = "ModifiedBy"
		
	End Structure
	#End Region
End Class
End Namespace
