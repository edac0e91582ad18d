' Maps one row of the dbo table CA_ConfiguracoesSintesesCaderneta as a SubSonic ActiveRecord bound
' to the provider named SubSonicProviderEnsinoBasico. The table schema is built once by
' GetTableSchema, stored in the shared BaseSchema and registered with the provider; every
' constructor, the Schema property and CreateQuery go through that path before touching data.
' Instance properties read and write column values by the names held in the Columns structure.
' Nullable date and boolean columns are exposed as plain values with a placeholder for null, plus
' a paired HasValue flag. The shared Insert and Update helpers fill a fresh instance and save it
' under the current user's name.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' ActiveRecord class for the CA_ConfiguracoesSintesesCaderneta table.
''' </summary>
<Serializable()> _
Public Class ConfiguracoesSintesesCadernetum
    Inherits ActiveRecord(Of ConfiguracoesSintesesCadernetum)
	
	#Region ".ctors and Default Settings"
	
	''' <summary>
	''' Builds a blank record for insertion: schema first, so the column set exists, then
	''' SetDefaults from the base class, then MarkNew so a later Save inserts rather than updates.
	''' </summary>
	Public Sub New()
	  Me.SetSQLProps()
	  Me.InitSetDefaults()
	  MarkNew()
	End Sub
	
	''' <summary>
	''' Unlike the parameterless constructor, this skips SetDefaults; when useDatabaseDefaults is
	''' True it calls ForceDefaults instead, and when False no defaults are applied at all before
	''' MarkNew.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		Me.SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		MarkNew()
	End Sub

	''' <summary>
	''' Thin wrapper so the constructors that load or create a record share one default step; the
	''' Boolean constructor deliberately bypasses it.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
	
	''' <summary>
	''' Loads an existing row by primary key; defaults are set first and then overwritten by
	''' whatever LoadByKey reads. No MarkNew call here, so the record's state comes from the load.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		Me.SetSQLProps()
		Me.InitSetDefaults()
		LoadByKey(keyID)
	End Sub
		 
	''' <summary>
	''' Loads a row by matching one column name to a value; pass a name from the Columns structure
	''' so it matches the schema column names.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		Me.SetSQLProps()
		Me.InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub
	
	''' <summary>
	''' Shared entry point every constructor calls first; building the schema must precede any
	''' column access because GetColumnValue and SetColumnValue resolve names against it.
	''' </summary>
	Protected Shared Sub SetSQLProps()
	   GetTableSchema()
	End Sub
	
	#End Region
	
	#Region "Schema and Query Accessor"
	''' <summary>
	''' Lazily triggers schema construction if BaseSchema is still Nothing, so the typed column
	''' properties and CreateQuery work even before any instance has been created.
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
	''' Builds the column list once per process and hands it to both the base class and the
	''' provider, so later queries by table name can find it.
	''' </summary>
	Private Shared Sub GetTableSchema()			   
	   ' Guards against rebuilding; without it each new instance would create a new schema object
	   ' and register it with the provider again.
	   If Not IsSchemaInitialized Then
		   'Schema declaration
		   Dim schemaTable As TableSchema.Table = New TableSchema.Table("CA_ConfiguracoesSintesesCaderneta", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
			schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' Schema owner used when SubSonic generates SQL for this table.
            schemaTable.SchemaName = "dbo"
			'/ Atributo PK_ConfiguracoesSintesesCaderneta 
Dim Pk_ConfiguracoesSintesesCadernetaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
' Primary key column; its ColumnName must equal Columns.Pk_ConfiguracoesSintesesCaderneta, since
' property access looks columns up by that string.
Pk_ConfiguracoesSintesesCadernetaColumn.ColumnName = "PK_ConfiguracoesSintesesCaderneta"
Pk_ConfiguracoesSintesesCadernetaColumn.DataType = DbType.Int32
Pk_ConfiguracoesSintesesCadernetaColumn.MaxLength = 0
' Marked auto-increment, which is why Insert never assigns Pk_ConfiguracoesSintesesCaderneta and
' leaves the key for the database to generate.
Pk_ConfiguracoesSintesesCadernetaColumn.AutoIncrement = true
Pk_ConfiguracoesSintesesCadernetaColumn.IsNullable = false
Pk_ConfiguracoesSintesesCadernetaColumn.IsPrimaryKey = true
Pk_ConfiguracoesSintesesCadernetaColumn.IsForeignKey = false
Pk_ConfiguracoesSintesesCadernetaColumn.IsReadOnly = false

' The order of these Add calls fixes each column's position; the typed column properties near the
' end index Schema.Columns by number, so inserting or reordering a column here shifts every index
' after it. This one is index 0.
schemaTable.Columns.Add(Pk_ConfiguracoesSintesesCadernetaColumn)

'/ Atributo Fk_Turma 
Dim Fk_TurmaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
' Index 1, declared non-nullable, so its property is a plain Integer with no HasValue companion.
Fk_TurmaColumn.ColumnName = "FK_Turma"
Fk_TurmaColumn.DataType = DbType.Int32
Fk_TurmaColumn.MaxLength = 0
Fk_TurmaColumn.AutoIncrement = false
Fk_TurmaColumn.IsNullable = false
Fk_TurmaColumn.IsPrimaryKey = false
' The schema records this column as a plain value, not a foreign key, so SubSonic builds no
' relation from it.
Fk_TurmaColumn.IsForeignKey = false
Fk_TurmaColumn.IsReadOnly = false

schemaTable.Columns.Add(Fk_TurmaColumn)

'/ Atributo DataFinal1 
Dim DataFinal1Column As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
DataFinal1Column.ColumnName = "DataFinal1"
DataFinal1Column.DataType = DbType.DateTime
DataFinal1Column.MaxLength = 0
DataFinal1Column.AutoIncrement = false
' The six Data columns and the audit dates are nullable; their properties turn null into a
' 1900-01-01 placeholder and expose the true null state through a separate HasValue property.
DataFinal1Column.IsNullable = true
DataFinal1Column.IsPrimaryKey = false
DataFinal1Column.IsForeignKey = false
DataFinal1Column.IsReadOnly = false

schemaTable.Columns.Add(DataFinal1Column)

'/ Atributo DataIntercalar1 
Dim DataIntercalar1Column As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
DataIntercalar1Column.ColumnName = "DataIntercalar1"
DataIntercalar1Column.DataType = DbType.DateTime
DataIntercalar1Column.MaxLength = 0
DataIntercalar1Column.AutoIncrement = false
DataIntercalar1Column.IsNullable = true
DataIntercalar1Column.IsPrimaryKey = false
DataIntercalar1Column.IsForeignKey = false
DataIntercalar1Column.IsReadOnly = false

schemaTable.Columns.Add(DataIntercalar1Column)

'/ Atributo DataFinal2 
Dim DataFinal2Column As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
DataFinal2Column.ColumnName = "DataFinal2"
DataFinal2Column.DataType = DbType.DateTime
DataFinal2Column.MaxLength = 0
DataFinal2Column.AutoIncrement = false
DataFinal2Column.IsNullable = true
DataFinal2Column.IsPrimaryKey = false
DataFinal2Column.IsForeignKey = false
DataFinal2Column.IsReadOnly = false

schemaTable.Columns.Add(DataFinal2Column)

'/ Atributo DataIntercalar2 
Dim DataIntercalar2Column As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
DataIntercalar2Column.ColumnName = "DataIntercalar2"
DataIntercalar2Column.DataType = DbType.DateTime
DataIntercalar2Column.MaxLength = 0
DataIntercalar2Column.AutoIncrement = false
DataIntercalar2Column.IsNullable = true
DataIntercalar2Column.IsPrimaryKey = false
DataIntercalar2Column.IsForeignKey = false
DataIntercalar2Column.IsReadOnly = false

schemaTable.Columns.Add(DataIntercalar2Column)

'/ Atributo DataFinal3 
Dim DataFinal3Column As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
DataFinal3Column.ColumnName = "DataFinal3"
DataFinal3Column.DataType = DbType.DateTime
DataFinal3Column.MaxLength = 0
DataFinal3Column.AutoIncrement = false
DataFinal3Column.IsNullable = true
DataFinal3Column.IsPrimaryKey = false
DataFinal3Column.IsForeignKey = false
DataFinal3Column.IsReadOnly = false

schemaTable.Columns.Add(DataFinal3Column)

'/ Atributo DataIntercalar3 
Dim DataIntercalar3Column As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
DataIntercalar3Column.ColumnName = "DataIntercalar3"
DataIntercalar3Column.DataType = DbType.DateTime
DataIntercalar3Column.MaxLength = 0
DataIntercalar3Column.AutoIncrement = false
DataIntercalar3Column.IsNullable = true
DataIntercalar3Column.IsPrimaryKey = false
DataIntercalar3Column.IsForeignKey = false
DataIntercalar3Column.IsReadOnly = false

schemaTable.Columns.Add(DataIntercalar3Column)

'/ Atributo SintesesesIntercalaresActivas 
Dim SintesesesIntercalaresActivasColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
SintesesesIntercalaresActivasColumn.ColumnName = "SintesesesIntercalaresActivas"
' Nullable bit column; the property maps null to False, so the HasValue companion is the only way
' to tell unset from False.
SintesesesIntercalaresActivasColumn.DataType = DbType.Boolean
SintesesesIntercalaresActivasColumn.MaxLength = 0
SintesesesIntercalaresActivasColumn.AutoIncrement = false
SintesesesIntercalaresActivasColumn.IsNullable = true
SintesesesIntercalaresActivasColumn.IsPrimaryKey = false
SintesesesIntercalaresActivasColumn.IsForeignKey = false
SintesesesIntercalaresActivasColumn.IsReadOnly = false

schemaTable.Columns.Add(SintesesesIntercalaresActivasColumn)

'/ Atributo SintesesesFinaisActivas 
Dim SintesesesFinaisActivasColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
SintesesesFinaisActivasColumn.ColumnName = "SintesesesFinaisActivas"
SintesesesFinaisActivasColumn.DataType = DbType.Boolean
SintesesesFinaisActivasColumn.MaxLength = 0
SintesesesFinaisActivasColumn.AutoIncrement = false
SintesesesFinaisActivasColumn.IsNullable = true
SintesesesFinaisActivasColumn.IsPrimaryKey = false
SintesesesFinaisActivasColumn.IsForeignKey = false
SintesesesFinaisActivasColumn.IsReadOnly = false

schemaTable.Columns.Add(SintesesesFinaisActivasColumn)

'/ Atributo AnoLectivo 
Dim AnoLectivoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
AnoLectivoColumn.ColumnName = "AnoLectivo"
AnoLectivoColumn.DataType = DbType.Int32
AnoLectivoColumn.MaxLength = 0
AnoLectivoColumn.AutoIncrement = false
' Non-nullable Int32 at index 10, read and written as a plain Integer like the key and FK_Turma.
AnoLectivoColumn.IsNullable = false
AnoLectivoColumn.IsPrimaryKey = false
AnoLectivoColumn.IsForeignKey = false
AnoLectivoColumn.IsReadOnly = false

schemaTable.Columns.Add(AnoLectivoColumn)

'/ Atributo CreatedOn 
Dim CreatedOnColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
CreatedOnColumn.ColumnName = "CreatedOn"
CreatedOnColumn.DataType = DbType.DateTime
CreatedOnColumn.MaxLength = 0
CreatedOnColumn.AutoIncrement = false
CreatedOnColumn.IsNullable = true
CreatedOnColumn.IsPrimaryKey = false
CreatedOnColumn.IsForeignKey = false
CreatedOnColumn.IsReadOnly = false

schemaTable.Columns.Add(CreatedOnColumn)

'/ Atributo CreatedBy 
Dim CreatedByColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
CreatedByColumn.ColumnName = "CreatedBy"
' The two audit name columns are the only text columns, AnsiString limited to 50 characters; the
' non-text columns use MaxLength 0.
CreatedByColumn.DataType = DbType.AnsiString
CreatedByColumn.MaxLength = 50
CreatedByColumn.AutoIncrement = false
CreatedByColumn.IsNullable = true
CreatedByColumn.IsPrimaryKey = false
CreatedByColumn.IsForeignKey = false
CreatedByColumn.IsReadOnly = false

schemaTable.Columns.Add(CreatedByColumn)

'/ Atributo ModifiedOn 
Dim ModifiedOnColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
ModifiedOnColumn.ColumnName = "ModifiedOn"
ModifiedOnColumn.DataType = DbType.DateTime
ModifiedOnColumn.MaxLength = 0
ModifiedOnColumn.AutoIncrement = false
ModifiedOnColumn.IsNullable = true
ModifiedOnColumn.IsPrimaryKey = false
ModifiedOnColumn.IsForeignKey = false
ModifiedOnColumn.IsReadOnly = false

schemaTable.Columns.Add(ModifiedOnColumn)

'/ Atributo ModifiedBy 
Dim ModifiedByColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
ModifiedByColumn.ColumnName = "ModifiedBy"
ModifiedByColumn.DataType = DbType.AnsiString
ModifiedByColumn.MaxLength = 50
ModifiedByColumn.AutoIncrement = false
ModifiedByColumn.IsNullable = true
ModifiedByColumn.IsPrimaryKey = false
ModifiedByColumn.IsForeignKey = false
ModifiedByColumn.IsReadOnly = false

schemaTable.Columns.Add(ModifiedByColumn)

            
            ' Publishing to BaseSchema is what flips IsSchemaInitialized on later calls; the
            ' provider registration below lets queries built by table name resolve these same
            ' column definitions.
            BaseSchema = schemaTable
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_ConfiguracoesSintesesCaderneta",schemaTable)
        End If
    End Sub
    
    ''' <summary>
    ''' Goes through the Schema property rather than BaseSchema, so the schema is built on demand if
    ''' this is the first use of the class.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
#End Region	
	
	#Region "Props"
	  
	''' <summary>
	''' XmlAttribute makes each column serialize as an attribute; the HasValue helpers are
	''' XmlIgnore, so serialized output carries only the value properties.
	''' </summary>
	<XmlAttribute("Pk_ConfiguracoesSintesesCaderneta")> _
	Public Property Pk_ConfiguracoesSintesesCaderneta As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_ConfiguracoesSintesesCaderneta)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_ConfiguracoesSintesesCaderneta, value)
		End Set
	End Property
	  
	<XmlAttribute("Fk_Turma")> _
	Public Property Fk_Turma As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Turma, value)
		End Set
	End Property
	  
	''' <summary>
	''' A null DataFinal1 reads back as 1900-01-01. Reading a null value and assigning it back
	''' therefore stores that date instead of null; use DataFinal1HasValue to keep or restore null.
	''' </summary>
	<XmlAttribute("DataFinal1")> _
	Public Property DataFinal1 As Date
		Get
			Dim result As Date
			Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.DataFinal1)
			If Not val.HasValue Then
				' Placeholder for a missing date; the HasValue setters write the same value, so a
				' caller cannot tell a stored 1900-01-01 from null through this property alone.
				result = New Date(1900, 1, 1)
			Else
				result = val.Value
			End If
			Return result
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.DataFinal1, value)
		End Set
	End Property
	
	''' <summary>
	''' Reports whether the underlying column holds a value, independent of the placeholder the
	''' DataFinal1 getter returns.
	''' </summary>
	<XmlIgnore()> _
	Public Property DataFinal1HasValue() As Boolean
	Get
		If Not GetColumnValue(Of Date?)(Columns.DataFinal1) Is Nothing Then
			Return True
		End If
		Return False
	End Get
	Set(ByVal value As Boolean)
		Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.DataFinal1)
		' Setting False clears the column to null; setting True fills it with the placeholder only
		' when it is currently null, and leaves an existing date untouched. Example: a stored
		' 2015-06-30 stays 2015-06-30 after assigning True.
		If Not value Then
			SetColumnValue(Columns.DataFinal1, Nothing)
		ElseIf value And (Not val.HasValue) Then
         SetColumnValue(Columns.DataFinal1, New Date(1900, 1, 1))
		End If
	End Set
	End Property
	  
	''' <summary>
	''' Same null handling as DataFinal1: null reads as 1900-01-01 and the HasValue companion
	''' controls the real null state.
	''' </summary>
	<XmlAttribute("DataIntercalar1")> _
	Public Property DataIntercalar1 As Date
		Get
			Dim result As Date
			Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.DataIntercalar1)
			If Not val.HasValue Then
				result = New Date(1900, 1, 1)
			Else
				result = val.Value
			End If
			Return result
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.DataIntercalar1, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DataIntercalar1HasValue() As Boolean
	Get
		If Not GetColumnValue(Of Date?)(Columns.DataIntercalar1) Is Nothing Then
			Return True
		End If
		Return False
	End Get
	Set(ByVal value As Boolean)
		Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.DataIntercalar1)
		If Not value Then
			SetColumnValue(Columns.DataIntercalar1, Nothing)
		ElseIf value And (Not val.HasValue) Then
         SetColumnValue(Columns.DataIntercalar1, New Date(1900, 1, 1))
		End If
	End Set
	End Property
	  
	''' <summary>
	''' Follows the DataFinal1 pattern for index 4; reads of null return the placeholder date.
	''' </summary>
	<XmlAttribute("DataFinal2")> _
	Public Property DataFinal2 As Date
		Get
			Dim result As Date
			Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.DataFinal2)
			If Not val.HasValue Then
				result = New Date(1900, 1, 1)
			Else
				result = val.Value
			End If
			Return result
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.DataFinal2, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DataFinal2HasValue() As Boolean
	Get
		If Not GetColumnValue(Of Date?)(Columns.DataFinal2) Is Nothing Then
			Return True
		End If
		Return False
	End Get
	Set(ByVal value As Boolean)
		Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.DataFinal2)
		If Not value Then
			SetColumnValue(Columns.DataFinal2, Nothing)
		ElseIf value And (Not val.HasValue) Then
         SetColumnValue(Columns.DataFinal2, New Date(1900, 1, 1))
		End If
	End Set
	End Property
	  
	<XmlAttribute("DataIntercalar2")> _
	Public Property DataIntercalar2 As Date
		Get
			Dim result As Date
			Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.DataIntercalar2)
			If Not val.HasValue Then
				result = New Date(1900, 1, 1)
			Else
				result = val.Value
			End If
			Return result
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.DataIntercalar2, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DataIntercalar2HasValue() As Boolean
	Get
		If Not GetColumnValue(Of Date?)(Columns.DataIntercalar2) Is Nothing Then
			Return True
		End If
		Return False
	End Get
	Set(ByVal value As Boolean)
		Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.DataIntercalar2)
		If Not value Then
			SetColumnValue(Columns.DataIntercalar2, Nothing)
		ElseIf value And (Not val.HasValue) Then
         SetColumnValue(Columns.DataIntercalar2, New Date(1900, 1, 1))
		End If
	End Set
	End Property
	  
	''' <summary>
	''' Follows the DataFinal1 pattern for index 6; reads of null return the placeholder date.
	''' </summary>
	<XmlAttribute("DataFinal3")> _
	Public Property DataFinal3 As Date
		Get
			Dim result As Date
			Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.DataFinal3)
			If Not val.HasValue Then
				result = New Date(1900, 1, 1)
			Else
				result = val.Value
			End If
			Return result
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.DataFinal3, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DataFinal3HasValue() As Boolean
	Get
		If Not GetColumnValue(Of Date?)(Columns.DataFinal3) Is Nothing Then
			Return True
		End If
		Return False
	End Get
	Set(ByVal value As Boolean)
		Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.DataFinal3)
		If Not value Then
			SetColumnValue(Columns.DataFinal3, Nothing)
		ElseIf value And (Not val.HasValue) Then
         SetColumnValue(Columns.DataFinal3, New Date(1900, 1, 1))
		End If
	End Set
	End Property
	  
	<XmlAttribute("DataIntercalar3")> _
	Public Property DataIntercalar3 As Date
		Get
			Dim result As Date
			Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.DataIntercalar3)
			If Not val.HasValue Then
				result = New Date(1900, 1, 1)
			Else
				result = val.Value
			End If
			Return result
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.DataIntercalar3, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DataIntercalar3HasValue() As Boolean
	Get
		If Not GetColumnValue(Of Date?)(Columns.DataIntercalar3) Is Nothing Then
			Return True
		End If
		Return False
	End Get
	Set(ByVal value As Boolean)
		Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.DataIntercalar3)
		If Not value Then
			SetColumnValue(Columns.DataIntercalar3, Nothing)
		ElseIf value And (Not val.HasValue) Then
         SetColumnValue(Columns.DataIntercalar3, New Date(1900, 1, 1))
		End If
	End Set
	End Property
	  
	''' <summary>
	''' Reads null as False; writing through this setter always stores a real True or False, never
	''' null.
	''' </summary>
	<XmlAttribute("SintesesesIntercalaresActivas")> _
	Public Property SintesesesIntercalaresActivas As Boolean
		Get
			Dim val As Nullable(Of Boolean) = GetColumnValue(Of Boolean?)(Columns.SintesesesIntercalaresActivas)
			If Not val.HasValue Then
				Return False
			Else
				Return val.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.SintesesesIntercalaresActivas, value)
		End Set
	End Property
	
	''' <summary>
	''' The HasValue setter on a boolean column fills null with False when set to True and clears to
	''' null when set to False, mirroring the date version.
	''' </summary>
	<XmlIgnore()> _
	Public Property SintesesesIntercalaresActivasHasValue() As Boolean
	Get
		If Not GetColumnValue(Of Boolean?)(Columns.SintesesesIntercalaresActivas) Is Nothing Then
			Return True
		End If
		Return False
	End Get
	Set(ByVal value As Boolean)
		Dim val As Nullable(Of Boolean) = GetColumnValue(Of Boolean?)(Columns.SintesesesIntercalaresActivas)
		If Not value Then
			SetColumnValue(Columns.SintesesesIntercalaresActivas, Nothing)
		ElseIf value And (Not val.HasValue) Then
         ' False is the placeholder here, so after assigning True to a null column both this flag
         ' and SintesesesIntercalaresActivas read False-valued data but HasValue reads True.
         SetColumnValue(Columns.SintesesesIntercalaresActivas, False)
		End If
	End Set
	End Property
	  
	''' <summary>
	''' Same pattern as SintesesesIntercalaresActivas for index 9; null reads as False.
	''' </summary>
	<XmlAttribute("SintesesesFinaisActivas")> _
	Public Property SintesesesFinaisActivas As Boolean
		Get
			Dim val As Nullable(Of Boolean) = GetColumnValue(Of Boolean?)(Columns.SintesesesFinaisActivas)
			If Not val.HasValue Then
				Return False
			Else
				Return val.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.SintesesesFinaisActivas, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property SintesesesFinaisActivasHasValue() As Boolean
	Get
		If Not GetColumnValue(Of Boolean?)(Columns.SintesesesFinaisActivas) Is Nothing Then
			Return True
		End If
		Return False
	End Get
	Set(ByVal value As Boolean)
		Dim val As Nullable(Of Boolean) = GetColumnValue(Of Boolean?)(Columns.SintesesesFinaisActivas)
		If Not value Then
			SetColumnValue(Columns.SintesesesFinaisActivas, Nothing)
		ElseIf value And (Not val.HasValue) Then
         SetColumnValue(Columns.SintesesesFinaisActivas, False)
		End If
	End Set
	End Property
	  
	''' <summary>
	''' Non-nullable column with a plain getter and setter, no placeholder and no HasValue
	''' companion.
	''' </summary>
	<XmlAttribute("AnoLectivo")> _
	Public Property AnoLectivo As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AnoLectivo, value)
		End Set
	End Property
	  
	''' <summary>
	''' Audit date; null reads as 1900-01-01 like the Data columns, with CreatedOnHasValue to
	''' distinguish null.
	''' </summary>
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn As Date
		Get
			Dim result As Date
			Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.CreatedOn)
			If Not val.HasValue Then
				result = New Date(1900, 1, 1)
			Else
				result = val.Value
			End If
			Return result
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
	Get
		If Not GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then
			Return True
		End If
		Return False
	End Get
	Set(ByVal value As Boolean)
		Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.CreatedOn)
		If Not value Then
			SetColumnValue(Columns.CreatedOn, Nothing)
		ElseIf value And (Not val.HasValue) Then
         SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
		End If
	End Set
	End Property
	  
	''' <summary>
	''' String columns pass null straight through, so no HasValue companion is needed for the two
	''' name columns.
	''' </summary>
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
	  
	''' <summary>
	''' Audit date at index 13 with the same placeholder handling as CreatedOn.
	''' </summary>
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn As Date
		Get
			Dim result As Date
			Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.ModifiedOn)
			If Not val.HasValue Then
				result = New Date(1900, 1, 1)
			Else
				result = val.Value
			End If
			Return result
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
	Get
		If Not GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing Then
			Return True
		End If
		Return False
	End Get
	Set(ByVal value As Boolean)
		Dim val As Nullable(Of Date) = GetColumnValue(Of Date?)(Columns.ModifiedOn)
		If Not value Then
			SetColumnValue(Columns.ModifiedOn, Nothing)
		ElseIf value And (Not val.HasValue) Then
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
	
#End Region
	
	
    ''' <summary>
    ''' Takes every column except the auto-increment key. Because the Date and Boolean parameters
    ''' are not nullable, this path always writes a concrete value into each nullable column; a
    ''' caller wanting null must pass the placeholder through an instance instead.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Turma As Integer, ByVal varDataFinal1 As Date, ByVal varDataIntercalar1 As Date, ByVal varDataFinal2 As Date, ByVal varDataIntercalar2 As Date, ByVal varDataFinal3 As Date, ByVal varDataIntercalar3 As Date, ByVal varSintesesesIntercalaresActivas As Boolean, ByVal varSintesesesFinaisActivas As Boolean, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        ' The parameterless constructor applies defaults and marks the record new, so Save below
        ' inserts a row.
        Dim item As New ConfiguracoesSintesesCadernetum()
        
        item.Fk_Turma = varFk_Turma
        item.DataFinal1 = varDataFinal1
        item.DataIntercalar1 = varDataIntercalar1
        item.DataFinal2 = varDataFinal2
        item.DataIntercalar2 = varDataIntercalar2
        item.DataFinal3 = varDataFinal3
        item.DataIntercalar3 = varDataIntercalar3
        item.SintesesesIntercalaresActivas = varSintesesesIntercalaresActivas
        item.SintesesesFinaisActivas = varSintesesesFinaisActivas
        item.AnoLectivo = varAnoLectivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Saves under the web request user's name when running inside an HTTP request, otherwise
        ' under the current thread principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Overwrites every column of the row whose key is given, including the audit fields, with the
    ''' supplied values; nothing is read from the database first.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ConfiguracoesSintesesCaderneta As Integer, ByVal varFk_Turma As Integer, ByVal varDataFinal1 As Date, ByVal varDataIntercalar1 As Date, ByVal varDataFinal2 As Date, ByVal varDataIntercalar2 As Date, ByVal varDataFinal3 As Date, ByVal varDataIntercalar3 As Date, ByVal varSintesesesIntercalaresActivas As Boolean, ByVal varSintesesesFinaisActivas As Boolean, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        ' A fresh instance, not loaded, so the values set below are the full picture of the row to
        ' write.
        Dim item As New ConfiguracoesSintesesCadernetum()
        
        item.Pk_ConfiguracoesSintesesCaderneta = varPk_ConfiguracoesSintesesCaderneta
        item.Fk_Turma = varFk_Turma
        item.DataFinal1 = varDataFinal1
        item.DataIntercalar1 = varDataIntercalar1
        item.DataFinal2 = varDataFinal2
        item.DataIntercalar2 = varDataIntercalar2
        item.DataFinal3 = varDataFinal3
        item.DataIntercalar3 = varDataIntercalar3
        item.SintesesesIntercalaresActivas = varSintesesesIntercalaresActivas
        item.SintesesesFinaisActivas = varSintesesesFinaisActivas
        item.AnoLectivo = varAnoLectivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Clearing IsNew after the parameterless constructor's MarkNew makes Save issue an update
        ' keyed on the assigned primary key rather than an insert.
        item.IsNew = False
        ' Same user-name choice as Insert: the HTTP request user when present, otherwise the
        ' thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
	
	#Region "Typed Columns"
	
	''' <summary>
	''' Each typed column property returns a column by position, matching the Add order in
	''' GetTableSchema: index 0 is the key and index 14 is ModifiedBy.
	''' </summary>
	Public Shared ReadOnly Property Pk_ConfiguracoesSintesesCadernetaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	
	''' <summary>
	''' Index 2 corresponds to the third column added, DataFinal1.
	''' </summary>
	Public Shared ReadOnly Property DataFinal1Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property DataIntercalar1Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property DataFinal2Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property DataIntercalar2Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property DataFinal3Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property DataIntercalar3Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	
	
	''' <summary>
	''' Index 8 is the first boolean column; the two boolean columns sit between the six dates and
	''' AnoLectivo.
	''' </summary>
	Public Shared ReadOnly Property SintesesesIntercalaresActivasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property SintesesesFinaisActivasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	
	
	''' <summary>
	''' Indices 11 to 14 are the four audit columns in the order CreatedOn, CreatedBy, ModifiedOn,
	''' ModifiedBy.
	''' </summary>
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
			Return Schema.Columns(13)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(14)
		End Get
	End Property
	
	#End Region	
	
	#Region "Columns Struct"
	''' <summary>
	''' Column names used by the property getters and setters and by LoadByParam callers; each
	''' string must equal the ColumnName given in GetTableSchema or the lookup will not find the
	''' column.
	''' </summary>
	Public Structure Columns
		 ''' <summary>
		 ''' A Visual Basic structure must declare at least one instance member, so this field
		 ''' exists only to satisfy that rule; the useful members are shared.
		 ''' </summary>
		 Dim x As Integer
		 ''' <summary>
		 ''' Shared and not ReadOnly, so these names can be reassigned at run time; changing one
		 ''' would break every property that uses it.
		 ''' </summary>
		 Public Shared Pk_ConfiguracoesSintesesCaderneta As String = "PK_ConfiguracoesSintesesCaderneta"
		 ''' <summary>
		 ''' The database name is upper-case FK_Turma while the property is Fk_Turma; the lookup
		 ''' uses this string, not the property name.
		 ''' </summary>
		 Public Shared Fk_Turma As String = "FK_Turma"
		 Public Shared DataFinal1 As String = "DataFinal1"
		 Public Shared DataIntercalar1 As String = "DataIntercalar1"
		 Public Shared DataFinal2 As String = "DataFinal2"
		 Public Shared DataIntercalar2 As String = "DataIntercalar2"
		 Public Shared DataFinal3 As String = "DataFinal3"
		 Public Shared DataIntercalar3 As String = "DataIntercalar3"
		 Public Shared SintesesesIntercalaresActivas As String = "SintesesesIntercalaresActivas"
		 Public Shared SintesesesFinaisActivas As String = "SintesesesFinaisActivas"
		 Public Shared AnoLectivo As String = "AnoLectivo"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
	End Structure
	
#End Region

End Class
End Namespace
