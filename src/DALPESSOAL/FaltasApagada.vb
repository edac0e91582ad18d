' Maps the FaltasApagadas table of the dbo schema onto a SubSonic ActiveRecord, so each instance
' holds one row and the base class loads, saves and queries it. The sixteen columns are described
' once in a shared schema. GetTableSchema builds it lazily and registers it with the named
' provider, and instances, queries and typed column accessors all reuse it. Typed properties read
' and write row values through GetColumnValue and SetColumnValue, keyed by the names in the
' Columns structure; nullable columns read as 0 or a fixed DateTime when NULL, with a HasValue
' companion for the null state. The shared Insert and Update helpers copy arguments into a fresh
' instance and save it under the current identity name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the FaltasApagadas table.
	''' </summary>
	<Serializable()> _
	Public Class FaltasApagada
		Inherits ActiveRecord(Of FaltasApagada)
#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved row. The schema is ensured first because every later step and column
		''' accessor depends on it. MarkNew makes a later Save issue an insert rather than an
		''' update.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			MarkNew
		End Sub
		
		''' <summary>
		''' Alternative new-row constructor that skips SetDefaults. ForceDefaults runs only when the
		''' flag is True, so with False neither default step runs before MarkNew.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults
			End If
			MarkNew
		End Sub
		
		''' <summary>
		''' Wraps the base SetDefaults so the three constructors that apply defaults share one call.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary key. Defaults are applied before the load, so values
		''' read by LoadByKey take precedence over them for the columns the load fills.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row matching one column value. columnName should be one of the database names
		''' in the Columns structure, such as Columns.IDFalta, since those are the names the schema
		''' declares.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared entry used by every constructor and by the Schema property. It only delegates to
		''' GetTableSchema, whose IsSchemaInitialized guard makes repeated calls skip the build.
		''' </summary>
		Protected shared Sub SetSQLProps()
			GetTableSchema
		End Sub
#End Region
#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds a query against this table. It reads the Schema property rather than BaseSchema,
		''' so the schema is created on first use even when no instance has been constructed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' Lazy initialisation: until some constructor or query has run SetSQLProps,
				' BaseSchema is Nothing, so the schema is built here on demand.
				If BaseSchema Is Nothing Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get
		End Property
		
		Private Shared Sub GetTableSchema()
			' The guard keeps the schema built once per type; later calls skip the whole block and
			' reuse BaseSchema.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("FaltasApagadas", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				' Columns are added below in a fixed order. That order is a contract: the typed
				' column accessors further down fetch columns by index 0 to 15.
				schema.Columns = New TableSchema.TableColumnCollection
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkFaltaApagada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Index 0, the primary key. It is auto-incremented and non-nullable, so the
				' database assigns it on insert and the Insert helper never sets it.
				colvarPkFaltaApagada.ColumnName = "PK_FaltaApagada"
				colvarPkFaltaApagada.DataType = DbType.Int32
				' MaxLength 0 is used for every non-string column here; only Funcionario declares
				' a length.
				colvarPkFaltaApagada.MaxLength = 0
				colvarPkFaltaApagada.AutoIncrement = true
				colvarPkFaltaApagada.IsNullable = false
				colvarPkFaltaApagada.IsPrimaryKey = true
				colvarPkFaltaApagada.IsForeignKey = false
				colvarPkFaltaApagada.IsReadOnly = false
				schema.Columns.Add(colvarPkFaltaApagada)
				
				Dim colvarNumProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Index 1. Every column from here on allows NULL, which is why each typed property
				' below except Funcionario is paired with a HasValue flag.
				colvarNumProcesso.ColumnName = "NumProcesso"
				colvarNumProcesso.DataType = DbType.Int32
				colvarNumProcesso.MaxLength = 0
				colvarNumProcesso.AutoIncrement = false
				colvarNumProcesso.IsNullable = true
				colvarNumProcesso.IsPrimaryKey = false
				colvarNumProcesso.IsForeignKey = false
				colvarNumProcesso.IsReadOnly = false
				schema.Columns.Add(colvarNumProcesso)
				
				Dim colvarIDFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDFalta.ColumnName = "IDFalta"
				colvarIDFalta.DataType = DbType.Int32
				colvarIDFalta.MaxLength = 0
				colvarIDFalta.AutoIncrement = false
				colvarIDFalta.IsNullable = true
				colvarIDFalta.IsPrimaryKey = false
				colvarIDFalta.IsForeignKey = false
				colvarIDFalta.IsReadOnly = false
				schema.Columns.Add(colvarIDFalta)
				
				Dim colvarDataFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDataFalta.ColumnName = "DataFalta"
				' Index 3. Like DataApagada at index 4, this DateTime column maps NULL to a fixed
				' fallback DateTime in its getter.
				colvarDataFalta.DataType = DbType.DateTime
				colvarDataFalta.MaxLength = 0
				colvarDataFalta.AutoIncrement = false
				colvarDataFalta.IsNullable = true
				colvarDataFalta.IsPrimaryKey = false
				colvarDataFalta.IsForeignKey = false
				colvarDataFalta.IsReadOnly = false
				schema.Columns.Add(colvarDataFalta)
				
				Dim colvarDataApagada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDataApagada.ColumnName = "DataApagada"
				colvarDataApagada.DataType = DbType.DateTime
				colvarDataApagada.MaxLength = 0
				colvarDataApagada.AutoIncrement = false
				colvarDataApagada.IsNullable = true
				colvarDataApagada.IsPrimaryKey = false
				colvarDataApagada.IsForeignKey = false
				colvarDataApagada.IsReadOnly = false
				schema.Columns.Add(colvarDataApagada)
				
				Dim colvarFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFuncionario.ColumnName = "Funcionario"
				' Index 5, the only string column. It is an AnsiString with MaxLength 255, so it
				' maps to a non-Unicode text type of that declared length.
				colvarFuncionario.DataType = DbType.AnsiString
				colvarFuncionario.MaxLength = 255
				colvarFuncionario.AutoIncrement = false
				colvarFuncionario.IsNullable = true
				colvarFuncionario.IsPrimaryKey = false
				colvarFuncionario.IsForeignKey = false
				colvarFuncionario.IsReadOnly = false
				schema.Columns.Add(colvarFuncionario)
				
				Dim colvarFkFaltaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Every column in this schema, including the FK_ ones, is declared with
				' IsForeignKey false. The schema therefore describes no relationship to another
				' table, even where a name suggests one.
				colvarFkFaltaFuncionario.ColumnName = "FK_FaltaFuncionario"
				colvarFkFaltaFuncionario.DataType = DbType.Int32
				colvarFkFaltaFuncionario.MaxLength = 0
				colvarFkFaltaFuncionario.AutoIncrement = false
				colvarFkFaltaFuncionario.IsNullable = true
				colvarFkFaltaFuncionario.IsPrimaryKey = false
				colvarFkFaltaFuncionario.IsForeignKey = false
				colvarFkFaltaFuncionario.IsReadOnly = false
				schema.Columns.Add(colvarFkFaltaFuncionario)
				
				Dim colvarFkFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkFuncionario.ColumnName = "FK_Funcionario"
				colvarFkFuncionario.DataType = DbType.Int32
				colvarFkFuncionario.MaxLength = 0
				colvarFkFuncionario.AutoIncrement = false
				colvarFkFuncionario.IsNullable = true
				colvarFkFuncionario.IsPrimaryKey = false
				colvarFkFuncionario.IsForeignKey = false
				colvarFkFuncionario.IsReadOnly = false
				schema.Columns.Add(colvarFkFuncionario)
				
				Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkVencimento.ColumnName = "FK_Vencimento"
				colvarFkVencimento.DataType = DbType.Int32
				colvarFkVencimento.MaxLength = 0
				colvarFkVencimento.AutoIncrement = false
				colvarFkVencimento.IsNullable = true
				colvarFkVencimento.IsPrimaryKey = false
				colvarFkVencimento.IsForeignKey = false
				colvarFkVencimento.IsReadOnly = false
				schema.Columns.Add(colvarFkVencimento)
				
				Dim colvarFkFaltaVencimentoGreve As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Indexes 9 to 14 are six FK_FaltaVencimento columns of identical shape: nullable
				' Int32 with no key flags.
				colvarFkFaltaVencimentoGreve.ColumnName = "FK_FaltaVencimentoGreve"
				colvarFkFaltaVencimentoGreve.DataType = DbType.Int32
				colvarFkFaltaVencimentoGreve.MaxLength = 0
				colvarFkFaltaVencimentoGreve.AutoIncrement = false
				colvarFkFaltaVencimentoGreve.IsNullable = true
				colvarFkFaltaVencimentoGreve.IsPrimaryKey = false
				colvarFkFaltaVencimentoGreve.IsForeignKey = false
				colvarFkFaltaVencimentoGreve.IsReadOnly = false
				schema.Columns.Add(colvarFkFaltaVencimentoGreve)
				
				Dim colvarFkFaltaVencimentoJustif As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkFaltaVencimentoJustif.ColumnName = "FK_FaltaVencimentoJustif"
				colvarFkFaltaVencimentoJustif.DataType = DbType.Int32
				colvarFkFaltaVencimentoJustif.MaxLength = 0
				colvarFkFaltaVencimentoJustif.AutoIncrement = false
				colvarFkFaltaVencimentoJustif.IsNullable = true
				colvarFkFaltaVencimentoJustif.IsPrimaryKey = false
				colvarFkFaltaVencimentoJustif.IsForeignKey = false
				colvarFkFaltaVencimentoJustif.IsReadOnly = false
				schema.Columns.Add(colvarFkFaltaVencimentoJustif)
				
				Dim colvarFkFaltaVencimentoInjust As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkFaltaVencimentoInjust.ColumnName = "FK_FaltaVencimentoInjust"
				colvarFkFaltaVencimentoInjust.DataType = DbType.Int32
				colvarFkFaltaVencimentoInjust.MaxLength = 0
				colvarFkFaltaVencimentoInjust.AutoIncrement = false
				colvarFkFaltaVencimentoInjust.IsNullable = true
				colvarFkFaltaVencimentoInjust.IsPrimaryKey = false
				colvarFkFaltaVencimentoInjust.IsForeignKey = false
				colvarFkFaltaVencimentoInjust.IsReadOnly = false
				schema.Columns.Add(colvarFkFaltaVencimentoInjust)
				
				Dim colvarFkFaltaVencimentoSR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkFaltaVencimentoSR.ColumnName = "FK_FaltaVencimentoSR"
				colvarFkFaltaVencimentoSR.DataType = DbType.Int32
				colvarFkFaltaVencimentoSR.MaxLength = 0
				colvarFkFaltaVencimentoSR.AutoIncrement = false
				colvarFkFaltaVencimentoSR.IsNullable = true
				colvarFkFaltaVencimentoSR.IsPrimaryKey = false
				colvarFkFaltaVencimentoSR.IsForeignKey = false
				colvarFkFaltaVencimentoSR.IsReadOnly = false
				schema.Columns.Add(colvarFkFaltaVencimentoSR)
				
				Dim colvarFkFaltaVencimentoDoenca As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkFaltaVencimentoDoenca.ColumnName = "FK_FaltaVencimentoDoenca"
				colvarFkFaltaVencimentoDoenca.DataType = DbType.Int32
				colvarFkFaltaVencimentoDoenca.MaxLength = 0
				colvarFkFaltaVencimentoDoenca.AutoIncrement = false
				colvarFkFaltaVencimentoDoenca.IsNullable = true
				colvarFkFaltaVencimentoDoenca.IsPrimaryKey = false
				colvarFkFaltaVencimentoDoenca.IsForeignKey = false
				colvarFkFaltaVencimentoDoenca.IsReadOnly = false
				schema.Columns.Add(colvarFkFaltaVencimentoDoenca)
				
				Dim colvarFkFaltaVencimentoParent As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkFaltaVencimentoParent.ColumnName = "FK_FaltaVencimentoParent"
				colvarFkFaltaVencimentoParent.DataType = DbType.Int32
				colvarFkFaltaVencimentoParent.MaxLength = 0
				colvarFkFaltaVencimentoParent.AutoIncrement = false
				colvarFkFaltaVencimentoParent.IsNullable = true
				colvarFkFaltaVencimentoParent.IsPrimaryKey = false
				colvarFkFaltaVencimentoParent.IsForeignKey = false
				colvarFkFaltaVencimentoParent.IsReadOnly = false
				schema.Columns.Add(colvarFkFaltaVencimentoParent)
				
				Dim colvarFkExpEnvioMunicipio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Index 15, the last column. A column added after it would take index 16 and would
				' need its own property, typed accessor and Columns entry.
				colvarFkExpEnvioMunicipio.ColumnName = "FK_ExpEnvioMunicipio"
				colvarFkExpEnvioMunicipio.DataType = DbType.Int32
				colvarFkExpEnvioMunicipio.MaxLength = 0
				colvarFkExpEnvioMunicipio.AutoIncrement = false
				colvarFkExpEnvioMunicipio.IsNullable = true
				colvarFkExpEnvioMunicipio.IsPrimaryKey = false
				colvarFkExpEnvioMunicipio.IsForeignKey = false
				colvarFkExpEnvioMunicipio.IsReadOnly = false
				schema.Columns.Add(colvarFkExpEnvioMunicipio)
				
				' BaseSchema is the shared slot the Schema property returns. The provider
				' registration that follows uses the same provider name and table name as the
				' declaration above, and the two must stay in step.
				BaseSchema = schema
				'add this schema to the provider's collection
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("FaltasApagadas",schema)
			End If
		End Sub
