' Maps one row of the dbo.PessoalHorasSemanais table to an instance of a SubSonic active-record
' class. A shared schema lists 23 columns in a fixed order and is built the first time any
' constructor, query or column accessor needs it. The typed properties read and write row values
' through the base class, looking each column up by the name held in the Columns structure.
' Nullable numeric and date columns read as 0 or 1 January 1900 when empty, and a paired HasValue
' property tells an empty column from a real value. The shared Insert and Update helpers fill
' every column from parameters and save under the current web or thread user name.
Imports System
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Threading
Imports System.Xml.Serialization


Namespace LorroTix.DALVENC

	''' <summary>
	''' Table: PessoalHorasSemanais
	''' Primary Key: ID
	''' </summary>
	<Serializable()> _
	Public Class PessoalHorasSemanai
		Inherits ActiveRecord(Of PessoalHorasSemanai)

#Region "Construtores"
		''' <summary>
		''' Constructor for a new row. The schema is built first so that defaults and column lookups
		''' have a table definition to work against. SetDefaults then fills in column defaults, and
		''' MarkNew flags the record so that a later Save inserts it rather than updating it.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		''' <summary>
		''' Alternative constructor for a new row. Passing True applies ForceDefaults. Passing False
		''' runs neither ForceDefaults nor SetDefaults, so the columns start without the defaults
		''' that the parameterless constructor applies. The record is marked new in both cases.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Private wrapper so the three constructors that want the standard defaults share one
		''' call.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads the existing row whose ID equals keyID. The order matters. The schema must exist
		''' before LoadByKey can resolve the key column, and SetDefaults runs first so the loaded
		''' values are written over the defaults rather than the other way round.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		''' <summary>
		''' Loads the row matching one column, named as in the Columns structure, for example
		''' Columns.IDFuncionario with the value 42. It follows the same order as the key
		''' constructor: schema, then defaults, then the load.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Shared entry point for schema setup. Each constructor and the Schema property call it.
		''' GetTableSchema does nothing once the schema is initialized, so repeated calls only
		''' repeat that check.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region "Propriedades de Configuração"

		''' <summary>
		''' Shared table definition, built on first access while BaseSchema is still Nothing.
		''' CreateQuery and all the Column accessors read it through here, so any of them can be
		''' used before an instance has been created.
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
		''' Builds the table definition once, guarded by IsSchemaInitialized. It creates the table
		''' against the SubSonicProviderVencimentosP provider, adds 23 columns, stores the result in
		''' BaseSchema and registers it with that provider. The order of the Add calls fixes each
		''' column's index: ID is 0 and DeletedBy is 22. The Column accessors near the end of the
		''' class rely on those positions, so inserting or moving a column here shifts every later
		''' index.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("PessoalHorasSemanais", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarId As New TableSchema.TableColumn(schema)
				' ID is the primary key. It is auto-incremented and not nullable, so the database
				' assigns it on insert and Insert below never sets it. MaxLength 0 is used for
				' every fixed-size type in this list; only the text columns carry a length.
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = True
				colvarId.IsNullable = False
				colvarId.IsPrimaryKey = True
				colvarId.IsForeignKey = False
				colvarId.IsReadOnly = False
				schema.Columns.Add(colvarId)

				' IDFuncionario and every column after ID are declared nullable. That is why the
				' properties below read them as Integer?, Double? or Date? and replace a missing
				' value with a fallback.
				Dim colvarIDFuncionario As New TableSchema.TableColumn(schema)
				colvarIDFuncionario.ColumnName = "IDFuncionario"
				colvarIDFuncionario.DataType = DbType.Int32
				colvarIDFuncionario.MaxLength = 0
				colvarIDFuncionario.AutoIncrement = False
				colvarIDFuncionario.IsNullable = True
				colvarIDFuncionario.IsPrimaryKey = False
				colvarIDFuncionario.IsForeignKey = False
				colvarIDFuncionario.IsReadOnly = False
				schema.Columns.Add(colvarIDFuncionario)

				' The HorasLectivas, Desporto, Direccao and Cargo columns are Int32, except
				' HorasLectivasNC and HorasLectivasNT, which are Double. The property types and
				' the Insert and Update parameter types follow these DbType values.
				Dim colvarHorasLectivasDC As New TableSchema.TableColumn(schema)
				colvarHorasLectivasDC.ColumnName = "HorasLectivasDC"
				colvarHorasLectivasDC.DataType = DbType.Int32
				colvarHorasLectivasDC.MaxLength = 0
				colvarHorasLectivasDC.AutoIncrement = False
				colvarHorasLectivasDC.IsNullable = True
				colvarHorasLectivasDC.IsPrimaryKey = False
				colvarHorasLectivasDC.IsForeignKey = False
				colvarHorasLectivasDC.IsReadOnly = False
				schema.Columns.Add(colvarHorasLectivasDC)

				Dim colvarHorasLectivasDT As New TableSchema.TableColumn(schema)
				colvarHorasLectivasDT.ColumnName = "HorasLectivasDT"
				colvarHorasLectivasDT.DataType = DbType.Int32
				colvarHorasLectivasDT.MaxLength = 0
				colvarHorasLectivasDT.AutoIncrement = False
				colvarHorasLectivasDT.IsNullable = True
				colvarHorasLectivasDT.IsPrimaryKey = False
				colvarHorasLectivasDT.IsForeignKey = False
				colvarHorasLectivasDT.IsReadOnly = False
				schema.Columns.Add(colvarHorasLectivasDT)

				Dim colvarHorasLectivasNC As New TableSchema.TableColumn(schema)
				colvarHorasLectivasNC.ColumnName = "HorasLectivasNC"
				' Double rather than Int32. A fractional value such as 1.5 can be stored in this
				' column and in HorasLectivasNT, but not in the other hour columns.
				colvarHorasLectivasNC.DataType = DbType.Double
				colvarHorasLectivasNC.MaxLength = 0
				colvarHorasLectivasNC.AutoIncrement = False
				colvarHorasLectivasNC.IsNullable = True
				colvarHorasLectivasNC.IsPrimaryKey = False
				colvarHorasLectivasNC.IsForeignKey = False
				colvarHorasLectivasNC.IsReadOnly = False
				schema.Columns.Add(colvarHorasLectivasNC)

				Dim colvarHorasLectivasNT As New TableSchema.TableColumn(schema)
				colvarHorasLectivasNT.ColumnName = "HorasLectivasNT"
				colvarHorasLectivasNT.DataType = DbType.Double
				colvarHorasLectivasNT.MaxLength = 0
				colvarHorasLectivasNT.AutoIncrement = False
				colvarHorasLectivasNT.IsNullable = True
				colvarHorasLectivasNT.IsPrimaryKey = False
				colvarHorasLectivasNT.IsForeignKey = False
				colvarHorasLectivasNT.IsReadOnly = False
				schema.Columns.Add(colvarHorasLectivasNT)

				Dim colvarHorasLectivasTeor As New TableSchema.TableColumn(schema)
				colvarHorasLectivasTeor.ColumnName = "HorasLectivasTeor"
				colvarHorasLectivasTeor.DataType = DbType.Int32
				colvarHorasLectivasTeor.MaxLength = 0
				colvarHorasLectivasTeor.AutoIncrement = False
				colvarHorasLectivasTeor.IsNullable = True
				colvarHorasLectivasTeor.IsPrimaryKey = False
				colvarHorasLectivasTeor.IsForeignKey = False
				colvarHorasLectivasTeor.IsReadOnly = False
				schema.Columns.Add(colvarHorasLectivasTeor)

				Dim colvarHorasLectivasPrat As New TableSchema.TableColumn(schema)
				colvarHorasLectivasPrat.ColumnName = "HorasLectivasPrat"
				colvarHorasLectivasPrat.DataType = DbType.Int32
				colvarHorasLectivasPrat.MaxLength = 0
				colvarHorasLectivasPrat.AutoIncrement = False
				colvarHorasLectivasPrat.IsNullable = True
				colvarHorasLectivasPrat.IsPrimaryKey = False
				colvarHorasLectivasPrat.IsForeignKey = False
				colvarHorasLectivasPrat.IsReadOnly = False
				schema.Columns.Add(colvarHorasLectivasPrat)

				Dim colvarHorasLectivasPCT As New TableSchema.TableColumn(schema)
				colvarHorasLectivasPCT.ColumnName = "HorasLectivasPCT"
				colvarHorasLectivasPCT.DataType = DbType.Int32
				colvarHorasLectivasPCT.MaxLength = 0
				colvarHorasLectivasPCT.AutoIncrement = False
				colvarHorasLectivasPCT.IsNullable = True
				colvarHorasLectivasPCT.IsPrimaryKey = False
				colvarHorasLectivasPCT.IsForeignKey = False
				colvarHorasLectivasPCT.IsReadOnly = False
				schema.Columns.Add(colvarHorasLectivasPCT)

				Dim colvarDesportoC As New TableSchema.TableColumn(schema)
				colvarDesportoC.ColumnName = "DesportoC"
				colvarDesportoC.DataType = DbType.Int32
				colvarDesportoC.MaxLength = 0
				colvarDesportoC.AutoIncrement = False
				colvarDesportoC.IsNullable = True
				colvarDesportoC.IsPrimaryKey = False
				colvarDesportoC.IsForeignKey = False
				colvarDesportoC.IsReadOnly = False
				schema.Columns.Add(colvarDesportoC)

				Dim colvarDesportoT As New TableSchema.TableColumn(schema)
				colvarDesportoT.ColumnName = "DesportoT"
				colvarDesportoT.DataType = DbType.Int32
				colvarDesportoT.MaxLength = 0
				colvarDesportoT.AutoIncrement = False
				colvarDesportoT.IsNullable = True
				colvarDesportoT.IsPrimaryKey = False
				colvarDesportoT.IsForeignKey = False
				colvarDesportoT.IsReadOnly = False
				schema.Columns.Add(colvarDesportoT)

				Dim colvarDireccaoC As New TableSchema.TableColumn(schema)
				colvarDireccaoC.ColumnName = "DireccaoC"
				colvarDireccaoC.DataType = DbType.Int32
				colvarDireccaoC.MaxLength = 0
				colvarDireccaoC.AutoIncrement = False
				colvarDireccaoC.IsNullable = True
				colvarDireccaoC.IsPrimaryKey = False
				colvarDireccaoC.IsForeignKey = False
				colvarDireccaoC.IsReadOnly = False
				schema.Columns.Add(colvarDireccaoC)

				Dim colvarDireccaoT As New TableSchema.TableColumn(schema)
				colvarDireccaoT.ColumnName = "DireccaoT"
				colvarDireccaoT.DataType = DbType.Int32
				colvarDireccaoT.MaxLength = 0
				colvarDireccaoT.AutoIncrement = False
				colvarDireccaoT.IsNullable = True
				colvarDireccaoT.IsPrimaryKey = False
				colvarDireccaoT.IsForeignKey = False
				colvarDireccaoT.IsReadOnly = False
				schema.Columns.Add(colvarDireccaoT)

				Dim colvarCargoDC As New TableSchema.TableColumn(schema)
				colvarCargoDC.ColumnName = "CargoDC"
				colvarCargoDC.DataType = DbType.Int32
				colvarCargoDC.MaxLength = 0
				colvarCargoDC.AutoIncrement = False
				colvarCargoDC.IsNullable = True
				colvarCargoDC.IsPrimaryKey = False
				colvarCargoDC.IsForeignKey = False
				colvarCargoDC.IsReadOnly = False
				schema.Columns.Add(colvarCargoDC)

				Dim colvarCargoDT As New TableSchema.TableColumn(schema)
				colvarCargoDT.ColumnName = "CargoDT"
				colvarCargoDT.DataType = DbType.Int32
				colvarCargoDT.MaxLength = 0
				colvarCargoDT.AutoIncrement = False
				colvarCargoDT.IsNullable = True
				colvarCargoDT.IsPrimaryKey = False
				colvarCargoDT.IsForeignKey = False
				colvarCargoDT.IsReadOnly = False
				schema.Columns.Add(colvarCargoDT)

				Dim colvarCargoNC As New TableSchema.TableColumn(schema)
				colvarCargoNC.ColumnName = "CargoNC"
				colvarCargoNC.DataType = DbType.Int32
				colvarCargoNC.MaxLength = 0
				colvarCargoNC.AutoIncrement = False
				colvarCargoNC.IsNullable = True
				colvarCargoNC.IsPrimaryKey = False
				colvarCargoNC.IsForeignKey = False
				colvarCargoNC.IsReadOnly = False
				schema.Columns.Add(colvarCargoNC)

				Dim colvarCargoNT As New TableSchema.TableColumn(schema)
				colvarCargoNT.ColumnName = "CargoNT"
				colvarCargoNT.DataType = DbType.Int32
				colvarCargoNT.MaxLength = 0
				colvarCargoNT.AutoIncrement = False
				colvarCargoNT.IsNullable = True
				colvarCargoNT.IsPrimaryKey = False
				colvarCargoNT.IsForeignKey = False
				colvarCargoNT.IsReadOnly = False
				schema.Columns.Add(colvarCargoNT)

				' The audit columns start here. CreatedOn, ModifiedOn and DeletedOn are DateTime,
				' and each is followed by an AnsiString column of width 100 for the matching user
				' name.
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
				' AnsiString maps to non-Unicode text. MaxLength 100 records the column width for
				' the provider.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 100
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
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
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
				schema.Columns.Add(colvarDeletedOn)

				Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 100
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schema.Columns.Add(colvarDeletedBy)

				' Publishing the finished definition to BaseSchema lets later reads of Schema
				' return it directly instead of calling SetSQLProps again.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("PessoalHorasSemanais", schema)
			End If
		End Sub

		''' <summary>
		''' Returns a new SubSonic Query over this table. Reading Schema builds the definition first
		''' if nothing else has, so a query can be created without constructing an instance.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region

