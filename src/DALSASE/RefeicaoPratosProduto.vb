' Maps rows of the dbo table R_RefeicaoPratosProdutos onto a SubSonic ActiveRecord entity with one
' typed property per column. The first construction or the first Schema access builds the column
' schema once, keeps it in the shared BaseSchema and registers it with the named SubSonic
' provider. Property reads and writes, CreateQuery and the indexed column accessors all work from
' that shared schema. Nullable numeric and date columns read as plain values with a fallback when
' null, each paired with a HasValue flag that reports and controls the null. Shared Insert and
' Update build a fresh instance from arguments and save it under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports System.Data
Imports SubSonic.DataProviders
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
#Region " RefeicaoPratosProduto Class "
	''' <summary>
	''' Serializable and XML-attributed so an instance can be persisted or sent as XML; the HasValue
	''' flags are excluded from XML, so a null column serializes as its fallback value.
	''' </summary>
	<Serializable()> _
	Public Class RefeicaoPratosProduto
		Inherits ActiveRecord(Of RefeicaoPratosProduto)
		
#Region " .ctors and Default Settings "
		
		''' <summary>
		''' Makes sure the shared schema exists, applies the ActiveRecord defaults and flags the
		''' instance as new, so a later Save inserts rather than updates.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
		
		''' <summary>
		''' Differs from the parameterless constructor only in its defaults: True applies
		''' ForceDefaults, False applies none at all, leaving every column unset before MarkNew.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
	
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Defaults are applied first and then overwritten by LoadByKey, so any column the loaded
		''' row supplies replaces its default value.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by an arbitrary column instead of the key; columnName should be one of the strings
		''' in the Columns structure so it matches a schema column.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Called at the start of every constructor and lazily from Schema; the work happens only
		''' once because GetTableSchema checks IsSchemaInitialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema()
		End Sub
		
#End Region
		
#Region " Schema and Query Accessors "
	    ''' <summary>
	    ''' Shared accessors such as CreateQuery and the column properties go through here, so they
	    ''' work even before any instance has been constructed.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps
                End If
                Return BaseSchema
            End Get
        End Property
			
		''' <summary>
		''' Builds the column list in a fixed order that the indexed column accessors below depend
		''' on: PK first at index 0, FK_ProdutoSaida last at index 10. Adding, removing or
		''' reordering a column here shifts every later index.
		''' </summary>
		Private Shared Sub GetTableSchema() 
            If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema as TableSchema.Table = New TableSchema.Table("R_RefeicaoPratosProdutos", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'delegate properties
				Dim colvarPk_RefeicaoPratoProduto as New TableSchema.TableColumn(schema)
				colvarPk_RefeicaoPratoProduto.ColumnName = "PK_RefeicaoPratoProduto"
				colvarPk_RefeicaoPratoProduto.DataType = DbType.Int32
				colvarPk_RefeicaoPratoProduto.MaxLength = 0
				' The database generates this key, so new rows are inserted without a value and
				' the generated key is assigned by the database.
				colvarPk_RefeicaoPratoProduto.AutoIncrement = true

				colvarPk_RefeicaoPratoProduto.IsNullable = false
				colvarPk_RefeicaoPratoProduto.IsPrimaryKey = true
				colvarPk_RefeicaoPratoProduto.IsForeignKey = false
				colvarPk_RefeicaoPratoProduto.IsReadOnly = false
				
				schema.Columns.Add(colvarPk_RefeicaoPratoProduto)
				
				Dim colvarFk_RefeicaoPrato as New TableSchema.TableColumn(schema)
				colvarFk_RefeicaoPrato.ColumnName = "FK_RefeicaoPrato"
				colvarFk_RefeicaoPrato.DataType = DbType.Int32
				colvarFk_RefeicaoPrato.MaxLength = 0
				colvarFk_RefeicaoPrato.AutoIncrement = false

				colvarFk_RefeicaoPrato.IsNullable = true
				colvarFk_RefeicaoPrato.IsPrimaryKey = false
				colvarFk_RefeicaoPrato.IsForeignKey = false
				colvarFk_RefeicaoPrato.IsReadOnly = false
				
				schema.Columns.Add(colvarFk_RefeicaoPrato)
				
				Dim colvarFk_ProdutoConfiguracao as New TableSchema.TableColumn(schema)
				colvarFk_ProdutoConfiguracao.ColumnName = "FK_ProdutoConfiguracao"
				colvarFk_ProdutoConfiguracao.DataType = DbType.Int32
				colvarFk_ProdutoConfiguracao.MaxLength = 0
				colvarFk_ProdutoConfiguracao.AutoIncrement = false

				colvarFk_ProdutoConfiguracao.IsNullable = true
				colvarFk_ProdutoConfiguracao.IsPrimaryKey = false
				colvarFk_ProdutoConfiguracao.IsForeignKey = false
				colvarFk_ProdutoConfiguracao.IsReadOnly = false
				
				schema.Columns.Add(colvarFk_ProdutoConfiguracao)
				
				Dim colvarQuantidadeUsada as New TableSchema.TableColumn(schema)
				colvarQuantidadeUsada.ColumnName = "QuantidadeUsada"
				' The three quantity and price columns are stored as floating point Double, so
				' amounts are subject to binary rounding rather than exact decimal arithmetic.
				colvarQuantidadeUsada.DataType = DbType.Double
				colvarQuantidadeUsada.MaxLength = 0
				colvarQuantidadeUsada.AutoIncrement = false

				colvarQuantidadeUsada.IsNullable = true
				colvarQuantidadeUsada.IsPrimaryKey = false
				colvarQuantidadeUsada.IsForeignKey = false
				colvarQuantidadeUsada.IsReadOnly = false
				
				schema.Columns.Add(colvarQuantidadeUsada)
				
				Dim colvarPrecoUnitario as New TableSchema.TableColumn(schema)
				colvarPrecoUnitario.ColumnName = "PrecoUnitario"
				colvarPrecoUnitario.DataType = DbType.Double
				colvarPrecoUnitario.MaxLength = 0
				colvarPrecoUnitario.AutoIncrement = false

				colvarPrecoUnitario.IsNullable = true
				colvarPrecoUnitario.IsPrimaryKey = false
				colvarPrecoUnitario.IsForeignKey = false
				colvarPrecoUnitario.IsReadOnly = false
				
				schema.Columns.Add(colvarPrecoUnitario)
				
				Dim colvarPrecoTotal as New TableSchema.TableColumn(schema)
				colvarPrecoTotal.ColumnName = "PrecoTotal"
				colvarPrecoTotal.DataType = DbType.Double
				colvarPrecoTotal.MaxLength = 0
				colvarPrecoTotal.AutoIncrement = false

				colvarPrecoTotal.IsNullable = true
				colvarPrecoTotal.IsPrimaryKey = false
				colvarPrecoTotal.IsForeignKey = false
				colvarPrecoTotal.IsReadOnly = false
				
				schema.Columns.Add(colvarPrecoTotal)
				
				Dim colvarCreatedOn as New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false

				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy as New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				' The AnsiString type and 50-character length describe a non-Unicode varchar
				' column; longer names must be trimmed by callers.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = false

				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn as New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false

				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy as New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false

				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarFk_ProdutoSaida as New TableSchema.TableColumn(schema)
				colvarFk_ProdutoSaida.ColumnName = "FK_ProdutoSaida"
				colvarFk_ProdutoSaida.DataType = DbType.Int32
				colvarFk_ProdutoSaida.MaxLength = 0
				colvarFk_ProdutoSaida.AutoIncrement = false

				colvarFk_ProdutoSaida.IsNullable = true
				colvarFk_ProdutoSaida.IsPrimaryKey = false
				colvarFk_ProdutoSaida.IsForeignKey = false
				colvarFk_ProdutoSaida.IsReadOnly = false
				
				schema.Columns.Add(colvarFk_ProdutoSaida)
				
				' BaseSchema is assigned only after every column is added, so any reader of Schema
				' sees the complete column list.
				BaseSchema = schema
				' add this schema to the provider
				' so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("R_RefeicaoPratosProdutos",schema)
            End If
		End Sub
			
#End Region
		
#Region "Query Accessor"
		''' <summary>
		''' The returned Query targets this table through the shared schema, initializing it first
		''' if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region
		
