' Maps one row of the F_FolhaCofreMovimento table to a SubSonic ActiveRecord object, using a table
' schema that is built once in code and registered with the SubSonicProviderGallerex provider.
' Each constructor first makes sure that shared schema exists, then prepares a new record or loads
' an existing row by key or by column value. Typed properties read and write column values through
' the names held in the Columns structure and turn database nulls into 0, 0.0 or a fixed date,
' while paired HasValue properties expose and control the real null state. The shared Insert and
' Update methods fill a fresh object from their arguments and save it under the current web or
' thread user, and the indexed column accessors depend on the order in which the schema adds its
' columns.
Imports SubSonic
Imports System.Threading
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE

	''' <summary>
	''' This is an ActiveRecord class which wraps the F_FolhaCofreMovimento table.
	''' </summary>
	<Serializable()> _
	Public Class FolhaCofreMovimento
		Inherits ActiveRecord(Of FolhaCofreMovimento)
#Region "Constructors"

		''' <summary>
		''' Constructor for a brand-new row, in three steps: the schema is built first, then column
		''' defaults are applied, then MarkNew is called so that a later Save inserts the row
		''' instead of updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults runs in place of InitSetDefaults. When
		''' it is False, no default step runs here at all. The record is marked new in both cases,
		''' so Save still inserts.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Wraps the inherited SetDefaults so the constructors share one call site. Every caller
		''' runs it after SetSQLProps, so the schema already exists when the defaults are applied.
		''' </summary>
		Private Sub InitSetDefaults()
		SetDefaults
		End Sub

		''' <summary>
		''' Loads an existing row by primary key into this instance. There is no MarkNew call here,
		''' so the new-or-loaded state is left to LoadByKey.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads a row by any column name and value. Pass one of the Columns names so the name
		''' matches the schema exactly.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub
#End Region

		''' <summary>
		''' Shared entry point that every constructor calls first. It builds the schema only when
		''' GetTableSchema finds it not yet initialized, so repeated calls do no work after the
		''' first.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#Region "Schema and Query Accessor"

		''' <summary>
		''' Lazy accessor: the schema is built on first read. This lets shared helpers such as
		''' CreateQuery and the column accessors work before any instance has been constructed.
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
		''' Builds the table description column by column and stores it in BaseSchema. It then
		''' registers the schema with the provider under the table name. The IsSchemaInitialized
		''' guard keeps later calls from building it again.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tblSchema As TableSchema.Table = New TableSchema.Table("F_FolhaCofreMovimento", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				tblSchema.Columns = New TableSchema.TableColumnCollection()
				tblSchema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkFolhaCofreMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				' Identity primary key. AutoIncrement True marks it as generated by the database,
				' and IsNullable False makes it the only non-nullable column. It is the key that
				' LoadByKey reads and that Update sets.
				colvarPkFolhaCofreMovimento.ColumnName = "PK_FolhaCofreMovimento"
				colvarPkFolhaCofreMovimento.DataType = DbType.Int32
				colvarPkFolhaCofreMovimento.MaxLength = 0
				colvarPkFolhaCofreMovimento.AutoIncrement = True
				colvarPkFolhaCofreMovimento.IsNullable = False
				colvarPkFolhaCofreMovimento.IsPrimaryKey = True
				colvarPkFolhaCofreMovimento.IsForeignKey = False
				colvarPkFolhaCofreMovimento.IsReadOnly = False
				' The order of the Add calls defines the positions that the column accessors read
				' further down. This column is index 0, and each following Add takes the next
				' index, ending at 16 for Observacoes.
				tblSchema.Columns.Add(colvarPkFolhaCofreMovimento)
				
				Dim colvarFkFolhaCofreMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				' The three FK_ columns and FK_Sector are declared as nullable Int32 values. Their
				' properties map null to 0.
				colvarFkFolhaCofreMovimento.ColumnName = "FK_FolhaCofreMovimento"
				colvarFkFolhaCofreMovimento.DataType = DbType.Int32
				colvarFkFolhaCofreMovimento.MaxLength = 0
				colvarFkFolhaCofreMovimento.AutoIncrement = False
				colvarFkFolhaCofreMovimento.IsNullable = True
				colvarFkFolhaCofreMovimento.IsPrimaryKey = False
				colvarFkFolhaCofreMovimento.IsForeignKey = False
				colvarFkFolhaCofreMovimento.IsReadOnly = False
				tblSchema.Columns.Add(colvarFkFolhaCofreMovimento)
				
				Dim colvarFkFolhaCofrePrincipal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarFkFolhaCofrePrincipal.ColumnName = "FK_FolhaCofrePrincipal"
				colvarFkFolhaCofrePrincipal.DataType = DbType.Int32
				colvarFkFolhaCofrePrincipal.MaxLength = 0
				colvarFkFolhaCofrePrincipal.AutoIncrement = False
				colvarFkFolhaCofrePrincipal.IsNullable = True
				colvarFkFolhaCofrePrincipal.IsPrimaryKey = False
				colvarFkFolhaCofrePrincipal.IsForeignKey = False
				colvarFkFolhaCofrePrincipal.IsReadOnly = False
				tblSchema.Columns.Add(colvarFkFolhaCofrePrincipal)
				
				Dim colvarFkTipoMovimentoFolhaCofre As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarFkTipoMovimentoFolhaCofre.ColumnName = "FK_TipoMovimentoFolhaCofre"
				colvarFkTipoMovimentoFolhaCofre.DataType = DbType.Int32
				colvarFkTipoMovimentoFolhaCofre.MaxLength = 0
				colvarFkTipoMovimentoFolhaCofre.AutoIncrement = False
				colvarFkTipoMovimentoFolhaCofre.IsNullable = True
				colvarFkTipoMovimentoFolhaCofre.IsPrimaryKey = False
				colvarFkTipoMovimentoFolhaCofre.IsForeignKey = False
				colvarFkTipoMovimentoFolhaCofre.IsReadOnly = False
				tblSchema.Columns.Add(colvarFkTipoMovimentoFolhaCofre)
				
				Dim colvarDescricaoMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarDescricaoMovimento.ColumnName = "DescricaoMovimento"
				' DescricaoMovimento is declared as an ANSI string of at most 255 characters.
				' CreatedBy and ModifiedBy are declared at 50 characters and Observacoes at 500.
				colvarDescricaoMovimento.DataType = DbType.AnsiString
				colvarDescricaoMovimento.MaxLength = 255
				colvarDescricaoMovimento.AutoIncrement = False
				colvarDescricaoMovimento.IsNullable = True
				colvarDescricaoMovimento.IsPrimaryKey = False
				colvarDescricaoMovimento.IsForeignKey = False
				colvarDescricaoMovimento.IsReadOnly = False
				tblSchema.Columns.Add(colvarDescricaoMovimento)
				
				Dim colvarNumDoc As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarNumDoc.ColumnName = "NumDoc"
				' NumDoc is a nullable Int32 like the key-style columns. Its property therefore
				' follows the same null-to-0 rule.
				colvarNumDoc.DataType = DbType.Int32
				colvarNumDoc.MaxLength = 0
				colvarNumDoc.AutoIncrement = False
				colvarNumDoc.IsNullable = True
				colvarNumDoc.IsPrimaryKey = False
				colvarNumDoc.IsForeignKey = False
				colvarNumDoc.IsReadOnly = False
				tblSchema.Columns.Add(colvarNumDoc)
				
				Dim colvarFkSector As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarFkSector.ColumnName = "FK_Sector"
				colvarFkSector.DataType = DbType.Int32
				colvarFkSector.MaxLength = 0
				colvarFkSector.AutoIncrement = False
				colvarFkSector.IsNullable = True
				colvarFkSector.IsPrimaryKey = False
				colvarFkSector.IsForeignKey = False
				colvarFkSector.IsReadOnly = False
				tblSchema.Columns.Add(colvarFkSector)
				
				Dim colvarReceitasDespesasDebito As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarReceitasDespesasDebito.ColumnName = "ReceitasDespesasDebito"
				' The four amount columns, for debit and credit in two groups, are nullable Double
				' values. Their getters report 0.0 for null.
				colvarReceitasDespesasDebito.DataType = DbType.Double
				colvarReceitasDespesasDebito.MaxLength = 0
				colvarReceitasDespesasDebito.AutoIncrement = False
				colvarReceitasDespesasDebito.IsNullable = True
				colvarReceitasDespesasDebito.IsPrimaryKey = False
				colvarReceitasDespesasDebito.IsForeignKey = False
				colvarReceitasDespesasDebito.IsReadOnly = False
				tblSchema.Columns.Add(colvarReceitasDespesasDebito)
				
				Dim colvarReceitasDespesasCredito As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarReceitasDespesasCredito.ColumnName = "ReceitasDespesasCredito"
				colvarReceitasDespesasCredito.DataType = DbType.Double
				colvarReceitasDespesasCredito.MaxLength = 0
				colvarReceitasDespesasCredito.AutoIncrement = False
				colvarReceitasDespesasCredito.IsNullable = True
				colvarReceitasDespesasCredito.IsPrimaryKey = False
				colvarReceitasDespesasCredito.IsForeignKey = False
				colvarReceitasDespesasCredito.IsReadOnly = False
				tblSchema.Columns.Add(colvarReceitasDespesasCredito)
				
				Dim colvarMovimentoBancarioDebito As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarMovimentoBancarioDebito.ColumnName = "MovimentoBancarioDebito"
				colvarMovimentoBancarioDebito.DataType = DbType.Double
				colvarMovimentoBancarioDebito.MaxLength = 0
				colvarMovimentoBancarioDebito.AutoIncrement = False
				colvarMovimentoBancarioDebito.IsNullable = True
				colvarMovimentoBancarioDebito.IsPrimaryKey = False
				colvarMovimentoBancarioDebito.IsForeignKey = False
				colvarMovimentoBancarioDebito.IsReadOnly = False
				tblSchema.Columns.Add(colvarMovimentoBancarioDebito)
				
				Dim colvarMovimentoBancarioCredito As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarMovimentoBancarioCredito.ColumnName = "MovimentoBancarioCredito"
				colvarMovimentoBancarioCredito.DataType = DbType.Double
				colvarMovimentoBancarioCredito.MaxLength = 0
				colvarMovimentoBancarioCredito.AutoIncrement = False
				colvarMovimentoBancarioCredito.IsNullable = True
				colvarMovimentoBancarioCredito.IsPrimaryKey = False
				colvarMovimentoBancarioCredito.IsForeignKey = False
				colvarMovimentoBancarioCredito.IsReadOnly = False
				tblSchema.Columns.Add(colvarMovimentoBancarioCredito)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' CreatedOn, ModifiedOn and DataMovimento are the only DateTime columns. Their
				' getters all map null to the same fixed date.
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				tblSchema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				tblSchema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				tblSchema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				tblSchema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDataMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarDataMovimento.ColumnName = "DataMovimento"
				colvarDataMovimento.DataType = DbType.DateTime
				colvarDataMovimento.MaxLength = 0
				colvarDataMovimento.AutoIncrement = False
				colvarDataMovimento.IsNullable = True
				colvarDataMovimento.IsPrimaryKey = False
				colvarDataMovimento.IsForeignKey = False
				colvarDataMovimento.IsReadOnly = False
				tblSchema.Columns.Add(colvarDataMovimento)
				
				Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarObservacoes.ColumnName = "Observacoes"
				colvarObservacoes.DataType = DbType.AnsiString
				colvarObservacoes.MaxLength = 500
				colvarObservacoes.AutoIncrement = False
				colvarObservacoes.IsNullable = True
				colvarObservacoes.IsPrimaryKey = False
				colvarObservacoes.IsForeignKey = False
				colvarObservacoes.IsReadOnly = False
				tblSchema.Columns.Add(colvarObservacoes)
				
				' BaseSchema is assigned before registration, so Schema returns the finished table
				' from this point on.
				BaseSchema = tblSchema
				'add this schema to the provider
				'so we can query it later
				 DataService.Providers("SubSonicProviderGallerex").AddSchema("F_FolhaCofreMovimento",tblSchema)
			End If
		End Sub

		''' <summary>
		''' Reading Schema here builds it if needed, so a query can be created before any instance
		''' exists.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region

