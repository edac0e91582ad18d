' Maps one row of the table R_Mod3DRESuplementos, reached through the provider named
' SubSonicProviderGallerex, onto a SubSonic ActiveRecord object. The table schema is built in code
' once and stored in the shared BaseSchema. It is also registered with the provider, so the
' constructors, CreateQuery and the typed column accessors all share that one definition. Instance
' properties read and write column values by name through the Columns structure. Most of them turn
' a database null into 0, 0.0 or 1 January 1900, and a companion HasValue property tells that
' default apart from a real null. The shared Insert and Update methods fill a new object from
' plain arguments and save it under the name of the current web or thread user.
Option Strict On
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
	''' <summary>
	''' Row object for R_Mod3DRESuplementos. It is marked serializable, and its data properties
	''' carry XmlAttribute names, so a row can be written as XML attributes while the HasValue flags
	''' are left out.
	''' </summary>
	<Serializable()> _
	Public Class Mod3DRESuplemento
		Inherits ActiveRecord(Of Mod3DRESuplemento)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an empty row for insertion. The schema must exist before SetDefaults or any
		''' column access runs, so SetSQLProps comes first. MarkNew then makes a later Save insert
		''' rather than update.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Builds a new row without calling SetDefaults. When useDatabaseDefaults is True,
		''' ForceDefaults is used instead; when it is False, the columns are left without defaults.
		''' The row is still marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If

			MarkNew()
		End Sub
		
		''' <summary>
		''' Thin wrapper that lets the constructors share one place for applying the base class
		''' defaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary key value. SetDefaults runs first, so any column the
		''' load does not fill keeps its default.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a row by matching one column to a value. columnName should be one of the strings
		''' in Columns, which are the real database column names.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub
				
		#End Region
		
		#Region "Schema and Query Accessor"
		
		''' <summary>
		''' Entry point used by every constructor and by Schema. It only delegates to
		''' GetTableSchema, which does nothing after the first build.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' Shared schema for this table, built lazily on first access. CreateQuery and every typed
		''' column accessor go through it, so they work before any instance has been created.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' BaseSchema stays Nothing until GetTableSchema has assigned it. This check lets
				' static callers trigger the build on demand.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Builds the column definitions in a fixed order and stores the result. That order
		''' matters: the typed column accessors fetch columns by position, so inserting, removing or
		''' reordering an Add call shifts every index after it.
		''' </summary>
		Private Shared Sub GetTableSchema()

			' Guard so the schema is built and registered with the provider only once per table.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("R_Mod3DRESuplementos", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				' Starts with an empty collection. Each column below is added in turn, so its
				' position equals the number of Add calls made before it.
				schema.Columns = New TableSchema.TableColumnCollection()
				' Places the table in the dbo schema for the SQL generated from this definition.
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkMod3DRESuplementos As New TableSchema.TableColumn(schema)
				colvarPkMod3DRESuplementos.ColumnName = "PK_Mod3DRESuplementos"
				colvarPkMod3DRESuplementos.DataType = DbType.Int32
				colvarPkMod3DRESuplementos.MaxLength = 0
				' Identity column, so the database supplies its value on insert. Insert never sets
				' it; only Update assigns it, to target an existing row.
				colvarPkMod3DRESuplementos.AutoIncrement = True
				colvarPkMod3DRESuplementos.IsNullable = False
				colvarPkMod3DRESuplementos.IsPrimaryKey = True
				colvarPkMod3DRESuplementos.IsForeignKey = False
				colvarPkMod3DRESuplementos.IsReadOnly = False
				schema.Columns.Add(colvarPkMod3DRESuplementos)
				
				' Nullable integer that links to a parent record. It is not flagged as a foreign
				' key here, so the schema alone creates no relation for it.
				Dim colvarFkMod3DRE As New TableSchema.TableColumn(schema)
				colvarFkMod3DRE.ColumnName = "FK_Mod3DRE"
				colvarFkMod3DRE.DataType = DbType.Int32
				colvarFkMod3DRE.MaxLength = 0
				colvarFkMod3DRE.AutoIncrement = False
				colvarFkMod3DRE.IsNullable = True
				colvarFkMod3DRE.IsPrimaryKey = False
				colvarFkMod3DRE.IsForeignKey = False
				colvarFkMod3DRE.IsReadOnly = False
				schema.Columns.Add(colvarFkMod3DRE)
				
				Dim colvarTipo As New TableSchema.TableColumn(schema)
				colvarTipo.ColumnName = "Tipo"
				colvarTipo.DataType = DbType.Int32
				colvarTipo.MaxLength = 0
				colvarTipo.AutoIncrement = False
				colvarTipo.IsNullable = True
				colvarTipo.IsPrimaryKey = False
				colvarTipo.IsForeignKey = False
				colvarTipo.IsReadOnly = False
				schema.Columns.Add(colvarTipo)
				
				Dim colvarDescricao As New TableSchema.TableColumn(schema)
				colvarDescricao.ColumnName = "Descricao"
				' AnsiString with MaxLength 50 maps to a non-Unicode string column of up to 50
				' characters. The same shape is used for CreatedBy and ModifiedBy.
				colvarDescricao.DataType = DbType.AnsiString
				colvarDescricao.MaxLength = 50
				colvarDescricao.AutoIncrement = False
				colvarDescricao.IsNullable = True
				colvarDescricao.IsPrimaryKey = False
				colvarDescricao.IsForeignKey = False
				colvarDescricao.IsReadOnly = False
				schema.Columns.Add(colvarDescricao)
				
				' All per-year counts and subtotals are declared as nullable Double columns, so
				' fractional values are accepted and a missing value stays null in the database.
				Dim colvarAlunos5Ano As New TableSchema.TableColumn(schema)
				colvarAlunos5Ano.ColumnName = "Alunos5Ano"
				colvarAlunos5Ano.DataType = DbType.Double
				colvarAlunos5Ano.MaxLength = 0
				colvarAlunos5Ano.AutoIncrement = False
				colvarAlunos5Ano.IsNullable = True
				colvarAlunos5Ano.IsPrimaryKey = False
				colvarAlunos5Ano.IsForeignKey = False
				colvarAlunos5Ano.IsReadOnly = False
				schema.Columns.Add(colvarAlunos5Ano)
				
				Dim colvarAlunos6Ano As New TableSchema.TableColumn(schema)
				colvarAlunos6Ano.ColumnName = "Alunos6Ano"
				colvarAlunos6Ano.DataType = DbType.Double
				colvarAlunos6Ano.MaxLength = 0
				colvarAlunos6Ano.AutoIncrement = False
				colvarAlunos6Ano.IsNullable = True
				colvarAlunos6Ano.IsPrimaryKey = False
				colvarAlunos6Ano.IsForeignKey = False
				colvarAlunos6Ano.IsReadOnly = False
				schema.Columns.Add(colvarAlunos6Ano)
				
				' Subtotal stored as its own column. Nothing in this class computes it from
				' Alunos5Ano and Alunos6Ano, so the caller must supply a consistent value.
				Dim colvarSub56Total As New TableSchema.TableColumn(schema)
				colvarSub56Total.ColumnName = "Sub56Total"
				colvarSub56Total.DataType = DbType.Double
				colvarSub56Total.MaxLength = 0
				colvarSub56Total.AutoIncrement = False
				colvarSub56Total.IsNullable = True
				colvarSub56Total.IsPrimaryKey = False
				colvarSub56Total.IsForeignKey = False
				colvarSub56Total.IsReadOnly = False
				schema.Columns.Add(colvarSub56Total)
				
				Dim colvarAlunos7Ano As New TableSchema.TableColumn(schema)
				colvarAlunos7Ano.ColumnName = "Alunos7Ano"
				colvarAlunos7Ano.DataType = DbType.Double
				colvarAlunos7Ano.MaxLength = 0
				colvarAlunos7Ano.AutoIncrement = False
				colvarAlunos7Ano.IsNullable = True
				colvarAlunos7Ano.IsPrimaryKey = False
				colvarAlunos7Ano.IsForeignKey = False
				colvarAlunos7Ano.IsReadOnly = False
				schema.Columns.Add(colvarAlunos7Ano)
				
				Dim colvarAlunos8Ano As New TableSchema.TableColumn(schema)
				colvarAlunos8Ano.ColumnName = "Alunos8Ano"
				colvarAlunos8Ano.DataType = DbType.Double
				colvarAlunos8Ano.MaxLength = 0
				colvarAlunos8Ano.AutoIncrement = False
				colvarAlunos8Ano.IsNullable = True
				colvarAlunos8Ano.IsPrimaryKey = False
				colvarAlunos8Ano.IsForeignKey = False
				colvarAlunos8Ano.IsReadOnly = False
				schema.Columns.Add(colvarAlunos8Ano)
				
				Dim colvarAlunos9Ano As New TableSchema.TableColumn(schema)
				colvarAlunos9Ano.ColumnName = "Alunos9Ano"
				colvarAlunos9Ano.DataType = DbType.Double
				colvarAlunos9Ano.MaxLength = 0
				colvarAlunos9Ano.AutoIncrement = False
				colvarAlunos9Ano.IsNullable = True
				colvarAlunos9Ano.IsPrimaryKey = False
				colvarAlunos9Ano.IsForeignKey = False
				colvarAlunos9Ano.IsReadOnly = False
				schema.Columns.Add(colvarAlunos9Ano)
				
				' Stored subtotal for the 7th to 9th year columns. Like the other subtotals, it is
				' written exactly as given and never derived here.
				Dim colvarSub789Total As New TableSchema.TableColumn(schema)
				colvarSub789Total.ColumnName = "Sub789Total"
				colvarSub789Total.DataType = DbType.Double
				colvarSub789Total.MaxLength = 0
				colvarSub789Total.AutoIncrement = False
				colvarSub789Total.IsNullable = True
				colvarSub789Total.IsPrimaryKey = False
				colvarSub789Total.IsForeignKey = False
				colvarSub789Total.IsReadOnly = False
				schema.Columns.Add(colvarSub789Total)
				
				Dim colvarAlunos10Ano As New TableSchema.TableColumn(schema)
				colvarAlunos10Ano.ColumnName = "Alunos10Ano"
				colvarAlunos10Ano.DataType = DbType.Double
				colvarAlunos10Ano.MaxLength = 0
				colvarAlunos10Ano.AutoIncrement = False
				colvarAlunos10Ano.IsNullable = True
				colvarAlunos10Ano.IsPrimaryKey = False
				colvarAlunos10Ano.IsForeignKey = False
				colvarAlunos10Ano.IsReadOnly = False
				schema.Columns.Add(colvarAlunos10Ano)
				
				Dim colvarAlunos11Ano As New TableSchema.TableColumn(schema)
				colvarAlunos11Ano.ColumnName = "Alunos11Ano"
				colvarAlunos11Ano.DataType = DbType.Double
				colvarAlunos11Ano.MaxLength = 0
				colvarAlunos11Ano.AutoIncrement = False
				colvarAlunos11Ano.IsNullable = True
				colvarAlunos11Ano.IsPrimaryKey = False
				colvarAlunos11Ano.IsForeignKey = False
				colvarAlunos11Ano.IsReadOnly = False
				schema.Columns.Add(colvarAlunos11Ano)
				
				Dim colvarAlunos12Ano As New TableSchema.TableColumn(schema)
				colvarAlunos12Ano.ColumnName = "Alunos12Ano"
				colvarAlunos12Ano.DataType = DbType.Double
				colvarAlunos12Ano.MaxLength = 0
				colvarAlunos12Ano.AutoIncrement = False
				colvarAlunos12Ano.IsNullable = True
				colvarAlunos12Ano.IsPrimaryKey = False
				colvarAlunos12Ano.IsForeignKey = False
				colvarAlunos12Ano.IsReadOnly = False
				schema.Columns.Add(colvarAlunos12Ano)
				
				Dim colvarSub101112Total As New TableSchema.TableColumn(schema)
				colvarSub101112Total.ColumnName = "Sub101112Total"
				colvarSub101112Total.DataType = DbType.Double
				colvarSub101112Total.MaxLength = 0
				colvarSub101112Total.AutoIncrement = False
				colvarSub101112Total.IsNullable = True
				colvarSub101112Total.IsPrimaryKey = False
				colvarSub101112Total.IsForeignKey = False
				colvarSub101112Total.IsReadOnly = False
				schema.Columns.Add(colvarSub101112Total)
				
				' Overall total, also stored rather than computed. It sits at position 15, which
				' TotalColumn relies on.
				Dim colvarTotal As New TableSchema.TableColumn(schema)
				colvarTotal.ColumnName = "Total"
				colvarTotal.DataType = DbType.Double
				colvarTotal.MaxLength = 0
				colvarTotal.AutoIncrement = False
				colvarTotal.IsNullable = True
				colvarTotal.IsPrimaryKey = False
				colvarTotal.IsForeignKey = False
				colvarTotal.IsReadOnly = False
				schema.Columns.Add(colvarTotal)
				
				' Audit columns follow the data columns: two nullable DateTime columns and two
				' 50-character AnsiString columns.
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
				
				' Publishes the finished schema through BaseSchema, then registers it with the
				' provider under the table name so queries built elsewhere can resolve the table.
				' BaseSchema being set is what the Schema property checks on later calls.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("R_Mod3DRESuplementos", schema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a new SubSonic Query bound to this table. It goes through Schema, so the schema
		''' is built first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' Primary key, read as a non-nullable Integer. It is set explicitly only by Update, to
		''' address the row to overwrite.
		''' </summary>
		<XmlAttribute("Pk_Mod3DRESuplementos")> _
		Public Property Pk_Mod3DRESuplementos() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Mod3DRESuplementos)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_Mod3DRESuplementos, value)
			End Set
		End Property
		
		''' <summary>
		''' Returns 0 when the stored value is null, so 0 cannot be told apart from null here; use
		''' Fk_Mod3DREHasValue for that. The setter always stores a value, never null.
		''' </summary>
		<XmlAttribute("Fk_Mod3DRE")> _
		Public Property Fk_Mod3DRE() As Integer
			Get
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Mod3DRE)
				' A missing value maps to 0 instead of raising an error on .Value.
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Mod3DRE, value)
			End Set
		End Property
		
		''' <summary>
		''' True when the column holds a non-null value. Setting it to False stores null. Setting it
		''' to True stores 0 only if the column is currently null, and leaves any existing value in
		''' place.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_Mod3DREHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Fk_Mod3DRE) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Mod3DRE)
				' Clearing the flag is the only way through these properties to write a database
				' null into the column.
				If Not value Then
					SetColumnValue(Columns.Fk_Mod3DRE, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Fk_Mod3DRE, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable integer column exposed as a plain Integer; null reads as 0. TipoHasValue
		''' distinguishes the two.
		''' </summary>
		<XmlAttribute("Tipo")> _
		Public Property Tipo() As Integer
			Get
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Tipo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TipoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Tipo) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)
				If Not value Then
					SetColumnValue(Columns.Tipo, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Tipo, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Passes the value straight through, so Nothing is stored as null. The schema allows at
		''' most 50 characters.
		''' </summary>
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
		''' Example: with a database null, Alunos5Ano returns 0.0 and Alunos5AnoHasValue returns
		''' False. After Alunos5AnoHasValue is set to True, the column holds 0, Alunos5Ano still
		''' returns 0.0, and the flag now reads True.
		''' </summary>
		<XmlAttribute("Alunos5Ano")> _
		Public Property Alunos5Ano() As Double
			Get
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Alunos5Ano)
				If Not columnValue.HasValue Then
					Return 0.0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Alunos5Ano, value)
			End Set
		End Property
		
		''' <summary>
		''' Flag for Alunos5Ano. The same rules apply to every other HasValue property of this
		''' class.
		''' </summary>
		<XmlIgnore()> _
		Public Property Alunos5AnoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Alunos5Ano) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Double? = GetColumnValue(Of Double?)(Columns.Alunos5Ano)
				If Not value Then
					SetColumnValue(Columns.Alunos5Ano, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Alunos5Ano, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Alunos6Ano")> _
		Public Property Alunos6Ano() As Double
			Get
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Alunos6Ano)
				If Not columnValue.HasValue Then
					Return 0.0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Alunos6Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Alunos6AnoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Alunos6Ano) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Double? = GetColumnValue(Of Double?)(Columns.Alunos6Ano)
				If Not value Then
					SetColumnValue(Columns.Alunos6Ano, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Alunos6Ano, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Reads the stored subtotal; null reads as 0.0. Writing it does not change Alunos5Ano or
		''' Alunos6Ano, and writing those does not change it.
		''' </summary>
		<XmlAttribute("Sub56Total")> _
		Public Property Sub56Total() As Double
			Get
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Sub56Total)
				If Not columnValue.HasValue Then
					Return 0.0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Sub56Total, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Sub56TotalHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Sub56Total) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Double? = GetColumnValue(Of Double?)(Columns.Sub56Total)
				If Not value Then
					SetColumnValue(Columns.Sub56Total, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Sub56Total, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double exposed as a plain Double, with null read as 0.0. The same pattern
		''' repeats for the 8th to 12th year columns.
		''' </summary>
		<XmlAttribute("Alunos7Ano")> _
		Public Property Alunos7Ano() As Double
			Get
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Alunos7Ano)
				If Not columnValue.HasValue Then
					Return 0.0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Alunos7Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Alunos7AnoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Alunos7Ano) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Double? = GetColumnValue(Of Double?)(Columns.Alunos7Ano)
				If Not value Then
					SetColumnValue(Columns.Alunos7Ano, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Alunos7Ano, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Alunos8Ano")> _
		Public Property Alunos8Ano() As Double
			Get
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Alunos8Ano)
				If Not columnValue.HasValue Then
					Return 0.0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Alunos8Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Alunos8AnoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Alunos8Ano) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Double? = GetColumnValue(Of Double?)(Columns.Alunos8Ano)
				If Not value Then
					SetColumnValue(Columns.Alunos8Ano, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Alunos8Ano, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Alunos9Ano")> _
		Public Property Alunos9Ano() As Double
			Get
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Alunos9Ano)
				If Not columnValue.HasValue Then
					Return 0.0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Alunos9Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Alunos9AnoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Alunos9Ano) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Double? = GetColumnValue(Of Double?)(Columns.Alunos9Ano)
				If Not value Then
					SetColumnValue(Columns.Alunos9Ano, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Alunos9Ano, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Stored subtotal; null reads as 0.0. It is independent of Alunos7Ano, Alunos8Ano and
		''' Alunos9Ano.
		''' </summary>
		<XmlAttribute("Sub789Total")> _
		Public Property Sub789Total() As Double
			Get
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Sub789Total)
				If Not columnValue.HasValue Then
					Return 0.0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Sub789Total, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Sub789TotalHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Sub789Total) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Double? = GetColumnValue(Of Double?)(Columns.Sub789Total)
				If Not value Then
					SetColumnValue(Columns.Sub789Total, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Sub789Total, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Alunos10Ano")> _
		Public Property Alunos10Ano() As Double
			Get
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Alunos10Ano)
				If Not columnValue.HasValue Then
					Return 0.0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Alunos10Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Alunos10AnoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Alunos10Ano) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Double? = GetColumnValue(Of Double?)(Columns.Alunos10Ano)
				If Not value Then
					SetColumnValue(Columns.Alunos10Ano, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Alunos10Ano, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Alunos11Ano")> _
		Public Property Alunos11Ano() As Double
			Get
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Alunos11Ano)
				If Not columnValue.HasValue Then
					Return 0.0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Alunos11Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Alunos11AnoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Alunos11Ano) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Double? = GetColumnValue(Of Double?)(Columns.Alunos11Ano)
				If Not value Then
					SetColumnValue(Columns.Alunos11Ano, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Alunos11Ano, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Alunos12Ano")> _
		Public Property Alunos12Ano() As Double
			Get
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Alunos12Ano)
				If Not columnValue.HasValue Then
					Return 0.0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Alunos12Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Alunos12AnoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Alunos12Ano) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Double? = GetColumnValue(Of Double?)(Columns.Alunos12Ano)
				If Not value Then
					SetColumnValue(Columns.Alunos12Ano, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Alunos12Ano, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Stored subtotal; null reads as 0.0. It is independent of the 10th to 12th year columns.
		''' </summary>
		<XmlAttribute("Sub101112Total")> _
		Public Property Sub101112Total() As Double
			Get
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Sub101112Total)
				If Not columnValue.HasValue Then
					Return 0.0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Sub101112Total, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Sub101112TotalHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Sub101112Total) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Double? = GetColumnValue(Of Double?)(Columns.Sub101112Total)
				If Not value Then
					SetColumnValue(Columns.Sub101112Total, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Sub101112Total, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Stored overall total; null reads as 0.0. No subtotal is added up here when it is read or
		''' written.
		''' </summary>
		<XmlAttribute("Total")> _
		Public Property Total() As Double
			Get
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Total)
				If Not columnValue.HasValue Then
					Return 0.0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Total, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TotalHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Total) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Double? = GetColumnValue(Of Double?)(Columns.Total)
				If Not value Then
					SetColumnValue(Columns.Total, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Total, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' A null CreatedOn reads as 1 January 1900 rather than DateTime.MinValue. Callers must
		''' treat that date as meaning no value, or check CreatedOnHasValue.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' Same rules as the numeric flags, except that setting it to True on a null column stores
		''' 1 January 1900, the date the getter already reports for null.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Plain pass-through string; Nothing is stored as null. Insert and Update write whatever
		''' string they are given.
		''' </summary>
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
		''' Same null handling as CreatedOn: a null reads as 1 January 1900.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' When True is set on a null column, the stored 1 January 1900 matches what ModifiedOn
		''' already returns for null.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Plain pass-through string of up to 50 characters per the schema.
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
		
		#End Region
		
		#Region "Insert shared methods"
		
		''' <summary>
		''' Inserts one row built from the arguments. Every argument is a non-nullable value type or
		''' a string, so only Descricao, CreatedBy and ModifiedBy can end up null. The numeric and
		''' date columns always receive the values passed, even 0 or a default DateTime.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Mod3DRE As Integer, ByVal varTipo As Integer, ByVal varDescricao As String, ByVal varAlunos5Ano As Double, ByVal varAlunos6Ano As Double, ByVal varSub56Total As Double, ByVal varAlunos7Ano As Double, ByVal varAlunos8Ano As Double, ByVal varAlunos9Ano As Double, ByVal varSub789Total As Double, ByVal varAlunos10Ano As Double, ByVal varAlunos11Ano As Double, ByVal varAlunos12Ano As Double, ByVal varSub101112Total As Double, ByVal varTotal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			' The default constructor calls MarkNew, so the Save below inserts. The primary key is
			' left for the database identity to fill.
			Dim item As New Mod3DRESuplemento()
			
			item.Fk_Mod3DRE = varFk_Mod3DRE
			
			item.Tipo = varTipo
			
			item.Descricao = varDescricao
			
			item.Alunos5Ano = varAlunos5Ano
			
			item.Alunos6Ano = varAlunos6Ano
			
			item.Sub56Total = varSub56Total
			
			item.Alunos7Ano = varAlunos7Ano
			
			item.Alunos8Ano = varAlunos8Ano
			
			item.Alunos9Ano = varAlunos9Ano
			
			item.Sub789Total = varSub789Total
			
			item.Alunos10Ano = varAlunos10Ano
			
			item.Alunos11Ano = varAlunos11Ano
			
			item.Alunos12Ano = varAlunos12Ano
			
			item.Sub101112Total = varSub101112Total
			
			item.Total = varTotal
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			' HttpContext.Current is Nothing outside an ASP.NET request, for example in a service
			' or a test. In that case the thread principal's name is passed to Save instead.
			If (Not HttpContext.Current Is Nothing) Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Update shared methods"
		
		''' <summary>
		''' Overwrites the row whose key is varPk_Mod3DRESuplementos with exactly the values given.
		''' No existing row is read first, so every column, including CreatedOn and CreatedBy, is
		''' replaced by an argument.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_Mod3DRESuplementos As Integer, ByVal varFk_Mod3DRE As Integer, ByVal varTipo As Integer, ByVal varDescricao As String, ByVal varAlunos5Ano As Double, ByVal varAlunos6Ano As Double, ByVal varSub56Total As Double, ByVal varAlunos7Ano As Double, ByVal varAlunos8Ano As Double, ByVal varAlunos9Ano As Double, ByVal varSub789Total As Double, ByVal varAlunos10Ano As Double, ByVal varAlunos11Ano As Double, ByVal varAlunos12Ano As Double, ByVal varSub101112Total As Double, ByVal varTotal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			' A fresh object rather than a loaded one. Its values come only from the arguments.
			Dim item As New Mod3DRESuplemento()
			
			item.Pk_Mod3DRESuplementos = varPk_Mod3DRESuplementos
			
			item.Fk_Mod3DRE = varFk_Mod3DRE
			
			item.Tipo = varTipo
			
			item.Descricao = varDescricao
			
			item.Alunos5Ano = varAlunos5Ano
			
			item.Alunos6Ano = varAlunos6Ano
			
			item.Sub56Total = varSub56Total
			
			item.Alunos7Ano = varAlunos7Ano
			
			item.Alunos8Ano = varAlunos8Ano
			
			item.Alunos9Ano = varAlunos9Ano
			
			item.Sub789Total = varSub789Total
			
			item.Alunos10Ano = varAlunos10Ano
			
			item.Alunos11Ano = varAlunos11Ano
			
			item.Alunos12Ano = varAlunos12Ano
			
			item.Sub101112Total = varSub101112Total
			
			item.Total = varTotal
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			' The default constructor marked the object as new. Clearing IsNew makes Save take the
			' update path keyed on the primary key instead of inserting a duplicate.
			item.IsNew = False
			' Same user-name choice as Insert: the web request user if there is one, otherwise the
			' current thread principal.
			If (Not HttpContext.Current Is Nothing) Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Typed column accessors return schema columns by position, not by name. Each index must
		''' match the order of the Add calls in GetTableSchema; here 0 is PK_Mod3DRESuplementos, the
		''' first column added.
		''' </summary>
		Public Shared ReadOnly Property Pk_Mod3DRESuplementosColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_Mod3DREColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Alunos5AnoColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property Alunos6AnoColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property Sub56TotalColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(6)
			End Get
		End Property
		
		''' <summary>
		''' Index 7, since Alunos7Ano is the eighth column added, after the key, FK_Mod3DRE, Tipo,
		''' Descricao, Alunos5Ano, Alunos6Ano and Sub56Total.
		''' </summary>
		Public Shared ReadOnly Property Alunos7AnoColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property Alunos8AnoColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property Alunos9AnoColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property Sub789TotalColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property Alunos10AnoColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property Alunos11AnoColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Alunos12AnoColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property Sub101112TotalColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(14)
			End Get
		End Property
		
		''' <summary>
		''' Index 15 is Total because fifteen columns are added before it. Adding a column earlier
		''' in GetTableSchema would make this return the wrong column.
		''' </summary>
		Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(18)
			End Get
		End Property
		
		''' <summary>
		''' Last column, index 19, of the twenty columns added in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn 
			Get 
				Return Schema.Columns(19)
			End Get
		End Property
		
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' Shared string constants holding the database column names. The properties,
		''' GetColumnValue, SetColumnValue and LoadByParam callers use them to refer to columns, so
		''' each value must match a ColumnName set in GetTableSchema.
		''' </summary>
		Public Structure Columns
			Public x As Integer
			''' <summary>
			''' The value keeps the database spelling PK_, while the field name is Pk_. Lookups
			''' depend on the string value, not the field name.
			''' </summary>
			Public Shared Pk_Mod3DRESuplementos As String = "PK_Mod3DRESuplementos"
			Public Shared Fk_Mod3DRE As String = "FK_Mod3DRE"
			Public Shared Tipo As String = "Tipo"
			Public Shared Descricao As String = "Descricao"
			Public Shared Alunos5Ano As String = "Alunos5Ano"
			Public Shared Alunos6Ano As String = "Alunos6Ano"
			Public Shared Sub56Total As String = "Sub56Total"
			Public Shared Alunos7Ano As String = "Alunos7Ano"
			Public Shared Alunos8Ano As String = "Alunos8Ano"
			Public Shared Alunos9Ano As String = "Alunos9Ano"
			Public Shared Sub789Total As String = "Sub789Total"
			Public Shared Alunos10Ano As String = "Alunos10Ano"
			Public Shared Alunos11Ano As String = "Alunos11Ano"
			Public Shared Alunos12Ano As String = "Alunos12Ano"
			Public Shared Sub101112Total As String = "Sub101112Total"
			''' <summary>
			''' Field names and values are identical here, so the names can also be used directly in
			''' query conditions built with CreateQuery.
			''' </summary>
			Public Shared Total As String = "Total"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"

		End Structure
		#End Region	
	End Class
End Namespace
