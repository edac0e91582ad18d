' Maps the D_EscalaoAseExtra table of the SubSonicProviderIdentificacao provider to a SubSonic
' active record, plus a list type that can be filtered in memory. The table schema is built once,
' lazily, either by the first constructor call or by the first read of Schema. It is then
' registered with the provider so queries can find it, and the typed column accessors depend on
' the order in which columns are added there. Properties read and write the base record's column
' values by the names held in Columns. A NULL date reads as 1 January 1900 and a NULL Ativo reads
' as False, and each has a HasValue companion to tell the two apart. Shared Insert and Update
' build a record from plain values and save it under the current user name.
Imports SubSonic
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Reflection
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
''' <summary>
''' Strongly-typed collection for the EscalaoAseExtra class.
''' </summary>
<Serializable()> _
Public Class EscalaoAseExtraCollection
    Inherits ActiveList(Of EscalaoAseExtra, EscalaoAseExtraCollection)
	Public Sub New()
	End Sub

	''' <summary>
	''' Narrows the loaded list in place by the Wheres it was built with, and returns the same
	''' instance rather than a copy. Only Equals comparisons can drop an item; every other
	''' comparison type leaves it in the list.
	''' </summary>
	Public Function Filter() As EscalaoAseExtraCollection
		' Walks from the end so that removing item i does not shift the items still to be checked.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As EscalaoAseExtra = Me(i)
			For Each Where As Where In Wheres
				Dim remove As Boolean = False
				' The lookup is by property name, ignoring case, so a Where column name must
				' match a property name on this class apart from case.
				Dim prop As System.Reflection.PropertyInfo = item.GetType.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

				If prop.CanRead Then
					Dim val As Object = prop.GetValue(item, Nothing)
					' Object.Equals compares the boxed values, so the types must agree: an Integer
					' 5 does not equal a Long 5. A Where on Ativo = True also drops rows whose
					' Ativo is NULL, because the getter reads NULL as False.
					Select Case Where.Comparison
 						Case SubSonic.Comparison.Equals
							If Not Object.Equals(val, Where.ParameterValue) Then
								remove = True
							End If
					End Select
				End If

				' One failing condition is enough to remove the item, so the remaining Wheres are
				' skipped for it.
				If remove Then
					Me.Remove(item)
					Exit For
				End If
			Next
		Next
		Return Me
	End Function
End Class

''' <summary>
''' An object representation of the D_EscalaoAseExtra table. [No description in database]
''' </summary>
<Serializable()> _
Public Class EscalaoAseExtra
    Inherits ActiveRecord(Of EscalaoAseExtra)
#Region "Default Settings"
	''' <summary>
	''' SetSQLProps must run first so the schema exists before SetDefaults reads column defaults.
	''' MarkNew then flags the record as not yet stored.
	''' </summary>
	Public Sub New()
		Me.SetSQLProps()
		InitSetDefaults()
		MarkNew
	End Sub
	
	''' <summary>
	''' When useDatabaseDefaults is True, ForceDefaults runs in place of SetDefaults. When it is
	''' False, no defaults are applied at all, unlike the parameterless constructor.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		Me.SetSQLProps()
		If useDatabaseDefaults then
			ForceDefaults()
		End If
		MarkNew()
	End Sub

	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub

	''' <summary>
	''' Loads an existing row by its primary key value. MarkNew is not called here, unlike the
	''' constructors that create a fresh record.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		Me.SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' Loads by a single column match. columnName should be one of the Columns names, such as
	''' Columns.Escalao.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		Me.SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub

	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub

#End Region

