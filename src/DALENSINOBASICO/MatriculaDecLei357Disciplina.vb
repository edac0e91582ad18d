' Maps rows of the dbo table M_MatriculaDecLei357Disciplina, reached through the provider
' SubSonicProviderEnsinoBasico, onto ActiveRecord objects that can be loaded, edited and saved.
' GetTableSchema builds the schema on first need, caches it in BaseSchema and registers it with
' the provider, and every constructor triggers that build first. Properties read and write values
' through the base class using the name strings in Columns. The typed column accessors index the
' schema by the order in which columns were added. Nullable integer and date columns read as plain
' values, with a default for null and a HasValue flag. Insert and Update fill a fresh instance and
' save it under the current user's name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Marked Serializable, and each column property carries an XmlAttribute, so an instance serializes
''' with one attribute per column; the HasValue flags are marked XmlIgnore and are left out.
''' </summary>
<Serializable()> _
Public Class MatriculaDecLei357Disciplina
	Inherits ActiveRecord(Of MatriculaDecLei357Disciplina)
#Region "Default Settings"
	''' <summary>
	''' Creates an unsaved record: the schema is ensured first, SetDefaults applies defaults, and
	''' MarkNew flags the object so that Save performs an insert.
	''' </summary>
	Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub

	''' <summary>
	''' Same as the default constructor except that SetDefaults is skipped; ForceDefaults runs only
	''' when useDatabaseDefaults is True, and the record is marked new either way.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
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
	''' Loads an existing row by primary key after defaults are set; unlike the two constructors
	''' above, it does not call MarkNew and leaves the record's state to LoadByKey.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' Loads the row matched by a column name and value, for example Columns.CodigoMISI with a code
	''' string; pass the names held in Columns, which are the schema's column names rather than the
	''' property names.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName, columnValue)
	End Sub

	''' <summary>
	''' Only delegates to GetTableSchema; every constructor calls it first, so the schema exists
	''' before any column value is read or set.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
