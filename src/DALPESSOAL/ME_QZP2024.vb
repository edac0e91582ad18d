' Maps the ME_QZP2024 table of the SubSonicProviderGalmelioPessoal provider to a SubSonic active
' record, and adds a list type for loading many records. The record builds its table schema only
' once, on first construction or first Schema access, and registers it with the provider. Every
' column is then read and written by name through the Columns string constants. Nullable columns
' are exposed as plain values that fall back to a fixed default, each paired with a HasValue flag.
' The shared Insert and Update build a fresh record and save it under the current user's name, and
' the list adds an in-memory equality filter.
Option Strict On
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.DataService
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
''' Strongly-typed collection for the Me_QZP2024 class.
''' </summary>
<Serializable()> _
Public Class Me_QZP2024Collection
	Inherits ActiveList(Of Me_QZP2024, Me_QZP2024Collection)

	Public Sub New()
	End Sub

	''' <summary>
	''' Filters an existing collection based on the set criteria. This is an in-memory filter
	''' </summary>
	''' <returns>Me_QZP2024Collection</returns>
	Public Function Filter() As Me_QZP2024Collection
		' Walks from the last index down so that removing an item never shifts the positions still
		' to be visited.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As Me_QZP2024 = Me(i)
			' An item is dropped as soon as any one clause fails, so clauses combine as AND; an
			' empty where list leaves the collection untouched.
			For Each whereClause As [Where] In Me.wheres
				Dim shouldRemove As Boolean = False
				' The lookup ignores case, so a clause naming the database column "PK_QZPNovo"
				' still finds the Pk_QZPNovo property.
				Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If prop.CanRead Then
					Dim compareToValue As Object = prop.GetValue(item, Nothing)
					' Only Equals clauses can remove an item; clauses with any other comparison
					' leave it in place.
					Select Case whereClause.Comparison
						Case SubSonic.Comparison.Equals
							' The value is compared after the property getter has run, so a null
							' CodQZPNovo reads as 0 and a clause "CodQZPNovo = 0" keeps it; boxed
							' values of different types, such as Int32 5 and Int64 5, are not
							' equal.
							If Not Object.Equals(compareToValue, whereClause.ParameterValue) Then
								shouldRemove = True
							End If
					End Select
				End If
				If shouldRemove Then
					Me.Remove(item)
					' Stops checking this item once it is removed, so it is not removed twice when
					' several clauses fail.
					Exit For
				End If
			Next
		Next
		' Returns the same instance, pruned in place, not a copy.
		Return Me
	End Function

