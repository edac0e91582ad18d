' Maps rows of the E_AnaliseFinanceira table to objects through the ActiveRecord base, with one
' typed property per column. The table schema is built once into shared state and registered with
' the named data provider. Every constructor, CreateQuery and the typed column accessors reuse
' that schema, and the accessors read its columns by position. Nullable integer and date columns
' appear as non-nullable values paired with a HasValue flag. The shared Insert and Update helpers
' fill a fresh instance from their arguments and save it under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization


Namespace LorroTix.DALSASE

''' <summary>
''' This is an ActiveRecord class which wraps the E_AnaliseFinanceira table.
''' </summary>
<Serializable()> _
Public Class AnaliseFinanceira
    Inherits ActiveRecord(Of AnaliseFinanceira)
    
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates an unsaved record with the class's own defaults applied; MarkNew makes a later Save
    ''' insert a row rather than update one.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is True, the starting values come from ForceDefaults instead of
    ''' SetDefaults; when it is False, no defaults are applied, so every column starts unset.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps()
      If useDatabaseDefaults then
        ForceDefaults()
      End If
      MarkNew()
    End Sub
    
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads the existing row whose primary key equals keyID; SetSQLProps runs first so the schema
    ''' exists before the load.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads a row by a single column value; columnName must be a database column name, such as
    ''' those held in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName,columnValue)
    End Sub
    
#End Region

#Region "Schema and Query Accessor"

	''' <summary>
	''' Every constructor calls this first; the schema is only built on the first call.
	''' </summary>
	Protected Shared Sub SetSQLProps()
	  GetTableSchema()
	End Sub
	
    ''' <summary>
    ''' Builds the schema lazily, so shared members such as CreateQuery and the typed column
    ''' properties work before any instance exists.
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
	''' The IsSchemaInitialized guard makes the build happen once. The order in which columns are
	''' added fixes their positions, and the typed column properties read Schema.Columns(0) to (7),
	''' so reordering or inserting a column here changes what they return.
	''' </summary>
	Private Shared Sub GetTableSchema()
	    If(Not IsSchemaInitialized)Then
	        'Schema declaration
	        Dim tableSchema As TableSchema.Table = New TableSchema.Table("E_AnaliseFinanceira", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
	        Dim columnCtrl as TableSchema.TableColumn 
	        tableSchema.Columns = New TableSchema.TableColumnCollection()
	        tableSchema.SchemaName = "dbo"
	        'column
			columnCtrl = New TableSchema.TableColumn(tableSchema)
			columnCtrl.ColumnName = "PK_AnaliseFinanceira"
			columnCtrl.DataType = DbType.Int32
			columnCtrl.MaxLength = 0
			' The database generates the key on insert, which is why Insert never sets
			' Pk_AnaliseFinanceira.
			columnCtrl.AutoIncrement = true
			columnCtrl.IsNullable = false
			columnCtrl.IsPrimaryKey = true
			columnCtrl.IsForeignKey = false
			columnCtrl.IsReadOnly = false
			
			tableSchema.Columns.Add(columnCtrl)
				
			'column
			columnCtrl = New TableSchema.TableColumn(tableSchema)
			columnCtrl.ColumnName = "FK_Escola"
			columnCtrl.DataType = DbType.Int32
			columnCtrl.MaxLength = 0
			columnCtrl.AutoIncrement = false
			columnCtrl.IsNullable = true
			columnCtrl.IsPrimaryKey = false
			columnCtrl.IsForeignKey = false
			columnCtrl.IsReadOnly = false
			
			tableSchema.Columns.Add(columnCtrl)
				
			'column
			columnCtrl = New TableSchema.TableColumn(tableSchema)
			columnCtrl.ColumnName = "Mes"
			columnCtrl.DataType = DbType.Int32
			columnCtrl.MaxLength = 0
			columnCtrl.AutoIncrement = false
			columnCtrl.IsNullable = true
			columnCtrl.IsPrimaryKey = false
			columnCtrl.IsForeignKey = false
			columnCtrl.IsReadOnly = false
			
			tableSchema.Columns.Add(columnCtrl)
				
			'column
			columnCtrl = New TableSchema.TableColumn(tableSchema)
			columnCtrl.ColumnName = "AnoEconomico"
			columnCtrl.DataType = DbType.Int32
			columnCtrl.MaxLength = 0
			columnCtrl.AutoIncrement = false
			columnCtrl.IsNullable = true
			columnCtrl.IsPrimaryKey = false
			columnCtrl.IsForeignKey = false
			columnCtrl.IsReadOnly = false
			
			tableSchema.Columns.Add(columnCtrl)
				
			'column
			columnCtrl = New TableSchema.TableColumn(tableSchema)
			columnCtrl.ColumnName = "CreatedOn"
			columnCtrl.DataType = DbType.DateTime
			columnCtrl.MaxLength = 0
			columnCtrl.AutoIncrement = false
			columnCtrl.IsNullable = true
			columnCtrl.IsPrimaryKey = false
			columnCtrl.IsForeignKey = false
			columnCtrl.IsReadOnly = false
			
			tableSchema.Columns.Add(columnCtrl)
				
			'column
			columnCtrl = New TableSchema.TableColumn(tableSchema)
			columnCtrl.ColumnName = "CreatedBy"
			' AnsiString with MaxLength 50 describes a non-Unicode text column holding at most 50
			' characters.
			columnCtrl.DataType = DbType.AnsiString
			columnCtrl.MaxLength = 50
			columnCtrl.AutoIncrement = false
			columnCtrl.IsNullable = true
			columnCtrl.IsPrimaryKey = false
			columnCtrl.IsForeignKey = false
			columnCtrl.IsReadOnly = false
			
			tableSchema.Columns.Add(columnCtrl)
				
			'column
			columnCtrl = New TableSchema.TableColumn(tableSchema)
			columnCtrl.ColumnName = "ModifiedOn"
			columnCtrl.DataType = DbType.DateTime
			columnCtrl.MaxLength = 0
			columnCtrl.AutoIncrement = false
			columnCtrl.IsNullable = true
			columnCtrl.IsPrimaryKey = false
			columnCtrl.IsForeignKey = false
			columnCtrl.IsReadOnly = false
			
			tableSchema.Columns.Add(columnCtrl)
				
			'column
			columnCtrl = New TableSchema.TableColumn(tableSchema)
			columnCtrl.ColumnName = "ModifiedBy"
			columnCtrl.DataType = DbType.AnsiString
			columnCtrl.MaxLength = 50
			columnCtrl.AutoIncrement = false
			columnCtrl.IsNullable = true
			columnCtrl.IsPrimaryKey = false
			columnCtrl.IsForeignKey = false
			columnCtrl.IsReadOnly = false
			
			tableSchema.Columns.Add(columnCtrl)
				
			' Storing the schema in the shared base field makes later calls skip the build, and
			' registering it with the provider under the table name lets queries built later find
			' it by name.
			BaseSchema = tableSchema
			'add this schema to the provider.
			'so we can query it later
			DataService.Providers("SubSonicProviderGallerex").AddSchema("E_AnaliseFinanceira",tableSchema)
        End If
    End Sub
    
    ''' <summary>
    ''' Goes through Schema, so the schema is built first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
#End Region

#Region "Props"
  
    <XmlAttribute("Pk_AnaliseFinanceira")> _
    Public Property Pk_AnaliseFinanceira As Integer
		Get
			' The key column is declared non-nullable, so it is read as a plain Integer.
			Return GetColumnValue(Of Integer)(Columns.Pk_AnaliseFinanceira)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_AnaliseFinanceira, value)
		End Set
	End Property
	
	  
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola As Integer
		Get
			' A NULL column reads as 0, so a caller can only tell NULL from a stored 0 through
			' Fk_EscolaHasValue.
			Dim val as Integer? = GetColumnValue(of Integer?)(Columns.Fk_Escola)
			If Not val.HasValue Then Return 0 Else Return val.Value
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Escola, value)
		End Set
	End Property
  
	''' <summary>
	''' The getter is True when the column is non-NULL. Setting False writes NULL. Setting True
	''' writes 0 only when the column is currently NULL and otherwise keeps the stored value, so a
	''' stored 7 stays 7. XmlIgnore leaves the flag out of XML, so a NULL is serialized as 0.
	''' </summary>
	<XmlIgnore()> _
    Public Property Fk_EscolaHasValue As boolean
		Get
			Dim val as Integer? = GetColumnValue(of Integer?)(Columns.Fk_Escola)
			If (val Is Nothing) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal value As boolean)
			Dim val as Integer? = GetColumnValue(of Integer?)(Columns.Fk_Escola)
			If value = False Then
			    SetColumnValue(Columns.Fk_Escola, Nothing)
			Elseif value = True and val Is Nothing Then
 					SetColumnValue(Columns.Fk_Escola, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("Mes")> _
    Public Property Mes As Integer
		Get
			' Follows the same NULL-to-0 rule as Fk_Escola; MesHasValue tells NULL apart from a
			' stored 0.
			Dim val as Integer? = GetColumnValue(of Integer?)(Columns.Mes)
			If Not val.HasValue Then Return 0 Else Return val.Value
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Mes, value)
		End Set
	End Property
  
	''' <summary>
	''' Follows the same flag rules as Fk_EscolaHasValue: False writes NULL, and True turns a NULL
	''' into 0 while keeping any existing value.
	''' </summary>
	<XmlIgnore()> _
    Public Property MesHasValue As boolean
		Get
			Dim val as Integer? = GetColumnValue(of Integer?)(Columns.Mes)
			If (val Is Nothing) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal value As boolean)
			Dim val as Integer? = GetColumnValue(of Integer?)(Columns.Mes)
			If value = False Then
			    SetColumnValue(Columns.Mes, Nothing)
			Elseif value = True and val Is Nothing Then
 					SetColumnValue(Columns.Mes, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("AnoEconomico")> _
    Public Property AnoEconomico As Integer
		Get
			' NULL reads as 0; check AnoEconomicoHasValue to tell it apart from a stored 0.
			Dim val as Integer? = GetColumnValue(of Integer?)(Columns.AnoEconomico)
			If Not val.HasValue Then Return 0 Else Return val.Value
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AnoEconomico, value)
		End Set
	End Property
  
	''' <summary>
	''' False writes NULL, and True writes 0 only if the column is NULL.
	''' </summary>
	<XmlIgnore()> _
    Public Property AnoEconomicoHasValue As boolean
		Get
			Dim val as Integer? = GetColumnValue(of Integer?)(Columns.AnoEconomico)
			If (val Is Nothing) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal value As boolean)
			Dim val as Integer? = GetColumnValue(of Integer?)(Columns.AnoEconomico)
			If value = False Then
			    SetColumnValue(Columns.AnoEconomico, Nothing)
			Elseif value = True and val Is Nothing Then
 					SetColumnValue(Columns.AnoEconomico, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
		Get
			' A NULL date reads as a fixed placeholder DateTime rather than DateTime.MinValue, so
			' a test for "no date" must compare against that same constructed value or use
			' CreatedOnHasValue.
			Dim val as DateTime? = GetColumnValue(of DateTime?)(Columns.CreatedOn)
			If (val Is Nothing ) Then
				Return new DateTime(1900, 1, 1)
			Else
				Return val.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
  
	''' <summary>
	''' Setting True on a NULL column writes the same placeholder the getter returns, so the visible
	''' value does not change; setting False writes NULL.
	''' </summary>
	<XmlIgnore()> _
    Public Property CreatedOnHasValue As boolean
		Get
			Dim val as DateTime? = GetColumnValue(of DateTime?)(Columns.CreatedOn)
			If (val Is Nothing) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal value As boolean)
			Dim val as DateTime? = GetColumnValue(of DateTime?)(Columns.CreatedOn)
			If value = False Then
			    SetColumnValue(Columns.CreatedOn, Nothing)
			Elseif value = True and val Is Nothing Then
 					SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	  
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
		Get
			' Unlike the numeric columns, a NULL reaches the caller as Nothing; the schema limits
			' the column to 50 characters.
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
	  
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
		Get
			' Uses the same placeholder rule as CreatedOn when the column is NULL.
			Dim val as DateTime? = GetColumnValue(of DateTime?)(Columns.ModifiedOn)
			If (val Is Nothing ) Then
				Return new DateTime(1900, 1, 1)
			Else
				Return val.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
  
	''' <summary>
	''' Follows the same rules as CreatedOnHasValue, writing the placeholder date only over a NULL.
	''' </summary>
	<XmlIgnore()> _
    Public Property ModifiedOnHasValue As boolean
		Get
			Dim val as DateTime? = GetColumnValue(of DateTime?)(Columns.ModifiedOn)
			If (val Is Nothing) Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal value As boolean)
			Dim val as DateTime? = GetColumnValue(of DateTime?)(Columns.ModifiedOn)
			If value = False Then
			    SetColumnValue(Columns.ModifiedOn, Nothing)
			Elseif value = True and val Is Nothing Then
 					SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	  
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
		Get
			' Returns Nothing for NULL, like CreatedBy.
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property
	