#End Region
#Region "Props"
		''' <summary>
		''' The primary key is the only non-nullable column, so it is read directly as Integer with
		''' no null fallback and has no HasValue companion. The XML attribute name uses the property
		''' casing, not the database casing PK_FaltaApagada.
		''' </summary>
		<XmlAttribute("Pk_FaltaApagada")> _
		Public Property Pk_FaltaApagada() As Integer
  			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_FaltaApagada)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_FaltaApagada, value)
			End Set
		End Property
		
		''' <summary>
		''' Nullable column exposed as a plain Integer. A NULL reads as 0, so a stored 0 and a NULL
		''' look the same here; NumProcessoHasValue is the way to tell them apart.
		''' </summary>
		<XmlAttribute("NumProcesso")> _
		Public Property NumProcesso() As Integer
  			Get
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.NumProcesso)
				If Not i.HasValue Then
					Return 0
				Else
					Return i.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Any value assigned here, including 0, is written as a real value, so this setter
				' can never clear the column to NULL.
				SetColumnValue(Columns.NumProcesso, value)
			End Set
		End Property
		
		''' <summary>
		''' XmlIgnore keeps the null flags out of serialized XML. A NULL column therefore serializes
		''' as its fallback, 0 here, through the NumProcesso attribute.
		''' </summary>
		<XmlIgnore()> _
		Public Property NumProcessoHasValue() As Boolean
  			Get
				Return GetColumnValue(Of Integer?)(Columns.NumProcesso).HasValue
			End Get
			Set(ByVal value As Boolean)
				' The current value is read first so the True case can check it. Setting False
				' writes NULL. Setting True writes 0 only when the column is currently NULL and
				' leaves an existing value such as 42 unchanged.
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.NumProcesso)
				If (Not (value)) Then
					SetColumnValue(Columns.NumProcesso, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.NumProcesso, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Same mapping as NumProcesso: NULL reads as 0, and IDFaltaHasValue distinguishes the two.
		''' </summary>
		<XmlAttribute("IDFalta")> _
		Public Property IDFalta() As Integer
  			Get
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.IDFalta)
				If Not i.HasValue Then
					Return 0
				Else
					Return i.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDFalta, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IDFaltaHasValue() As Boolean
  			Get
				Return GetColumnValue(Of Integer?)(Columns.IDFalta).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Same three outcomes as NumProcessoHasValue: False clears to NULL, True on a NULL
				' column stores 0, and True on a set column changes nothing.
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.IDFalta)
				If (Not (value)) Then
					SetColumnValue(Columns.IDFalta, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.IDFalta, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' A NULL DataFalta reads as the fixed DateTime built in this getter, not
		''' DateTime.MinValue. A check against MinValue will not detect a missing date; use
		''' DataFaltaHasValue instead.
		''' </summary>
		<XmlAttribute("DataFalta")> _
		Public Property DataFalta() As DateTime
  			Get
				Dim d As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataFalta)
				If Not d.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return d.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataFalta, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataFaltaHasValue() As Boolean
  			Get
				Return GetColumnValue(Of DateTime?)(Columns.DataFalta).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Turning the flag on for a NULL date stores the same fallback DateTime the getter
				' returns. Reading it back gives the same result as before, but HasValue now
				' reports True and the value will be saved as a real date.
				Dim i As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataFalta)
				If (Not (value)) Then
					SetColumnValue(Columns.DataFalta, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.DataFalta, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Same fallback rule as DataFalta, so two rows with NULL here read as equal dates.
		''' </summary>
		<XmlAttribute("DataApagada")> _
		Public Property DataApagada() As DateTime
  			Get
				Dim d As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataApagada)
				If Not d.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return d.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataApagada, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataApagadaHasValue() As Boolean
  			Get
				Return GetColumnValue(Of DateTime?)(Columns.DataApagada).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Mirrors DataFaltaHasValue for this column, including storing the getter's
				' fallback DateTime when switched on.
				Dim i As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataApagada)
				If (Not (value)) Then
					SetColumnValue(Columns.DataApagada, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.DataApagada, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' There is no HasValue companion. The string passes through GetColumnValue and
		''' SetColumnValue as it is, and the 255-character schema length is not checked here.
		''' </summary>
		<XmlAttribute("Funcionario")> _
		Public Property Funcionario() As String
  			Get
				Return GetColumnValue(Of String)(Columns.Funcionario)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Funcionario, value)
			End Set
		End Property
		
		''' <summary>
		''' Property names use Fk_, while the Columns fields hold the FK_ database spelling, so the
		''' lookup key differs in case from the property name.
		''' </summary>
		<XmlAttribute("Fk_FaltaFuncionario")> _
		Public Property Fk_FaltaFuncionario() As Integer
  			Get
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaFuncionario)
				If Not i.HasValue Then
					Return 0
				Else
					Return i.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_FaltaFuncionario, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_FaltaFuncionarioHasValue() As Boolean
  			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_FaltaFuncionario).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Like the other HasValue setters, True only fills a NULL with 0 and never
				' overwrites a present key value.
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaFuncionario)
				If (Not (value)) Then
					SetColumnValue(Columns.Fk_FaltaFuncionario, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.Fk_FaltaFuncionario, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable integer key read as 0 when NULL; pair it with Fk_FuncionarioHasValue when 0 and
		''' NULL must be told apart.
		''' </summary>
		<XmlAttribute("Fk_Funcionario")> _
		Public Property Fk_Funcionario() As Integer
  			Get
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Funcionario)
				If Not i.HasValue Then
					Return 0
				Else
					Return i.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Funcionario, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_FuncionarioHasValue() As Boolean
  			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Funcionario).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Funcionario)
				If (Not (value)) Then
					SetColumnValue(Columns.Fk_Funcionario, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.Fk_Funcionario, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Same NULL-as-0 pattern as the keys above.
		''' </summary>
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer
  			Get
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				If Not i.HasValue Then
					Return 0
				Else
					Return i.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() As Boolean
  			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Vencimento).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				If (Not (value)) Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' The six Fk_FaltaVencimento properties from here through Fk_FaltaVencimentoParent all
		''' follow the NULL-as-0 pattern with a HasValue flag.
		''' </summary>
		<XmlAttribute("Fk_FaltaVencimentoGreve")> _
		Public Property Fk_FaltaVencimentoGreve() As Integer
  			Get
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoGreve)
				If Not i.HasValue Then
					Return 0
				Else
					Return i.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_FaltaVencimentoGreve, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_FaltaVencimentoGreveHasValue() As Boolean
  			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoGreve).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoGreve)
				If (Not (value)) Then
					SetColumnValue(Columns.Fk_FaltaVencimentoGreve, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.Fk_FaltaVencimentoGreve, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_FaltaVencimentoJustif")> _
		Public Property Fk_FaltaVencimentoJustif() As Integer
  			Get
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoJustif)
				If Not i.HasValue Then
					Return 0
				Else
					Return i.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_FaltaVencimentoJustif, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_FaltaVencimentoJustifHasValue() As Boolean
  			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoJustif).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Reading the current value before deciding keeps an existing key, for example 7,
				' from being reset to 0 when True is assigned.
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoJustif)
				If (Not (value)) Then
					SetColumnValue(Columns.Fk_FaltaVencimentoJustif, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.Fk_FaltaVencimentoJustif, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_FaltaVencimentoInjust")> _
		Public Property Fk_FaltaVencimentoInjust() As Integer
  			Get
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoInjust)
				If Not i.HasValue Then
					Return 0
				Else
					Return i.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_FaltaVencimentoInjust, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_FaltaVencimentoInjustHasValue() As Boolean
  			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoInjust).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoInjust)
				If (Not (value)) Then
					SetColumnValue(Columns.Fk_FaltaVencimentoInjust, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.Fk_FaltaVencimentoInjust, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' A NULL here reads as 0, so Fk_FaltaVencimentoSRHasValue must be used before treating 0
		''' as a stored key.
		''' </summary>
		<XmlAttribute("Fk_FaltaVencimentoSR")> _
		Public Property Fk_FaltaVencimentoSR() As Integer
  			Get
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoSR)
				If Not i.HasValue Then
					Return 0
				Else
					Return i.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_FaltaVencimentoSR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_FaltaVencimentoSRHasValue() As Boolean
  			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoSR).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoSR)
				If (Not (value)) Then
					SetColumnValue(Columns.Fk_FaltaVencimentoSR, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.Fk_FaltaVencimentoSR, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_FaltaVencimentoDoenca")> _
		Public Property Fk_FaltaVencimentoDoenca() As Integer
  			Get
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoDoenca)
				If Not i.HasValue Then
					Return 0
				Else
					Return i.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_FaltaVencimentoDoenca, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_FaltaVencimentoDoencaHasValue() As Boolean
  			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoDoenca).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoDoenca)
				If (Not (value)) Then
					SetColumnValue(Columns.Fk_FaltaVencimentoDoenca, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.Fk_FaltaVencimentoDoenca, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Same pattern; the column is nullable, so a new row reads 0 here until a value is set.
		''' </summary>
		<XmlAttribute("Fk_FaltaVencimentoParent")> _
		Public Property Fk_FaltaVencimentoParent() As Integer
  			Get
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoParent)
				If Not i.HasValue Then
					Return 0
				Else
					Return i.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_FaltaVencimentoParent, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_FaltaVencimentoParentHasValue() As Boolean
  			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoParent).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaVencimentoParent)
				If (Not (value)) Then
					SetColumnValue(Columns.Fk_FaltaVencimentoParent, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.Fk_FaltaVencimentoParent, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Last mapped column, index 15 in the schema. Its getter, setter and HasValue flag follow
		''' the same pattern as the other integer keys.
		''' </summary>
		<XmlAttribute("Fk_ExpEnvioMunicipio")> _
		Public Property Fk_ExpEnvioMunicipio() As Integer
  			Get
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ExpEnvioMunicipio)
				If Not i.HasValue Then
					Return 0
				Else
					Return i.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ExpEnvioMunicipio, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ExpEnvioMunicipioHasValue() As Boolean
  			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_ExpEnvioMunicipio).HasValue
			End Get
			Set(ByVal value As Boolean)
				' False clears to NULL; True fills only a NULL with 0.
				Dim i As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ExpEnvioMunicipio)
				If (Not (value)) Then
					SetColumnValue(Columns.Fk_ExpEnvioMunicipio, Nothing)
				ElseIf (value And (Not (i.HasValue))) Then
					SetColumnValue(Columns.Fk_ExpEnvioMunicipio, 0)
				End If
			End Set
		End Property
		
