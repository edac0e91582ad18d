' Maps one row of the VencSuplementos table, reached through the SubSonic provider named
' SubSonicProviderVencimentosP, to an ActiveRecord object with typed properties. A shared table
' schema is built lazily and describes the fifteen columns in a fixed order. The constructors, the
' Schema property and CreateQuery all make sure that schema exists before any column is read or
' written. Each nullable numeric or date column is exposed as a plain value plus a HasValue flag,
' and nulls read back as 0 or as 1 January 1900. Shared Insert and Update methods fill a fresh
' instance from their parameters and save it under the current web or thread user name.
Imports System
Imports SubSonic
Imports System.Xml.Serialization
Imports System.Web.HttpContext

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' Serializable lets the record be serialized as an object; the column properties carry
    ''' XmlAttribute so XML serialization writes each value as an attribute, while the HasValue
    ''' flags are left out with XmlIgnore.
    ''' </summary>
    <Serializable()> _
	Public Class VencSuplemento
		Inherits ActiveRecord(Of VencSuplemento)
		''' <summary>
		''' Default constructor for a brand-new row: the schema is ensured first, then the class
		''' defaults are applied, and the object is marked new so a later Save inserts rather than
		''' updates.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults runs in place of the class defaults;
		''' when it is False no defaults are applied at all. Either way the object is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				Me.ForceDefaults()
			End If
			Me.MarkNew()
		End Sub
	
		''' <summary>
		''' Thin wrapper so every constructor that applies class defaults goes through one call to
		''' the inherited SetDefaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key value. The schema must be set up first because
		''' LoadByKey relies on the key column, and the class defaults are applied before the load.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a row by matching columnName against columnValue; columnName should be one of the
		''' strings in the Columns structure so it matches a schema column.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared entry point for building the schema; every constructor calls it before touching
		''' any column value.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' Lazily returns the shared table definition. On first access BaseSchema is Nothing, so
		''' SetSQLProps builds it; later calls return the same instance. The typed column accessors
		''' and CreateQuery all go through here.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get
		End Property
		
		#Region "Schema Accessor"
		
		''' <summary>
		''' Builds the table definition once, guarded by IsSchemaInitialized. Columns are added in
		''' the order ID, IDVencimento, IDFuncionario, AnoCivil, Mes, ValorFixo, ValorFixoR, Valor,
		''' IDTipo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy. The typed
		''' column accessors fetch columns by index and rely on that order, so inserting or moving a
		''' column here shifts every accessor after it.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("VencSuplementos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarId As TableSchema.TableColumn
				' ID is the only primary key and is marked auto-increment, so the shared Insert
				' leaves it unset. It is also the one column declared not nullable.
				colvarId = New TableSchema.TableColumn(schema)
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = True
				colvarId.IsNullable = False
				colvarId.IsPrimaryKey = True
				colvarId.IsForeignKey = False
				colvarId.IsReadOnly = False
				schema.Columns.Add(colvarId)
				
				Dim colvarIDVencimento As TableSchema.TableColumn
				' Every column after ID follows the same pattern: nullable, not a key, not
				' auto-incremented and writable. IsForeignKey is False throughout, so no links to
				' other tables are declared.
				colvarIDVencimento = New TableSchema.TableColumn(schema)
				colvarIDVencimento.ColumnName = "IDVencimento"
				colvarIDVencimento.DataType = DbType.Int32
				colvarIDVencimento.MaxLength = 0
				colvarIDVencimento.AutoIncrement = False
				colvarIDVencimento.IsNullable = True
				colvarIDVencimento.IsPrimaryKey = False
				colvarIDVencimento.IsForeignKey = False
				colvarIDVencimento.IsReadOnly = False
				schema.Columns.Add(colvarIDVencimento)
				
				Dim colvarIDFuncionario As TableSchema.TableColumn
				colvarIDFuncionario = New TableSchema.TableColumn(schema)
				colvarIDFuncionario.ColumnName = "IDFuncionario"
				colvarIDFuncionario.DataType = DbType.Int32
				colvarIDFuncionario.MaxLength = 0
				colvarIDFuncionario.AutoIncrement = False
				colvarIDFuncionario.IsNullable = True
				colvarIDFuncionario.IsPrimaryKey = False
				colvarIDFuncionario.IsForeignKey = False
				colvarIDFuncionario.IsReadOnly = False
				schema.Columns.Add(colvarIDFuncionario)
				
				Dim colvarAnoCivil As TableSchema.TableColumn
				colvarAnoCivil = New TableSchema.TableColumn(schema)
				colvarAnoCivil.ColumnName = "AnoCivil"
				colvarAnoCivil.DataType = DbType.Int32
				colvarAnoCivil.MaxLength = 0
				colvarAnoCivil.AutoIncrement = False
				colvarAnoCivil.IsNullable = True
				colvarAnoCivil.IsPrimaryKey = False
				colvarAnoCivil.IsForeignKey = False
				colvarAnoCivil.IsReadOnly = False
				schema.Columns.Add(colvarAnoCivil)
				
				Dim colvarMes As TableSchema.TableColumn
				colvarMes = New TableSchema.TableColumn(schema)
				colvarMes.ColumnName = "Mes"
				colvarMes.DataType = DbType.Int32
				colvarMes.MaxLength = 0
				colvarMes.AutoIncrement = False
				colvarMes.IsNullable = True
				colvarMes.IsPrimaryKey = False
				colvarMes.IsForeignKey = False
				colvarMes.IsReadOnly = False
				schema.Columns.Add(colvarMes)
				
				Dim colvarValorFixo As TableSchema.TableColumn
				' ValorFixo, ValorFixoR and Valor are declared as Double, so their properties are
				' Double and a null reads as 0.
				colvarValorFixo = New TableSchema.TableColumn(schema)
				colvarValorFixo.ColumnName = "ValorFixo"
				colvarValorFixo.DataType = DbType.Double
				colvarValorFixo.MaxLength = 0
				colvarValorFixo.AutoIncrement = False
				colvarValorFixo.IsNullable = True
				colvarValorFixo.IsPrimaryKey = False
				colvarValorFixo.IsForeignKey = False
				colvarValorFixo.IsReadOnly = False
				schema.Columns.Add(colvarValorFixo)
				
				Dim colvarValorFixoR As TableSchema.TableColumn
				colvarValorFixoR = New TableSchema.TableColumn(schema)
				colvarValorFixoR.ColumnName = "ValorFixoR"
				colvarValorFixoR.DataType = DbType.Double
				colvarValorFixoR.MaxLength = 0
				colvarValorFixoR.AutoIncrement = False
				colvarValorFixoR.IsNullable = True
				colvarValorFixoR.IsPrimaryKey = False
				colvarValorFixoR.IsForeignKey = False
				colvarValorFixoR.IsReadOnly = False
				schema.Columns.Add(colvarValorFixoR)
				
				Dim colvarValor As TableSchema.TableColumn
				colvarValor = New TableSchema.TableColumn(schema)
				colvarValor.ColumnName = "Valor"
				colvarValor.DataType = DbType.Double
				colvarValor.MaxLength = 0
				colvarValor.AutoIncrement = False
				colvarValor.IsNullable = True
				colvarValor.IsPrimaryKey = False
				colvarValor.IsForeignKey = False
				colvarValor.IsReadOnly = False
				schema.Columns.Add(colvarValor)
				
				Dim colvarIDTipo As TableSchema.TableColumn
				colvarIDTipo = New TableSchema.TableColumn(schema)
				colvarIDTipo.ColumnName = "IDTipo"
				colvarIDTipo.DataType = DbType.Int32
				colvarIDTipo.MaxLength = 0
				colvarIDTipo.AutoIncrement = False
				colvarIDTipo.IsNullable = True
				colvarIDTipo.IsPrimaryKey = False
				colvarIDTipo.IsForeignKey = False
				colvarIDTipo.IsReadOnly = False
				schema.Columns.Add(colvarIDTipo)
				
				Dim colvarCreatedOn As TableSchema.TableColumn
				colvarCreatedOn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn
				' CreatedBy, ModifiedBy and DeletedBy are the only text columns. Each is an
				' AnsiString capped at MaxLength 100, while the numeric and date columns carry
				' MaxLength 0.
				colvarCreatedBy = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 100
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn
				colvarModifiedOn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn
				colvarModifiedBy = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn
				colvarDeletedOn = New TableSchema.TableColumn(schema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				schema.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn
				colvarDeletedBy = New TableSchema.TableColumn(schema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 100
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schema.Columns.Add(colvarDeletedBy)
				
				' The finished table is kept as BaseSchema for this class and is also registered
				' with the named provider, so queries built elsewhere by table name resolve to the
				' same definition.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencSuplementos",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Returns a new Query over this table. Reading Schema first ensures the definition exists
		''' even if no instance has been constructed yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region ".ctors"
#End Region
		
		#Region "Properties"
		
		''' <summary>
		''' Id is read as a plain Integer with no HasValue companion, matching the key column's
		''' non-nullable declaration.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id As Integer 
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set(ByVal value As Integer)
 				SetColumnValue(Columns.Id, value)
			End Set
		End Property
		
		<XmlAttribute("IDVencimento")> _
		Public Property IDVencimento As Integer 
			Get
				' A database null comes back as 0, so a stored 0 and a missing value look the same
				' here; IDVencimentoHasValue tells them apart. Example: a row whose IDVencimento
				' is null gives IDVencimento = 0 and IDVencimentoHasValue = False.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.IDVencimento)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
 				' Setting any Integer always stores a non-null value; clearing the column back to
 				' null is possible only through IDVencimentoHasValue.
 				SetColumnValue(Columns.IDVencimento, value)
			End Set
		End Property
		
			<XmlIgnore()> _
		Public Property IDVencimentoHasValue() As Boolean
			Get
				' True whenever the stored value is not null, including when that value is 0.
				Return Not GetColumnValue(Of Integer?)(Columns.IDVencimento) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' Setting False writes null. Setting True on a null column writes 0, so the column
				' becomes non-null. Setting True when a value already exists leaves it unchanged.
				' Example: start null, set the flag to True, and IDVencimento reads 0 while the
				' flag reads True.
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.IDVencimento)
					If Not value Then
						SetColumnValue(Columns.IDVencimento, Nothing)
					ElseIf value And Not val.HasValue Then               	
						 SetColumnValue(Columns.IDVencimento, 0)
					End If
			End Set
		End Property
		
		<XmlAttribute("IDFuncionario")> _
		Public Property IDFuncionario As Integer 
			Get
				' Same null-to-0 rule as IDVencimento; check IDFuncionarioHasValue to tell a null
				' from a stored 0.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
 				SetColumnValue(Columns.IDFuncionario, value)
			End Set
		End Property
		
			<XmlIgnore()> _
		Public Property IDFuncionarioHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.IDFuncionario) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' Same three cases as IDVencimentoHasValue: False clears to null, True fills a
				' null with 0, and True on an existing value changes nothing.
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
					If Not value Then
						SetColumnValue(Columns.IDFuncionario, Nothing)
					ElseIf value And Not val.HasValue Then               	
						 SetColumnValue(Columns.IDFuncionario, 0)
					End If
			End Set
		End Property
		
		<XmlAttribute("AnoCivil")> _
		Public Property AnoCivil As Integer 
			Get
				' A null AnoCivil reads as 0; AnoCivilHasValue separates that case from a stored
				' 0.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
 				' Any Integer, including 0 or a negative number, is stored exactly as given; no
 				' range is checked for AnoCivil here or for Mes below.
 				SetColumnValue(Columns.AnoCivil, value)
			End Set
		End Property
		
			<XmlIgnore()> _
		Public Property AnoCivilHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.AnoCivil) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
					If Not value Then
						SetColumnValue(Columns.AnoCivil, Nothing)
					ElseIf value And Not val.HasValue Then               	
						 SetColumnValue(Columns.AnoCivil, 0)
					End If
			End Set
		End Property
		
		<XmlAttribute("Mes")> _
		Public Property Mes As Integer 
			Get
				' Mes follows the same rule: null reads as 0, and MesHasValue gives the real
				' state.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
 				SetColumnValue(Columns.Mes, value)
			End Set
		End Property
		
			<XmlIgnore()> _
		Public Property MesHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Mes) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
					If Not value Then
						SetColumnValue(Columns.Mes, Nothing)
					ElseIf value And Not val.HasValue Then               	
						 SetColumnValue(Columns.Mes, 0)
					End If
			End Set
		End Property
		
		<XmlAttribute("ValorFixo")> _
		Public Property ValorFixo As Double 
			Get
				' A null ValorFixo reads as 0.0, so sums built from these properties count missing
				' values as zero unless ValorFixoHasValue is checked first.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
 				SetColumnValue(Columns.ValorFixo, value)
			End Set
		End Property
		
			<XmlIgnore()> _
		Public Property ValorFixoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.ValorFixo) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' Switching the flag on fills a null ValorFixo with 0; it never alters an existing
				' value.
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
					If Not value Then
						SetColumnValue(Columns.ValorFixo, Nothing)
					ElseIf value And Not val.HasValue Then               	
						 SetColumnValue(Columns.ValorFixo, 0)
					End If
			End Set
		End Property
		
		<XmlAttribute("ValorFixoR")> _
		Public Property ValorFixoR As Double 
			Get
				' ValorFixoR uses the same null-to-0.0 reading as ValorFixo.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
 				SetColumnValue(Columns.ValorFixoR, value)
			End Set
		End Property
		
			<XmlIgnore()> _
		Public Property ValorFixoRHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.ValorFixoR) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
					If Not value Then
						SetColumnValue(Columns.ValorFixoR, Nothing)
					ElseIf value And Not val.HasValue Then               	
						 SetColumnValue(Columns.ValorFixoR, 0)
					End If
			End Set
		End Property
		
		<XmlAttribute("Valor")> _
		Public Property Valor As Double 
			Get
				' Valor uses the same null-to-0.0 reading; ValorHasValue tells a real 0 from a
				' null.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.Valor)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
 				SetColumnValue(Columns.Valor, value)
			End Set
		End Property
		
			<XmlIgnore()> _
		Public Property ValorHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Valor) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.Valor)
					If Not value Then
						SetColumnValue(Columns.Valor, Nothing)
					ElseIf value And Not val.HasValue Then               	
						 SetColumnValue(Columns.Valor, 0)
					End If
			End Set
		End Property
		
		<XmlAttribute("IDTipo")> _
		Public Property IDTipo As Integer 
			Get
				' IDTipo uses the same null-to-0 rule as the other Integer columns.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.IDTipo)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
 				SetColumnValue(Columns.IDTipo, value)
			End Set
		End Property
		
			<XmlIgnore()> _
		Public Property IDTipoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.IDTipo) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.IDTipo)
					If Not value Then
						SetColumnValue(Columns.IDTipo, Nothing)
					ElseIf value And Not val.HasValue Then               	
						 SetColumnValue(Columns.IDTipo, 0)
					End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As Date 
			Get
				' A null date reads as 1 January 1900, not as Date's own default (Date.MinValue),
				' so comparing against MinValue will not detect a missing value; CreatedOnHasValue
				' is the reliable test.
				Dim prop As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If Not prop.HasValue Then
					Return New Date(1900, 1, 1)
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Date)
 				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
			<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' Turning the flag on for a null CreatedOn stores 1 January 1900, the same value
				' the getter already returns for null. The visible date does not change, but the
				' column becomes non-null. Example: with a null column the getter returns
				' 1900-01-01 and the flag is False; after setting the flag to True the getter
				' still returns 1900-01-01 and the flag is True.
				Dim val As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
					If Not value Then
						SetColumnValue(Columns.CreatedOn, Nothing)
					ElseIf value And Not val.HasValue Then               	
						 SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
					End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String 
			Get
				' String columns pass straight through, so a null CreatedBy comes back as Nothing
				' and needs no HasValue flag.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
 				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As Date 
			Get
				' ModifiedOn uses the same 1 January 1900 value for null as CreatedOn.
				Dim prop As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If Not prop.HasValue Then
					Return New Date(1900, 1, 1)
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Date)
 				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
			<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' Same behaviour as CreatedOnHasValue: False clears to null, and True fills a null
				' with 1 January 1900.
				Dim val As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
					If Not value Then
						SetColumnValue(Columns.ModifiedOn, Nothing)
					ElseIf value And Not val.HasValue Then               	
						 SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
					End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String 
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
 				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As Date 
			Get
				' DeletedOn also reads null as 1 January 1900; DeletedOnHasValue is the test for
				' whether a date is actually stored.
				Dim prop As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
				If Not prop.HasValue Then
					Return New Date(1900, 1, 1)
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Date)
 				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
			<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Date?)(Columns.DeletedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
					If Not value Then
						SetColumnValue(Columns.DeletedOn, Nothing)
					ElseIf value And Not val.HasValue Then               	
						 SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
					End If
			End Set
		End Property
		
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String 
			Get
				' DeletedBy passes through unchanged, so an unset value is Nothing.
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
 				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		#End Region
		
		
		#Region "PrimaryKey Methods"
		#End Region
    
		#Region "Mutators - Used for Insert/Update"
				
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert( _
        varIDVencimento As Integer, _
        varIDFuncionario As Integer, _
        varAnoCivil As Integer, _
        varMes As Integer, _
        varValorFixo As Double, _
        varValorFixoR As Double, _
        varValor As Double, _
        varIDTipo As Integer, _
        varCreatedOn As Date, _
        varCreatedBy As String, _
        varModifiedOn As Date, _
        varModifiedBy As String, _
        varDeletedOn As Date, _
        varDeletedBy As String)
            ' Uses the default constructor, so the instance is marked new and Save inserts it. Id
            ' is left alone because the column is auto-increment.
            Dim item As VencSuplemento = New VencSuplemento()
            
			' Each assignment goes through a property setter that always writes a non-null value,
			' so this method cannot store null in any numeric or date column. Callers who need
			' nulls must work with an instance and its HasValue flags instead.
			item.IDVencimento = varIDVencimento
			
			item.IDFuncionario = varIDFuncionario
			
			item.AnoCivil = varAnoCivil
			
			item.Mes = varMes
			
			item.ValorFixo = varValorFixo
			
			item.ValorFixoR = varValorFixoR
			
			item.Valor = varValor
			
			item.IDTipo = varIDTipo
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			' The user name passed to Save comes from the web request's identity when an
			' HttpContext is present, and otherwise from the current thread's principal, so the
			' same method serves web and non-web callers.
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update( _
        varId As Integer, _
        varIDVencimento As Integer, _
        varIDFuncionario As Integer, _
        varAnoCivil As Integer, _
        varMes As Integer, _
        varValorFixo As Double, _
        varValorFixoR As Double, _
        varValor As Double, _
        varIDTipo As Integer, _
        varCreatedOn As Date, _
        varCreatedBy As String, _
        varModifiedOn As Date, _
        varModifiedBy As String, _
        varDeletedOn As Date, _
        varDeletedBy As String)
            ' Builds a detached object instead of loading the row first. Every column, including
            ' the Created and Deleted values, is assigned from the parameters, and nothing is read
            ' from the existing record.
            Dim item As VencSuplemento = New VencSuplemento()
            
				' Id selects the row to update and should be the primary key of an existing
				' record.
				item.Id = varId
            
				item.IDVencimento = varIDVencimento
            
				item.IDFuncionario = varIDFuncionario
            
				item.AnoCivil = varAnoCivil
            
				item.Mes = varMes
            
				item.ValorFixo = varValorFixo
            
				item.ValorFixoR = varValorFixoR
            
				item.Valor = varValor
            
				item.IDTipo = varIDTipo
            
				item.CreatedOn = varCreatedOn
            
				item.CreatedBy = varCreatedBy
            
				item.ModifiedOn = varModifiedOn
            
				item.ModifiedBy = varModifiedBy
            
				item.DeletedOn = varDeletedOn
            
				item.DeletedBy = varDeletedBy
            
				' Clearing IsNew makes Save update the row with the given Id instead of inserting.
				' Without it, the MarkNew done by the default constructor would cause a new row to
				' be added.
				item.IsNew = False
            
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		
        ''' <summary>
        ''' Returns the column at index 0 of the shared schema. These accessors depend on the add
        ''' order in GetTableSchema, so a reordered or newly inserted column would make them return
        ''' the wrong column.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is IDVencimento, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property IDTipoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is CreatedBy. Indices run from 0 to 14 across the fifteen columns, one
                ' per accessor.
                Return Schema.Columns(10)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 14 is DeletedBy, the last column added; the schema has no index beyond it.
                Return Schema.Columns(14)
            End Get
        End Property
        
        
		#End Region	
	
		#Region "Columns Struct"
		''' <summary>
		''' Holds the exact column-name strings used by every property getter and setter. Each must
		''' equal the ColumnName given in GetTableSchema, or GetColumnValue and SetColumnValue would
		''' look up a column the schema does not contain. The fields are shared and writable, so
		''' reassigning one changes the lookup for every instance.
		''' </summary>
		Public Structure Columns
			 Dim x As Int32
			Public Shared Id As String = "ID"
			Public Shared IDVencimento As String = "IDVencimento"
			Public Shared IDFuncionario As String = "IDFuncionario"
			Public Shared AnoCivil As String = "AnoCivil"
			Public Shared Mes As String = "Mes"
			Public Shared ValorFixo As String = "ValorFixo"
			Public Shared ValorFixoR As String = "ValorFixoR"
			Public Shared Valor As String = "Valor"
			Public Shared IDTipo As String = "IDTipo"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
		End Structure
		#End Region
	End Class
End Namespace
