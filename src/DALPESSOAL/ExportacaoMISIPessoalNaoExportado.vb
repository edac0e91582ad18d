' Maps one database table to an object and a list of objects, so rows can be loaded, changed,
' filtered in memory and saved. The record class builds its table schema once, on first
' construction or first Schema access, and registers it with the named data provider; the
' constructors, the typed column accessors and CreateQuery all depend on that schema existing.
' Property getters and setters read and write column values by the names kept in the Columns
' structure. Nullable integer and date columns get a paired HasValue property, because their main
' getters turn NULL into 0 or 1 January 1900. Insert and Update fill a fresh instance and save it
' under the current user's name.
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
	
	''' <summary>
	''' Strongly-typed collection for the ExportacaoMISIPessoalNaoExportado class.
	''' </summary>
	<Serializable> _
	Public Class ExportacaoMISIPessoalNaoExportadoCollection
		Inherits ActiveList(Of ExportacaoMISIPessoalNaoExportado, ExportacaoMISIPessoalNaoExportadoCollection)
		
		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>ExportacaoMISIPessoalNaoExportadoCollection</returns>
		Function Filter() As ExportacaoMISIPessoalNaoExportadoCollection
			' Walks from the last index down to 0, so removing the current item never shifts an
			' item that has not been visited yet.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As ExportacaoMISIPessoalNaoExportado = Me(i)
				' An item is kept only if it passes every Where in the list. Comparison kinds
				' other than Equals never set isMatch, so they never remove anything.
				For Each w As SubSonic.Where In Me.wheres
					Dim isMatch As Boolean = False
					' w.ColumnName is looked up as a property name, ignoring case, so the column
					' "FK_Pessoal" finds the property "Fk_Pessoal"; an unknown name
					' leaves prop as Nothing.
					Dim prop As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If prop.CanRead Then
						Dim val As Object = prop.GetValue(item, Nothing)
						Select Case w.Comparison
							Case SubSonic.Comparison.Equals
								' Here isMatch means "does not match". Object.Equals also compares
								' the boxed type, so an Integer property against ParameterValue 5L
								' compares False and the item is removed. A Nothing property value,
								' as with a NULL CreatedBy, matches only a Nothing ParameterValue.
								If Not Object.Equals(val, w.ParameterValue) Then
									isMatch = True
								End If
						End Select
					End If
					' One failed condition is enough to drop the item, so the remaining Wheres are
					' skipped for it.
					If isMatch Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			' Returns the same instance it filtered, now holding fewer items, not a new
			' collection.
			Return Me
		End Function
		
		
	End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the ExportacaoMISIPessoalNaoExportado table.
	''' </summary>
	<Serializable> _
	Public Class ExportacaoMISIPessoalNaoExportado
		Inherits ActiveRecord(Of ExportacaoMISIPessoalNaoExportado)
		
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Used for a brand-new record: the schema is ensured first, then the defaults are applied,
		''' and MarkNew makes a later Save insert a row.
		''' </summary>
		Public Sub New()
		
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' With False no default values are applied at all. With True, ForceDefaults is called
		''' instead of the SetDefaults path used by the other constructors.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key value. Defaults are set first and then
		''' overwritten by whatever the load returns.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a row whose given column equals columnValue. The name should be a database column
		''' name, such as Columns.Fk_Pessoal.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
		
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this before touching column values, because GetColumnValue and
		''' SetColumnValue need the schema in place.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		
		Public Shared ReadOnly Property Schema() As TableSchema.Table
		    Get
		        ' Builds the schema lazily, so static callers such as CreateQuery work before any
		        ' instance has been constructed.
		        If BaseSchema Is Nothing Then
		            SetSQLProps
		        End If
		        Return BaseSchema
		    End Get
		End Property
		
		Private Shared Sub GetTableSchema()       
			' The IsSchemaInitialized guard makes the table and its columns get built and
			' registered only once, however many instances are created.
			If Not IsSchemaInitialized Then        
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("ExportacaoMISIPessoalNaoExportado", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkExportacaoMisiPessoalNaoExp As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPkExportacaoMisiPessoalNaoExp.ColumnName = "PK_ExportacaoMISIPessoalNaoExp"
				colvarPkExportacaoMisiPessoalNaoExp.DataType = DbType.Int32
				colvarPkExportacaoMisiPessoalNaoExp.MaxLength = 0
				' The database assigns this key on insert, which is why Insert takes no
				' primary-key argument.
				colvarPkExportacaoMisiPessoalNaoExp.AutoIncrement = True
				colvarPkExportacaoMisiPessoalNaoExp.IsNullable = False
				colvarPkExportacaoMisiPessoalNaoExp.IsPrimaryKey = True
				colvarPkExportacaoMisiPessoalNaoExp.IsForeignKey = False
				colvarPkExportacaoMisiPessoalNaoExp.IsReadOnly = False
				' The order of these Add calls fixes the column indexes. The typed column
				' properties at the end of the class read Schema.Columns(0) to (6) by position, so
				' reordering these blocks would make them return the wrong column.
				schemaTable.Columns.Add(colvarPkExportacaoMisiPessoalNaoExp)
				
				Dim colvarFkExportacaoMisilog As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkExportacaoMisilog.ColumnName = "FK_ExportacaoMISILOG"
				colvarFkExportacaoMisilog.DataType = DbType.Int32
				colvarFkExportacaoMisilog.MaxLength = 0
				colvarFkExportacaoMisilog.AutoIncrement = False
				colvarFkExportacaoMisilog.IsNullable = True
				colvarFkExportacaoMisilog.IsPrimaryKey = False
				colvarFkExportacaoMisilog.IsForeignKey = False
				colvarFkExportacaoMisilog.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkExportacaoMisilog)
				
				Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkPessoal.ColumnName = "FK_Pessoal"
				colvarFkPessoal.DataType = DbType.Int32
				colvarFkPessoal.MaxLength = 0
				colvarFkPessoal.AutoIncrement = False
				colvarFkPessoal.IsNullable = True
				colvarFkPessoal.IsPrimaryKey = False
				colvarFkPessoal.IsForeignKey = False
				colvarFkPessoal.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkPessoal)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' At most 50 characters are declared for this text column, and the same limit
				' applies to ModifiedBy.
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)
				
				' BaseSchema is set before the provider registration, so Schema returns this table
				' from now on.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderFenneZa").AddSchema("ExportacaoMISIPessoalNaoExportado",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Builds a query over this table from the shared schema, building it first if needed
		''' through Schema.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' The XML attribute name uses "Pk" while the database column uses "PK", so XML output and
		''' column names differ in case.
		''' </summary>
		<XmlAttribute("Pk_ExportacaoMISIPessoalNaoExp")>
		Public Property Pk_ExportacaoMISIPessoalNaoExp As Integer
			Get
				' The key column is declared not nullable, so it is read directly as Integer, with
				' no NULL check.
				Return MyBase.GetColumnValue(Of Integer)(Columns.Pk_ExportacaoMISIPessoalNaoExp)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_ExportacaoMISIPessoalNaoExp, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_ExportacaoMISILOG")>
		Public Property Fk_ExportacaoMISILOG As Integer
			Get
				'If this property is NULL in the db, it'll blowup on GetColumnValue
				'So, we test it here and use the default ".NET" value for the type instead
				If Not MyBase.GetColumnValue(Of Integer?)(Columns.Fk_ExportacaoMISILOG).HasValue Then
					' A NULL column reads as 0 and cannot be told apart from a stored 0 here.
					' Fk_ExportacaoMISILOGHasValue gives the real null state.
					Return 0
				Else
					Return MyBase.GetColumnValue(Of Integer?)(Columns.Fk_ExportacaoMISILOG).Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ExportacaoMISILOG, value)
			End Set
		End Property
		  
		''' <summary>
		''' This property is left out of XML, so a NULL column is serialized only as the 0 returned
		''' by the main getter.
		''' </summary>
		<XmlIgnore()> _
		Public Property [Fk_ExportacaoMISILOGHasValue]() As Boolean
			Get
				Return MyBase.GetColumnValue(Of Integer?)(Columns.Fk_ExportacaoMISILOG).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim originalVal As Integer? = MyBase.GetColumnValue(Of Integer?)(Columns.Fk_ExportacaoMISILOG)
				' False writes NULL. True writes 0 only if the column is currently NULL, so an
				' existing value such as 42 stays 42.
				If Not value
					SetColumnValue(Columns.Fk_ExportacaoMISILOG, Nothing)
				ElseIf value and Not originalVal.HasValue 'value is true, so set to "zero"
					SetColumnValue(Columns.Fk_ExportacaoMISILOG, 0)                
				End If
			End Set
		End Property
				  
		<XmlAttribute("Fk_Pessoal")>
		Public Property Fk_Pessoal As Integer
			Get
				'If this property is NULL in the db, it'll blowup on GetColumnValue
				'So, we test it here and use the default ".NET" value for the type instead
				If Not MyBase.GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue Then
					Return 0
				Else
					Return MyBase.GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Pessoal, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property [Fk_PessoalHasValue]() As Boolean
			Get
				Return MyBase.GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim originalVal As Integer? = MyBase.GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
				' Example: if the column is NULL, setting True stores 0. If it holds 7, setting
				' True leaves 7 unchanged, and setting False stores NULL.
				If Not value
					SetColumnValue(Columns.Fk_Pessoal, Nothing)
				ElseIf value and Not originalVal.HasValue 'value is true, so set to "zero"
					SetColumnValue(Columns.Fk_Pessoal, 0)                
				End If
			End Set
		End Property
				  
		<XmlAttribute("CreatedOn")>
		Public Property CreatedOn As DateTime
			Get
				'If this property is NULL in the db, it'll blowup on GetColumnValue
				'So, we test it here and use the default ".NET" value for the type instead
				If Not MyBase.GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
					' NULL reads as 1 January 1900, not DateTime.MinValue. Writing that value
					' back, as Update does, stores 1900-01-01 in place of NULL.
					Return New DateTime(1900, 1, 1)
				Else
					Return MyBase.GetColumnValue(Of DateTime?)(Columns.CreatedOn).Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property [CreatedOnHasValue]() As Boolean
			Get
				Return MyBase.GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim originalVal As DateTime? = MyBase.GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value and Not originalVal.HasValue 'value is true, so set to "zero"
					' Marking the column as having a value stores the same 1 January 1900 that the
					' getter returns for NULL.
					SetColumnValue(Columns.CreatedOn,New DateTime(1900, 1, 1))                
				End If
			End Set
		End Property
				  
		<XmlAttribute("CreatedBy")>
		Public Property CreatedBy As String
			Get
				' Text columns take no substitute value: unlike the integer and date getters,
				' nothing replaces a NULL here.
				Return MyBase.GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")>
		Public Property ModifiedOn As DateTime
			Get
				'If this property is NULL in the db, it'll blowup on GetColumnValue
				'So, we test it here and use the default ".NET" value for the type instead
				If Not MyBase.GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
					' Same 1900-01-01 substitute as CreatedOn, so tests for "not yet modified"
					' should use ModifiedOnHasValue.
					Return New DateTime(1900, 1, 1)
				Else
					Return MyBase.GetColumnValue(Of DateTime?)(Columns.ModifiedOn).Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property [ModifiedOnHasValue]() As Boolean
			Get
				Return MyBase.GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim originalVal As DateTime? = MyBase.GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value and Not originalVal.HasValue 'value is true, so set to "zero"
					SetColumnValue(Columns.ModifiedOn,New DateTime(1900, 1, 1))                
				End If
			End Set
		End Property
				  
		<XmlAttribute("ModifiedBy")>
		Public Property ModifiedBy As String
			Get
				Return MyBase.GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' The shared strings are the database column names passed to GetColumnValue and
		''' SetColumnValue. Their spelling must match the ColumnName values set in GetTableSchema.
		''' </summary>
		Public Structure Columns
		 Dim x as Integer
			Public Shared [Pk_ExportacaoMISIPessoalNaoExp] As String = "PK_ExportacaoMISIPessoalNaoExp"
			Public Shared [Fk_ExportacaoMISILOG] As String = "FK_ExportacaoMISILOG"
			Public Shared [Fk_Pessoal] As String = "FK_Pessoal"
			Public Shared [CreatedOn] As String = "CreatedOn"
			Public Shared [CreatedBy] As String = "CreatedBy"
			Public Shared [ModifiedOn] As String = "ModifiedOn"
			Public Shared [ModifiedBy] As String = "ModifiedBy"
		End Structure	
		#End Region
		
		''' <summary>
		''' Creates an ActiveRecord object and Saves it.
		''' </summary>
		Public Shared Sub Insert(varFk_ExportacaoMISILOG As Integer,varFk_Pessoal As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' The parameterless constructor marks the item as new and applies defaults before the
			' values are copied in.
			Dim item As New ExportacaoMISIPessoalNaoExportado()
			item.Fk_ExportacaoMISILOG = varFk_ExportacaoMISILOG
			item.Fk_Pessoal = varFk_Pessoal
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			
			' Inside a web request the save is recorded under the request user's name; otherwise
			' the current thread principal's name is used.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
			
		''' <summary>
		''' Creates an ActiveRecord object and Saves it.
		''' </summary>
		Public Shared Sub Update(varPk_ExportacaoMISIPessoalNaoExp As Integer,varFk_ExportacaoMISILOG As Integer,varFk_Pessoal As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' A new instance is filled with every column, so each column gets the value passed in.
			' Integer and date parameters cannot carry NULL, so a nullable column updated this way
			' gets 0 or a date.
			Dim item As New ExportacaoMISIPessoalNaoExportado()
			item.Pk_ExportacaoMISIPessoalNaoExp = varPk_ExportacaoMISIPessoalNaoExp
			item.Fk_ExportacaoMISILOG = varFk_ExportacaoMISILOG
			item.Fk_Pessoal = varFk_Pessoal
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			
			' Clearing IsNew makes Save update the row whose key is
			' varPk_ExportacaoMISIPessoalNaoExp instead of inserting a new one.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#Region "Typed Columns"
		
		Public Shared ReadOnly Property Pk_ExportacaoMISIPessoalNaoExpColumn() As TableSchema.TableColumn
			Get
				' The index matches the position of the column's Add call in GetTableSchema, here
				' the primary key at 0.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ExportacaoMISILOGColumn() As TableSchema.TableColumn
			Get
				' Index 1 is the FK_ExportacaoMISILOG column, the second one added.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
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
				' Index 6 is ModifiedBy, the last of the seven columns added to the schema.
				Return Schema.Columns(6)
			End Get
		End Property
		
		#End Region	
	End Class
End Namespace