#End Region
#Region "Schema Accessor"
	''' <summary>
	''' Returns the cached schema and builds it on first access; CreateQuery and every typed column
	''' accessor go through here, so they work before any instance is created.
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
	''' Builds the ten-column schema only while IsSchemaInitialized is False. The order of the Add
	''' calls fixes each column's index, and the typed column accessors rely on it: CodigoMISI is
	''' added fourth and is read back as Columns(3). Inserting or reordering a column here shifts
	''' every accessor after it.
	''' </summary>
	Private Shared Sub GetTableSchema()
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schemaTable As TableSchema.Table = New TableSchema.Table("M_MatriculaDecLei357Disciplina", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
			schemaTable.Columns = New TableSchema.TableColumnCollection()
			schemaTable.SchemaName = "dbo"
			'columns

			Dim colvarPk_MatriculaDecLei357Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarPk_MatriculaDecLei357Disciplina.ColumnName = "PK_MatriculaDecLei357Disciplina"
			colvarPk_MatriculaDecLei357Disciplina.DataType = DbType.Int32
			colvarPk_MatriculaDecLei357Disciplina.MaxLength = 0
			' The key is an identity column, so Insert leaves it unset and Update must supply it.
			colvarPk_MatriculaDecLei357Disciplina.AutoIncrement = True
			colvarPk_MatriculaDecLei357Disciplina.IsNullable = False
			colvarPk_MatriculaDecLei357Disciplina.IsPrimaryKey = True
			colvarPk_MatriculaDecLei357Disciplina.IsForeignKey = False
			colvarPk_MatriculaDecLei357Disciplina.IsReadOnly = False
			schemaTable.Columns.Add(colvarPk_MatriculaDecLei357Disciplina)

			' Both integer links are nullable and are not flagged as foreign keys, so the schema
			' holds them as plain nullable integers.
			Dim colvarFk_MatriculaDecLei357 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarFk_MatriculaDecLei357.ColumnName = "FK_MatriculaDecLei357"
			colvarFk_MatriculaDecLei357.DataType = DbType.Int32
			colvarFk_MatriculaDecLei357.MaxLength = 0
			colvarFk_MatriculaDecLei357.AutoIncrement = False
			colvarFk_MatriculaDecLei357.IsNullable = True
			colvarFk_MatriculaDecLei357.IsPrimaryKey = False
			colvarFk_MatriculaDecLei357.IsForeignKey = False
			colvarFk_MatriculaDecLei357.IsReadOnly = False
			schemaTable.Columns.Add(colvarFk_MatriculaDecLei357)

			Dim colvarFk_DisciplinaMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarFk_DisciplinaMISI.ColumnName = "FK_DisciplinaMISI"
			colvarFk_DisciplinaMISI.DataType = DbType.Int32
			colvarFk_DisciplinaMISI.MaxLength = 0
			colvarFk_DisciplinaMISI.AutoIncrement = False
			colvarFk_DisciplinaMISI.IsNullable = True
			colvarFk_DisciplinaMISI.IsPrimaryKey = False
			colvarFk_DisciplinaMISI.IsForeignKey = False
			colvarFk_DisciplinaMISI.IsReadOnly = False
			schemaTable.Columns.Add(colvarFk_DisciplinaMISI)

			Dim colvarCodigoMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarCodigoMISI.ColumnName = "CodigoMISI"
			' AnsiString with MaxLength 50 describes a non-Unicode column of at most 50
			' characters; Parametro and Avaliacao below allow 255.
			colvarCodigoMISI.DataType = DbType.AnsiString
			colvarCodigoMISI.MaxLength = 50
			colvarCodigoMISI.AutoIncrement = False
			colvarCodigoMISI.IsNullable = True
			colvarCodigoMISI.IsPrimaryKey = False
			colvarCodigoMISI.IsForeignKey = False
			colvarCodigoMISI.IsReadOnly = False
			schemaTable.Columns.Add(colvarCodigoMISI)

			Dim colvarParametro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarParametro.ColumnName = "Parametro"
			colvarParametro.DataType = DbType.AnsiString
			colvarParametro.MaxLength = 255
			colvarParametro.AutoIncrement = False
			colvarParametro.IsNullable = True
			colvarParametro.IsPrimaryKey = False
			colvarParametro.IsForeignKey = False
			colvarParametro.IsReadOnly = False
			schemaTable.Columns.Add(colvarParametro)

			Dim colvarAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarAvaliacao.ColumnName = "Avaliacao"
			colvarAvaliacao.DataType = DbType.AnsiString
			colvarAvaliacao.MaxLength = 255
			colvarAvaliacao.AutoIncrement = False
			colvarAvaliacao.IsNullable = True
			colvarAvaliacao.IsPrimaryKey = False
			colvarAvaliacao.IsForeignKey = False
			colvarAvaliacao.IsReadOnly = False
			schemaTable.Columns.Add(colvarAvaliacao)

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


				' BaseSchema is assigned before registration, so later Schema calls return this
				' object; registering it under the table name lets provider-level queries look the
				' table up.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_MatriculaDecLei357Disciplina", schemaTable)
			End If
		End Sub
#End Region
#Region "Query Accessor"
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region

#Region "Props"
  
	<XmlAttribute("Pk_MatriculaDecLei357Disciplina")> _
	Public Property Pk_MatriculaDecLei357Disciplina() As Integer
	 Get
		 Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaDecLei357Disciplina)
	 End Get
		Set(ByVal value As Integer )
		 SetColumnValue(Columns.Pk_MatriculaDecLei357Disciplina, value)
		End Set
	End Property
	  
	''' <summary>
	''' A null column reads as 0, so a missing link and a stored 0 look the same here; check
	''' Fk_MatriculaDecLei357HasValue to tell them apart. Setting any value, including 0, makes the
	''' column non-null.
	''' </summary>
	<XmlAttribute("Fk_MatriculaDecLei357")> _
	Public Property Fk_MatriculaDecLei357() As Integer
	 Get
		 Dim col As Integer? = GetColumnValue(Of Integer? )(Columns.Fk_MatriculaDecLei357)
		 If Not col.HasValue Then
			 Return 0
		 Else
			 Return col.Value
		 End If
	 End Get
		Set(ByVal value As Integer )
		 SetColumnValue(Columns.Fk_MatriculaDecLei357, value)
		End Set
	End Property
	
	''' <summary>
	''' The getter reports whether the column is non-null. Setting False writes Nothing and so nulls
	''' the column. Setting True writes 0 only when the column is null, so a stored value such as 42
	''' is kept and a null becomes 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_MatriculaDecLei357HasValue() As Boolean
		Get
			If Not GetColumnValue(Of Integer? )(Columns.Fk_MatriculaDecLei357) Is Nothing Then
					Return True
				Else
					Return False
				End If
		End Get
		Set(ByVal value As Boolean)
			Dim col As Integer? = GetColumnValue(Of Integer? )(Columns.Fk_MatriculaDecLei357)
			If Not value Then
				SetColumnValue(Columns.Fk_MatriculaDecLei357, Nothing)
			Else
				If value And col Is Nothing Then
					SetColumnValue(Columns.Fk_MatriculaDecLei357, 0)
				End If
			End If
		End Set
	End Property	  
	''' <summary>
	''' Uses the same null-to-0 mapping as Fk_MatriculaDecLei357; use Fk_DisciplinaMISIHasValue to
	''' detect null.
	''' </summary>
	<XmlAttribute("Fk_DisciplinaMISI")> _
	Public Property Fk_DisciplinaMISI() As Integer
	 Get
		 Dim col As Integer? = GetColumnValue(Of Integer? )(Columns.Fk_DisciplinaMISI)
		 If Not col.HasValue Then
			 Return 0
		 Else
			 Return col.Value
		 End If
	 End Get
		Set(ByVal value As Integer )
		 SetColumnValue(Columns.Fk_DisciplinaMISI, value)
		End Set
	End Property
	
	''' <summary>
	''' Follows the same rules as Fk_MatriculaDecLei357HasValue: False nulls the column, and True
	''' turns a null into 0 while leaving a set value alone.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_DisciplinaMISIHasValue() As Boolean
		Get
			If Not GetColumnValue(Of Integer? )(Columns.Fk_DisciplinaMISI) Is Nothing Then
					Return True
				Else
					Return False
				End If
		End Get
		Set(ByVal value As Boolean)
			Dim col As Integer? = GetColumnValue(Of Integer? )(Columns.Fk_DisciplinaMISI)
			If Not value Then
				SetColumnValue(Columns.Fk_DisciplinaMISI, Nothing)
			Else
				If value And col Is Nothing Then
					SetColumnValue(Columns.Fk_DisciplinaMISI, 0)
				End If
			End If
		End Set
	End Property	  
	<XmlAttribute("CodigoMISI")> _
	Public Property CodigoMISI() As String
	 Get
		 Return GetColumnValue(Of String)(Columns.CodigoMISI)
	 End Get
		Set(ByVal value As String )
		 SetColumnValue(Columns.CodigoMISI, value)
		End Set
	End Property
	  
	<XmlAttribute("Parametro")> _
	Public Property Parametro() As String
	 Get
		 Return GetColumnValue(Of String)(Columns.Parametro)
	 End Get
		Set(ByVal value As String )
		 SetColumnValue(Columns.Parametro, value)
		End Set
	End Property
	  
	<XmlAttribute("Avaliacao")> _
	Public Property Avaliacao() As String
	 Get
		 Return GetColumnValue(Of String)(Columns.Avaliacao)
	 End Get
		Set(ByVal value As String )
		 SetColumnValue(Columns.Avaliacao, value)
		End Set
	End Property
	  
	''' <summary>
	''' A null CreatedOn reads as 1 January 1900, and ModifiedOn below does the same; the HasValue
	''' flag separates null from a stored value of that date.
	''' </summary>
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
	 Get
		 Dim result As DateTime
		 Dim col As DateTime? = GetColumnValue(Of DateTime? )(Columns.CreatedOn)
		 If Not col.HasValue Then
			 result = New DateTime(1900, 1, 1)
		 Else
			 result = col.Value
		 End If
		 Return result
	 End Get
		Set(ByVal value As DateTime )
		 SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting True on a null column stores 1900-01-01, so the getter returns the same date as
	''' before, but the flag now reads True and the date is saved; setting False nulls the column.
	''' </summary>
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			If Not GetColumnValue(Of DateTime? )(Columns.CreatedOn) Is Nothing Then
					Return True
				Else
					Return False
				End If
		End Get
		Set(ByVal value As Boolean)
			Dim col As DateTime? = GetColumnValue(Of DateTime? )(Columns.CreatedOn)
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			Else
				If value And col Is Nothing Then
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
		Set(ByVal value As String )
		 SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
	  
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
	 Get
		 Dim result As DateTime
		 Dim col As DateTime? = GetColumnValue(Of DateTime? )(Columns.ModifiedOn)
		 If Not col.HasValue Then
			 result = New DateTime(1900, 1, 1)
		 Else
			 result = col.Value
		 End If
		 Return result
	 End Get
		Set(ByVal value As DateTime )
		 SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			If Not GetColumnValue(Of DateTime? )(Columns.ModifiedOn) Is Nothing Then
					Return True
				Else
					Return False
				End If
		End Get
		Set(ByVal value As Boolean)
			Dim col As DateTime? = GetColumnValue(Of DateTime? )(Columns.ModifiedOn)
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			Else
				If value And col Is Nothing Then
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
		Set(ByVal value As String )
		 SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property
	  
