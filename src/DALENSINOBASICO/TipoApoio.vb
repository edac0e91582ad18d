' Maps one row of the dbo.A_TipoApoio table, reached through the SubSonicProviderEnsinoBasico data
' provider, to a SubSonic ActiveRecord object holding a key, a description and four audit columns.
' Every constructor first runs SetSQLProps, which builds the shared table schema once and
' registers it with the provider, so the inherited load, save and query code can find the columns.
' Typed properties read and write column values by the names held in the Columns structure. The
' Typed Columns accessors return schema columns by their position in the order GetTableSchema adds
' them. Insert and Update are shared shortcuts that build a record and save it under the current
' user's identity name.
Imports SubSonic
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' Record for one A_TipoApoio row; it is marked serializable, and the XmlAttribute markers on
	''' the properties write each column as an XML attribute when XML serialization is used.
	''' </summary>
	<Serializable()> _
	 Public Class TipoApoio
		Inherits ActiveRecord(Of TipoApoio)
		''' <summary>
		''' Blank record for insertion: the schema must exist before SetDefaults and MarkNew run,
		''' and MarkNew flags the record so a later Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		''' <summary>
		''' With useDatabaseDefaults False no defaults are applied at all, unlike the parameterless
		''' constructor; with True, ForceDefaults is called instead of SetDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
#Region " Persistance and Query Control "
		Private Sub InitSetDefaults()
			Me.SetDefaults()
		End Sub
		''' <summary>
		''' Loads the row whose primary key equals keyID; defaults are set first and then replaced
		''' by whatever LoadByKey reads.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		''' <summary>
		''' Loads by an arbitrary column, so columnName should be one of the Columns names, for
		''' example Columns.Descricao with a description value.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Shared so the Schema property can build the schema without an instance; each constructor
		''' calls it before touching any column value.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region " Schema Accessor "
		''' <summary>
		''' Lazy accessor: if BaseSchema is still Nothing, for example when a query is built before
		''' any record was created, the schema is built on first use.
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
		''' Builds the table description once; the IsSchemaInitialized check makes later calls from
		''' constructors do nothing. The order of the Add calls fixes indexes 0 to 5 used by the
		''' Typed Columns accessors, so adding or reordering columns must be matched there.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("A_TipoApoio", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarPk_TipoApoio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_TipoApoio.ColumnName = "PK_TipoApoio"
				colvarPk_TipoApoio.DataType = DbType.Int32
				colvarPk_TipoApoio.MaxLength = 0
				' The key is AutoIncrement, so Insert leaves it unset and the database supplies
				' it.
				colvarPk_TipoApoio.AutoIncrement = True
				colvarPk_TipoApoio.IsNullable = False
				colvarPk_TipoApoio.IsPrimaryKey = True
				colvarPk_TipoApoio.IsForeignKey = False
				colvarPk_TipoApoio.IsReadOnly = False
				schema.Columns.Add(colvarPk_TipoApoio)

				Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescricao.ColumnName = "Descricao"
				' Descricao, CreatedBy and ModifiedBy are AnsiString with MaxLength 50, while the
				' two audit dates are nullable DateTime columns.
				colvarDescricao.DataType = DbType.AnsiString
				colvarDescricao.MaxLength = 50
				colvarDescricao.AutoIncrement = False
				colvarDescricao.IsNullable = True
				colvarDescricao.IsPrimaryKey = False
				colvarDescricao.IsForeignKey = False
				colvarDescricao.IsReadOnly = False
				schema.Columns.Add(colvarDescricao)

				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schema.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schema.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schema.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schema.Columns.Add(colvarModifiedBy)

				' BaseSchema is assigned before registration; AddSchema under the table name lets
				' queries on this provider resolve A_TipoApoio to this schema.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_TipoApoio", schema)
			End If
		End Sub
#End Region

#Region " Query Accessor "
		''' <summary>
		''' Returns a Query bound to this table, going through Schema so the schema is built if it
		''' does not exist yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region

#Region " Props "

		<XmlAttribute("Pk_TipoApoio")> _
		Public Property Pk_TipoApoio() As Int32
			Get
				Return GetColumnValue(Of Int32)(Columns.Pk_TipoApoio)
			End Get
			Set(ByVal value As Int32)
				SetColumnValue(Columns.Pk_TipoApoio, value)
			End Set
		End Property
		<XmlAttribute("Descricao")> _
		Public Property Descricao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Descricao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Descricao, value)
			End Set
		End Property
		''' <summary>
		''' A null CreatedOn reads as 1 January 1900, so this getter cannot tell a null from that
		''' date; CreatedOnHasValue reports the real state.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
			Get
				Dim val = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
				If (Not val.HasValue) Then
					Return New Date(1900, 1, 1)
				Else
					Return val.Value
				End If

			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		 Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim val = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
				If (Not value) Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf (value And Not val.HasValue) Then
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
		''' <summary>
		''' Same null handling as CreatedOn: a null ModifiedOn reads as 1 January 1900.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As Date
			Get
				Dim val = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
				If (Not val.HasValue) Then
					Return New Date(1900, 1, 1)
				Else
					Return val.Value
				End If

			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		 Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim val = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
				If (Not value) Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf (value And Not val.HasValue) Then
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

#End Region

#Region " Methods "
		''' <summary>
		''' Creates and saves a new row in one call, leaving the key to the database. CreatedOn and
		''' ModifiedOn are non-nullable Date parameters, so this path writes a date into both
		''' columns and never null.
		''' </summary>
		Public Shared Sub Insert(ByVal varDescricao As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
			Dim item As New TipoApoio()

			item.Descricao = varDescricao
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			' Save receives the web request's user name under ASP.NET and the current thread
			' principal's name otherwise.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If


		End Sub

		''' <summary>
		''' Overwrites every column of the row with key varPk_TipoApoio with the passed values
		''' without loading it first, so an argument such as Nothing for a string replaces what is
		''' stored.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_TipoApoio As Int32, ByVal varDescricao As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
			Dim item As New TipoApoio()

			item.Pk_TipoApoio = varPk_TipoApoio
			item.Descricao = varDescricao
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			' Clearing IsNew makes Save treat the record as an existing row and update it instead
			' of inserting a new one.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If

		End Sub


#End Region

#Region " Typed Columns "

		''' <summary>
		''' Indexes follow the Add order in GetTableSchema: 0 key, 1 Descricao, 2 CreatedOn, 3
		''' CreatedBy, 4 ModifiedOn, 5 ModifiedBy.
		''' </summary>
		Public Shared ReadOnly Property Pk_TipoApoioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

#End Region

#Region "Columns Struct"
		''' <summary>
		''' Column name constants passed to GetColumnValue and SetColumnValue; the member
		''' Pk_TipoApoio holds the database name PK_TipoApoio with its different casing.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' Visual Basic requires a structure to declare at least one instance field, and x is
			''' the only one here, the names being Shared.
			''' </summary>
			Public x As Integer
			Public Shared Pk_TipoApoio As String = "PK_TipoApoio"
			Public Shared Descricao As String = "Descricao"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"

		End Structure

#End Region
	End Class

End Namespace