#Region "Properties"
		''' <summary>
		''' Key property, read as a plain Integer because ID is never null. Update sets it to pick
		''' which row Save overwrites.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set
				SetColumnValue(Columns.Id, value)
			End Set
		End Property
		''' <summary>
		''' Typed view of a nullable column. A database NULL reads as 0, so a row with IDFuncionario
		''' NULL and a row with IDFuncionario 0 look the same here; IDFuncionarioHasValue tells them
		''' apart. The setter takes a non-nullable Integer, so this property cannot write NULL on
		''' its own.
		''' </summary>
		<XmlAttribute("IDFuncionario")> _
		Public Property IDFuncionario() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.IDFuncionario, value)
			End Set
		End Property
		''' <summary>
		''' Reports and controls whether IDFuncionario holds a value. It is marked XmlIgnore, so
		''' only the value attribute above is serialized and the flag is not.
		''' </summary>
		<XmlIgnore()> _
		Public Property IDFuncionarioHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
				' Setting False writes NULL. Setting True writes 0 only when the column is
				' currently NULL and leaves an existing value alone. For example, True on a column
				' holding 7 keeps 7, while True on a NULL column stores 0, after which the getter
				' returns True.
				If value = False Then
					SetColumnValue(Columns.IDFuncionario, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.IDFuncionario, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Same NULL-to-0 read as IDFuncionario: a stored 12 reads as 12, and a NULL reads as 0.
		''' </summary>
		<XmlAttribute("HorasLectivasDC")> _
		Public Property HorasLectivasDC() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasDC)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.HorasLectivasDC, value)
			End Set
		End Property
		''' <summary>
		''' Pairs with HorasLectivasDC to separate NULL from 0. The setter follows the same rule:
		''' False clears the column, and True fills it with 0 only if it is empty.
		''' </summary>
		<XmlIgnore()> _
		Public Property HorasLectivasDCHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasDC)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasDC)
				If value = False Then
					SetColumnValue(Columns.HorasLectivasDC, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.HorasLectivasDC, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Integer column with the usual NULL-to-0 read. Adding several of these getters together
		''' therefore counts each NULL column as 0.
		''' </summary>
		<XmlAttribute("HorasLectivasDT")> _
		Public Property HorasLectivasDT() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasDT)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.HorasLectivasDT, value)
			End Set
		End Property
		''' <summary>
		''' NULL test for HorasLectivasDT; the getter alone cannot distinguish NULL from 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property HorasLectivasDTHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasDT)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasDT)
				If value = False Then
					SetColumnValue(Columns.HorasLectivasDT, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.HorasLectivasDT, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Double column. A NULL reads as 0.0, and a stored 2.5 comes back unchanged because the
		''' value is read as Double? rather than Integer?.
		''' </summary>
		<XmlAttribute("HorasLectivasNC")> _
		Public Property HorasLectivasNC() As Double
			Get
				Dim tempResult As Double? = GetColumnValue(Of Double?)(Columns.HorasLectivasNC)
				If tempResult Is Nothing Then
					Return CType(0, Double)
				Else
					Return CType(tempResult, Double)
				End If
			End Get
			Set
				SetColumnValue(Columns.HorasLectivasNC, value)
			End Set
		End Property
		''' <summary>
		''' Setting True on an empty HorasLectivasNC stores 0. The getter above then returns 0.0,
		''' and this property returns True.
		''' </summary>
		<XmlIgnore()> _
		Public Property HorasLectivasNCHasValue() As Boolean
			Get
				Dim tempResult As Double? = GetColumnValue(Of Double?)(Columns.HorasLectivasNC)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Double? = GetColumnValue(Of Double?)(Columns.HorasLectivasNC)
				If value = False Then
					SetColumnValue(Columns.HorasLectivasNC, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.HorasLectivasNC, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Second Double column, with the same NULL-to-0.0 read as HorasLectivasNC.
		''' </summary>
		<XmlAttribute("HorasLectivasNT")> _
		Public Property HorasLectivasNT() As Double
			Get
				Dim tempResult As Double? = GetColumnValue(Of Double?)(Columns.HorasLectivasNT)
				If tempResult Is Nothing Then
					Return CType(0, Double)
				Else
					Return CType(tempResult, Double)
				End If
			End Get
			Set
				SetColumnValue(Columns.HorasLectivasNT, value)
			End Set
		End Property
		''' <summary>
		''' Reads the column as Double? to match its type, so the NULL test works on the fractional
		''' column.
		''' </summary>
		<XmlIgnore()> _
		Public Property HorasLectivasNTHasValue() As Boolean
			Get
				Dim tempResult As Double? = GetColumnValue(Of Double?)(Columns.HorasLectivasNT)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Double? = GetColumnValue(Of Double?)(Columns.HorasLectivasNT)
				If value = False Then
					SetColumnValue(Columns.HorasLectivasNT, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.HorasLectivasNT, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Integer column. A NULL reads as 0, and HorasLectivasTeorHasValue separates NULL from 0.
		''' </summary>
		<XmlAttribute("HorasLectivasTeor")> _
		Public Property HorasLectivasTeor() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasTeor)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.HorasLectivasTeor, value)
			End Set
		End Property
		''' <summary>
		''' False clears HorasLectivasTeor to NULL. True on a NULL column stores 0; otherwise the
		''' column is left unchanged.
		''' </summary>
		<XmlIgnore()> _
		Public Property HorasLectivasTeorHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasTeor)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasTeor)
				If value = False Then
					SetColumnValue(Columns.HorasLectivasTeor, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.HorasLectivasTeor, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Integer column with the same NULL-to-0 read; the setter always stores the integer given.
		''' </summary>
		<XmlAttribute("HorasLectivasPrat")> _
		Public Property HorasLectivasPrat() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasPrat)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.HorasLectivasPrat, value)
			End Set
		End Property
		''' <summary>
		''' Paired presence flag for HorasLectivasPrat; like the others, it is excluded from XML.
		''' </summary>
		<XmlIgnore()> _
		Public Property HorasLectivasPratHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasPrat)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasPrat)
				If value = False Then
					SetColumnValue(Columns.HorasLectivasPrat, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.HorasLectivasPrat, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Integer column. A NULL reads as 0, so the getter never returns Nothing.
		''' </summary>
		<XmlAttribute("HorasLectivasPCT")> _
		Public Property HorasLectivasPCT() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasPCT)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.HorasLectivasPCT, value)
			End Set
		End Property
		''' <summary>
		''' Presence flag for HorasLectivasPCT. Assigning True to a column that already holds a
		''' value has no effect.
		''' </summary>
		<XmlIgnore()> _
		Public Property HorasLectivasPCTHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasPCT)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.HorasLectivasPCT)
				If value = False Then
					SetColumnValue(Columns.HorasLectivasPCT, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.HorasLectivasPCT, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Integer column with the NULL-to-0 read; assigning 0 stores an actual 0, not NULL.
		''' </summary>
		<XmlAttribute("DesportoC")> _
		Public Property DesportoC() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.DesportoC)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.DesportoC, value)
			End Set
		End Property
		''' <summary>
		''' Clearing DesportoC to NULL is possible only through this property, by assigning False.
		''' </summary>
		<XmlIgnore()> _
		Public Property DesportoCHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.DesportoC)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.DesportoC)
				If value = False Then
					SetColumnValue(Columns.DesportoC, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.DesportoC, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Integer column with the NULL-to-0 read.
		''' </summary>
		<XmlAttribute("DesportoT")> _
		Public Property DesportoT() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.DesportoT)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.DesportoT, value)
			End Set
		End Property
		''' <summary>
		''' Presence flag for DesportoT: False writes NULL, and True on a NULL column writes 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property DesportoTHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.DesportoT)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.DesportoT)
				If value = False Then
					SetColumnValue(Columns.DesportoT, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.DesportoT, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Integer column. A stored 3 reads as 3, and a NULL reads as 0.
		''' </summary>
		<XmlAttribute("DireccaoC")> _
		Public Property DireccaoC() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.DireccaoC)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.DireccaoC, value)
			End Set
		End Property
		''' <summary>
		''' Presence flag for DireccaoC; it reads the column as Integer? so that NULL is visible.
		''' </summary>
		<XmlIgnore()> _
		Public Property DireccaoCHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.DireccaoC)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.DireccaoC)
				If value = False Then
					SetColumnValue(Columns.DireccaoC, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.DireccaoC, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Integer column with the NULL-to-0 read.
		''' </summary>
		<XmlAttribute("DireccaoT")> _
		Public Property DireccaoT() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.DireccaoT)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.DireccaoT, value)
			End Set
		End Property
		''' <summary>
		''' Presence flag for DireccaoT, with the same False-clears, True-fills-if-empty setter.
		''' </summary>
		<XmlIgnore()> _
		Public Property DireccaoTHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.DireccaoT)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.DireccaoT)
				If value = False Then
					SetColumnValue(Columns.DireccaoT, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.DireccaoT, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Integer column with the NULL-to-0 read; CargoDC through CargoNT all follow this pattern.
		''' </summary>
		<XmlAttribute("CargoDC")> _
		Public Property CargoDC() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.CargoDC)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.CargoDC, value)
			End Set
		End Property
		''' <summary>
		''' Presence flag for CargoDC.
		''' </summary>
		<XmlIgnore()> _
		Public Property CargoDCHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.CargoDC)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.CargoDC)
				If value = False Then
					SetColumnValue(Columns.CargoDC, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.CargoDC, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Integer column with the NULL-to-0 read.
		''' </summary>
		<XmlAttribute("CargoDT")> _
		Public Property CargoDT() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.CargoDT)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.CargoDT, value)
			End Set
		End Property
		''' <summary>
		''' Presence flag for CargoDT.
		''' </summary>
		<XmlIgnore()> _
		Public Property CargoDTHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.CargoDT)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.CargoDT)
				If value = False Then
					SetColumnValue(Columns.CargoDT, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.CargoDT, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Integer column with the NULL-to-0 read.
		''' </summary>
		<XmlAttribute("CargoNC")> _
		Public Property CargoNC() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.CargoNC)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.CargoNC, value)
			End Set
		End Property
		''' <summary>
		''' Presence flag for CargoNC.
		''' </summary>
		<XmlIgnore()> _
		Public Property CargoNCHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.CargoNC)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.CargoNC)
				If value = False Then
					SetColumnValue(Columns.CargoNC, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.CargoNC, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Integer column with the NULL-to-0 read; CargoNT is the last data column before the audit
		''' columns.
		''' </summary>
		<XmlAttribute("CargoNT")> _
		Public Property CargoNT() As Integer
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.CargoNT)
				If tempResult Is Nothing Then
					Return CType(0, Integer)
				Else
					Return CType(tempResult, Integer)
				End If
			End Get
			Set
				SetColumnValue(Columns.CargoNT, value)
			End Set
		End Property
		''' <summary>
		''' Presence flag for CargoNT.
		''' </summary>
		<XmlIgnore()> _
		Public Property CargoNTHasValue() As Boolean
			Get
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.CargoNT)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Integer? = GetColumnValue(Of Integer?)(Columns.CargoNT)
				If value = False Then
					SetColumnValue(Columns.CargoNT, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.CargoNT, 0) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Date column. A NULL reads as 1 January 1900 rather than Date.MinValue. A row genuinely
		''' dated 1900-01-01 reads the same way, and CreatedOnHasValue separates the two cases.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
			Get
				Dim tempResult As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If tempResult Is Nothing Then
					Return CType(New Date(1900, 1, 1), Date)
				Else
					Return CType(tempResult, Date)
				End If
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		''' <summary>
		''' Setting True on an empty CreatedOn stores 1 January 1900, the same date the getter
		''' already substitutes. The getter's result therefore stays the same, and only this flag
		''' changes from False to True.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Dim tempResult As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1)) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Text column returned as read from the row, with no fallback in this code. Unlike the
		''' numeric and date properties, it has no HasValue pair.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		''' <summary>
		''' Date column with the same 1 January 1900 fallback for NULL.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As Date
			Get
				Dim tempResult As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If tempResult Is Nothing Then
					Return CType(New Date(1900, 1, 1), Date)
				Else
					Return CType(tempResult, Date)
				End If
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		''' <summary>
		''' Presence flag for ModifiedOn. True on a NULL column stores the 1900 fallback date.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Dim tempResult As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1)) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Text column read and written directly, like CreatedBy.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		''' <summary>
		''' Date column with the 1900 fallback. A row whose DeletedOn is NULL reads as deleted on 1
		''' January 1900, so DeletedOnHasValue is the way to test whether a date was recorded.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As Date
			Get
				Dim tempResult As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
				If tempResult Is Nothing Then
					Return CType(New Date(1900, 1, 1), Date)
				Else
					Return CType(tempResult, Date)
				End If
			End Get
			Set
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		''' <summary>
		''' False writes NULL to DeletedOn, which is the only way through these properties to clear
		''' the date once it has been set.
		''' </summary>
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Dim tempResult As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
				If tempResult Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim tempResult As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
				If value = False Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And tempResult Is Nothing Then
					SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1)) 'setting initial value
				End If
			End Set
		End Property
		''' <summary>
		''' Last text column; its value is passed through without substitution.
		''' </summary>
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property

#End Region

#Region "Columns Struct"
		''' <summary>
		''' Column-name strings used by every property getter and setter, and usable with the
		''' column-and-value constructor. Each string must equal the ColumnName given in
		''' GetTableSchema, because values are looked up by that name.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' Visual Basic requires a Structure to declare at least one instance member, and the
			''' shared fields below do not count, so this field keeps the structure valid.
			''' </summary>
			Dim x As Integer

			''' <summary>
			''' These are assignable shared fields rather than constants, so assigning a new string
			''' to one would change the column that every matching property reads and writes.
			''' </summary>
			Public Shared Id As String = "ID"
			Public Shared IDFuncionario As String = "IDFuncionario"
			Public Shared HorasLectivasDC As String = "HorasLectivasDC"
			Public Shared HorasLectivasDT As String = "HorasLectivasDT"
			Public Shared HorasLectivasNC As String = "HorasLectivasNC"
			Public Shared HorasLectivasNT As String = "HorasLectivasNT"
			Public Shared HorasLectivasTeor As String = "HorasLectivasTeor"
			Public Shared HorasLectivasPrat As String = "HorasLectivasPrat"
			Public Shared HorasLectivasPCT As String = "HorasLectivasPCT"
			Public Shared DesportoC As String = "DesportoC"
			Public Shared DesportoT As String = "DesportoT"
			Public Shared DireccaoC As String = "DireccaoC"
			Public Shared DireccaoT As String = "DireccaoT"
			Public Shared CargoDC As String = "CargoDC"
			Public Shared CargoDT As String = "CargoDT"
			Public Shared CargoNC As String = "CargoNC"
			Public Shared CargoNT As String = "CargoNT"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"

		End Structure

#End Region
#Region "Insert & Update Methods"
		''' <summary>
		''' Creates and saves a new row in one call. Every column except ID receives a value because
		''' the parameters are non-nullable. Passing 0 stores 0, not NULL, and a Date parameter is
		''' stored exactly as given. ID is left for the database to assign.
		''' </summary>
		Public Shared Sub Insert(ByVal varIDFuncionario As Integer, ByVal varHorasLectivasDC As Integer, ByVal varHorasLectivasDT As Integer, ByVal varHorasLectivasNC As Double, ByVal varHorasLectivasNT As Double, ByVal varHorasLectivasTeor As Integer, ByVal varHorasLectivasPrat As Integer, ByVal varHorasLectivasPCT As Integer, ByVal varDesportoC As Integer, ByVal varDesportoT As Integer, ByVal varDireccaoC As Integer, ByVal varDireccaoT As Integer, ByVal varCargoDC As Integer, ByVal varCargoDT As Integer, ByVal varCargoNC As Integer, ByVal varCargoNT As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
			' The parameterless constructor applies defaults and marks the record new, so the Save
			' below inserts it.
			Dim item As New PessoalHorasSemanai()
			item.IDFuncionario = varIDFuncionario
			item.HorasLectivasDC = varHorasLectivasDC
			item.HorasLectivasDT = varHorasLectivasDT
			item.HorasLectivasNC = varHorasLectivasNC
			item.HorasLectivasNT = varHorasLectivasNT
			item.HorasLectivasTeor = varHorasLectivasTeor
			item.HorasLectivasPrat = varHorasLectivasPrat
			item.HorasLectivasPCT = varHorasLectivasPCT
			item.DesportoC = varDesportoC
			item.DesportoT = varDesportoT
			item.DireccaoC = varDireccaoC
			item.DireccaoT = varDireccaoT
			item.CargoDC = varCargoDC
			item.CargoDT = varCargoDT
			item.CargoNC = varCargoNC
			item.CargoNT = varCargoNT
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy

			' Save receives the current user's name. Under a web request it uses the request user;
			' otherwise it uses the principal on the current thread, so calls made outside a
			' request still pass a name.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Overwrites the row with the given ID without reading it first. Every column, the audit
		''' columns included, is set from the parameters. A caller that wants to keep, say, the
		''' stored CreatedOn and CreatedBy has to pass those values back in, or they are replaced.
		''' </summary>
		Public Shared Sub Update(ByVal varId As Integer, ByVal varIDFuncionario As Integer, ByVal varHorasLectivasDC As Integer, ByVal varHorasLectivasDT As Integer, ByVal varHorasLectivasNC As Double, ByVal varHorasLectivasNT As Double, ByVal varHorasLectivasTeor As Integer, ByVal varHorasLectivasPrat As Integer, ByVal varHorasLectivasPCT As Integer, ByVal varDesportoC As Integer, ByVal varDesportoT As Integer, ByVal varDireccaoC As Integer, ByVal varDireccaoT As Integer, ByVal varCargoDC As Integer, ByVal varCargoDT As Integer, ByVal varCargoNC As Integer, ByVal varCargoNT As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
			Dim item As New PessoalHorasSemanai()
			' ID picks the row to update; it is the one column Update sets that Insert does not.
			item.Id = varId
			item.IDFuncionario = varIDFuncionario
			item.HorasLectivasDC = varHorasLectivasDC
			item.HorasLectivasDT = varHorasLectivasDT
			item.HorasLectivasNC = varHorasLectivasNC
			item.HorasLectivasNT = varHorasLectivasNT
			item.HorasLectivasTeor = varHorasLectivasTeor
			item.HorasLectivasPrat = varHorasLectivasPrat
			item.HorasLectivasPCT = varHorasLectivasPCT
			item.DesportoC = varDesportoC
			item.DesportoT = varDesportoT
			item.DireccaoC = varDireccaoC
			item.DireccaoT = varDireccaoT
			item.CargoDC = varCargoDC
			item.CargoDT = varCargoDT
			item.CargoNC = varCargoNC
			item.CargoNT = varCargoNT
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' Clearing IsNew makes Save update the row with this ID instead of inserting a new
			' one. Without this line, the MarkNew from the constructor would lead Save to insert.
			item.IsNew = False

			' Same choice of user name as in Insert.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
#End Region

#Region "Columns"
		''' <summary>
		''' Returns column 0, ID, by position in Schema.Columns, building the schema on first use.
		''' Each accessor below depends on the Add order in GetTableSchema, so each index and its
		''' column name must stay in step.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		''' <summary>
		''' Index 1 is IDFuncionario, the second column added.
		''' </summary>
		Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		Public Shared ReadOnly Property HorasLectivasDCColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		Public Shared ReadOnly Property HorasLectivasDTColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		''' <summary>
		''' Index 4 is HorasLectivasNC, the first of the two Double columns.
		''' </summary>
		Public Shared ReadOnly Property HorasLectivasNCColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		''' <summary>
		''' Index 5 is HorasLectivasNT, the second Double column.
		''' </summary>
		Public Shared ReadOnly Property HorasLectivasNTColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		Public Shared ReadOnly Property HorasLectivasTeorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		Public Shared ReadOnly Property HorasLectivasPratColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		Public Shared ReadOnly Property HorasLectivasPCTColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		''' <summary>
		''' Index 9 is DesportoC, the first column after the HorasLectivas group.
		''' </summary>
		Public Shared ReadOnly Property DesportoCColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		Public Shared ReadOnly Property DesportoTColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		Public Shared ReadOnly Property DireccaoCColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		Public Shared ReadOnly Property DireccaoTColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		''' <summary>
		''' Index 13 starts the four Cargo columns, which run to index 16.
		''' </summary>
		Public Shared ReadOnly Property CargoDCColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		Public Shared ReadOnly Property CargoDTColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		Public Shared ReadOnly Property CargoNCColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		Public Shared ReadOnly Property CargoNTColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		''' <summary>
		''' Index 17 starts the audit columns. Their positions follow ID and the sixteen data
		''' columns, so 1 plus 16 gives 17.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				' Index 22 is the last of the 23 columns. A column added after DeletedBy in
				' GetTableSchema would take index 23 and has no accessor here.
				Return Schema.Columns(22)
			End Get
		End Property

#End Region
	End Class
End Namespace
