' Maps rows of the R_ReconciliacaoBancariaDiferenca table in the dbo schema onto a SubSonic
' ActiveRecord object, with a typed property for each column. GetTableSchema builds the table
' schema once on first use, keeps it in BaseSchema and registers it with the
' SubSonicProviderGallerex provider. Every constructor, CreateQuery and the *Column accessors go
' through that schema. Nullable columns are exposed as plain values that fall back to a
' placeholder when null, each paired with a HasValue property that reads or clears the null. The
' shared Insert and Update methods build an object from their arguments and save it under the
' current user's name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
	''' <summary>
	''' This is an ActiveRecord class which wraps the R_ReconciliacaoBancariaDiferenca table.
	''' </summary>
	<Serializable()> _
	Partial Public Class ReconciliacaoBancariaDiferenca
		Inherits ActiveRecord(Of ReconciliacaoBancariaDiferenca)
		#Region ".ctors and Default Settings"

		''' <summary>
		''' Builds an unsaved record. The schema is loaded first so SetDefaults and MarkNew work
		''' against known columns, and MarkNew flags the object as new so a later Save inserts
		''' rather than updates.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Same as the parameterless constructor except that SetDefaults is never called. When
		''' useDatabaseDefaults is True the base class's ForceDefaults runs instead, and when False
		''' no defaults are applied at all.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Used by the parameterless, key and column-value constructors to apply the base class's
		''' SetDefaults; the Boolean constructor skips it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by its primary key through the base class LoadByKey; SetSQLProps
		''' runs first because loading needs the table schema.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads a row through LoadByParam where columnName equals columnValue. The names in the
		''' Columns structure are the database spellings, e.g. PK_ReconciliacaoBancariaDiferenca
		''' rather than the property's Pk_ spelling.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Every constructor calls this first, and Schema calls it when BaseSchema is empty, so no
		''' instance or query is used before the shared schema exists. GetTableSchema's guard makes
		''' repeat calls do nothing.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		#End Region

		#Region "Schema and Query Accessor"

		''' <summary>
		''' Builds the schema on first read when BaseSchema is still Nothing, so CreateQuery and the
		''' *Column properties work even before any instance has been constructed.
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
		''' Declares the columns only while IsSchemaInitialized is False. The order of the Add calls
		''' below fixes each column's index, from the key at 0 to DataAnulacaoDiferenca at 10. The
		''' *Column properties read by those positions, so inserting or moving an Add shifts every
		''' later accessor.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("R_ReconciliacaoBancariaDiferenca", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkReconciliacaoBancariaDiferenca As New TableSchema.TableColumn(schema)
				colvarPkReconciliacaoBancariaDiferenca.ColumnName = "PK_ReconciliacaoBancariaDiferenca"
				colvarPkReconciliacaoBancariaDiferenca.DataType = DbType.Int32
				colvarPkReconciliacaoBancariaDiferenca.MaxLength = 0
				colvarPkReconciliacaoBancariaDiferenca.AutoIncrement = True
				colvarPkReconciliacaoBancariaDiferenca.IsNullable = False
				colvarPkReconciliacaoBancariaDiferenca.IsPrimaryKey = True
				colvarPkReconciliacaoBancariaDiferenca.IsForeignKey = False
				colvarPkReconciliacaoBancariaDiferenca.IsReadOnly = False
				schema.Columns.Add(colvarPkReconciliacaoBancariaDiferenca)
				
				' Nullable Int32 that this schema does not mark as a foreign key, and the
				' ForeignKey Properties region below declares nothing for it.
				Dim colvarFkReconciliacaoBancaria As New TableSchema.TableColumn(schema)
				colvarFkReconciliacaoBancaria.ColumnName = "FK_ReconciliacaoBancaria"
				colvarFkReconciliacaoBancaria.DataType = DbType.Int32
				colvarFkReconciliacaoBancaria.MaxLength = 0
				colvarFkReconciliacaoBancaria.AutoIncrement = False
				colvarFkReconciliacaoBancaria.IsNullable = True
				colvarFkReconciliacaoBancaria.IsPrimaryKey = False
				colvarFkReconciliacaoBancaria.IsForeignKey = False
				colvarFkReconciliacaoBancaria.IsReadOnly = False
				schema.Columns.Add(colvarFkReconciliacaoBancaria)
				
				' Non-Unicode string of at most 255 characters; the CreatedBy and ModifiedBy
				' columns further down allow 50.
				Dim colvarDiferenca As New TableSchema.TableColumn(schema)
				colvarDiferenca.ColumnName = "Diferenca"
				colvarDiferenca.DataType = DbType.AnsiString
				colvarDiferenca.MaxLength = 255
				colvarDiferenca.AutoIncrement = False
				colvarDiferenca.IsNullable = True
				colvarDiferenca.IsPrimaryKey = False
				colvarDiferenca.IsForeignKey = False
				colvarDiferenca.IsReadOnly = False
				schema.Columns.Add(colvarDiferenca)
				
				' Nullable Boolean: the column can hold True, False or null, which the Tipo and
				' TipoHasValue properties expose as two separate values.
				Dim colvarTipo As New TableSchema.TableColumn(schema)
				colvarTipo.ColumnName = "Tipo"
				colvarTipo.DataType = DbType.Boolean
				colvarTipo.MaxLength = 0
				colvarTipo.AutoIncrement = False
				colvarTipo.IsNullable = True
				colvarTipo.IsPrimaryKey = False
				colvarTipo.IsForeignKey = False
				colvarTipo.IsReadOnly = False
				schema.Columns.Add(colvarTipo)
				
				' Nullable Double, so amounts are held as binary floating point and not as a
				' decimal type.
				Dim colvarValor As New TableSchema.TableColumn(schema)
				colvarValor.ColumnName = "Valor"
				colvarValor.DataType = DbType.Double
				colvarValor.MaxLength = 0
				colvarValor.AutoIncrement = False
				colvarValor.IsNullable = True
				colvarValor.IsPrimaryKey = False
				colvarValor.IsForeignKey = False
				colvarValor.IsReadOnly = False
				schema.Columns.Add(colvarValor)
				
				' The four audit columns are plain nullable columns in this schema; Insert and
				' Update assign all of them from their arguments.
				Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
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
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schema.Columns.Add(colvarModifiedBy)
				
				' DataDiferenca and DataAnulacaoDiferenca are nullable dates read with the same 1
				' January 1900 fallback as the audit dates.
				Dim colvarDataDiferenca As New TableSchema.TableColumn(schema)
				colvarDataDiferenca.ColumnName = "DataDiferenca"
				colvarDataDiferenca.DataType = DbType.DateTime
				colvarDataDiferenca.MaxLength = 0
				colvarDataDiferenca.AutoIncrement = False
				colvarDataDiferenca.IsNullable = True
				colvarDataDiferenca.IsPrimaryKey = False
				colvarDataDiferenca.IsForeignKey = False
				colvarDataDiferenca.IsReadOnly = False
				schema.Columns.Add(colvarDataDiferenca)
				
				Dim colvarDataAnulacaoDiferenca As New TableSchema.TableColumn(schema)
				colvarDataAnulacaoDiferenca.ColumnName = "DataAnulacaoDiferenca"
				colvarDataAnulacaoDiferenca.DataType = DbType.DateTime
				colvarDataAnulacaoDiferenca.MaxLength = 0
				colvarDataAnulacaoDiferenca.AutoIncrement = False
				colvarDataAnulacaoDiferenca.IsNullable = True
				colvarDataAnulacaoDiferenca.IsPrimaryKey = False
				colvarDataAnulacaoDiferenca.IsForeignKey = False
				colvarDataAnulacaoDiferenca.IsReadOnly = False
				schema.Columns.Add(colvarDataAnulacaoDiferenca)
				
				' BaseSchema is set before the schema is registered with the provider. Queries
				' that name the table later resolve it through the "SubSonicProviderGallerex"
				' provider.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("R_ReconciliacaoBancariaDiferenca", schema)
			End If
		End Sub

		''' <summary>
		''' Returns a SubSonic Query over this table; going through Schema guarantees the schema is
		''' built and registered before the query is used.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

		#End Region

		#Region "Props"

		''' <summary>
		''' Primary key; Update sets it together with IsNew = False so Save targets the existing row
		''' with that key.
		''' </summary>
		<XmlAttribute("Pk_ReconciliacaoBancariaDiferenca")> _
		Public Property Pk_ReconciliacaoBancariaDiferenca() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_ReconciliacaoBancariaDiferenca)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_ReconciliacaoBancariaDiferenca, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_ReconciliacaoBancaria")> _
		Public Property Fk_ReconciliacaoBancaria() As Integer
			Get
				' Read as Nullable(Of Integer) because the column allows null. Null comes back as
				' 0, so a null value and a stored 0 look alike, and only
				' Fk_ReconciliacaoBancariaHasValue tells them apart.
				Dim resultado As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ReconciliacaoBancaria)
				If Not resultado.HasValue Then
					Return 0
				Else
					Return resultado.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ReconciliacaoBancaria, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ReconciliacaoBancariaHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ReconciliacaoBancaria).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Setting False writes Nothing, making the column null. Setting True on a null
				' column stores the placeholder 0; on a column that already holds a value nothing
				' changes, e.g. 7 stays 7.
				Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ReconciliacaoBancaria)
				If Not value Then
					SetColumnValue(Columns.Fk_ReconciliacaoBancaria, Nothing)
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.Fk_ReconciliacaoBancaria, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Diferenca")> _
		Public Property Diferenca() As String
			Get
				Return GetColumnValue(Of String)(Columns.Diferenca)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Diferenca, value)
			End Set
		End Property
		
		<XmlAttribute("Tipo")> _
		Public Property Tipo() As Boolean
			Get
				' Null reads as False, the same as a stored False; TipoHasValue is the only way to
				' tell them apart.
				Dim resultado As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Tipo)
				If Not resultado.HasValue Then
					Return False
				Else
					Return resultado.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Tipo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TipoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.Tipo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim v As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Tipo)
				If Not value Then
					SetColumnValue(Columns.Tipo, Nothing)
				ElseIf value And Not v.HasValue Then
					' The placeholder here is False, so after TipoHasValue = True on a null
					' column, Tipo still reads False but the column is no longer null.
					SetColumnValue(Columns.Tipo, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("Valor")> _
		Public Property Valor() As Double
			Get
				' A null Valor reads as 0.0. XmlSerializer reads this getter while ValorHasValue
				' is XmlIgnore, so a null Valor is written to XML as 0 and comes back as a stored
				' 0.
				Dim resultado As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
				If Not resultado.HasValue Then
					Return 0.0
				Else
					Return resultado.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Valor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Valor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
				If Not value Then
					SetColumnValue(Columns.Valor, Nothing)
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.Valor, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
			Get
				' Null dates read as 1 January 1900 here and in the other three date properties;
				' the matching HasValue property reports whether the date is stored or is the
				' fallback.
				Dim resultado As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
				If Not resultado.HasValue Then
					Return New Date(1900, 1, 1)
				Else
					Return resultado.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim v As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not v.HasValue Then
					' Marking a null date as present stores 1900-01-01, the same value the getter
					' already returns for null. CreatedOn therefore reads the same, but the column
					' stops being null.
					SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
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
		Public Property ModifiedOn() As Date
			Get
				Dim resultado As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
				If Not resultado.HasValue Then
					Return New Date(1900, 1, 1)
				Else
					Return resultado.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim v As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("DataDiferenca")> _
		Public Property DataDiferenca() As Date
			Get
				Dim resultado As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataDiferenca)
				If Not resultado.HasValue Then
					Return New Date(1900, 1, 1)
				Else
					Return resultado.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.DataDiferenca, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataDiferencaHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Date))(Columns.DataDiferenca).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim v As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataDiferenca)
				If Not value Then
					SetColumnValue(Columns.DataDiferenca, Nothing)
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.DataDiferenca, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("DataAnulacaoDiferenca")> _
		Public Property DataAnulacaoDiferenca() As Date
			Get
				Dim resultado As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataAnulacaoDiferenca)
				If Not resultado.HasValue Then
					Return New Date(1900, 1, 1)
				Else
					Return resultado.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.DataAnulacaoDiferenca, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataAnulacaoDiferencaHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Date))(Columns.DataAnulacaoDiferenca).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim v As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataAnulacaoDiferenca)
				If Not value Then
					SetColumnValue(Columns.DataAnulacaoDiferenca, Nothing)
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.DataAnulacaoDiferenca, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		#End Region
		
		#Region "ForeignKey Properties"
		
		
		#End Region

		#Region "Methods"

		
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_ReconciliacaoBancaria As Integer,ByVal varDiferenca As String,ByVal varTipo As Boolean,ByVal varValor As Double,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String,ByVal varDataDiferenca As Date,ByVal varDataAnulacaoDiferenca As Date)
			' Starts from the parameterless constructor, so the record is marked new and Save
			' inserts it. The key is not assigned and comes from the database. Every non-string
			' column receives the argument's value and is never left null, e.g. varValor = 0
			' stores 0, so only the string arguments can leave a column null by passing Nothing.
			Dim item As New ReconciliacaoBancariaDiferenca()
			
			item.Fk_ReconciliacaoBancaria = varFk_ReconciliacaoBancaria
			
			item.Diferenca = varDiferenca
			
			item.Tipo = varTipo
			
			item.Valor = varValor
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DataDiferenca = varDataDiferenca
			
			item.DataAnulacaoDiferenca = varDataAnulacaoDiferenca
			
		
			' The name passed to Save is the web request's user when running inside an ASP.NET
			' request, and the current thread principal's identity otherwise.
			If System.Web.HttpContext.Current IsNot Nothing Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
	
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varPk_ReconciliacaoBancariaDiferenca As Integer,ByVal varFk_ReconciliacaoBancaria As Integer,ByVal varDiferenca As String,ByVal varTipo As Boolean,ByVal varValor As Double,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String,ByVal varDataDiferenca As Date,ByVal varDataAnulacaoDiferenca As Date)
			' Does not read the row first: a fresh object receives every column, key included,
			' from the arguments. Any column the caller wants to keep must therefore be passed
			' with its current value.
			Dim item As New ReconciliacaoBancariaDiferenca()
			
				item.Pk_ReconciliacaoBancariaDiferenca = varPk_ReconciliacaoBancariaDiferenca
			
				item.Fk_ReconciliacaoBancaria = varFk_ReconciliacaoBancaria
			
				item.Diferenca = varDiferenca
			
				item.Tipo = varTipo
			
				item.Valor = varValor
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.DataDiferenca = varDataDiferenca
			
				item.DataAnulacaoDiferenca = varDataAnulacaoDiferenca
			
			' Without this, the constructor's new flag would stand, and Save would insert another
			' row instead of changing the one whose key is varPk_ReconciliacaoBancariaDiferenca.
			item.IsNew = False
			
		
			If System.Web.HttpContext.Current IsNot Nothing Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
	
		#Region "Columns Struct"
		''' <summary>
		''' Each accessor returns the column at a fixed index in Schema.Columns, matching the Add
		''' order in GetTableSchema; index 0 is the key.
		''' </summary>
		Public Shared ReadOnly Property Pk_ReconciliacaoBancariaDiferencaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ReconciliacaoBancariaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property DiferencaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataDiferencaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataAnulacaoDiferencaColumn() As TableSchema.TableColumn
			Get
				' Index 10 is the last column added; a column added after DataAnulacaoDiferenca
				' would sit at index 11 and need its own accessor.
				Return Schema.Columns(10)
			End Get
		End Property
		
		#End Region	
	
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names that every property passes to GetColumnValue and
		''' SetColumnValue. They are Shared fields rather than constants, so reassigning one changes
		''' which column every property reads and writes.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance field, which x supplies.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' Database spelling PK_, which differs from the property name Pk_; the same holds for
			''' FK_ below.
			''' </summary>
			Public Shared Pk_ReconciliacaoBancariaDiferenca As String = "PK_ReconciliacaoBancariaDiferenca"
			 Public Shared Fk_ReconciliacaoBancaria As String = "FK_ReconciliacaoBancaria"
			 Public Shared Diferenca As String = "Diferenca"
			 Public Shared Tipo As String = "Tipo"
			 Public Shared Valor As String = "Valor"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared DataDiferenca As String = "DataDiferenca"
			 Public Shared DataAnulacaoDiferenca As String = "DataAnulacaoDiferenca"
			
		End Structure
		#End Region
	End Class
End Namespace
