' Maps rows of the A_DisciplinasSalaDeEstudo table in the dbo schema onto a SubSonic ActiveRecord.
' Each row holds a key, two nullable integer references and four audit columns. Every constructor
' first calls SetSQLProps, which builds the column schema once and registers it with the SubSonic
' provider for this database, so later queries by table name can find it. Typed properties read
' and write column values through the names in the Columns structure, and the HasValue companions
' expose the nulls that the plain getters hide behind defaults. Insert and Update build a record
' from their arguments and save it under the current user's name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' This is an ActiveRecord class which wraps the A_DisciplinasSalaDeEstudo table.
	''' </summary>
	<Serializable()> _
	Public Class DisciplinasSalaDeEstudo
		Inherits ActiveRecord(Of DisciplinasSalaDeEstudo)
		#Region ".ctors and Default Settings"

		''' <summary>
		''' Creates an unsaved record with code-side defaults; MarkNew makes a later Save insert
		''' rather than update.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults runs instead of the code-side defaults;
		''' when it is False, neither default step runs before the record is marked new.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub


		''' <summary>
		''' Wraps SetDefaults so that the key and parameter constructors share one default step.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by its primary-key value, once the schema and defaults are in
		''' place.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads the row whose named column equals the given value; pass one of the strings held in
		''' Columns as the name.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		''' <summary>
		''' Cheap to call repeatedly: GetTableSchema does nothing once IsSchemaInitialized is set,
		''' so every constructor can call it.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

	#End Region

	#Region "Schema and Query Accessor"

		''' <summary>
		''' Builds the schema lazily on first access, so the shared column accessors and CreateQuery
		''' work before any record has been constructed.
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
			' This guard keeps the table and its columns from being built and registered more than
			' once.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tbl As TableSchema.Table = New TableSchema.Table("A_DisciplinasSalaDeEstudo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				tbl.Columns = New TableSchema.TableColumnCollection()
				tbl.SchemaName = "dbo"
				' Column order matters: the typed column accessors further down fetch columns by
				' index 0 to 6, in the order they are added here.
				Dim colvarPkDisciplinasSalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarPkDisciplinasSalaDeEstudo.ColumnName = "PK_DisciplinasSalaDeEstudo"
				colvarPkDisciplinasSalaDeEstudo.DataType = DbType.[Int32]
				colvarPkDisciplinasSalaDeEstudo.MaxLength = 0
				' AutoIncrement marks the key as generated by the database, so an inserted row
				' gets its key from there and not from Pk_DisciplinasSalaDeEstudo.
				colvarPkDisciplinasSalaDeEstudo.AutoIncrement = True
				colvarPkDisciplinasSalaDeEstudo.IsNullable = False
				colvarPkDisciplinasSalaDeEstudo.IsPrimaryKey = True
				colvarPkDisciplinasSalaDeEstudo.IsForeignKey = False
				colvarPkDisciplinasSalaDeEstudo.IsReadOnly = False
				tbl.Columns.Add(colvarPkDisciplinasSalaDeEstudo)
				
				Dim colvarFkDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarFkDisciplina.ColumnName = "FK_Disciplina"
				colvarFkDisciplina.DataType = DbType.[Int32]
				colvarFkDisciplina.MaxLength = 0
				colvarFkDisciplina.AutoIncrement = false
				colvarFkDisciplina.IsNullable = true
				colvarFkDisciplina.IsPrimaryKey = false
				' Both reference columns are nullable integers and are declared in this schema
				' without a foreign-key flag.
				colvarFkDisciplina.IsForeignKey = false
				colvarFkDisciplina.IsReadOnly = false
				tbl.Columns.Add(colvarFkDisciplina)
				
				Dim colvarFkSalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarFkSalaDeEstudo.ColumnName = "FK_SalaDeEstudo"
				colvarFkSalaDeEstudo.DataType = DbType.[Int32]
				colvarFkSalaDeEstudo.MaxLength = 0
				colvarFkSalaDeEstudo.AutoIncrement = false
				colvarFkSalaDeEstudo.IsNullable = true
				colvarFkSalaDeEstudo.IsPrimaryKey = false
				colvarFkSalaDeEstudo.IsForeignKey = false
				colvarFkSalaDeEstudo.IsReadOnly = false
				tbl.Columns.Add(colvarFkSalaDeEstudo)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				tbl.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarCreatedBy.ColumnName = "CreatedBy"
				' AnsiString with MaxLength 50 describes a non-Unicode text column of up to 50
				' characters; the CreatedBy and ModifiedBy setters pass values through without
				' checking length.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				tbl.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				tbl.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				tbl.Columns.Add(colvarModifiedBy)
				
				' Schema checks BaseSchema to decide whether setup is still needed, so assigning
				' it here ends the lazy build.
				BaseSchema = tbl
				' add this schema to the provider
				' so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_DisciplinasSalaDeEstudo",tbl)
			End If
		End Sub

		''' <summary>
		''' Returns a SubSonic Query bound to this table, building the schema first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
	#End Region

	#Region "Props"
		
		<XmlAttribute("Pk_DisciplinasSalaDeEstudo")> _
		Public Property Pk_DisciplinasSalaDeEstudo As Integer 
			Get
				' The key column is not nullable, so it is read as a plain Integer.
				Return GetColumnValue(Of Integer)(Columns.Pk_DisciplinasSalaDeEstudo)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_DisciplinasSalaDeEstudo, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Disciplina")> _
		Public Property Fk_Disciplina As Integer 
			Get
				' A database null reads as 0, so a stored 0 and a null look the same here; use
				' Fk_DisciplinaHasValue to tell them apart.
				Return GetColumnValue(Of Integer?)(Columns.Fk_Disciplina).GetValueOrDefault(0)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_Disciplina, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_DisciplinaHasValue As Boolean 
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Disciplina).HasValue
			End Get
			Set(value As Boolean)
				' False stores null; True fills only a null with 0 and keeps any stored value. For
				' example, 7 stays 7 and null becomes 0.
				Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Disciplina)
				If Not value Then
					SetColumnValue(Columns.Fk_Disciplina, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.Fk_Disciplina, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_SalaDeEstudo")> _
		Public Property Fk_SalaDeEstudo As Integer 
			Get
				' Uses the same null-to-0 mapping as Fk_Disciplina.
				Return GetColumnValue(Of Integer?)(Columns.Fk_SalaDeEstudo).GetValueOrDefault(0)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_SalaDeEstudo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_SalaDeEstudoHasValue As Boolean 
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_SalaDeEstudo).HasValue
			End Get
			Set(value As Boolean)
				' Follows the same rules as Fk_DisciplinaHasValue: False clears the column to
				' null, and True turns only a null into 0.
				Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_SalaDeEstudo)
				If Not value Then
					SetColumnValue(Columns.Fk_SalaDeEstudo, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.Fk_SalaDeEstudo, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As Date 
			Get
				' A null reads as the fixed fallback date built here, which is the same value
				' CreatedOnHasValue writes when set to True; check CreatedOnHasValue to tell a
				' stored date from a null.
				Return GetColumnValue(Of Date?)(Columns.CreatedOn).GetValueOrDefault(New Date(1900,1,1))
			End Get
			Set(value As Date)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean 
			Get
				Return GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue
			End Get
			Set(value As Boolean)
				' False stores null; True replaces only a null with the fallback date and keeps
				' any stored date.
				Dim colValue As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.CreatedOn, New Date(1900,1,1))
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
		Public Property ModifiedOn As Date 
			Get
				' Uses the same fallback-date rule as CreatedOn; check ModifiedOnHasValue to
				' detect a null.
				Return GetColumnValue(Of Date?)(Columns.ModifiedOn).GetValueOrDefault(New Date(1900,1,1))
			End Get
			Set(value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean 
			Get
				Return GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue
			End Get
			Set(value As Boolean)
				' False clears the column to null; True writes the fallback date only when the
				' column is null.
				Dim colValue As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New Date(1900,1,1))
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
		
	#End Region
	
	#Region "Data Methods"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_Disciplina As Integer,varFk_SalaDeEstudo As Integer,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String)
			' The constructor marks this record as new, so Save inserts it and the key comes from
			' the database. The arguments are non-nullable, so this route always writes values
			' into the nullable columns and never nulls.
			Dim item As DisciplinasSalaDeEstudo = New DisciplinasSalaDeEstudo()
			
			item.Fk_Disciplina = varFk_Disciplina
			
			item.Fk_SalaDeEstudo = varFk_SalaDeEstudo
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
		
			' The name passed to Save comes from the web request's user while a request is
			' running, otherwise from the thread's current principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If	
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_DisciplinasSalaDeEstudo As Integer,varFk_Disciplina As Integer,varFk_SalaDeEstudo As Integer,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String)
			' No existing row is loaded: every column is taken from the arguments, so each stored
			' field is overwritten with what the caller passes.
			Dim item As DisciplinasSalaDeEstudo = New DisciplinasSalaDeEstudo()
			
				item.Pk_DisciplinasSalaDeEstudo = varPk_DisciplinasSalaDeEstudo
			
				item.Fk_Disciplina = varFk_Disciplina
			
				item.Fk_SalaDeEstudo = varFk_SalaDeEstudo
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			' The constructor marked the record as new; without resetting that, Save would insert
			' a new row instead of updating the row with this key.
			item.IsNew = False
		
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If	
		End Sub
	
	#End Region
	
	#Region "Typed Columns"
	
		Public Shared ReadOnly Property Pk_DisciplinasSalaDeEstudoColumn() As TableSchema.TableColumn
			Get
				' Index 0 relies on the order in which GetTableSchema adds columns; reordering
				' those additions changes what each of these accessors returns.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_SalaDeEstudoColumn() As TableSchema.TableColumn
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
		
	#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column names used as keys by GetColumnValue and SetColumnValue; each string
		''' matches a name given to a schema column, even where the field name differs in letter
		''' case.
		''' </summary>
		Public Structure Columns
		
			 ''' <summary>
			 ''' A Visual Basic Structure must declare at least one instance member, so x sits
			 ''' alongside the shared names.
			 ''' </summary>
			 Dim x As Integer
			
			Public Shared Pk_DisciplinasSalaDeEstudo As String = "PK_DisciplinasSalaDeEstudo"
			Public Shared Fk_Disciplina As String = "FK_Disciplina"
			Public Shared Fk_SalaDeEstudo As String = "FK_SalaDeEstudo"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			
		End Structure
		
		#End Region	
	End Class

End Namespace