#End Region
		
#Region "Shared Insert"
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varNumProcesso As Integer,varIDFalta As Integer,varDataFalta As DateTime,varDataApagada As DateTime,varFuncionario As String,varFk_FaltaFuncionario As Integer,varFk_Funcionario As Integer,varFk_Vencimento As Integer,varFk_FaltaVencimentoGreve As Integer,varFk_FaltaVencimentoJustif As Integer,varFk_FaltaVencimentoInjust As Integer,varFk_FaltaVencimentoSR As Integer,varFk_FaltaVencimentoDoenca As Integer,varFk_FaltaVencimentoParent As Integer,varFk_ExpEnvioMunicipio As Integer)
			' New() marks the item as new, so Save below inserts. Every argument is a non-nullable
			' value assigned through the typed setters, so each nullable column receives 0, the
			' given DateTime or the given string rather than being left NULL. The primary key is
			' left for the database to assign.
			Dim item As New FaltasApagada()
			
			item.NumProcesso = varNumProcesso
			
			item.IDFalta = varIDFalta
			
			item.DataFalta = varDataFalta
			
			item.DataApagada = varDataApagada
			
			item.Funcionario = varFuncionario
			
			item.Fk_FaltaFuncionario = varFk_FaltaFuncionario
			
			item.Fk_Funcionario = varFk_Funcionario
			
			item.Fk_Vencimento = varFk_Vencimento
			
			item.Fk_FaltaVencimentoGreve = varFk_FaltaVencimentoGreve
			
			item.Fk_FaltaVencimentoJustif = varFk_FaltaVencimentoJustif
			
			item.Fk_FaltaVencimentoInjust = varFk_FaltaVencimentoInjust
			
			item.Fk_FaltaVencimentoSR = varFk_FaltaVencimentoSR
			
			item.Fk_FaltaVencimentoDoenca = varFk_FaltaVencimentoDoenca
			
			item.Fk_FaltaVencimentoParent = varFk_FaltaVencimentoParent
			
			item.Fk_ExpEnvioMunicipio = varFk_ExpEnvioMunicipio
			
		' Inside a web request, the name passed to Save comes from the HTTP context's user
		' identity; otherwise it comes from the current thread principal, as in a service or
		' desktop process.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End if
		End Sub
