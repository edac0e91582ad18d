' Maps rows of dbo.B_Blocos to the SubSonic ActiveRecord class Bloco, and adds BlocoCollection, a
' list of those records with an in-memory Filter. Each Bloco constructor builds the shared schema
' once, then sets defaults, loads a row or marks the object new. Properties read and write by the
' column names in Columns, while the typed column accessors read by schema position. Filter checks
' each item against the list's where conditions, reading values through Bloco's properties by
' reflection and removing any item that fails an equality test.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the Bloco class.
	''' </summary>
    <Serializable()> _
	Public Class BlocoCollection
    	Inherits ActiveList(Of Bloco, BlocoCollection)
	    Public Sub New()
		End Sub
		
	    ''' <summary>
	    ''' Works on the items already in memory and issues no query. It mutates and returns the
	    ''' same instance, so anyone holding the list sees the removals. The loop runs from the last
	    ''' index down, so removing an item never shifts an index still waiting to be visited.
	    ''' </summary>
	    Public Function Filter() As BlocoCollection
	        For index As Integer = Me.Count - 1 To 0 Step -1
	
	            Dim item As Bloco = Me(index)
	            ' An item must pass every condition; the first one it fails removes it.
	            For Each Col As Where In wheres 
	
					Dim shouldRemove As Boolean = False
	
	                Dim piInfo As System.Reflection.PropertyInfo
	                ' ColumnName is looked up as a property of Bloco, not as a table column.
	                ' BlocoX matches, and so does the column name Bloco through the X suffix below; a
	                ' name with no matching property leaves piInfo as Nothing.
	                piInfo = item.GetType().GetProperty(Col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
	                If piInfo Is Nothing Then piInfo = item.GetType().GetProperty(Col.ColumnName & "X", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
	
	                ' When no readable property matches, shouldRemove stays False, so that
	                ' condition never removes anything.
	                If piInfo IsNot Nothing AndAlso piInfo.CanRead Then
	                    ' Values are read through the properties, so a null Bloco or Opcao column
	                    ' arrives as 0 and passes a condition of 0. A null String column such as
	                    ' CreatedBy arrives as Nothing and matches only a Nothing condition value.
	                    Dim val As Object = piInfo.GetValue(item, Nothing)
	
	                    ' Only Comparison.Equals is checked; any other comparison leaves the item
	                    ' in place.
	                    Select Case Col.Comparison
	                        Case Comparison.Equals
	                            ' Object.Equals compares the boxed type as well as the value, so a
	                            ' parameter of 2 held as a Long does not equal an Integer property
	                            ' of 2 and the item is removed. For example, with one condition
	                            ' Opcao equal to Integer 2, items whose Opcao is 2, 3 and 0 leave
	                            ' only the first.
	                            If Not Object.Equals(val, Col.ParameterValue) Then shouldRemove = True
	                    End Select
	                End If
	
	                If shouldRemove Then
	                    ' The item is gone after removal, so the loop stops rather than testing it
	                    ' against the remaining conditions.
	                    Me.Remove(item)
	                    Exit For
	                End If
	            Next
	        Next
	        Return Me
	    End Function		
	End Class
	''' <summary>
	''' This is an ActiveRecord class which wraps the B_Blocos table.
	''' </summary>
	<Serializable()> _
	Public Class Bloco
		Inherits ActiveRecord(Of Bloco)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' The schema is built before SetDefaults uses it, and MarkNew makes the blank record save
		''' as a new row.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
				
		''' <summary>
		''' Skips InitSetDefaults. ForceDefaults runs only when useDatabaseDefaults is True;
		''' otherwise no defaults are applied.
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
		''' Sets up the schema and defaults before LoadByKey maps the row; MarkNew is not called
		''' here.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		
		''' <summary>
		''' columnName is a database name, such as "Bloco" from Columns.BlocoX, not the property
		''' name BlocoX.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Called first by every constructor, and by Schema whenever BaseSchema is still Nothing.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema
		End Sub
					
		#End Region
		
		#Region "Schema Accessor"
		''' <summary>
		''' Lets shared members such as CreateQuery and the typed column accessors run before any
		''' Bloco is constructed.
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
		''' Runs only while IsSchemaInitialized is false. The Add order fixes the positions used by
		''' the typed column accessors, from PK_Blocos at 0 to ModifiedBy at 6.
		''' </summary>
		Private Shared Sub GetTableSchema()		
			If Not IsSchemaInitialized Then
				Dim schemaTable As New TableSchema.Table("B_Blocos",TableType.Table,DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schemaTable.Columns = new TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_Blocos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPk_Blocos.ColumnName = "PK_Blocos"
				colvarPk_Blocos.DataType = DbType.Int32
				colvarPk_Blocos.MaxLength = 	0
				' The database assigns PK_Blocos, which is why Insert does not set it while Update
				' does.
				colvarPk_Blocos.AutoIncrement = True
				colvarPk_Blocos.IsNullable = False
				colvarPk_Blocos.IsPrimaryKey = True
				colvarPk_Blocos.IsForeignKey = False
				colvarPk_Blocos.IsReadOnly = False
				schemaTable.Columns.Add(colvarPk_Blocos)
				
				Dim colvarBlocoX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' The column is named Bloco although the local variable and the property are
				' BlocoX. Columns.BlocoX holds "Bloco", which ties the property to this column.
				colvarBlocoX.ColumnName = "Bloco"
				colvarBlocoX.DataType = DbType.Int32
				colvarBlocoX.MaxLength = 	0
				colvarBlocoX.AutoIncrement = False
				colvarBlocoX.IsNullable = True
				colvarBlocoX.IsPrimaryKey = False
				colvarBlocoX.IsForeignKey = False
				colvarBlocoX.IsReadOnly = False
				schemaTable.Columns.Add(colvarBlocoX)
				
				Dim colvarOpcao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarOpcao.ColumnName = "Opcao"
				colvarOpcao.DataType = DbType.Int32
				colvarOpcao.MaxLength = 	0
				colvarOpcao.AutoIncrement = False
				' Bloco and Opcao are both nullable Int32 columns, handled by the HasValue
				' properties below.
				colvarOpcao.IsNullable = True
				colvarOpcao.IsPrimaryKey = False
				colvarOpcao.IsForeignKey = False
				colvarOpcao.IsReadOnly = False
				schemaTable.Columns.Add(colvarOpcao)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 	0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 	50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 	0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 	50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)
				
				' Assigning BaseSchema satisfies the check in Schema, so the table is not rebuilt
				' on later calls.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("B_Blocos",schemaTable)
			End If
		End Sub
		
		#End Region
	
		#Region "Query Accessor"
		''' <summary>
		''' Calls Schema so the query works even before any record exists.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_Blocos")> _
		Public Property Pk_Blocos As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Blocos)
			End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.Pk_Blocos, value)
			End Set
		End Property
		
		''' <summary>
		''' The XML attribute follows the property name BlocoX, not the column name Bloco.
		''' </summary>
		<XmlAttribute("BlocoX")> _
		Public Property BlocoX As Integer
			Get
				' A null column reads as 0, which cannot be told apart from a stored 0;
				' BlocoXHasValue tells them apart.
				Dim actualVal As Integer? = GetColumnValue(Of Integer?)(Columns.BlocoX)
				Return If(actualVal, CType(0, Integer))
			End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.BlocoX, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property BlocoXHasValue As Boolean
			Get
				If Not GetColumnValue(Of Integer?)(Columns.BlocoX) Is Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False stores null. True writes 0 only when the column is null and keeps any
				' existing number.
				Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.BlocoX)
				If Not value Then
					SetColumnValue(Columns.BlocoX, Nothing)
				ElseIf value And currentValue Is Nothing Then
					SetColumnValue(Columns.BlocoX, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("Opcao")> _
		Public Property Opcao As Integer
			Get
				' Like BlocoX, a null Opcao is returned as 0.
				Dim actualVal As Integer? = GetColumnValue(Of Integer?)(Columns.Opcao)
				Return If(actualVal, CType(0, Integer))
			End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.Opcao, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property OpcaoHasValue As Boolean
			Get
				If Not GetColumnValue(Of Integer?)(Columns.Opcao) Is Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' For example, with Opcao null, setting True stores 0, after which Opcao reads 0
				' and OpcaoHasValue reads True.
				Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Opcao)
				If Not value Then
					SetColumnValue(Columns.Opcao, Nothing)
				ElseIf value And currentValue Is Nothing Then
					SetColumnValue(Columns.Opcao, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				' A null CreatedOn reads as 1 January 1900; CreatedOnHasValue distinguishes a real
				' null from that date.
				Dim actualVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				Return If(actualVal, New System.DateTime(1900, 1, 1))
			End Get
			Set (ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				If Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears the date. True substitutes 1900-01-01 only when the column is null.
				Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And currentValue Is Nothing Then
					SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set (ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				' A null ModifiedOn reads as 1 January 1900, the same substitute CreatedOn uses.
				Dim actualVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				Return If(actualVal, New System.DateTime(1900, 1, 1))
			End Get
			Set (ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				If Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Same rules as CreatedOnHasValue, applied to ModifiedOn.
				Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And currentValue Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set (ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		#End Region
		
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' BlocoX and Opcao arrive as Integer, so this path never leaves them null; a caller
		''' wanting null must use the HasValue properties on an instance instead.
		''' </summary>
		Public Shared Sub Insert(ByVal varBlocoX As Integer, ByVal varOpcao As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			Dim item As Bloco = New Bloco()
			item.BlocoX = varBlocoX
			item.Opcao = varOpcao
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			' Uses the web request's user name inside a request, and otherwise the current thread
			' principal's name.
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' No row is loaded first, so every column, including CreatedOn and CreatedBy, is replaced
		''' by the arguments.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_Blocos As Integer, ByVal varBlocoX As Integer, ByVal varOpcao As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			Dim item As Bloco = New Bloco()
			item.Pk_Blocos = varPk_Blocos
			item.BlocoX = varBlocoX
			item.Opcao = varOpcao
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			' Overrides the constructor's MarkNew so that Save targets the existing row with
			' varPk_Blocos instead of inserting.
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
        ''' Position 0 in the Add order of GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_BlocosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        
                
        ''' <summary>
        ''' Index 1 is the column Bloco, reached through the name BlocoX.
        ''' </summary>
        Public Shared ReadOnly Property BlocoXColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        
                
        Public Shared ReadOnly Property OpcaoColumn() As TableSchema.TableColumn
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
        
        
                
        ''' <summary>
        ''' Index 6 is the last column added.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' Column names used by the properties. Each must equal a ColumnName in GetTableSchema,
		''' which is why BlocoX holds "Bloco" and Pk_Blocos holds "PK_Blocos".
		''' </summary>
		Public Structure Columns
		
			Public x As Integer
			Public Shared Pk_Blocos As String = "PK_Blocos"
			Public Shared BlocoX As String = "Bloco"
			Public Shared Opcao As String = "Opcao"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
						
		End Structure
		#End Region
	
    End Class

End Namespace