#Region "Props"

		<XmlAttribute("Pk_FolhaCofreMovimento")> _
		Public Property Pk_FolhaCofreMovimento As Integer
			Get
				' The primary key getter reads a non-nullable Integer directly, unlike the
				' nullable columns below. Update sets this value to choose which row it changes.
				Return GetColumnValue(Of Integer)(Columns.Pk_FolhaCofreMovimento)
			End Get
			Set
				SetColumnValue(Columns.Pk_FolhaCofreMovimento, value)
			End Set
		End Property

		<XmlAttribute("Fk_FolhaCofreMovimento")> _
		Public Property Fk_FolhaCofreMovimento As Integer
			Get
				' A null column comes back as 0, so 0 and null look the same through this
				' property. Use Fk_FolhaCofreMovimentoHasValue to tell them apart. Every Integer
				' and Double property below follows the same mapping.
				Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FolhaCofreMovimento)
				If (Not returnValue.HasValue) Then
				Return 0
				Else
				Return returnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_FolhaCofreMovimento, value)
			End Set
		End Property

		''' <summary>
		''' This property is excluded from XML, so serialization carries only the Integer value, and
		''' a null column is written out as 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_FolhaCofreMovimentoHasValue As Boolean
			Get
				Return If((GetColumnValue(Of Integer?)(Columns.Fk_FolhaCofreMovimento)).HasValue, True, False)
			End Get
			Set
				' Setting False writes a real null. Setting True only fills a null column with 0
				' and leaves an existing value alone. For example, a column holding 7 stays 7,
				' while a null column becomes 0.
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FolhaCofreMovimento)
				If (Not value) Then
					SetColumnValue(Columns.Fk_FolhaCofreMovimento, CType(Nothing, Integer?))
				Else
					If (value And (Not val.HasValue)) Then
						SetColumnValue(Columns.Fk_FolhaCofreMovimento, 0)
					End If
				End If
			End Set
		End Property

		<XmlAttribute("Fk_FolhaCofrePrincipal")> _
		Public Property Fk_FolhaCofrePrincipal As Integer
			Get
				' Same null-to-0 mapping as above. Fk_FolhaCofrePrincipalHasValue is the only way
				' to see whether the column is actually null.
				Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FolhaCofrePrincipal)
				If (Not returnValue.HasValue) Then
				Return 0
				Else
				Return returnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_FolhaCofrePrincipal, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_FolhaCofrePrincipalHasValue As Boolean
			Get
				Return If((GetColumnValue(Of Integer?)(Columns.Fk_FolhaCofrePrincipal)).HasValue, True, False)
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FolhaCofrePrincipal)
				If (Not value) Then
					' A typed null is passed, so the stored value becomes null rather than 0.
					SetColumnValue(Columns.Fk_FolhaCofrePrincipal, CType(Nothing, Integer?))
				Else
					If (value And (Not val.HasValue)) Then
						SetColumnValue(Columns.Fk_FolhaCofrePrincipal, 0)
					End If
				End If
			End Set
		End Property

		<XmlAttribute("Fk_TipoMovimentoFolhaCofre")> _
		Public Property Fk_TipoMovimentoFolhaCofre As Integer
			Get
				' A null movement type reads as 0 here, so callers that switch on this value see 0
				' for a missing type.
				Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoMovimentoFolhaCofre)
				If (Not returnValue.HasValue) Then
				Return 0
				Else
				Return returnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_TipoMovimentoFolhaCofre, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_TipoMovimentoFolhaCofreHasValue As Boolean
			Get
				Return If((GetColumnValue(Of Integer?)(Columns.Fk_TipoMovimentoFolhaCofre)).HasValue, True, False)
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoMovimentoFolhaCofre)
				If (Not value) Then
					SetColumnValue(Columns.Fk_TipoMovimentoFolhaCofre, CType(Nothing, Integer?))
				Else
					If (value And (Not val.HasValue)) Then
						SetColumnValue(Columns.Fk_TipoMovimentoFolhaCofre, 0)
					End If
				End If
			End Set
		End Property

		<XmlAttribute("DescricaoMovimento")> _
		Public Property DescricaoMovimento As String
			Get
				' Strings pass through unchanged, so a null column reads as Nothing, not as an
				' empty string. This differs from the numeric properties.
				Return GetColumnValue(Of String)(Columns.DescricaoMovimento)
			End Get
			Set
				SetColumnValue(Columns.DescricaoMovimento, value)
			End Set
		End Property

		<XmlAttribute("NumDoc")> _
		Public Property NumDoc As Integer
			Get
				' A document number of 0 cannot be told apart from a missing one without checking
				' NumDocHasValue.
				Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.NumDoc)
				If (Not returnValue.HasValue) Then
				Return 0
				Else
				Return returnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.NumDoc, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property NumDocHasValue As Boolean
			Get
				Return If((GetColumnValue(Of Integer?)(Columns.NumDoc)).HasValue, True, False)
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.NumDoc)
				If (Not value) Then
					SetColumnValue(Columns.NumDoc, CType(Nothing, Integer?))
				Else
					If (value And (Not val.HasValue)) Then
						SetColumnValue(Columns.NumDoc, 0)
					End If
				End If
			End Set
		End Property

		<XmlAttribute("Fk_Sector")> _
		Public Property Fk_Sector As Integer
			Get
				Dim returnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Sector)
				If (Not returnValue.HasValue) Then
				Return 0
				Else
				Return returnValue.Value
				End If
			End Get
			Set
				' Assigning any Integer, including 0, stores a non-null value. Only
				' Fk_SectorHasValue = False stores null.
				SetColumnValue(Columns.Fk_Sector, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_SectorHasValue As Boolean
			Get
				Return If((GetColumnValue(Of Integer?)(Columns.Fk_Sector)).HasValue, True, False)
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Sector)
				If (Not value) Then
					SetColumnValue(Columns.Fk_Sector, CType(Nothing, Integer?))
				Else
					If (value And (Not val.HasValue)) Then
						SetColumnValue(Columns.Fk_Sector, 0)
					End If
				End If
			End Set
		End Property

		<XmlAttribute("ReceitasDespesasDebito")> _
		Public Property ReceitasDespesasDebito As Double
			Get
				' Double columns map null to 0.0 in the getter. Code that adds up these properties
				' therefore counts a missing amount as zero.
				Dim returnValue As Double? = GetColumnValue(Of Double?)(Columns.ReceitasDespesasDebito)
				If (Not returnValue.HasValue) Then
				Return 0.0
				Else
				Return returnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.ReceitasDespesasDebito, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ReceitasDespesasDebitoHasValue As Boolean
			Get
				Return If((GetColumnValue(Of Double?)(Columns.ReceitasDespesasDebito)).HasValue, True, False)
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.ReceitasDespesasDebito)
				If (Not value) Then
					SetColumnValue(Columns.ReceitasDespesasDebito, CType(Nothing, Double?))
				Else
					If (value And (Not val.HasValue)) Then
						' An Integer 0 is written into a Double column. This branch runs only when
						' the column was null.
						SetColumnValue(Columns.ReceitasDespesasDebito, 0)
					End If
				End If
			End Set
		End Property

		<XmlAttribute("ReceitasDespesasCredito")> _
		Public Property ReceitasDespesasCredito As Double
			Get
				' Same null-to-0.0 rule as ReceitasDespesasDebito. ReceitasDespesasCreditoHasValue
				' reports the real state.
				Dim returnValue As Double? = GetColumnValue(Of Double?)(Columns.ReceitasDespesasCredito)
				If (Not returnValue.HasValue) Then
				Return 0.0
				Else
				Return returnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.ReceitasDespesasCredito, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ReceitasDespesasCreditoHasValue As Boolean
			Get
				Return If((GetColumnValue(Of Double?)(Columns.ReceitasDespesasCredito)).HasValue, True, False)
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.ReceitasDespesasCredito)
				If (Not value) Then
					SetColumnValue(Columns.ReceitasDespesasCredito, CType(Nothing, Double?))
				Else
					If (value And (Not val.HasValue)) Then
						SetColumnValue(Columns.ReceitasDespesasCredito, 0)
					End If
				End If
			End Set
		End Property

		<XmlAttribute("MovimentoBancarioDebito")> _
		Public Property MovimentoBancarioDebito As Double
			Get
				' The bank movement amounts follow the same rule: null reads as 0.0.
				Dim returnValue As Double? = GetColumnValue(Of Double?)(Columns.MovimentoBancarioDebito)
				If (Not returnValue.HasValue) Then
				Return 0.0
				Else
				Return returnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.MovimentoBancarioDebito, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property MovimentoBancarioDebitoHasValue As Boolean
			Get
				Return If((GetColumnValue(Of Double?)(Columns.MovimentoBancarioDebito)).HasValue, True, False)
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.MovimentoBancarioDebito)
				If (Not value) Then
					SetColumnValue(Columns.MovimentoBancarioDebito, CType(Nothing, Double?))
				Else
					If (value And (Not val.HasValue)) Then
						SetColumnValue(Columns.MovimentoBancarioDebito, 0)
					End If
				End If
			End Set
		End Property

		<XmlAttribute("MovimentoBancarioCredito")> _
		Public Property MovimentoBancarioCredito As Double
			Get
				' Assigning 0.0 stores a non-null zero. Only MovimentoBancarioCreditoHasValue =
				' False stores null.
				Dim returnValue As Double? = GetColumnValue(Of Double?)(Columns.MovimentoBancarioCredito)
				If (Not returnValue.HasValue) Then
				Return 0.0
				Else
				Return returnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.MovimentoBancarioCredito, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property MovimentoBancarioCreditoHasValue As Boolean
			Get
				Return If((GetColumnValue(Of Double?)(Columns.MovimentoBancarioCredito)).HasValue, True, False)
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.MovimentoBancarioCredito)
				If (Not value) Then
					SetColumnValue(Columns.MovimentoBancarioCredito, CType(Nothing, Double?))
				Else
					If (value And (Not val.HasValue)) Then
						SetColumnValue(Columns.MovimentoBancarioCredito, 0)
					End If
				End If
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim rtn As DateTime
				Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If (Not returnValue.HasValue) Then
				' A null CreatedOn is reported as the fixed date built here, not as
				' DateTime.MinValue. Callers that compare dates must check CreatedOnHasValue
				' first.
				rtn = New DateTime(1900,1,1)
				Else
				rtn = returnValue.Value
				End If
				Return rtn
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return If((GetColumnValue(Of DateTime?)(Columns.CreatedOn)).HasValue, True, False)
			End Get
			Set
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If (Not value) Then
					SetColumnValue(Columns.CreatedOn, CType(Nothing, DateTime?))
				Else
					If (value And (Not val.HasValue)) Then
						' This uses the same fixed date the getter returns for null. After True is
						' set on a null column, the stored value and the getter therefore agree.
						SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
					End If
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				' Returns the user name as stored, which may be Nothing. The column is declared at
				' 50 characters.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim rtn As DateTime
				Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If (Not returnValue.HasValue) Then
				' Same fixed date as CreatedOn for a null ModifiedOn.
				rtn = New DateTime(1900,1,1)
				Else
				rtn = returnValue.Value
				End If
				Return rtn
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return If((GetColumnValue(Of DateTime?)(Columns.ModifiedOn)).HasValue, True, False)
			End Get
			Set
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If (Not value) Then
					SetColumnValue(Columns.ModifiedOn, CType(Nothing, DateTime?))
				Else
					If (value And (Not val.HasValue)) Then
						SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
					End If
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

		<XmlAttribute("DataMovimento")> _
		Public Property DataMovimento As DateTime
			Get
				Dim rtn As DateTime
				Dim returnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataMovimento)
				If (Not returnValue.HasValue) Then
				' A null movement date also reads as the fixed date. Date filters built on this
				' property will match it unless DataMovimentoHasValue is checked.
				rtn = New DateTime(1900,1,1)
				Else
				rtn = returnValue.Value
				End If
				Return rtn
			End Get
			Set
				SetColumnValue(Columns.DataMovimento, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DataMovimentoHasValue As Boolean
			Get
				Return If((GetColumnValue(Of DateTime?)(Columns.DataMovimento)).HasValue, True, False)
			End Get
			Set
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataMovimento)
				If (Not value) Then
					SetColumnValue(Columns.DataMovimento, CType(Nothing, DateTime?))
				Else
					If (value And (Not val.HasValue)) Then
						SetColumnValue(Columns.DataMovimento, New DateTime(1900,1,1))
					End If
				End If
			End Set
		End Property

		<XmlAttribute("Observacoes")> _
		Public Property Observacoes As String
			Get
				' Free-text notes, declared at 500 ANSI characters. A null column reads as
				' Nothing.
				Return GetColumnValue(Of String)(Columns.Observacoes)
			End Get
			Set
				SetColumnValue(Columns.Observacoes, value)
			End Set
		End Property

#End Region

		''' <summary>
		''' Inserts a record, can be used with the Object Query Builder
		''' </summary>
		Public Shared Sub Insert(varFk_FolhaCofreMovimento As Integer, varFk_FolhaCofrePrincipal As Integer, varFk_TipoMovimentoFolhaCofre As Integer, varDescricaoMovimento As String, varNumDoc As Integer, varFk_Sector As Integer, varReceitasDespesasDebito As Double, varReceitasDespesasCredito As Double, varMovimentoBancarioDebito As Double, varMovimentoBancarioCredito As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDataMovimento As DateTime, varObservacoes As String)
			' Insert builds its object through the default constructor, which applies defaults and
			' marks the object new, so Save below inserts. Every argument is non-nullable, so each
			' nullable column receives a concrete value: passing 0 stores 0, not null.
			Dim item As FolhaCofreMovimento = New FolhaCofreMovimento()

			item.Fk_FolhaCofreMovimento = varFk_FolhaCofreMovimento

			item.Fk_FolhaCofrePrincipal = varFk_FolhaCofrePrincipal

			item.Fk_TipoMovimentoFolhaCofre = varFk_TipoMovimentoFolhaCofre

			item.DescricaoMovimento = varDescricaoMovimento

			item.NumDoc = varNumDoc

			item.Fk_Sector = varFk_Sector

			item.ReceitasDespesasDebito = varReceitasDespesasDebito

			item.ReceitasDespesasCredito = varReceitasDespesasCredito

			item.MovimentoBancarioDebito = varMovimentoBancarioDebito

			item.MovimentoBancarioCredito = varMovimentoBancarioCredito

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.DataMovimento = varDataMovimento

			item.Observacoes = varObservacoes

			' Outside a web request HttpContext.Current is Nothing, so the user name comes from
			' the thread principal. Inside a request the request user is used instead. Either name
			' is passed to Save as the acting user.
			If (HttpContext.Current Is Nothing) Then
			item.Save(Thread.CurrentPrincipal.Identity.Name)
			Else
			item.Save(HttpContext.Current.User.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Updates a record, can be used with the Object Query Builder
		''' </summary>
		Public Shared Sub Update(varPk_FolhaCofreMovimento As Integer, varFk_FolhaCofreMovimento As Integer, varFk_FolhaCofrePrincipal As Integer, varFk_TipoMovimentoFolhaCofre As Integer, varDescricaoMovimento As String, varNumDoc As Integer, varFk_Sector As Integer, varReceitasDespesasDebito As Double, varReceitasDespesasCredito As Double, varMovimentoBancarioDebito As Double, varMovimentoBancarioCredito As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDataMovimento As DateTime, varObservacoes As String)
			' Update also starts from the default constructor, so the object begins marked new
			' with defaults applied. The key and all other columns are then overwritten from the
			' arguments.
			Dim item As FolhaCofreMovimento = New FolhaCofreMovimento()

				' The key identifies the row that Save changes once IsNew is cleared below.
				item.Pk_FolhaCofreMovimento = varPk_FolhaCofreMovimento

				item.Fk_FolhaCofreMovimento = varFk_FolhaCofreMovimento

				item.Fk_FolhaCofrePrincipal = varFk_FolhaCofrePrincipal

				item.Fk_TipoMovimentoFolhaCofre = varFk_TipoMovimentoFolhaCofre

				item.DescricaoMovimento = varDescricaoMovimento

				item.NumDoc = varNumDoc

				item.Fk_Sector = varFk_Sector

				item.ReceitasDespesasDebito = varReceitasDespesasDebito

				item.ReceitasDespesasCredito = varReceitasDespesasCredito

				item.MovimentoBancarioDebito = varMovimentoBancarioDebito

				item.MovimentoBancarioCredito = varMovimentoBancarioCredito

				item.CreatedOn = varCreatedOn

				item.CreatedBy = varCreatedBy

				item.ModifiedOn = varModifiedOn

				item.ModifiedBy = varModifiedBy

				item.DataMovimento = varDataMovimento

				item.Observacoes = varObservacoes

				' Clearing IsNew after all assignments makes Save update the row with this primary
				' key. Without it, the same object would be saved as a new row.
				item.IsNew = false
			' The user name is chosen the same way as in Insert: thread principal outside a web
			' request, request user inside one.
			If (HttpContext.Current Is Nothing) Then
			item.Save(Thread.CurrentPrincipal.Identity.Name)
			Else
			item.Save(HttpContext.Current.User.Identity.Name)
			End If
		End Sub

#Region "Columns Struct"
		Public Shared ReadOnly Property Pk_FolhaCofreMovimentoColumn() As TableSchema.TableColumn
			Get
				' The accessors read columns by position, so they rely on the Add order in
				' GetTableSchema. Moving a column there shifts every index after it. Reading any
				' accessor builds the schema if needed.
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_FolhaCofreMovimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_FolhaCofrePrincipalColumn() As TableSchema.TableColumn
			Get
				' Index 2 is FK_FolhaCofrePrincipal, the third column added.
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_TipoMovimentoFolhaCofreColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property DescricaoMovimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property NumDocColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_SectorColumn() As TableSchema.TableColumn
			Get
				' Index 6 is FK_Sector, the seventh Add in GetTableSchema.
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property ReceitasDespesasDebitoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property ReceitasDespesasCreditoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property MovimentoBancarioDebitoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property MovimentoBancarioCreditoColumn() As TableSchema.TableColumn
			Get
				' Index 10 is MovimentoBancarioCredito, the last of the four amount columns.
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				' Index 13 is ModifiedOn, which sits between CreatedBy and ModifiedBy in the Add
				' order.
				Return Schema.Columns(13)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property

		Public Shared ReadOnly Property DataMovimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property

		Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
			Get
				' Index 16 is Observacoes, the last column added, so the schema holds 17 columns
				' in total.
				Return Schema.Columns(16)
			End Get
		End Property
#End Region

#Region "Columns Struct"
	  ''' <summary>
	  ''' These are the column names that GetColumnValue and SetColumnValue use as keys. Each string
	  ''' must match the ColumnName given in GetTableSchema exactly.
	  ''' </summary>
	  Public Structure Columns
		Public x As Integer
		''' <summary>
		''' The property is spelled Pk_ but the column name uses the upper-case PK_ prefix from the
		''' schema.
		''' </summary>
		Public Shared Pk_FolhaCofreMovimento As String = "PK_FolhaCofreMovimento"
		''' <summary>
		''' The FK_ strings keep the database casing, unlike the matching property names.
		''' </summary>
		Public Shared Fk_FolhaCofreMovimento As String = "FK_FolhaCofreMovimento"
		Public Shared Fk_FolhaCofrePrincipal As String = "FK_FolhaCofrePrincipal"
		Public Shared Fk_TipoMovimentoFolhaCofre As String = "FK_TipoMovimentoFolhaCofre"
		Public Shared DescricaoMovimento As String = "DescricaoMovimento"
		Public Shared NumDoc As String = "NumDoc"
		''' <summary>
		''' FK_Sector keeps the database casing as well.
		''' </summary>
		Public Shared Fk_Sector As String = "FK_Sector"
		Public Shared ReceitasDespesasDebito As String = "ReceitasDespesasDebito"
		Public Shared ReceitasDespesasCredito As String = "ReceitasDespesasCredito"
		Public Shared MovimentoBancarioDebito As String = "MovimentoBancarioDebito"
		Public Shared MovimentoBancarioCredito As String = "MovimentoBancarioCredito"
		''' <summary>
		''' The audit and date column names match the property names exactly.
		''' </summary>
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared DataMovimento As String = "DataMovimento"
		Public Shared Observacoes As String = "Observacoes"
	 End Structure
#End Region
	End Class
End Namespace