#End Region
		
#Region "Shared Update"
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_FaltaApagada As Integer,varNumProcesso As Integer,varIDFalta As Integer,varDataFalta As DateTime,varDataApagada As DateTime,varFuncionario As String,varFk_FaltaFuncionario As Integer,varFk_Funcionario As Integer,varFk_Vencimento As Integer,varFk_FaltaVencimentoGreve As Integer,varFk_FaltaVencimentoJustif As Integer,varFk_FaltaVencimentoInjust As Integer,varFk_FaltaVencimentoSR As Integer,varFk_FaltaVencimentoDoenca As Integer,varFk_FaltaVencimentoParent As Integer,varFk_ExpEnvioMunicipio As Integer)
			' Builds a detached instance instead of loading the row, so no read is made first. The
			' primary key argument selects which row the save targets.
			Dim item As New FaltasApagada()
			
				item.Pk_FaltaApagada = varPk_FaltaApagada
				
				item.NumProcesso = varNumProcesso
				
				item.IDFalta = varIDFalta
				
				item.DataFalta = varDataFalta
				
				item.DataApagada = varDataApagada
				
				item.Funcionario = varFuncionario
				
				item.Fk_FaltaFuncionario = varFk_FaltaFuncionario
				
				item.Fk_Funcionario = varFk_Funcionario
				
				item.Fk_Vencimento = varFk_Vencimento
				
				item.Fk_FaltaVencimentoGreve = varFk_FaltaVencimentoGreve
				
				item.Fk_FaltaVencimentoJustif = varFk_FaltaVencimentoJustif
				
				item.Fk_FaltaVencimentoInjust = varFk_FaltaVencimentoInjust
				
				item.Fk_FaltaVencimentoSR = varFk_FaltaVencimentoSR
				
				item.Fk_FaltaVencimentoDoenca = varFk_FaltaVencimentoDoenca
				
				item.Fk_FaltaVencimentoParent = varFk_FaltaVencimentoParent
				
				item.Fk_ExpEnvioMunicipio = varFk_ExpEnvioMunicipio
				
			' Clearing IsNew makes Save issue an update instead of the insert that the
			' constructor's MarkNew would cause. All fifteen data columns are overwritten, so
			' callers must pass every current value; nullable columns receive 0 or a DateTime,
			' never NULL.
			item.IsNew = False
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End if
		End Sub