End Class
    ''' <summary>
''' An ActiveRecord class wrapping the ME_QZP2024 table.
''' </summary>
<Serializable()> _
Public Class Me_QZP2024
    Inherits ActiveRecord(Of Me_QZP2024)
	#Region ".ctors and Default Settings"
	
	''' <summary>
	''' Applies the in-code defaults before MarkNew, so a later Save inserts a row instead of
	''' updating one.
	''' </summary>
	Public Sub New()
		Me.SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub
	
	''' <summary>
	''' Skips SetDefaults; with True it takes defaults from the database via ForceDefaults, and with
	''' False the columns start unset.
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
	''' Loads the row whose primary key PK_QZPNovo matches keyID, after defaults are applied.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		Me.SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub
	
	''' <summary>
	''' Loads by an arbitrary column; columnName should be one of the Columns constants.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		Me.SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub
	
	#End Region
	
	#Region "Schema and Query Accessor"
	''' <summary>
	''' Every constructor calls this first so the shared schema exists before any column value is
	''' touched.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub

	''' <summary>
	''' Lazily builds the schema, so shared members such as CreateQuery and the typed column
	''' properties work even before any instance exists.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
			If BaseSchema Is Nothing Then
				SetSQLProps()
			End If
			Return BaseSchema
		End Get
	End Property
	
	Private Shared Sub GetTableSchema()
		' Guards the build so the table and its provider registration happen only once per
		' application domain.
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("ME_QZP2024", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			
			' PK_QZPNovo is the only key and is auto-incremented, so Insert leaves it unset and
			' the database assigns it.
			Dim colvarPkQZPNovo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarPkQZPNovo.ColumnName = "PK_QZPNovo"
			colvarPkQZPNovo.DataType = DbType.Int32
			colvarPkQZPNovo.MaxLength = 0
			colvarPkQZPNovo.AutoIncrement = True
			colvarPkQZPNovo.IsNullable = False
			colvarPkQZPNovo.IsPrimaryKey = True
			colvarPkQZPNovo.IsForeignKey = False
			colvarPkQZPNovo.IsReadOnly = False
			schema.Columns.Add(colvarPkQZPNovo)
			
			Dim colvarCodQZPNovo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCodQZPNovo.ColumnName = "CodQZPNovo"
			colvarCodQZPNovo.DataType = DbType.Int32
			colvarCodQZPNovo.MaxLength = 0
			colvarCodQZPNovo.AutoIncrement = False
			colvarCodQZPNovo.IsNullable = True
			colvarCodQZPNovo.IsPrimaryKey = False
			colvarCodQZPNovo.IsForeignKey = False
			colvarCodQZPNovo.IsReadOnly = False
			schema.Columns.Add(colvarCodQZPNovo)
			
			' AnsiString columns map to non-Unicode text; MaxLength gives the declared size (50
			' here, 255 for DesignacaoNova, 250 for the user-name columns).
			Dim colvarQZPNovo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarQZPNovo.ColumnName = "QZPNovo"
			colvarQZPNovo.DataType = DbType.AnsiString
			colvarQZPNovo.MaxLength = 50
			colvarQZPNovo.AutoIncrement = False
			colvarQZPNovo.IsNullable = True
			colvarQZPNovo.IsPrimaryKey = False
			colvarQZPNovo.IsForeignKey = False
			colvarQZPNovo.IsReadOnly = False
			schema.Columns.Add(colvarQZPNovo)
			
			Dim colvarDesignacaoNova As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDesignacaoNova.ColumnName = "DesignacaoNova"
			colvarDesignacaoNova.DataType = DbType.AnsiString
			colvarDesignacaoNova.MaxLength = 255
			colvarDesignacaoNova.AutoIncrement = False
			colvarDesignacaoNova.IsNullable = True
			colvarDesignacaoNova.IsPrimaryKey = False
			colvarDesignacaoNova.IsForeignKey = False
			colvarDesignacaoNova.IsReadOnly = False
			schema.Columns.Add(colvarDesignacaoNova)
			
			Dim colvarQZPExtinto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarQZPExtinto.ColumnName = "QZPExtinto"
			colvarQZPExtinto.DataType = DbType.AnsiString
			colvarQZPExtinto.MaxLength = 50
			colvarQZPExtinto.AutoIncrement = False
			colvarQZPExtinto.IsNullable = True
			colvarQZPExtinto.IsPrimaryKey = False
			colvarQZPExtinto.IsForeignKey = False
			colvarQZPExtinto.IsReadOnly = False
			schema.Columns.Add(colvarQZPExtinto)
			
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
			colvarCreatedBy.MaxLength = 250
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
			colvarModifiedBy.MaxLength = 250
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False
			schema.Columns.Add(colvarModifiedBy)
			
			Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDeletedOn.ColumnName = "DeletedOn"
			colvarDeletedOn.DataType = DbType.DateTime
			colvarDeletedOn.MaxLength = 0
			colvarDeletedOn.AutoIncrement = False
			colvarDeletedOn.IsNullable = True
			colvarDeletedOn.IsPrimaryKey = False
			colvarDeletedOn.IsForeignKey = False
			colvarDeletedOn.IsReadOnly = False
			schema.Columns.Add(colvarDeletedOn)
			
			Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDeletedBy.ColumnName = "DeletedBy"
			colvarDeletedBy.DataType = DbType.AnsiString
			colvarDeletedBy.MaxLength = 250
			colvarDeletedBy.AutoIncrement = False
			colvarDeletedBy.IsNullable = True
			colvarDeletedBy.IsPrimaryKey = False
			colvarDeletedBy.IsForeignKey = False
			colvarDeletedBy.IsReadOnly = False
			schema.Columns.Add(colvarDeletedBy)
			
			' Setting BaseSchema here is what later makes the Schema property skip rebuilding.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ME_QZP2024",schema)
		End If
	End Sub
	
	''' <summary>
	''' Builds a query bound to this table's schema, triggering the schema build if needed.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	
	#End Region
	
	#Region "Props"
	
	<XmlAttribute("Pk_QZPNovo")> _
	Public Property Pk_QZPNovo() As Integer
		Get
			' The key is read as a plain Integer because the column is declared non-nullable.
			Return GetColumnValue(Of Integer)(Columns.Pk_QZPNovo)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_QZPNovo, value)
		End Set
	End Property
	
	<XmlAttribute("CodQZPNovo")> _
	Public Property CodQZPNovo() As Integer
		Get
			' A database null reads as 0, so 0 cannot be told apart from null here; check
			' CodQZPNovoHasValue for that.
			Dim varCodQZPNovo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodQZPNovo)
			If varCodQZPNovo.HasValue Then
				Return varCodQZPNovo.Value
			Else
				Return 0
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.CodQZPNovo, value)
		End Set
	End Property
	
	''' <summary>
	''' Kept out of XML so only the real column values are serialized.
	''' </summary>
	<XmlIgnore()> _
	Public Property [CodQZPNovoHasValue]() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.CodQZPNovo) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
			Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodQZPNovo)
			' Assigning False writes a database null to the column.
			If (Not value) Then
				SetColumnValue(Columns.CodQZPNovo, Nothing)
			Else
				' Assigning True only fills in 0 when the column is null; an existing value is
				' kept as it is.
				If (value And (Not currentValue.HasValue)) Then
					SetColumnValue(Columns.CodQZPNovo, 0)
				End If
			End If
		End Set
	End Property
	
	<XmlAttribute("QZPNovo")> _
	Public Property QZPNovo() As String
		Get
			Return GetColumnValue(Of String)(Columns.QZPNovo)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.QZPNovo, value)
		End Set
	End Property
	
	<XmlAttribute("DesignacaoNova")> _
	Public Property DesignacaoNova() As String
		Get
			Return GetColumnValue(Of String)(Columns.DesignacaoNova)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.DesignacaoNova, value)
		End Set
	End Property
	
	<XmlAttribute("QZPExtinto")> _
	Public Property QZPExtinto() As String
		Get
			Return GetColumnValue(Of String)(Columns.QZPExtinto)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.QZPExtinto, value)
		End Set
	End Property
	
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
			Dim varCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If varCreatedOn.HasValue Then
				Return varCreatedOn.Value
			Else
				' A null CreatedOn reads as 1 January 1900; the same fallback applies to
				' ModifiedOn and DeletedOn.
				Return New DateTime(1900, 1, 1)
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property [CreatedOnHasValue]() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
			Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If (Not value) Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			Else
				' Setting CreatedOnHasValue to True on a null column stores 1 January 1900, the
				' same date the getter falls back to.
				If (value And (Not currentValue.HasValue)) Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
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
	Public Property ModifiedOn() As DateTime
		Get
			Dim varModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If varModifiedOn.HasValue Then
				Return varModifiedOn.Value
			Else
				Return New DateTime(1900, 1, 1)
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property [ModifiedOnHasValue]() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
			' Same pattern as CreatedOnHasValue: False writes null, True fills 1 January 1900 only
			' when the column is empty.
			Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If (Not value) Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			Else
				If (value And (Not currentValue.HasValue)) Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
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
	
	<XmlAttribute("DeletedOn")> _
	Public Property DeletedOn() As DateTime
		Get
			Dim varDeletedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
			If varDeletedOn.HasValue Then
				Return varDeletedOn.Value
			Else
				Return New DateTime(1900, 1, 1)
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.DeletedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property [DeletedOnHasValue]() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
			' False clears DeletedOn to null; True leaves an existing date as it is.
			Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
			If (Not value) Then
				SetColumnValue(Columns.DeletedOn, Nothing)
			Else
				If (value And (Not currentValue.HasValue)) Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End If
		End Set
	End Property
	
	<XmlAttribute("DeletedBy")> _
	Public Property DeletedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.DeletedBy, value)
		End Set
	End Property
	
	#End Region
	
	#Region "ObjectDataSource support"
	
	''' <summary>
	''' Inserts a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Insert(ByVal varCodQZPNovo As Integer, ByVal varQZPNovo As String, ByVal varDesignacaoNova As String, ByVal varQZPExtinto As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
		' The parameterless constructor marks the record new, so Save below issues an insert.
		Dim item As Me_QZP2024 = New Me_QZP2024()
		item.CodQZPNovo = varCodQZPNovo
		item.QZPNovo = varQZPNovo
		item.DesignacaoNova = varDesignacaoNova
		item.QZPExtinto = varQZPExtinto
		' The date parameters are plain DateTime values, so this path always writes a date and
		' never a null to these columns.
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.DeletedOn = varDeletedOn
		item.DeletedBy = varDeletedBy
		' Inside a web request the audit name comes from the HTTP user, otherwise from the
		' thread's principal.
		If Not System.Web.HttpContext.Current Is Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Update(ByVal varPk_QZPNovo As Integer, ByVal varCodQZPNovo As Integer, ByVal varQZPNovo As String, ByVal varDesignacaoNova As String, ByVal varQZPExtinto As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
		' Builds the row from the parameters instead of loading it, so every column, including the
		' audit fields, is overwritten with what is passed.
		Dim item As Me_QZP2024 = New Me_QZP2024()
		item.Pk_QZPNovo = varPk_QZPNovo
		item.CodQZPNovo = varCodQZPNovo
		item.QZPNovo = varQZPNovo
		item.DesignacaoNova = varDesignacaoNova
		item.QZPExtinto = varQZPExtinto
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.DeletedOn = varDeletedOn
		item.DeletedBy = varDeletedBy
		' Clearing IsNew makes Save issue an update keyed on Pk_QZPNovo instead of an insert.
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
	''' The typed column properties index Schema.Columns by position, so they depend on the Add
	''' order in GetTableSchema; reordering those calls shifts every index below.
	''' </summary>
	Public Shared ReadOnly Property Pk_QZPNovoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property CodQZPNovoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property QZPNovoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property DesignacaoNovaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property QZPExtintoColumn() As TableSchema.TableColumn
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
	
	Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
		Get
			' Index 10 is DeletedBy, the eleventh and last column added to the schema.
			Return Schema.Columns(10)
		End Get
	End Property
	
	#End Region
	
	#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names used by every getter and setter; they must match the names
	''' given in GetTableSchema.
	''' </summary>
	Public Structure Columns
		Dim x As Integer
		''' <summary>
		''' Note the database spelling "PK_QZPNovo" differs in case from the property Pk_QZPNovo.
		''' </summary>
		Public Shared Pk_QZPNovo As String = "PK_QZPNovo"
		Public Shared CodQZPNovo As String = "CodQZPNovo"
		Public Shared QZPNovo As String = "QZPNovo"
		Public Shared DesignacaoNova As String = "DesignacaoNova"
		Public Shared QZPExtinto As String = "QZPExtinto"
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