#Region "Schema Accessor"
	''' <summary>
	''' Builds the schema on first access, so shared members such as CreateQuery and the typed
	''' columns work before any instance exists.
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
		' Once the schema has been initialized, later constructor calls skip the rebuild and the
		' provider registration.
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("D_EscalaoAseExtra", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			'columns
			
			Dim colvarPk_EscalaoAseExtra As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarPk_EscalaoAseExtra.ColumnName = "PK_EscalaoAseExtra"
			colvarPk_EscalaoAseExtra.DataType = DbType.Int32
			colvarPk_EscalaoAseExtra.MaxLength = 0
			' The key is auto-incremented, so Insert never sets it and leaves it to the database.
			colvarPk_EscalaoAseExtra.AutoIncrement = true
			colvarPk_EscalaoAseExtra.IsNullable = false
			colvarPk_EscalaoAseExtra.IsPrimaryKey = true
			colvarPk_EscalaoAseExtra.IsForeignKey = false
			colvarPk_EscalaoAseExtra.IsReadOnly = false
			schema.Columns.Add(colvarPk_EscalaoAseExtra)
			
			Dim colvarEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarEscalao.ColumnName = "Escalao"
			colvarEscalao.DataType = DbType.AnsiString
			colvarEscalao.MaxLength = 50
			colvarEscalao.AutoIncrement = false
			colvarEscalao.IsNullable = true
			colvarEscalao.IsPrimaryKey = false
			colvarEscalao.IsForeignKey = false
			colvarEscalao.IsReadOnly = false
			schema.Columns.Add(colvarEscalao)
			
			Dim colvarAtivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAtivo.ColumnName = "Ativo"
			colvarAtivo.DataType = DbType.Boolean
			colvarAtivo.MaxLength = 0
			colvarAtivo.AutoIncrement = false
			colvarAtivo.IsNullable = true
			colvarAtivo.IsPrimaryKey = false
			colvarAtivo.IsForeignKey = false
			colvarAtivo.IsReadOnly = false
			schema.Columns.Add(colvarAtivo)
			
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = false
			colvarCreatedOn.IsNullable = true
			colvarCreatedOn.IsPrimaryKey = false
			colvarCreatedOn.IsForeignKey = false
			colvarCreatedOn.IsReadOnly = false
			schema.Columns.Add(colvarCreatedOn)
			
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 250
			colvarCreatedBy.AutoIncrement = false
			colvarCreatedBy.IsNullable = true
			colvarCreatedBy.IsPrimaryKey = false
			colvarCreatedBy.IsForeignKey = false
			colvarCreatedBy.IsReadOnly = false
			schema.Columns.Add(colvarCreatedBy)
			
			Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarModifiedOn.ColumnName = "ModifiedOn"
			colvarModifiedOn.DataType = DbType.DateTime
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = false
			colvarModifiedOn.IsNullable = true
			colvarModifiedOn.IsPrimaryKey = false
			colvarModifiedOn.IsForeignKey = false
			colvarModifiedOn.IsReadOnly = false
			schema.Columns.Add(colvarModifiedOn)
			
			Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 250
			colvarModifiedBy.AutoIncrement = false
			colvarModifiedBy.IsNullable = true
			colvarModifiedBy.IsPrimaryKey = false
			colvarModifiedBy.IsForeignKey = false
			colvarModifiedBy.IsReadOnly = false
			schema.Columns.Add(colvarModifiedBy)
			
			Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDeletedOn.ColumnName = "DeletedOn"
			colvarDeletedOn.DataType = DbType.DateTime
			colvarDeletedOn.MaxLength = 0
			colvarDeletedOn.AutoIncrement = false
			colvarDeletedOn.IsNullable = true
			colvarDeletedOn.IsPrimaryKey = false
			colvarDeletedOn.IsForeignKey = false
			colvarDeletedOn.IsReadOnly = false
			schema.Columns.Add(colvarDeletedOn)
			
			Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDeletedBy.ColumnName = "DeletedBy"
			colvarDeletedBy.DataType = DbType.AnsiString
			colvarDeletedBy.MaxLength = 250
			colvarDeletedBy.AutoIncrement = false
			colvarDeletedBy.IsNullable = true
			colvarDeletedBy.IsPrimaryKey = false
			colvarDeletedBy.IsForeignKey = false
			colvarDeletedBy.IsReadOnly = false
			schema.Columns.Add(colvarDeletedBy)
			
			' BaseSchema is assigned before registration, so Schema returns this table from here
			' on.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_EscalaoAseExtra",schema)
		End If
	End Sub
	
#End Region

#Region "Query Accessor"
	''' <summary>
	''' Each call returns a new Query over this table, with no conditions yet.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region

#Region "Props"
  
	<XmlAttribute("Pk_EscalaoAseExtra")> _
	Public Property Pk_EscalaoAseExtra As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_EscalaoAseExtra)
		End Get
		Set(value As Integer) 
			SetColumnValue(Columns.Pk_EscalaoAseExtra, value)
		End Set
	End Property

	<XmlAttribute("Escalao")> _
	Public Property Escalao As String
		Get
			Return GetColumnValue(Of String)(Columns.Escalao)
		End Get
		Set(value As String) 
			SetColumnValue(Columns.Escalao, value)
		End Set
	End Property

	<XmlAttribute("Ativo")> _
	Public Property Ativo As Boolean
		Get
			' Returning Nothing from a Boolean property gives False. A NULL Ativo and a stored
			' False therefore read the same, and only AtivoHasValue tells them apart.
			Dim tempValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
			If Not tempValue.HasValue Then
				Return Nothing
			Else
				Return CType(tempValue, Boolean)
			End If
		End Get
		Set(value As Boolean) 
			SetColumnValue(Columns.Ativo, value)
		End Set
	End Property
	<XmlIgnore> 
	Public Property AtivoHasValue As Boolean
	  Get
		Dim tempValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
		If tempValue.HasValue Then
		  Return True
		Else
		  Return False
		End If
	  End Get
	  Set(value As Boolean)
		Dim tempValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
		' False clears the column to NULL. True only fills in False when the column is NULL, so a
		' stored True or False is kept as it is.
		If value = False Then
		  SetColumnValue(Columns.Ativo, Nothing)
		ElseIf value = True And Not tempValue.HasValue Then
		  SetColumnValue(Columns.Ativo, False)
		End If
	  End Set
	End Property

	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn As DateTime
		Get
			' A NULL date reads as 1 January 1900, so callers must check CreatedOnHasValue rather
			' than comparing against DateTime.MinValue.
			Dim tempValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If Not tempValue.HasValue Then
				Return New Date(1900, 1, 1)
			Else
				Return CType(tempValue, DateTime)
			End If
		End Get
		Set(value As DateTime) 
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	<XmlIgnore> 
	Public Property CreatedOnHasValue As Boolean
	  Get
		Dim tempValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
		If tempValue.HasValue Then
		  Return True
		Else
		  Return False
		End If
	  End Get
	  Set(value As Boolean)
		Dim tempValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
		' Setting True on a NULL column stores the 1900-01-01 placeholder as a real value. After
		' that, the getter can no longer tell it from an actual date.
		If value = False Then
		  SetColumnValue(Columns.CreatedOn, Nothing)
		ElseIf value = True And Not tempValue.HasValue Then
		  SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
		End If
	  End Set
	End Property

	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(value As String) 
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property

	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn As DateTime
		Get
			' Same NULL-to-1900-01-01 rule as CreatedOn.
			Dim tempValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not tempValue.HasValue Then
				Return New Date(1900, 1, 1)
			Else
				Return CType(tempValue, DateTime)
			End If
		End Get
		Set(value As DateTime) 
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	<XmlIgnore> 
	Public Property ModifiedOnHasValue As Boolean
	  Get
		Dim tempValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
		If tempValue.HasValue Then
		  Return True
		Else
		  Return False
		End If
	  End Get
	  Set(value As Boolean)
		Dim tempValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
		If value = False Then
		  SetColumnValue(Columns.ModifiedOn, Nothing)
		ElseIf value = True And Not tempValue.HasValue Then
		  SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
		End If
	  End Set
	End Property

	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(value As String) 
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property

	<XmlAttribute("DeletedOn")> _
	Public Property DeletedOn As DateTime
		Get
			' Same NULL-to-1900-01-01 rule as CreatedOn.
			Dim tempValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
			If Not tempValue.HasValue Then
				Return New Date(1900, 1, 1)
			Else
				Return CType(tempValue, DateTime)
			End If
		End Get
		Set(value As DateTime) 
			SetColumnValue(Columns.DeletedOn, value)
		End Set
	End Property
	<XmlIgnore> 
	Public Property DeletedOnHasValue As Boolean
	  Get
		Dim tempValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
		If tempValue.HasValue Then
		  Return True
		Else
		  Return False
		End If
	  End Get
	  Set(value As Boolean)
		Dim tempValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
		If value = False Then
		  SetColumnValue(Columns.DeletedOn, Nothing)
		ElseIf value = True And Not tempValue.HasValue Then
		  SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
		End If
	  End Set
	End Property

	<XmlAttribute("DeletedBy")> _
	Public Property DeletedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set(value As String) 
			SetColumnValue(Columns.DeletedBy, value)
		End Set
	End Property

#End Region

#Region "Methods"
 
    ''' <summary>
    ''' The parameters are non-nullable Boolean and DateTime values, so a row written here always
    ''' stores a value in Ativo and in every date column, never NULL.
    ''' </summary>
    Public Shared Sub Insert(varEscalao As String,varAtivo As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
		Dim item As New EscalaoAseExtra()
	
	    item.Escalao = varEscalao
	    
	    item.Ativo = varAtivo
	    
	    item.CreatedOn = varCreatedOn
	    
	    item.CreatedBy = varCreatedBy
	    
	    item.ModifiedOn = varModifiedOn
	    
	    item.ModifiedBy = varModifiedBy
	    
	    item.DeletedOn = varDeletedOn
	    
	    item.DeletedBy = varDeletedBy
	    
		' Inside a web request the HTTP user's name is passed to Save. Otherwise the thread
		' principal's name is used.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

     
 
    ''' <summary>
    ''' Overwrites every column of the row with this key with the values passed in, with no prior
    ''' load. A caller must therefore pass the current values of any fields it does not mean to
    ''' change.
    ''' </summary>
    Public Shared Sub Update(varPk_EscalaoAseExtra As Integer,varEscalao As String,varAtivo As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
		Dim item As New EscalaoAseExtra()
	    item.Pk_EscalaoAseExtra = varPk_EscalaoAseExtra
	    
	    item.Escalao = varEscalao
	    
	    item.Ativo = varAtivo
	    
	    item.CreatedOn = varCreatedOn
	    
	    item.CreatedBy = varCreatedBy
	    
	    item.ModifiedOn = varModifiedOn
	    
	    item.ModifiedBy = varModifiedBy
	    
	    item.DeletedOn = varDeletedOn
	    
	    item.DeletedBy = varDeletedBy
	    
	    ' The parameterless constructor marked the record as new. Clearing IsNew makes Save treat
	    ' it as an existing row identified by varPk_EscalaoAseExtra.
	    item.IsNew = False
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
#End Region

#Region "Typed Columns"
    
    ''' <summary>
    ''' The indexes 0 to 8 in these accessors follow the order of the Add calls in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EscalaoAseExtraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property EscalaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property AtivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    
#End Region

#Region "Columns Struct"
	Public Structure Columns
		 ''' <summary>
		 ''' A VB Structure must declare at least one instance member, and this field meets that
		 ''' rule. The shared names are the only members the property accessors use.
		 ''' </summary>
		 Dim x As Integer
		 
		''' <summary>
		''' Each value must equal the ColumnName set in GetTableSchema. The key is
		''' "PK_EscalaoAseExtra", which differs from the property name only in case, so the
		''' case-insensitive lookup in Filter still matches it.
		''' </summary>
		Public Shared Pk_EscalaoAseExtra As String = "PK_EscalaoAseExtra"
		Public Shared Escalao As String = "Escalao"
		Public Shared Ativo As String = "Ativo"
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