#End Region
		
#Region "Typed Columns"
		
        ''' <summary>
        ''' Typed accessors fetch columns by position, so each index must match the order of the
        ''' Schema.Columns.Add calls in GetTableSchema. Going through Schema also builds the schema
        ''' on first use.
        ''' </summary>
        Public Shared ReadOnly Property Pk_FaltaApagadaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property NumProcessoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property IDFaltaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property DataFaltaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property DataApagadaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
				
		''' <summary>
		''' Index 5 because Funcionario is the sixth column added, after PK_FaltaApagada,
		''' NumProcesso, IDFalta, DataFalta and DataApagada.
		''' </summary>
		Public Shared ReadOnly Property FuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property Fk_FaltaFuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property Fk_FuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
				
		''' <summary>
		''' Indexes 9 through 14 follow the order of the six FK_FaltaVencimento columns in
		''' GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Fk_FaltaVencimentoGreveColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property Fk_FaltaVencimentoJustifColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property Fk_FaltaVencimentoInjustColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property Fk_FaltaVencimentoSRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property Fk_FaltaVencimentoDoencaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property Fk_FaltaVencimentoParentColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
				
		Public Shared ReadOnly Property Fk_ExpEnvioMunicipioColumn() As TableSchema.TableColumn
            Get
                ' Index 15 is the last column. Reordering the Add calls would silently point these
                ' accessors at other columns.
                Return Schema.Columns(15)
            End Get
        End Property
        