#End Region
	
#Region "ForeignKey Properties"
	
	
#End Region
		
#Region "One to One Helpers"
	
	
#End Region
	
#Region "Array Helpers"
	
#End Region
	
#Region "Create,Update Helper"
  
   ''' <summary>
   ''' Inserts one row from the arguments. The constructor marks the instance as new, every column
   ''' except the identity key is assigned, and Save writes the row. The link and date parameters
   ''' are not nullable, so rows inserted here never hold null in those columns: passing 0 stores 0,
   ''' and passing a default DateTime stores that date.
   ''' </summary>
   Public Shared Sub Insert(varFk_MatriculaDecLei357 As Integer ,varFk_DisciplinaMISI As Integer ,varCodigoMISI As String ,varParametro As String ,varAvaliacao As String ,varCreatedOn As DateTime ,varCreatedBy As String ,varModifiedOn As DateTime ,varModifiedBy As String )

		Dim item As New MatriculaDecLei357Disciplina()
	
     	item.Fk_MatriculaDecLei357  = varFk_MatriculaDecLei357
	
     	item.Fk_DisciplinaMISI  = varFk_DisciplinaMISI
	
     	item.CodigoMISI  = varCodigoMISI
	
     	item.Parametro  = varParametro
	
     	item.Avaliacao  = varAvaliacao
	
     	item.CreatedOn  = varCreatedOn
	
     	item.CreatedBy  = varCreatedBy
	
     	item.ModifiedOn  = varModifiedOn
	
     	item.ModifiedBy  = varModifiedBy
	
	
		
		' Inside a web request, the saving user's name comes from the request's identity;
		' otherwise it comes from the current thread's principal.
		if System.Web.HttpContext.Current IsNot nothing then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)		
		end if
		
	End Sub
	
  
   ''' <summary>
   ''' Overwrites the row whose key is varPk_MatriculaDecLei357Disciplina with all the arguments,
   ''' without loading the row first. Any column that should not change must be passed its current
   ''' value, and none of the nullable link or date columns can be set to null through this helper.
   ''' </summary>
   Public Shared Sub Update(varPk_MatriculaDecLei357Disciplina As Integer ,varFk_MatriculaDecLei357 As Integer ,varFk_DisciplinaMISI As Integer ,varCodigoMISI As String ,varParametro As String ,varAvaliacao As String ,varCreatedOn As DateTime ,varCreatedBy As String ,varModifiedOn As DateTime ,varModifiedBy As String )

		Dim item As New MatriculaDecLei357Disciplina()
	
     	item.Pk_MatriculaDecLei357Disciplina  = varPk_MatriculaDecLei357Disciplina
	
     	item.Fk_MatriculaDecLei357  = varFk_MatriculaDecLei357
	
     	item.Fk_DisciplinaMISI  = varFk_DisciplinaMISI
	
     	item.CodigoMISI  = varCodigoMISI
	
     	item.Parametro  = varParametro
	
     	item.Avaliacao  = varAvaliacao
	
     	item.CreatedOn  = varCreatedOn
	
     	item.CreatedBy  = varCreatedBy
	
     	item.ModifiedOn  = varModifiedOn
	
     	item.ModifiedBy  = varModifiedBy
	
     	' The constructor called MarkNew; clearing IsNew here makes Save update the existing row
     	' instead of inserting a copy.
     	item.IsNew = False
		
		if System.Web.HttpContext.Current IsNot nothing then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)		
		end if
		
	End Sub
	
	
#End Region
	
#Region "Typed Columns"
	
	''' <summary>
	''' Index 0 is the key because it was the first column added in GetTableSchema; indexes 1
	''' through 9 below follow the same Add order.
	''' </summary>
	Public Shared ReadOnly Property Pk_MatriculaDecLei357DisciplinaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_MatriculaDecLei357Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_DisciplinaMISIColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property CodigoMISIColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property ParametroColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property AvaliacaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
#End Region
	
#Region "Fetch By Param"
	
#End Region
	
#Region "Fetch By ID Helper"
			
#End Region
	
#Region "DB Helpers"
			
#End Region
	
#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names that GetColumnValue, SetColumnValue and LoadByParam use as
	''' keys; each string must equal the ColumnName given in GetTableSchema, which differs in case
	''' from the field name, as with Pk_ versus PK_.
	''' </summary>
	Public Structure Columns
		 Public x As Integer
		 Public Shared Pk_MatriculaDecLei357Disciplina As String = "PK_MatriculaDecLei357Disciplina"
		 Public Shared Fk_MatriculaDecLei357 As String = "FK_MatriculaDecLei357"
		 Public Shared Fk_DisciplinaMISI As String = "FK_DisciplinaMISI"
		 Public Shared CodigoMISI As String = "CodigoMISI"
		 Public Shared Parametro As String = "Parametro"
		 Public Shared Avaliacao As String = "Avaliacao"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
	End Structure
#End Region
	
End Class
End Namespace
