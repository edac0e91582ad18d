' Maps rows of the table A_ProfessorDisciplinasSalaDeEstudo as a SubSonic ActiveRecord through the
' provider "SubSonicProviderEnsinoBasico". Each constructor first makes sure the shared table
' schema exists (SetSQLProps, then GetTableSchema, which builds and registers it once). It then
' either applies defaults and marks the object new, or loads an existing row by key or by column
' value. Typed properties read and write column values by the names in the Columns structure, and
' they turn database nulls into 0 or 1 January 1900, with a HasValue companion for each nullable
' column. The shared Insert and Update build an instance from arguments and save it under the web
' user's name, or under the thread principal's name when there is no web context.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	<Serializable()> _
Public Class ProfessorDisciplinasSalaDeEstudo
	Inherits ActiveRecord(Of ProfessorDisciplinasSalaDeEstudo)
#Region ".ctors and Default Settings"
	
	''' <summary>
	''' The order matters: the schema must exist before defaults are set, and MarkNew comes last so
	''' that a later Save treats the object as a new row rather than as an update.
	''' </summary>
	Public Sub New()
	  SetSQLProps
	  InitSetDefaults
	  MarkNew
	End Sub
	
	''' <summary>
	''' When useDatabaseDefaults is True, defaults come from ForceDefaults instead of SetDefaults.
	''' When it is False, no defaults are applied at all, which differs from the parameterless
	''' constructor.
	''' </summary>
	Public Sub New(useDatabaseDefaults As Boolean)
		SetSQLProps
		If useDatabaseDefaults Then
			ForceDefaults
		End If
		MarkNew()
	End Sub
	
	Private Sub InitSetDefaults()
		SetDefaults
	End Sub

	''' <summary>
	''' MarkNew is not called here, so whether the object counts as new or loaded is left to
	''' LoadByKey.
	''' </summary>
	Public Sub New(keyID as Object)
		SetSQLProps
		InitSetDefaults
		LoadByKey(keyID)
	End Sub
		 
	''' <summary>
	''' columnName is expected to be a database column name such as those in the Columns structure.
	''' </summary>
	Public Sub New(columnName As String, columnValue As Object)
		SetSQLProps
		InitSetDefaults
		LoadByParam(columnName,columnValue)
	End Sub
	
	''' <summary>
	''' This is called from every constructor and from the Schema getter. It can be called
	''' repeatedly because GetTableSchema builds only once.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
#End Region

#Region "Schema and Query Accessor"
	''' <summary>
	''' The schema is built lazily here, so CreateQuery and the column accessors work even before
	''' any instance has been constructed.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
			If BaseSchema Is Nothing Then
				SetSQLProps
			End If
			Return BaseSchema
		End Get
	End Property

	Private Shared Sub GetTableSchema()
		' Without this guard, each new instance would rebuild the columns and register the schema
		' with the provider again.
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("A_ProfessorDisciplinasSalaDeEstudo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
			' The order in which columns are added below fixes their indexes 0 to 6, and the
			' *Column accessors further down read the columns by those indexes. Inserting or
			' reordering a column here shifts every accessor.
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			'columns

			Dim colvarPkProfessorDisciplinasSalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarPkProfessorDisciplinasSalaDeEstudo.ColumnName = "PK_ProfessorDisciplinasSalaDeEstudo"
			colvarPkProfessorDisciplinasSalaDeEstudo.DataType = DbType.Int32
			colvarPkProfessorDisciplinasSalaDeEstudo.MaxLength = 0
			' The key is auto-increment, so the database assigns it on insert. Insert never sets
			' it, and Update needs it to identify the row.
			colvarPkProfessorDisciplinasSalaDeEstudo.AutoIncrement = True
			colvarPkProfessorDisciplinasSalaDeEstudo.IsNullable = False
			colvarPkProfessorDisciplinasSalaDeEstudo.IsPrimaryKey = True
			colvarPkProfessorDisciplinasSalaDeEstudo.IsForeignKey = False
			colvarPkProfessorDisciplinasSalaDeEstudo.IsReadOnly = False
			schema.Columns.Add(colvarPkProfessorDisciplinasSalaDeEstudo)


			Dim colvarFkDisciplinasSalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkDisciplinasSalaDeEstudo.ColumnName = "FK_DisciplinasSalaDeEstudo"
			colvarFkDisciplinasSalaDeEstudo.DataType = DbType.Int32
			colvarFkDisciplinasSalaDeEstudo.MaxLength = 0
			colvarFkDisciplinasSalaDeEstudo.AutoIncrement = False
			' The column is nullable, so the Fk_DisciplinasSalaDeEstudo getter maps a null to 0
			' and Fk_DisciplinasSalaDeEstudoHasValue reports whether a value is really set.
			colvarFkDisciplinasSalaDeEstudo.IsNullable = True
			colvarFkDisciplinasSalaDeEstudo.IsPrimaryKey = False
			colvarFkDisciplinasSalaDeEstudo.IsForeignKey = False
			colvarFkDisciplinasSalaDeEstudo.IsReadOnly = False
			schema.Columns.Add(colvarFkDisciplinasSalaDeEstudo)


			Dim colvarFkProfessor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkProfessor.ColumnName = "FK_Professor"
			colvarFkProfessor.DataType = DbType.Int32
			colvarFkProfessor.MaxLength = 0
			colvarFkProfessor.AutoIncrement = False
			colvarFkProfessor.IsNullable = True
			colvarFkProfessor.IsPrimaryKey = False
			colvarFkProfessor.IsForeignKey = False
			colvarFkProfessor.IsReadOnly = False
			schema.Columns.Add(colvarFkProfessor)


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


			' AnsiString with MaxLength 50 declares a non-Unicode column of at most 50 characters.
			' ModifiedBy below uses the same settings.
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 50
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
			colvarModifiedBy.MaxLength = 50
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False
			schema.Columns.Add(colvarModifiedBy)


			' BaseSchema is assigned before the schema is registered, and it is what the Schema
			' property returns from then on. The provider registration makes the table available
			' to queries by name.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_ProfessorDisciplinasSalaDeEstudo",schema)
		End If
	End Sub
	
	''' <summary>
	''' Reading Schema here triggers the lazy schema build if no instance exists yet.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region

#Region "Props"
	  	
	<XmlAttribute("Pk_ProfessorDisciplinasSalaDeEstudo")> _
	Public Property Pk_ProfessorDisciplinasSalaDeEstudo() As Integer
	  Get
	    ' The key column is non-nullable, so it is read directly as an Integer with no null
	    ' mapping.
	    Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorDisciplinasSalaDeEstudo)
	  End Get
	  Set(ByVal value As Integer)
	    SetColumnValue(Columns.Pk_ProfessorDisciplinasSalaDeEstudo, value)
	  End Set
	End Property

	
	<XmlAttribute("Fk_DisciplinasSalaDeEstudo")> _
	Public Property Fk_DisciplinasSalaDeEstudo() As Integer
	  Get
	    ' A null column comes back as 0, so 0 cannot be told apart from "not set". Check
	    ' Fk_DisciplinasSalaDeEstudoHasValue when that difference matters.
	    Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DisciplinasSalaDeEstudo)
		If colValue Is Nothing Then
			Return 0
		Else
			Return colValue.Value
		End If
	  End Get
	  Set(ByVal value As Integer)
	    SetColumnValue(Columns.Fk_DisciplinasSalaDeEstudo, value)
	  End Set
	End Property

	<XmlIgnore()> _
	Public Property Fk_DisciplinasSalaDeEstudoHasValue() As Boolean
	  Get
		 If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DisciplinasSalaDeEstudo) Is Nothing Then
			Return False
		 Else
			Return True
		 End If
	  End Get
	  Set(ByVal value As Boolean)
	    ' Setting False writes null. Setting True writes 0 only when the column is currently null.
	    ' For example, null becomes 0, while an existing 42 stays 42.
	    Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DisciplinasSalaDeEstudo)
	  	If Not value Then
	  		SetColumnValue(Columns.Fk_DisciplinasSalaDeEstudo, Nothing)
	  	Else
			If value And colValue Is Nothing Then
			    SetColumnValue(Columns.Fk_DisciplinasSalaDeEstudo, 0)
			End If
		End If
	  End Set
	End Property
		  	
	<XmlAttribute("Fk_Professor")> _
	Public Property Fk_Professor() As Integer
	  Get
	    ' This follows the same null-to-0 rule as Fk_DisciplinasSalaDeEstudo. Use
	    ' Fk_ProfessorHasValue to detect null.
	    Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor)
		If colValue Is Nothing Then
			Return 0
		Else
			Return colValue.Value
		End If
	  End Get
	  Set(ByVal value As Integer)
	    SetColumnValue(Columns.Fk_Professor, value)
	  End Set
	End Property

	<XmlIgnore()> _
	Public Property Fk_ProfessorHasValue() As Boolean
	  Get
		 If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor) Is Nothing Then
			Return False
		 Else
			Return True
		 End If
	  End Get
	  Set(ByVal value As Boolean)
	    ' Setting False clears the column to null. Setting True fills in 0 only when the column is
	    ' null and never overwrites an existing value.
	    Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor)
	  	If Not value Then
	  		SetColumnValue(Columns.Fk_Professor, Nothing)
	  	Else
			If value And colValue Is Nothing Then
			    SetColumnValue(Columns.Fk_Professor, 0)
			End If
		End If
	  End Set
	End Property
		  	
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
	  Get
	    ' A null column is reported as 1 January 1900. A date that was really stored as 1900-01-01
	    ' looks the same, so use CreatedOnHasValue to tell the two apart.
	    Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
		If colValue Is Nothing Then
			Return new DateTime(1900, 1, 1)
		Else
			Return colValue.Value
		End If
	  End Get
	  Set(ByVal value As DateTime)
	    SetColumnValue(Columns.CreatedOn, value)
	  End Set
	End Property

	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
	  Get
		 If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
			Return False
		 Else
			Return True
		 End If
	  End Get
	  Set(ByVal value As Boolean)
	    ' Setting True on a null column stores the 1900-01-01 sentinel, which from then on counts
	    ' as a real value.
	    Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
	  	If Not value Then
	  		SetColumnValue(Columns.CreatedOn, Nothing)
	  	Else
			If value And colValue Is Nothing Then
			    SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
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
	    ' ModifiedOn uses the same 1900-01-01 sentinel for null as CreatedOn.
	    Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
		If colValue Is Nothing Then
			Return new DateTime(1900, 1, 1)
		Else
			Return colValue.Value
		End If
	  End Get
	  Set(ByVal value As DateTime)
	    SetColumnValue(Columns.ModifiedOn, value)
	  End Set
	End Property

	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
	  Get
		 If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
			Return False
		 Else
			Return True
		 End If
	  End Get
	  Set(ByVal value As Boolean)
	    Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
	  	If Not value Then
	  		SetColumnValue(Columns.ModifiedOn, Nothing)
	  	Else
			If value And colValue Is Nothing Then
			    SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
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

	
#End Region
	
	''' <summary>
	''' Inserts a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Insert(varFk_DisciplinasSalaDeEstudo As Integer,varFk_Professor As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
		' The parameterless constructor marks the item new, so Save inserts it. Because the
		' Integer and DateTime arguments go through typed setters, none of these columns can be
		' inserted as null through this method.
		Dim item As ProfessorDisciplinasSalaDeEstudo = New ProfessorDisciplinasSalaDeEstudo()
		
		item.Fk_DisciplinasSalaDeEstudo = varFk_DisciplinasSalaDeEstudo
		item.Fk_Professor = varFk_Professor
	    
		item.CreatedOn = varCreatedOn
	    
		item.CreatedBy = varCreatedBy
	    
		item.ModifiedOn = varModifiedOn
	    
		item.ModifiedBy = varModifiedBy
	    
		' The current web user's name is used when a request context exists. Otherwise the thread
		' principal's name is passed to Save.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Update(varPk_ProfessorDisciplinasSalaDeEstudo As Integer,varFk_DisciplinasSalaDeEstudo As Integer,varFk_Professor As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
		' A fresh instance is filled in rather than the existing row being loaded, so every column
		' is overwritten with the arguments, including CreatedOn and CreatedBy.
		Dim item As ProfessorDisciplinasSalaDeEstudo = New ProfessorDisciplinasSalaDeEstudo()
		
		item.Pk_ProfessorDisciplinasSalaDeEstudo = varPk_ProfessorDisciplinasSalaDeEstudo
	    
		item.Fk_DisciplinasSalaDeEstudo = varFk_DisciplinasSalaDeEstudo
	    
		item.Fk_Professor = varFk_Professor
	    
		item.CreatedOn = varCreatedOn
	    
		item.CreatedBy = varCreatedBy
	    
		item.ModifiedOn = varModifiedOn
	    
		item.ModifiedBy = varModifiedBy
	    
		' This overrides the MarkNew done by the constructor. Without it, Save would insert a new
		' row instead of updating the row whose key was set above.
		item.IsNew = False  
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	
	#Region "Columns Struct"
 	  ''' <summary>
 	  ''' The column accessors read columns by position, and the positions must match the order in
 	  ''' which GetTableSchema adds columns, where index 0 is the key.
 	  ''' </summary>
 	  Public Shared ReadOnly Property Pk_ProfessorDisciplinasSalaDeEstudoColumn() As TableSchema.TableColumn
	 	Get
	   		Return Schema.Columns(0)
	 	End Get
	End Property   
	
	 Public Shared ReadOnly Property Fk_DisciplinasSalaDeEstudoColumn() As TableSchema.TableColumn
	 	Get
	   		Return Schema.Columns(1)
	 	End Get
	End Property   
	
	 Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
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
	 ''' Index 6 is the last of the seven columns added in GetTableSchema.
	 ''' </summary>
	 Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
	 	Get
	   		Return Schema.Columns(6)
	 	End Get
	End Property   
	

#End Region	
#Region "Columns Struct"
	''' <summary>
	''' The shared strings hold the database column names that the property accessors pass to
	''' GetColumnValue and SetColumnValue.
	''' </summary>
	Public Structure Columns
		Public x As Integer
		Public Shared Pk_ProfessorDisciplinasSalaDeEstudo As String = "PK_ProfessorDisciplinasSalaDeEstudo"
		Public Shared Fk_DisciplinasSalaDeEstudo As String = "FK_DisciplinasSalaDeEstudo"
		Public Shared Fk_Professor As String = "FK_Professor"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
	End Structure
#End Region

End Class
End Namespace
