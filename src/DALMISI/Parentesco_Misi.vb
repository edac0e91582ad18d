' Holds two SubSonic types for the dbo Parentesco_MISI table of the SubSonicProviderMISI provider:
' an ActiveRecord for one row and a typed list of such records. The record builds a shared
' four-column schema once, on first construction or first Schema access, and reads and writes
' values by the names in its Columns structure. It maps the nullable Int32 columns CodPar and
' IDWinga to plain Integers, each with a separate HasValue flag. The list's Filter method applies
' the equality conditions held in its inherited wheres collection to records already in memory. It
' reads each record's properties through reflection and removes any record that fails a condition.
Option Strict Off
Option Explicit On
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALMISI
	'''	<summary>
	''' Strongly-typed collection for the Parentesco_Misi class.
	''' </summary>
	<Serializable()> _
	Public Class Parentesco_MisiCollection
		Inherits ActiveList(Of Parentesco_Misi, Parentesco_MisiCollection)
		Public Sub New()
		End Sub
		
		''' <summary>
		''' Filters in place and returns this same collection, not a copy. Walking from the last
		''' index down means a removal does not shift items still to be visited. Comparisons other
		''' than Equals are not handled, so they never remove anything.
		''' </summary>
		Public Function Filter() As Parentesco_MisiCollection
		    For i As Integer = Me.Count - 1 To 0 Step - 1
		        Dim item As Parentesco_Misi = Me(i)
		        For Each filterWhere As [Where] In Me.wheres
		            
		            Dim shouldRemove As Boolean = False
		            
		            ' The lookup ignores case and uses the condition's column name as it
		            ' stands. It must match a property name of Parentesco_Misi apart from case.
		            Dim prop As Reflection.PropertyInfo = item.GetType().GetProperty(filterWhere.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
		            ' Only readable properties are compared. When CanRead is False, the condition
		            ' leaves the item in place.
		            If prop.CanRead
		            
		                Dim [value] As Object = prop.GetValue(item, Nothing)
		            
		                Select Case filterWhere.Comparison
		                    Case Comparison.Equals
		                        ' Equals compares type as well as value. An Integer property of 5
		                        ' against a parameter of Long 5 or String "5" is unequal, so the
		                        ' item is removed. A Nothing property value matches only Nothing.
		                        If (Object.Equals([value], filterWhere.ParameterValue)) = False
		                            shouldRemove=True
		                        End If
		                End Select
		            
		            End If
		            
		            ' Exit For stops checking the remaining conditions once the item is gone, so
		            ' it is not removed a second time.
		            If shouldRemove Then
		                Me.Remove(item)
		                Exit For
		            End If
		            
		        Next filterWhere
		    Next
		    Return Me
		End Function
		
	End Class
	'''	<summary>
	''' This is an ActiveRecord class which wraps the Parentesco_MISI table.
	''' </summary>
	<Serializable()> _
	Public Class Parentesco_Misi
		Inherits ActiveRecord(Of Parentesco_Misi)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' The schema must exist before SetDefaults fills column values, and MarkNew makes a later
		''' Save insert a row.
		''' </summary>
		Public Sub New()
			  SetSQLProps
			  InitSetDefaults
			  MarkNew
		End Sub
		
		''' <summary>
		''' SetDefaults is not called here. Defaults come only from ForceDefaults, when
		''' useDatabaseDefaults is True.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			  SetSQLProps
			  If useDatabaseDefaults Then
				ForceDefaults
			  End If
			  MarkNew
		End Sub
		
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Defaults are set before LoadByKey, so values from the row whose ID equals keyID
		''' overwrite them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			  SetSQLProps
			  InitSetDefaults
			  LoadByKey(keyID)
		End Sub
		
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			  SetSQLProps
			  InitSetDefaults
			  LoadByParam(columnName,columnValue)
		End Sub
		
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		#End Region
		
		#Region "Schema and Query Accessor"
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		''' <summary>
		''' Builds the schema on first access, so CreateQuery and the column accessors work before
		''' any record exists.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Runs its body only while the schema is not initialized. The order of the Add calls fixes
		''' the indexes used by IdColumn through IDWingaColumn.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("Parentesco_MISI", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarId As New TableSchema.TableColumn(schema)
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = true
				colvarId.IsNullable = false
				colvarId.IsPrimaryKey = true
				colvarId.IsForeignKey = false
				colvarId.IsReadOnly = false
				schema.Columns.Add(colvarId)
				
				Dim colvarCodPar As New TableSchema.TableColumn(schema)
				colvarCodPar.ColumnName = "CodPar"
				colvarCodPar.DataType = DbType.Int32
				colvarCodPar.MaxLength = 0
				colvarCodPar.AutoIncrement = false
				colvarCodPar.IsNullable = true
				colvarCodPar.IsPrimaryKey = false
				colvarCodPar.IsForeignKey = false
				colvarCodPar.IsReadOnly = false
				schema.Columns.Add(colvarCodPar)
				
				Dim colvarParentesco As New TableSchema.TableColumn(schema)
				colvarParentesco.ColumnName = "Parentesco"
				colvarParentesco.DataType = DbType.AnsiString
				colvarParentesco.MaxLength = 255
				colvarParentesco.AutoIncrement = false
				colvarParentesco.IsNullable = true
				colvarParentesco.IsPrimaryKey = false
				colvarParentesco.IsForeignKey = false
				colvarParentesco.IsReadOnly = false
				schema.Columns.Add(colvarParentesco)
				
				Dim colvarIDWinga As New TableSchema.TableColumn(schema)
				colvarIDWinga.ColumnName = "IDWinga"
				colvarIDWinga.DataType = DbType.Int32
				colvarIDWinga.MaxLength = 0
				colvarIDWinga.AutoIncrement = false
				colvarIDWinga.IsNullable = true
				colvarIDWinga.IsPrimaryKey = false
				colvarIDWinga.IsForeignKey = false
				colvarIDWinga.IsReadOnly = false
				schema.Columns.Add(colvarIDWinga)
				
				' BaseSchema is assigned first so the shared accessors see it. Registration lets
				' the provider resolve Parentesco_MISI in later queries.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderMISI").AddSchema("Parentesco_MISI", schema)
			End If
		End Sub
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Id")> _
		Public Property Id As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Id, value)
			End Set
		End Property
		
		<XmlAttribute("CodPar")> _
		Public Property CodPar As Integer
			Get
				' A null CodPar reads as 0. So a Filter condition of CodPar equal to Integer 0
				' keeps rows whose CodPar is null as well as rows holding 0.
				Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodPar)
				If Not result.HasValue Then
				    Return 0
				Else
				    Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.CodPar, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CodParHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodPar) Is Nothing Then
				    Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				' False stores null. True writes 0 only when CodPar is null: with CodPar null it
				' becomes 0, with CodPar 4 it stays 4.
				Dim shouldBeNull As Boolean  = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodPar) Is Nothing
				If value = False 
					 SetColumnValue(Columns.CodPar, Nothing)
				ElseIf value = True and shouldBeNull Then
					 SetColumnValue(Columns.CodPar, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Parentesco")> _
		Public Property Parentesco As String
			Get
				Return GetColumnValue(Of String)(Columns.Parentesco)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Parentesco, value)
			End Set
		End Property
		
		<XmlAttribute("IDWinga")> _
		Public Property IDWinga As Integer
			Get
				' As with CodPar, a null IDWinga reads as 0, and IDWingaHasValue separates null
				' from a stored 0.
				Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDWinga)
				If Not result.HasValue Then
				    Return 0
				Else
				    Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDWinga, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IDWingaHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDWinga) Is Nothing Then
				    Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				' False stores null. True fills in 0 only when IDWinga is null, leaving any
				' existing number unchanged.
				Dim shouldBeNull As Boolean  = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDWinga) Is Nothing
				If value = False 
					 SetColumnValue(Columns.IDWinga, Nothing)
				ElseIf value = True and shouldBeNull Then
					 SetColumnValue(Columns.IDWinga, 0)
				End If
			End Set
		End Property
		
		#End Region
		
		
		#Region "ForeignKey Properties"
		
		#End Region
		
		
		#Region "Reverse Foreign Key Calls"
		
		#End Region
		
		
		
		#Region "Helpers"
		''' <summary>
		''' Id is not set because it auto-increments. CodPar and IDWinga are passed as Integers, so
		''' a row saved here always holds numbers in them, never null.
		''' </summary>
		Public Shared Sub Insert(ByVal varCodPar As Integer,ByVal varParentesco As String,ByVal varIDWinga As Integer)
			Dim item As New Parentesco_Misi()
			
			item.CodPar = varCodPar
			
			item.Parentesco = varParentesco
			
			item.IDWinga = varIDWinga
			
			' The saving user name comes from the HTTP context inside a web request, otherwise
			' from the thread's current principal.
			If (System.Web.HttpContext.Current IsNot Nothing) Then
						item.Save(System.Web.HttpContext.Current.User.Identity.Name)
					Else
						item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
					End If
		
		End Sub
		
		''' <summary>
		''' Overwrites every column of the row with ID varId without loading it. Setting IsNew to
		''' False makes Save update rather than insert.
		''' </summary>
		Public Shared Sub Update(ByVal varId As Integer,ByVal varCodPar As Integer,ByVal varParentesco As String,ByVal varIDWinga As Integer)
			Dim item As New Parentesco_Misi()
			
				item.Id = varId
			
				item.CodPar = varCodPar
			
				item.Parentesco = varParentesco
			
				item.IDWinga = varIDWinga
			
			item.IsNew = false
			If (System.Web.HttpContext.Current IsNot Nothing) Then
						item.Save(System.Web.HttpContext.Current.User.Identity.Name)
					Else
						item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
					End If
		
		End Sub
		
		#End Region
		
		
		#Region "Columns Struct"
		''' <summary>
		''' These indexes follow the Add order in GetTableSchema; changing that order breaks them.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property CodParColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property ParentescoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property IDWingaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		
		
		''' <summary>
		''' x exists because a VB structure needs an instance member. The shared fields are the
		''' database column names, such as ID for Id.
		''' </summary>
		Public Structure Columns
			 Dim x As Integer
			 Public Shared Id As String = "ID"
			 Public Shared CodPar As String = "CodPar"
			 Public Shared Parentesco As String = "Parentesco"
			 Public Shared IDWinga As String = "IDWinga"
		End Structure
		
		#End Region
	End Class
End Namespace