#End Region
#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings. They are the keys used with
		''' GetColumnValue, SetColumnValue and LoadByParam, and each must match the ColumnName
		''' declared in GetTableSchema, including the PK_ and FK_ casing.
		''' </summary>
		Public Structure Columns
			
			 Public x As Integer
			 ''' <summary>
			 ''' Field names follow the property spelling, while the values follow the database
			 ''' spelling; for example, Pk_FaltaApagada holds PK_FaltaApagada.
			 ''' </summary>
			 Public Shared Pk_FaltaApagada As String = "PK_FaltaApagada"
			 Public Shared NumProcesso As String = "NumProcesso"
			 Public Shared IDFalta As String = "IDFalta"
			 Public Shared DataFalta As String = "DataFalta"
			 Public Shared DataApagada As String = "DataApagada"
			 Public Shared Funcionario As String = "Funcionario"
			 ''' <summary>
			 ''' FK_ in the value, Fk_ in the field name, as for every key column below.
			 ''' </summary>
			 Public Shared Fk_FaltaFuncionario As String = "FK_FaltaFuncionario"
			 Public Shared Fk_Funcionario As String = "FK_Funcionario"
			 Public Shared Fk_Vencimento As String = "FK_Vencimento"
			 Public Shared Fk_FaltaVencimentoGreve As String = "FK_FaltaVencimentoGreve"
			 Public Shared Fk_FaltaVencimentoJustif As String = "FK_FaltaVencimentoJustif"
			 Public Shared Fk_FaltaVencimentoInjust As String = "FK_FaltaVencimentoInjust"
			 Public Shared Fk_FaltaVencimentoSR As String = "FK_FaltaVencimentoSR"
			 Public Shared Fk_FaltaVencimentoDoenca As String = "FK_FaltaVencimentoDoenca"
			 Public Shared Fk_FaltaVencimentoParent As String = "FK_FaltaVencimentoParent"
			 Public Shared Fk_ExpEnvioMunicipio As String = "FK_ExpEnvioMunicipio"
			
		End Structure
#End Region
		
	End Class
End Namespace