#End Region

#Region "ObjectDataSource support"

	''' <summary>
	''' Inserts a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varMes As Integer, ByVal varAnoEconomico As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		' The parameterless constructor applies defaults and marks the record new, so Save inserts
		' a row and the database assigns the key.
		Dim item As AnaliseFinanceira = New AnaliseFinanceira()
		' The arguments are plain Integer and DateTime values, so these columns are always written
		' with a value and never NULL; setting NULL needs an instance and its HasValue properties.
		item.Fk_Escola = varFk_Escola
		item.Mes = varMes
		item.AnoEconomico = varAnoEconomico
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		' The user name passed to Save comes from the web request's user when a request is active,
		' and from the thread principal otherwise.
		If Not System.Web.HttpContext.Current Is Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

	''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Update(ByVal varPk_AnaliseFinanceira As Integer, ByVal varFk_Escola As Integer, ByVal varMes As Integer, ByVal varAnoEconomico As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		' The record is built from the arguments rather than loaded, so every column is
		' overwritten with the given values, including the creation fields.
		Dim item As AnaliseFinanceira = New AnaliseFinanceira()
		item.Pk_AnaliseFinanceira = varPk_AnaliseFinanceira
		item.Fk_Escola = varFk_Escola
		item.Mes = varMes
		item.AnoEconomico = varAnoEconomico
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		' Clearing IsNew after the constructor's MarkNew makes Save update the row identified by
		' varPk_AnaliseFinanceira instead of inserting a new one.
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
	''' Depends on the column order set in GetTableSchema; index 0 is the primary key.
	''' </summary>
	Public Shared ReadOnly Property Pk_AnaliseFinanceiraColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property

	Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property

	Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property

	Public Shared ReadOnly Property AnoEconomicoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property

	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property

	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property

	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property

	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property

#End Region

#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names used with GetColumnValue and SetColumnValue. Each value must
	''' match a ColumnName in GetTableSchema, including the PK and FK capitals that differ from the
	''' property names.
	''' </summary>
	Public Structure Columns
	
		Dim x As Integer
		
		
		 Shared Pk_AnaliseFinanceira As String = "PK_AnaliseFinanceira"
	
		 Shared Fk_Escola As String = "FK_Escola"
	
		 Shared Mes As String = "Mes"
	
		 Shared AnoEconomico As String = "AnoEconomico"
	
		 Shared CreatedOn As String = "CreatedOn"
	
		 Shared CreatedBy As String = "CreatedBy"
	
		 Shared ModifiedOn As String = "ModifiedOn"
	
		 Shared ModifiedBy As String = "ModifiedBy"
	
    End Structure
	
#End Region
End Class
End Namespace