#Region " Property Settings "


		<XmlAttribute("Pk_RefeicaoPratoProduto")> _
		Public Property Pk_RefeicaoPratoProduto() As Integer
			Get
				' The key column is non-nullable, so it is read directly as Integer with no null
				' fallback.
				Return GetColumnValue(Of Integer)(Columns.Pk_RefeicaoPratoProduto)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_RefeicaoPratoProduto, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_RefeicaoPrato")> _
		Public Property Fk_RefeicaoPrato() As Integer
			Get
				' A database NULL reads as 0, so a null reference and a stored 0 look the same
				' here; check Fk_RefeicaoPratoHasValue to tell them apart.
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RefeicaoPrato)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_RefeicaoPrato, value)
			End Set
		End Property
		
		''' <summary>
		''' Setter semantics: False stores NULL; True on a null column stores 0; True on a column
		''' already holding, say, 7 keeps 7 unchanged.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_RefeicaoPratoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RefeicaoPrato).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RefeicaoPrato)
				If Not value Then
					SetColumnValue(Columns.Fk_RefeicaoPrato, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Fk_RefeicaoPrato, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_ProdutoConfiguracao")> _
		Public Property Fk_ProdutoConfiguracao() As Integer
			Get
				' Same null-to-0 fallback as the other integer foreign-key columns.
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoConfiguracao)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ProdutoConfiguracao, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ProdutoConfiguracaoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoConfiguracao).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoConfiguracao)
				If Not value Then
					SetColumnValue(Columns.Fk_ProdutoConfiguracao, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Fk_ProdutoConfiguracao, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("QuantidadeUsada")> _
		Public Property QuantidadeUsada() As Double
			Get
				' A null quantity reads as 0, so sums over many rows treat missing quantities as
				' zero.
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.QuantidadeUsada)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.QuantidadeUsada, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property QuantidadeUsadaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.QuantidadeUsada).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Same three-way rule as the other HasValue setters, with 0.0 written when True
				' turns a null column into a value.
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.QuantidadeUsada)
				If Not value Then
					SetColumnValue(Columns.QuantidadeUsada, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.QuantidadeUsada, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("PrecoUnitario")> _
		Public Property PrecoUnitario() As Double
			Get
				' A null unit price also reads as 0; PrecoTotal is a separate stored column, and
				' nothing in this class computes it from quantity and unit price.
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoUnitario)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.PrecoUnitario, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PrecoUnitarioHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.PrecoUnitario).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoUnitario)
				If Not value Then
					SetColumnValue(Columns.PrecoUnitario, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.PrecoUnitario, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("PrecoTotal")> _
		Public Property PrecoTotal() As Double
			Get
				' Returns the stored total as is, or 0 when null.
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoTotal)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.PrecoTotal, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PrecoTotalHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.PrecoTotal).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoTotal)
				If Not value Then
					SetColumnValue(Columns.PrecoTotal, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.PrecoTotal, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim c As DateTime
				' When the column is null the getter returns a fixed DateTime built here instead
				' of throwing, so CreatedOnHasValue is the only way to detect a missing date.
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not d.HasValue Then
					c = New DateTime(1900,1,1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not c.HasValue Then
					' Turning the flag on for a null column writes the same fixed DateTime that
					' the getter returns for null, so reading before and after gives an identical
					' value.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Unlike the numeric columns, the string value is returned with no fallback
				' substituted.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim c As DateTime
				' Same fixed-DateTime fallback as CreatedOn.
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not d.HasValue Then
					c = New DateTime(1900,1,1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				' Returns the stored string with no fallback, like CreatedBy.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_ProdutoSaida")> _
		Public Property Fk_ProdutoSaida() As Integer
			Get
				' Null reads as 0, as for the other integer foreign keys.
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoSaida)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ProdutoSaida, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ProdutoSaidaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoSaida).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoSaida)
				If Not value Then
					SetColumnValue(Columns.Fk_ProdutoSaida, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Fk_ProdutoSaida, 0)
				End If
			End Set
		End Property
		
#End Region
	
	#Region " Shared Insert Method "
		''' <summary>
		''' Every argument is non-nullable, so this path can never store NULL: a nullable column
		''' receives 0, the fixed date or whatever string is passed.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_RefeicaoPrato As Integer,ByVal varFk_ProdutoConfiguracao As Integer,ByVal varQuantidadeUsada As Double,ByVal varPrecoUnitario As Double,ByVal varPrecoTotal As Double,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varFk_ProdutoSaida As Integer)
			Dim item As New RefeicaoPratosProduto()
			item.Fk_RefeicaoPrato = varFk_RefeicaoPrato
			item.Fk_ProdutoConfiguracao = varFk_ProdutoConfiguracao
			item.QuantidadeUsada = varQuantidadeUsada
			item.PrecoUnitario = varPrecoUnitario
			item.PrecoTotal = varPrecoTotal
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.Fk_ProdutoSaida = varFk_ProdutoSaida
			' Inside a web request the request user's name is passed to Save; otherwise the
			' thread's principal name is used.
			If Not System.Web.HttpContext.Current Is Nothing Then 
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
	#End Region
	
	#Region " Shared Update Method "
		''' <summary>
		''' Writes every column from the arguments without reading the existing row first, so each
		''' column is overwritten, including CreatedOn and CreatedBy.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_RefeicaoPratoProduto As Integer,ByVal varFk_RefeicaoPrato As Integer,ByVal varFk_ProdutoConfiguracao As Integer,ByVal varQuantidadeUsada As Double,ByVal varPrecoUnitario As Double,ByVal varPrecoTotal As Double,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varFk_ProdutoSaida As Integer)
			Dim item As New RefeicaoPratosProduto()
			item.Pk_RefeicaoPratoProduto = varPk_RefeicaoPratoProduto
			item.Fk_RefeicaoPrato = varFk_RefeicaoPrato
			item.Fk_ProdutoConfiguracao = varFk_ProdutoConfiguracao
			item.QuantidadeUsada = varQuantidadeUsada
			item.PrecoUnitario = varPrecoUnitario
			item.PrecoTotal = varPrecoTotal
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.Fk_ProdutoSaida = varFk_ProdutoSaida
			' Clearing IsNew makes Save issue an UPDATE keyed on varPk_RefeicaoPratoProduto
			' instead of an INSERT on the newly constructed instance.
			item.IsNew = False
			If Not System.Web.HttpContext.Current Is Nothing Then 
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
	
	#End Region

#Region " Columns Struct "
		''' <summary>
		''' Positional lookups into Schema.Columns: each index must match the order of the Add calls
		''' in GetTableSchema, for example index 3 is QuantidadeUsada.
		''' </summary>
		Public Shared ReadOnly Property Pk_RefeicaoPratoProdutoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_RefeicaoPratoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ProdutoConfiguracaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property QuantidadeUsadaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property PrecoUnitarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property PrecoTotalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ProdutoSaidaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
#End Region	
		
#Region " Columns Struct "
		''' <summary>
		''' Holds the exact column names that the properties pass to GetColumnValue and
		''' SetColumnValue; each string must match the ColumnName set in GetTableSchema, including
		''' the upper-case PK_ and FK_ prefixes.
		''' </summary>
		Public Structure Columns
			Dim x As Integer
			Public Shared Pk_RefeicaoPratoProduto As String = "PK_RefeicaoPratoProduto"
			Public Shared Fk_RefeicaoPrato As String = "FK_RefeicaoPrato"
			Public Shared Fk_ProdutoConfiguracao As String = "FK_ProdutoConfiguracao"
			Public Shared QuantidadeUsada As String = "QuantidadeUsada"
			Public Shared PrecoUnitario As String = "PrecoUnitario"
			Public Shared PrecoTotal As String = "PrecoTotal"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared Fk_ProdutoSaida As String = "FK_ProdutoSaida"
		End Structure
#End Region

	
	End Class
#End Region
End Namespace
