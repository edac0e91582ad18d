' Maps rows of the A_SumariosSalaDeEstudo table in the dbo schema to objects through the SubSonic
' ActiveRecord base class, using the provider named SubSonicProviderEnsinoBasico. Every
' constructor first builds a shared column schema, once per process, and registers it with that
' provider. After that, the typed properties read and write column values by the names held in the
' Columns structure. Nullable integer and date columns are exposed as plain values with fixed
' fallbacks, and each has a companion HasValue flag. The shared Insert and Update methods fill a
' new object and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' This is an ActiveRecord class which wraps the A_SumariosSalaDeEstudo table.
	''' </summary>
	<Serializable()> _
	Public Class SumariosSalaDeEstudo
		Inherits ActiveRecord(Of SumariosSalaDeEstudo)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a blank record: the schema is loaded first so the column defaults from
		''' SetDefaults have columns to fill, and MarkNew makes the next Save an insert.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one skips SetDefaults and only calls
		''' ForceDefaults when the flag is True, so a False argument leaves every column unset
		''' before MarkNew.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults = True Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Kept as its own step so the constructors share one call for applying the ActiveRecord
		''' defaults after the schema exists.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row through its primary key value; the schema must be built first
		''' because LoadByKey needs the key column from it.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row whose named column matches the given value; the column name is expected to
		''' be one of the strings in the Columns structure.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Each constructor calls this before anything else, because all column access below goes
		''' through BaseSchema.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on demand when it is read before any instance exists, which is what
		''' the shared helpers such as CreateQuery and the *Column properties rely on.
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
		''' Runs its body only while IsSchemaInitialized is False, so the columns are defined once
		''' and later calls do nothing. The order of the Add calls sets each column's index, and the
		''' *Column properties further down read by those indexes.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If(Not IsSchemaInitialized)Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("A_SumariosSalaDeEstudo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkSumariosSalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Identity key: AutoIncrement is set so the database assigns it on insert, which
				' is why Insert never sets this column.
				colvarPkSumariosSalaDeEstudo.ColumnName = "PK_SumariosSalaDeEstudo"
				colvarPkSumariosSalaDeEstudo.DataType = DbType.Int32
				colvarPkSumariosSalaDeEstudo.MaxLength = 0
				colvarPkSumariosSalaDeEstudo.AutoIncrement = true
				colvarPkSumariosSalaDeEstudo.IsNullable = false
				colvarPkSumariosSalaDeEstudo.IsPrimaryKey = true
				colvarPkSumariosSalaDeEstudo.IsForeignKey = false
				colvarPkSumariosSalaDeEstudo.IsReadOnly = false
				
				schema.Columns.Add(colvarPkSumariosSalaDeEstudo)
				
				' Nullable integer column, flagged as not a foreign key in this schema. Its
				' property turns NULL into 0, so callers need Fk_SalaDeEstudoHasValue to tell the
				' two apart.
				Dim colvarFkSalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkSalaDeEstudo.ColumnName = "FK_SalaDeEstudo"
				colvarFkSalaDeEstudo.DataType = DbType.Int32
				colvarFkSalaDeEstudo.MaxLength = 0
				colvarFkSalaDeEstudo.AutoIncrement = false
				colvarFkSalaDeEstudo.IsNullable = true
				colvarFkSalaDeEstudo.IsPrimaryKey = false
				colvarFkSalaDeEstudo.IsForeignKey = false
				colvarFkSalaDeEstudo.IsReadOnly = false
				
				schema.Columns.Add(colvarFkSalaDeEstudo)
				
				Dim colvarDataSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDataSumario.ColumnName = "DataSumario"
				colvarDataSumario.DataType = DbType.DateTime
				colvarDataSumario.MaxLength = 0
				colvarDataSumario.AutoIncrement = false
				colvarDataSumario.IsNullable = true
				colvarDataSumario.IsPrimaryKey = false
				colvarDataSumario.IsForeignKey = false
				colvarDataSumario.IsReadOnly = false
				
				schema.Columns.Add(colvarDataSumario)
				
				Dim colvarDataGravacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDataGravacao.ColumnName = "DataGravacao"
				colvarDataGravacao.DataType = DbType.DateTime
				colvarDataGravacao.MaxLength = 0
				colvarDataGravacao.AutoIncrement = false
				colvarDataGravacao.IsNullable = true
				colvarDataGravacao.IsPrimaryKey = false
				colvarDataGravacao.IsForeignKey = false
				colvarDataGravacao.IsReadOnly = false
				
				schema.Columns.Add(colvarDataGravacao)
				
				' AnsiString with MaxLength 4000 describes a non-Unicode text column; no length
				' check is made here before saving.
				Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarObservacoes.ColumnName = "Observacoes"
				colvarObservacoes.DataType = DbType.AnsiString
				colvarObservacoes.MaxLength = 4000
				colvarObservacoes.AutoIncrement = false
				colvarObservacoes.IsNullable = true
				colvarObservacoes.IsPrimaryKey = false
				colvarObservacoes.IsForeignKey = false
				colvarObservacoes.IsReadOnly = false
				
				schema.Columns.Add(colvarObservacoes)
				
				' Start and end times are kept as text of up to 50 characters, not as a date or
				' time type, so nothing here parses or compares them.
				Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarHoraInicio.ColumnName = "HoraInicio"
				colvarHoraInicio.DataType = DbType.AnsiString
				colvarHoraInicio.MaxLength = 50
				colvarHoraInicio.AutoIncrement = false
				colvarHoraInicio.IsNullable = true
				colvarHoraInicio.IsPrimaryKey = false
				colvarHoraInicio.IsForeignKey = false
				colvarHoraInicio.IsReadOnly = false
				
				schema.Columns.Add(colvarHoraInicio)
				
				Dim colvarHoraFim As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarHoraFim.ColumnName = "HoraFim"
				colvarHoraFim.DataType = DbType.AnsiString
				colvarHoraFim.MaxLength = 50
				colvarHoraFim.AutoIncrement = false
				colvarHoraFim.IsNullable = true
				colvarHoraFim.IsPrimaryKey = false
				colvarHoraFim.IsForeignKey = false
				colvarHoraFim.IsReadOnly = false
				
				schema.Columns.Add(colvarHoraFim)
				
				Dim colvarTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTexto.ColumnName = "Texto"
				colvarTexto.DataType = DbType.AnsiString
				colvarTexto.MaxLength = 4000
				colvarTexto.AutoIncrement = false
				colvarTexto.IsNullable = true
				colvarTexto.IsPrimaryKey = false
				colvarTexto.IsForeignKey = false
				colvarTexto.IsReadOnly = false
				
				schema.Columns.Add(colvarTexto)
				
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
				colvarCreatedBy.MaxLength = 50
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
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarFkDisciplinaSalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkDisciplinaSalaDeEstudo.ColumnName = "FK_DisciplinaSalaDeEstudo"
				colvarFkDisciplinaSalaDeEstudo.DataType = DbType.Int32
				colvarFkDisciplinaSalaDeEstudo.MaxLength = 0
				colvarFkDisciplinaSalaDeEstudo.AutoIncrement = false
				colvarFkDisciplinaSalaDeEstudo.IsNullable = true
				colvarFkDisciplinaSalaDeEstudo.IsPrimaryKey = false
				colvarFkDisciplinaSalaDeEstudo.IsForeignKey = false
				colvarFkDisciplinaSalaDeEstudo.IsReadOnly = false
				
				schema.Columns.Add(colvarFkDisciplinaSalaDeEstudo)
				
				Dim colvarFkProfessorDisciplinasSalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkProfessorDisciplinasSalaDeEstudo.ColumnName = "FK_ProfessorDisciplinasSalaDeEstudo"
				colvarFkProfessorDisciplinasSalaDeEstudo.DataType = DbType.Int32
				colvarFkProfessorDisciplinasSalaDeEstudo.MaxLength = 0
				colvarFkProfessorDisciplinasSalaDeEstudo.AutoIncrement = false
				colvarFkProfessorDisciplinasSalaDeEstudo.IsNullable = true
				colvarFkProfessorDisciplinasSalaDeEstudo.IsPrimaryKey = false
				colvarFkProfessorDisciplinasSalaDeEstudo.IsForeignKey = false
				colvarFkProfessorDisciplinasSalaDeEstudo.IsReadOnly = false
				
				schema.Columns.Add(colvarFkProfessorDisciplinasSalaDeEstudo)
				
				' BaseSchema is assigned before registration so the Schema property returns this
				' instance from now on.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_SumariosSalaDeEstudo",schema)
			End If
		End Sub
		
		''' <summary>
		''' Goes through Schema rather than BaseSchema so a query can be built before any instance
		''' has been constructed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_SumariosSalaDeEstudo")> _
		Public Property Pk_SumariosSalaDeEstudo As Integer
			Get
				' The key column is not nullable, so it is read directly without a HasValue
				' companion.
				Return GetColumnValue(Of Integer)(Columns.Pk_SumariosSalaDeEstudo)
			End Get
			Set
				SetColumnValue(Columns.Pk_SumariosSalaDeEstudo, value)
			End Set
		End Property
		
		''' <summary>
		''' A NULL stored value reads as 0, so a real 0 and a missing value look the same through
		''' this property.
		''' </summary>
		<XmlAttribute("Fk_SalaDeEstudo")> _
		Public Property Fk_SalaDeEstudo As Integer
			Get
				Dim resultValue As Integer = 0
				Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_SalaDeEstudo)
				If temp.HasValue Then
					resultValue = temp.Value
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.Fk_SalaDeEstudo, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting False stores NULL. Setting True stores 0 only when the column is currently NULL
		''' and leaves any existing value alone; for example, True on a stored 7 keeps 7.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_SalaDeEstudoHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.Fk_SalaDeEstudo) IsNot Nothing, True, False)
			End Get
			Set
				Dim temp As Integer?
					temp = GetColumnValue(Of Integer?)(Columns.Fk_SalaDeEstudo)
					If Not value Then
						SetColumnValue(Columns.Fk_SalaDeEstudo, Nothing)
					ElseIf value And Not(temp.HasValue) Then 
						SetColumnValue(Columns.Fk_SalaDeEstudo, 0)
					End If
				
			End Set
		End Property
		
		''' <summary>
		''' A NULL date is returned as 1 January 1900 instead of raising an error, so callers should
		''' check DataSumarioHasValue before trusting the result.
		''' </summary>
		<XmlAttribute("DataSumario")> _
		Public Property DataSumario As DateTime
			Get
				Dim resultValue As DateTime
				Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataSumario)
				If temp.HasValue Then
					resultValue = temp.Value
				Else 
					resultValue = New DateTime(1900, 1, 1) 
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.DataSumario, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting True on a NULL column writes 1 January 1900. The getter of DataSumario then
		''' returns the same date as before, but this flag now reads True because a real value is
		''' stored.
		''' </summary>
		<XmlIgnore()> _
		Public Property DataSumarioHasValue As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.DataSumario) IsNot Nothing, True, False)
			End Get
			Set
				Dim temp As DateTime?
					temp = GetColumnValue(Of DateTime?)(Columns.DataSumario)
					If Not value Then
						SetColumnValue(Columns.DataSumario, Nothing)
					ElseIf value And Not(temp.HasValue) Then 
						SetColumnValue(Columns.DataSumario, New DateTime(1900, 1, 1))
					End If
				
			End Set
		End Property
		
		''' <summary>
		''' Uses the same 1 January 1900 fallback as DataSumario when the stored value is NULL.
		''' </summary>
		<XmlAttribute("DataGravacao")> _
		Public Property DataGravacao As DateTime
			Get
				Dim resultValue As DateTime
				Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataGravacao)
				If temp.HasValue Then
					resultValue = temp.Value
				Else 
					resultValue = New DateTime(1900, 1, 1) 
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.DataGravacao, value)
			End Set
		End Property
		
		''' <summary>
		''' Same pattern as DataSumarioHasValue: False clears the column to NULL, and True fills it
		''' with 1 January 1900 only if it is empty.
		''' </summary>
		<XmlIgnore()> _
		Public Property DataGravacaoHasValue As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.DataGravacao) IsNot Nothing, True, False)
			End Get
			Set
				Dim temp As DateTime?
					temp = GetColumnValue(Of DateTime?)(Columns.DataGravacao)
					If Not value Then
						SetColumnValue(Columns.DataGravacao, Nothing)
					ElseIf value And Not(temp.HasValue) Then 
						SetColumnValue(Columns.DataGravacao, New DateTime(1900, 1, 1))
					End If
				
			End Set
		End Property
		
		''' <summary>
		''' Text columns pass straight through with no HasValue companion and no fallback value.
		''' </summary>
		<XmlAttribute("Observacoes")> _
		Public Property Observacoes As String
			Get
				Return GetColumnValue(Of String)(Columns.Observacoes)
			End Get
			Set
				SetColumnValue(Columns.Observacoes, value)
			End Set
		End Property
		
		<XmlAttribute("HoraInicio")> _
		Public Property HoraInicio As String
			Get
				Return GetColumnValue(Of String)(Columns.HoraInicio)
			End Get
			Set
				SetColumnValue(Columns.HoraInicio, value)
			End Set
		End Property
		
		<XmlAttribute("HoraFim")> _
		Public Property HoraFim As String
			Get
				Return GetColumnValue(Of String)(Columns.HoraFim)
			End Get
			Set
				SetColumnValue(Columns.HoraFim, value)
			End Set
		End Property
		
		<XmlAttribute("Texto")> _
		Public Property Texto As String
			Get
				Return GetColumnValue(Of String)(Columns.Texto)
			End Get
			Set
				SetColumnValue(Columns.Texto, value)
			End Set
		End Property
		
		''' <summary>
		''' Read with the same 1 January 1900 fallback as the other nullable dates; this property
		''' does not stamp the value itself.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim resultValue As DateTime
				Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If temp.HasValue Then
					resultValue = temp.Value
				Else 
					resultValue = New DateTime(1900, 1, 1) 
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' False stores NULL; True writes 1 January 1900 only when nothing is stored.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing, True, False)
			End Get
			Set
				Dim temp As DateTime?
					temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
					If Not value Then
						SetColumnValue(Columns.CreatedOn, Nothing)
					ElseIf value And Not(temp.HasValue) Then 
						SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
					End If
				
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		''' <summary>
		''' A NULL value reads as 1 January 1900, matching the other date properties.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim resultValue As DateTime
				Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If temp.HasValue Then
					resultValue = temp.Value
				Else 
					resultValue = New DateTime(1900, 1, 1) 
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' Follows the same clear-or-fill rule as the other date HasValue flags.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing, True, False)
			End Get
			Set
				Dim temp As DateTime?
					temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
					If Not value Then
						SetColumnValue(Columns.ModifiedOn, Nothing)
					ElseIf value And Not(temp.HasValue) Then 
						SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
					End If
				
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0; use Fk_DisciplinaSalaDeEstudoHasValue to tell NULL apart from a stored
		''' 0.
		''' </summary>
		<XmlAttribute("Fk_DisciplinaSalaDeEstudo")> _
		Public Property Fk_DisciplinaSalaDeEstudo As Integer
			Get
				Dim resultValue As Integer = 0
				Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_DisciplinaSalaDeEstudo)
				If temp.HasValue Then
					resultValue = temp.Value
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.Fk_DisciplinaSalaDeEstudo, value)
			End Set
		End Property
		
		''' <summary>
		''' True writes 0 only into an empty column; False stores NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_DisciplinaSalaDeEstudoHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.Fk_DisciplinaSalaDeEstudo) IsNot Nothing, True, False)
			End Get
			Set
				Dim temp As Integer?
					temp = GetColumnValue(Of Integer?)(Columns.Fk_DisciplinaSalaDeEstudo)
					If Not value Then
						SetColumnValue(Columns.Fk_DisciplinaSalaDeEstudo, Nothing)
					ElseIf value And Not(temp.HasValue) Then 
						SetColumnValue(Columns.Fk_DisciplinaSalaDeEstudo, 0)
					End If
				
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0, the same as the other integer key columns.
		''' </summary>
		<XmlAttribute("Fk_ProfessorDisciplinasSalaDeEstudo")> _
		Public Property Fk_ProfessorDisciplinasSalaDeEstudo As Integer
			Get
				Dim resultValue As Integer = 0
				Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorDisciplinasSalaDeEstudo)
				If temp.HasValue Then
					resultValue = temp.Value
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.Fk_ProfessorDisciplinasSalaDeEstudo, value)
			End Set
		End Property
		
		''' <summary>
		''' Same clear-or-fill rule as Fk_SalaDeEstudoHasValue, with 0 as the fill value.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_ProfessorDisciplinasSalaDeEstudoHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.Fk_ProfessorDisciplinasSalaDeEstudo) IsNot Nothing, True, False)
			End Get
			Set
				Dim temp As Integer?
					temp = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorDisciplinasSalaDeEstudo)
					If Not value Then
						SetColumnValue(Columns.Fk_ProfessorDisciplinasSalaDeEstudo, Nothing)
					ElseIf value And Not(temp.HasValue) Then 
						SetColumnValue(Columns.Fk_ProfessorDisciplinasSalaDeEstudo, 0)
					End If
				
			End Set
		End Property
		
		#End Region
		
		#Region "ForeignKey Properties"
		
		
		#End Region
		
		#Region "Methods"
		
	''' <summary>
	''' Builds a new record from every column except the identity key and saves it, so the save
	''' inserts. The parameters are not nullable, so each nullable column is written with a value;
	''' for example, passing 0 as varFk_SalaDeEstudo stores 0, not NULL.
	''' </summary>
	Public Shared Sub Insert(varFk_SalaDeEstudo As Integer,varDataSumario As DateTime,varDataGravacao As DateTime,varObservacoes As String,varHoraInicio As String,varHoraFim As String,varTexto As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varFk_DisciplinaSalaDeEstudo As Integer,varFk_ProfessorDisciplinasSalaDeEstudo As Integer)
		Dim item As New SumariosSalaDeEstudo()
			item.Fk_SalaDeEstudo = varFk_SalaDeEstudo
			item.DataSumario = varDataSumario
			item.DataGravacao = varDataGravacao
			item.Observacoes = varObservacoes
			item.HoraInicio = varHoraInicio
			item.HoraFim = varHoraFim
			item.Texto = varTexto
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.Fk_DisciplinaSalaDeEstudo = varFk_DisciplinaSalaDeEstudo
			item.Fk_ProfessorDisciplinasSalaDeEstudo = varFk_ProfessorDisciplinasSalaDeEstudo
				' Inside a web request the web user's name is passed to Save; otherwise the thread
				' principal's name is used.
				If (System.Web.HttpContext.Current IsNot Nothing) Then
					item.Save(System.Web.HttpContext.Current.User.Identity.Name)
				Else
					item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
				End If
	End Sub
	
	''' <summary>
	''' Overwrites every column of the row with the given key using the supplied values. The object
	''' is built fresh and is not loaded from the database, so a column that is left out of the
	''' arguments is still written with whatever value is passed.
	''' </summary>
	Public Shared Sub Update(varPk_SumariosSalaDeEstudo As Integer,varFk_SalaDeEstudo As Integer,varDataSumario As DateTime,varDataGravacao As DateTime,varObservacoes As String,varHoraInicio As String,varHoraFim As String,varTexto As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varFk_DisciplinaSalaDeEstudo As Integer,varFk_ProfessorDisciplinasSalaDeEstudo As Integer)
		Dim item As New SumariosSalaDeEstudo()
			item.Pk_SumariosSalaDeEstudo = varPk_SumariosSalaDeEstudo
			item.Fk_SalaDeEstudo = varFk_SalaDeEstudo
			item.DataSumario = varDataSumario
			item.DataGravacao = varDataGravacao
			item.Observacoes = varObservacoes
			item.HoraInicio = varHoraInicio
			item.HoraFim = varHoraFim
			item.Texto = varTexto
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.Fk_DisciplinaSalaDeEstudo = varFk_DisciplinaSalaDeEstudo
			item.Fk_ProfessorDisciplinasSalaDeEstudo = varFk_ProfessorDisciplinasSalaDeEstudo
	' The constructor marked the item as new; clearing IsNew makes Save update the row with this
	' key instead of inserting a new one.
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
		''' The positional indexes follow the order of the Add calls in GetTableSchema, so index 0
		''' is the identity key; reordering those calls changes what each accessor returns.
		''' </summary>
		Public Shared ReadOnly Property Pk_SumariosSalaDeEstudoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_SalaDeEstudoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataSumarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataGravacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property HoraFimColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property TextoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_DisciplinaSalaDeEstudoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ProfessorDisciplinasSalaDeEstudoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		''' <summary>
		''' These strings are the keys used by GetColumnValue and SetColumnValue and must equal the
		''' ColumnName values set in GetTableSchema, including their case.
		''' </summary>
		Public Structure Columns
			Dim x As Integer
			Public Shared Pk_SumariosSalaDeEstudo As String = "PK_SumariosSalaDeEstudo"
			Public Shared Fk_SalaDeEstudo As String = "FK_SalaDeEstudo"
			Public Shared DataSumario As String = "DataSumario"
			Public Shared DataGravacao As String = "DataGravacao"
			Public Shared Observacoes As String = "Observacoes"
			Public Shared HoraInicio As String = "HoraInicio"
			Public Shared HoraFim As String = "HoraFim"
			Public Shared Texto As String = "Texto"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared Fk_DisciplinaSalaDeEstudo As String = "FK_DisciplinaSalaDeEstudo"
			Public Shared Fk_ProfessorDisciplinasSalaDeEstudo As String = "FK_ProfessorDisciplinasSalaDeEstudo"
		End Structure
		
		#End Region
		
	End Class
	
End Namespace
