' Maps one row of the table D_HabilitacoesCEFTipo5e6 onto a SubSonic ActiveRecord object and
' describes the table's eighteen columns. The shared schema is built lazily by GetTableSchema,
' stored in BaseSchema and registered with the "SubSonicProviderIdentificacao" provider. After
' that, Schema, CreateQuery and the XxxColumn accessors read it from there. Each instance property
' reads and writes its column through GetColumnValue and SetColumnValue, keyed by the name strings
' held in the Columns structure. The shared Insert and Update methods fill a fresh instance from
' arguments and call Save with the current user's identity name. Columns that allow null have a
' companion XxxHasValue property, because their typed getters turn null into 0, False or a fixed
' DateTime.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.Common
Imports System.Xml.Serialization
Namespace LorroTix.TORMERIO
	''' <summary>
	''' Serializable permits binary serialization. Every public read/write property marked
	''' XmlAttribute goes to XML, while the XxxHasValue flags are XmlIgnore. A null numeric column
	''' is therefore written as 0 and comes back as a stored 0 when the object is deserialized
	''' through the setters.
	''' </summary>
	<Serializable()> _
	Public Class HabilitacoesCEFTipo5e6 
		 Inherits ActiveRecord(Of HabilitacoesCEFTipo5e6)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds an empty record for insertion. The schema is ensured first so that SetDefaults
		''' and MarkNew can work with the column list, and MarkNew makes a later Save issue an
		''' insert.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults True the column defaults come from ForceDefaults. With False no
		''' defaults are applied at all, not even SetDefaults. Either way the record is marked new.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Kept as a private wrapper so each public constructor runs the same default step before
		''' loading or marking.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary key after applying defaults. MarkNew is not called
		''' here, so whether Save updates or inserts depends on what LoadByKey finds.
		''' </summary>
		Public Sub New(keyID As Object)
		  SetSQLProps()
		  InitSetDefaults()
		  LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads the row whose column columnName equals columnValue. columnName should be one of
		''' the strings in the Columns structure, such as "ECT" rather than "Ect".
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		
		''' <summary>
		''' Every constructor calls this first. It only delegates to GetTableSchema, whose guard
		''' makes repeated calls cheap.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' A shared, lazily built accessor. Every XxxColumn property and CreateQuery go through it,
		''' so the schema exists before its columns are indexed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' BaseSchema is still Nothing only before the first GetTableSchema run has
				' assigned it.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Builds the table description once per process and stores it in shared state. The same
		''' provider name is used to create the table and to register it, so a query built from
		''' Schema later resolves to this definition.
		''' </summary>
		Private Shared Sub GetTableSchema()			
			' The IsSchemaInitialized check keeps the column list from being rebuilt or registered
			' again on every constructor call.
			If Not IsSchemaInitialized Then			
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("D_HabilitacoesCEFTipo5e6", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				' The collection starts empty, and the order of the following Add calls fixes the
				' index of each column.
				schema.Columns = New TableSchema.TableColumnCollection()
				' Queries built from this schema address the table under the dbo schema.
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_HabilitacoesCEFTipo5e6 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The key is an auto-increment Int32 that cannot be null. Insert therefore never
				' sets it and lets the database assign it, while Update must supply it to find the
				' row.
				colvarPk_HabilitacoesCEFTipo5e6.ColumnName = "PK_HabilitacoesCEFTipo5e6"
				colvarPk_HabilitacoesCEFTipo5e6.DataType = DbType.Int32
				colvarPk_HabilitacoesCEFTipo5e6.MaxLength = 0
				colvarPk_HabilitacoesCEFTipo5e6.AutoIncrement = true
				colvarPk_HabilitacoesCEFTipo5e6.IsNullable = false
				colvarPk_HabilitacoesCEFTipo5e6.IsPrimaryKey = true
				colvarPk_HabilitacoesCEFTipo5e6.IsForeignKey = false
				colvarPk_HabilitacoesCEFTipo5e6.IsReadOnly = false
				
				' This first Add makes the key index 0, which Pk_HabilitacoesCEFTipo5e6Column
				' relies on. Inserting or reordering Add calls would shift every index used in the
				' Columns Struct region.
				schema.Columns.Add(colvarPk_HabilitacoesCEFTipo5e6)
				
				Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Aluno.ColumnName = "FK_Aluno"
				colvarFk_Aluno.DataType = DbType.Int32
				colvarFk_Aluno.MaxLength = 0
				colvarFk_Aluno.AutoIncrement = false
				' IsNullable True here matches the nullable read in Fk_Aluno and the
				' Fk_AlunoHasValue flag. Each column below that is marked nullable and value-typed
				' gets the same pair.
				colvarFk_Aluno.IsNullable = true
				colvarFk_Aluno.IsPrimaryKey = false
				colvarFk_Aluno.IsForeignKey = false
				colvarFk_Aluno.IsReadOnly = false
				
				schema.Columns.Add(colvarFk_Aluno)
				
				Dim colvarFk_Curso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Curso.ColumnName = "FK_Curso"
				colvarFk_Curso.DataType = DbType.Int32
				colvarFk_Curso.MaxLength = 0
				colvarFk_Curso.AutoIncrement = false
				colvarFk_Curso.IsNullable = true
				colvarFk_Curso.IsPrimaryKey = false
				colvarFk_Curso.IsForeignKey = false
				colvarFk_Curso.IsReadOnly = false
				
				schema.Columns.Add(colvarFk_Curso)
				
				Dim colvarNomeCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNomeCurso.ColumnName = "NomeCurso"
				' AnsiString describes a non-Unicode text column. MaxLength 255 is the declared
				' size that SubSonic sees for NomeCurso.
				colvarNomeCurso.DataType = DbType.AnsiString
				colvarNomeCurso.MaxLength = 255
				colvarNomeCurso.AutoIncrement = false
				colvarNomeCurso.IsNullable = true
				colvarNomeCurso.IsPrimaryKey = false
				colvarNomeCurso.IsForeignKey = false
				colvarNomeCurso.IsReadOnly = false
				
				schema.Columns.Add(colvarNomeCurso)
				
				Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarRegistoManual.ColumnName = "RegistoManual"
				' RegistoManual is a nullable Boolean, so its property has three states: stored
				' True, stored False, or null read as False.
				colvarRegistoManual.DataType = DbType.Boolean
				colvarRegistoManual.MaxLength = 0
				colvarRegistoManual.AutoIncrement = false
				colvarRegistoManual.IsNullable = true
				colvarRegistoManual.IsPrimaryKey = false
				colvarRegistoManual.IsForeignKey = false
				colvarRegistoManual.IsReadOnly = false
				
				schema.Columns.Add(colvarRegistoManual)
				
				Dim colvarEct As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The database name is the upper-case "ECT", while the property is Ect. Lookups
				' must use Columns.Ect, which holds "ECT", and not the property name.
				colvarEct.ColumnName = "ECT"
				colvarEct.DataType = DbType.Double
				colvarEct.MaxLength = 0
				colvarEct.AutoIncrement = false
				colvarEct.IsNullable = true
				colvarEct.IsPrimaryKey = false
				colvarEct.IsForeignKey = false
				colvarEct.IsReadOnly = false
				
				schema.Columns.Add(colvarEct)
				
				Dim colvarPaf As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Same casing split as ECT: the column is "PAF", the property Paf.
				colvarPaf.ColumnName = "PAF"
				colvarPaf.DataType = DbType.Double
				colvarPaf.MaxLength = 0
				colvarPaf.AutoIncrement = false
				colvarPaf.IsNullable = true
				colvarPaf.IsPrimaryKey = false
				colvarPaf.IsForeignKey = false
				colvarPaf.IsReadOnly = false
				
				schema.Columns.Add(colvarPaf)
				
				Dim colvarDataConclusao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDataConclusao.ColumnName = "DataConclusao"
				' The two dates and the audit dates below are nullable DateTime columns. Their
				' getters replace null with one fixed DateTime value instead of the type default.
				colvarDataConclusao.DataType = DbType.DateTime
				colvarDataConclusao.MaxLength = 0
				colvarDataConclusao.AutoIncrement = false
				colvarDataConclusao.IsNullable = true
				colvarDataConclusao.IsPrimaryKey = false
				colvarDataConclusao.IsForeignKey = false
				colvarDataConclusao.IsReadOnly = false
				
				schema.Columns.Add(colvarDataConclusao)
				
				Dim colvarDataDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDataDiploma.ColumnName = "DataDiploma"
				colvarDataDiploma.DataType = DbType.DateTime
				colvarDataDiploma.MaxLength = 0
				colvarDataDiploma.AutoIncrement = false
				colvarDataDiploma.IsNullable = true
				colvarDataDiploma.IsPrimaryKey = false
				colvarDataDiploma.IsForeignKey = false
				colvarDataDiploma.IsReadOnly = false
				
				schema.Columns.Add(colvarDataDiploma)
				
				Dim colvarMediaSociocultural As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarMediaSociocultural.ColumnName = "MediaSociocultural"
				colvarMediaSociocultural.DataType = DbType.Double
				colvarMediaSociocultural.MaxLength = 0
				colvarMediaSociocultural.AutoIncrement = false
				colvarMediaSociocultural.IsNullable = true
				colvarMediaSociocultural.IsPrimaryKey = false
				colvarMediaSociocultural.IsForeignKey = false
				colvarMediaSociocultural.IsReadOnly = false
				
				schema.Columns.Add(colvarMediaSociocultural)
				
				Dim colvarMediaCientifica As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarMediaCientifica.ColumnName = "MediaCientifica"
				colvarMediaCientifica.DataType = DbType.Double
				colvarMediaCientifica.MaxLength = 0
				colvarMediaCientifica.AutoIncrement = false
				colvarMediaCientifica.IsNullable = true
				colvarMediaCientifica.IsPrimaryKey = false
				colvarMediaCientifica.IsForeignKey = false
				colvarMediaCientifica.IsReadOnly = false
				
				schema.Columns.Add(colvarMediaCientifica)
				
				Dim colvarMediaTecnologica As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarMediaTecnologica.ColumnName = "MediaTecnologica"
				colvarMediaTecnologica.DataType = DbType.Double
				colvarMediaTecnologica.MaxLength = 0
				colvarMediaTecnologica.AutoIncrement = false
				colvarMediaTecnologica.IsNullable = true
				colvarMediaTecnologica.IsPrimaryKey = false
				colvarMediaTecnologica.IsForeignKey = false
				colvarMediaTecnologica.IsReadOnly = false
				
				schema.Columns.Add(colvarMediaTecnologica)
				
				Dim colvarFk_NivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' FK_NivelEnsino is nullable like FK_Aluno and FK_Curso, so its getter also reads
				' null as 0.
				colvarFk_NivelEnsino.ColumnName = "FK_NivelEnsino"
				colvarFk_NivelEnsino.DataType = DbType.Int32
				colvarFk_NivelEnsino.MaxLength = 0
				colvarFk_NivelEnsino.AutoIncrement = false
				colvarFk_NivelEnsino.IsNullable = true
				colvarFk_NivelEnsino.IsPrimaryKey = false
				colvarFk_NivelEnsino.IsForeignKey = false
				colvarFk_NivelEnsino.IsReadOnly = false
				
				schema.Columns.Add(colvarFk_NivelEnsino)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are ordinary nullable columns
				' here. Insert and Update overwrite all four from their arguments.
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
				' The two audit name columns are declared AnsiString of length 50.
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
				
				Dim colvarMediaAcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarMediaAcesso.ColumnName = "MediaAcesso"
				' MediaAcesso is stored as Int32, unlike the three other Media columns, which are
				' Double.
				colvarMediaAcesso.DataType = DbType.Int32
				colvarMediaAcesso.MaxLength = 0
				colvarMediaAcesso.AutoIncrement = false
				colvarMediaAcesso.IsNullable = true
				colvarMediaAcesso.IsPrimaryKey = false
				colvarMediaAcesso.IsForeignKey = false
				colvarMediaAcesso.IsReadOnly = false
				
				schema.Columns.Add(colvarMediaAcesso)
				
				' Once this is set, Schema returns this table object. The next line makes it
				' reachable by name through the provider.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacoesCEFTipo5e6",schema)
			End If
		End Sub
		''' <summary>
		''' Returns a new SubSonic Query over this table. Reading Schema first guarantees the
		''' definition is built before the query uses it.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		<XmlAttribute("Pk_HabilitacoesCEFTipo5e6")> _
		Public Property Pk_HabilitacoesCEFTipo5e6() As Integer
			Get
				' The key is read as a plain Integer with no null handling, since the column is
				' declared not nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacoesCEFTipo5e6)
			End Get
			Set
				SetColumnValue(Columns.Pk_HabilitacoesCEFTipo5e6, value)
			End Set
		End Property
		  
		''' <summary>
		''' The getter returns Nothing for a null column, which Visual Basic converts to 0 for an
		''' Integer. A stored 0 and a null therefore look the same here, and only Fk_AlunoHasValue
		''' tells them apart.
		''' </summary>
		<XmlAttribute("Fk_Aluno")> _
		Public Property Fk_Aluno() As Integer
			Get
				Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
				if not hasValue.HasValue then
				return Nothing
				else
				return hasValue.Value
				end if
			End Get
			Set 
				' Assigning any Integer, 0 included, stores a non-null value. Setting
				' Fk_AlunoHasValue to False is the only way shown to make the column null again.
				SetColumnValue(Columns.Fk_Aluno, value)
			End Set
		End Property
		
		''' <summary>
		''' Reports whether FK_Aluno is non-null, and can set it. Tracing the setter: False always
		''' stores null; True on a null column stores 0; True on a column holding 5 leaves the 5
		''' unchanged.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_AlunoHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)

			' The current value is read before branching, so that setting True never overwrites an
			' existing value.
			If NOT value Then
				SetColumnValue(Columns.Fk_Aluno, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				' 0 is the value the getter would have shown while the column was null, so
				' switching to non-null does not change what Fk_Aluno returns.
				SetColumnValue(Columns.Fk_Aluno, 0)
			End If
		End Set
		End Property
		  
		<XmlAttribute("Fk_Curso")> _
		Public Property Fk_Curso() As Integer
			Get
				Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso)
				if not hasValue.HasValue then
				return Nothing
				else
				return hasValue.Value
				end if
			End Get
			Set 
				' As with Fk_Aluno, a plain assignment always makes FK_Curso non-null.
				SetColumnValue(Columns.Fk_Curso, value)
			End Set
		End Property
		
		''' <summary>
		''' Same three-way setter as Fk_AlunoHasValue: False stores null; True stores 0 only if the
		''' column was null.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_CursoHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso)

			If NOT value Then
				SetColumnValue(Columns.Fk_Curso, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				SetColumnValue(Columns.Fk_Curso, 0)
			End If
		End Set
		End Property
		  
		''' <summary>
		''' Strings need no HasValue companion, because a null column comes back as Nothing and
		''' Nothing can be assigned directly.
		''' </summary>
		<XmlAttribute("NomeCurso")> _
		Public Property NomeCurso() As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeCurso)
			End Get
			Set
				SetColumnValue(Columns.NomeCurso, value)
			End Set
		End Property
		  
		<XmlAttribute("RegistoManual")> _
		Public Property RegistoManual() As Boolean
			Get
				' Nothing returned from a Boolean getter becomes False, so a null RegistoManual
				' reads as False.
				Dim hasValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
				if not hasValue.HasValue then
				return Nothing
				else
				return hasValue.Value
				end if
			End Get
			Set 
				SetColumnValue(Columns.RegistoManual, value)
			End Set
		End Property
		
		''' <summary>
		''' This is the only way to tell a null RegistoManual from a stored False. Setting True on a
		''' null column stores False, keeping the visible value unchanged.
		''' </summary>
		<XmlIgnore()> _
		Public Property RegistoManualHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)

			If NOT value Then
				SetColumnValue(Columns.RegistoManual, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				SetColumnValue(Columns.RegistoManual, false)
			End If
		End Set
		End Property
		  
		''' <summary>
		''' A null ECT reads as 0.0, Visual Basic's conversion of Nothing to Double. A real 0.0
		''' needs EctHasValue to be told apart.
		''' </summary>
		<XmlAttribute("Ect")> _
		Public Property Ect() As Double
			Get
				Dim hasValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Ect)
				if not hasValue.HasValue then
				return Nothing
				else
				return hasValue.Value
				end if
			End Get
			Set 
				SetColumnValue(Columns.Ect, value)
			End Set
		End Property
		
		''' <summary>
		''' False stores null; True on a null ECT stores 0; True on a stored 3.5 keeps 3.5.
		''' </summary>
		<XmlIgnore()> _
		Public Property EctHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of Double))(Columns.Ect).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Ect)

			If NOT value Then
				SetColumnValue(Columns.Ect, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				SetColumnValue(Columns.Ect, 0)
			End If
		End Set
		End Property
		  
		''' <summary>
		''' Same null-to-0.0 rule as Ect, for the PAF column.
		''' </summary>
		<XmlAttribute("Paf")> _
		Public Property Paf() As Double
			Get
				Dim hasValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Paf)
				if not hasValue.HasValue then
				return Nothing
				else
				return hasValue.Value
				end if
			End Get
			Set 
				SetColumnValue(Columns.Paf, value)
			End Set
		End Property
		
		''' <summary>
		''' Mirrors EctHasValue for PAF.
		''' </summary>
		<XmlIgnore()> _
		Public Property PafHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of Double))(Columns.Paf).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Paf)

			If NOT value Then
				SetColumnValue(Columns.Paf, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				SetColumnValue(Columns.Paf, 0)
			End If
		End Set
		End Property
		  
		''' <summary>
		''' Unlike the numeric properties, null does not become the DateTime type default here. It
		''' becomes an explicit DateTime built in the getter.
		''' </summary>
		<XmlAttribute("DataConclusao")> _
		Public Property DataConclusao() As DateTime
			Get
				Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao)
				if not hasValue.HasValue then
					return New DateTime(1900, 1, 1)
				else
					return hasValue.Value
				end if
			End Get
			Set 
				' Any assignment, including the same fixed DateTime the getter uses for null,
				' stores a non-null date. Only DataConclusaoHasValue tells a real null apart.
				SetColumnValue(Columns.DataConclusao, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataConclusaoHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao)

			If NOT value Then
				SetColumnValue(Columns.DataConclusao, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				' Stores the same DateTime the getter returns for null, so turning the flag on
				' does not change what DataConclusao reads.
				SetColumnValue(Columns.DataConclusao, new DateTime(1900, 1, 1))
			End If
		End Set
		End Property
		  
		''' <summary>
		''' Same null handling as DataConclusao: null reads as the fixed DateTime built below.
		''' </summary>
		<XmlAttribute("DataDiploma")> _
		Public Property DataDiploma() As DateTime
			Get
				Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDiploma)
				if not hasValue.HasValue then
					return New DateTime(1900, 1, 1)
				else
					return hasValue.Value
				end if
			End Get
			Set 
				SetColumnValue(Columns.DataDiploma, value)
			End Set
		End Property
		
		''' <summary>
		''' False stores null; True on a null column stores the getter's fixed DateTime; True on an
		''' existing date leaves it alone.
		''' </summary>
		<XmlIgnore()> _
		Public Property DataDiplomaHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDiploma).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDiploma)

			If NOT value Then
				SetColumnValue(Columns.DataDiploma, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				SetColumnValue(Columns.DataDiploma, new DateTime(1900, 1, 1))
			End If
		End Set
		End Property
		  
		''' <summary>
		''' Nullable Double average: null reads as 0.0, and a stored 0.0 reads the same.
		''' </summary>
		<XmlAttribute("MediaSociocultural")> _
		Public Property MediaSociocultural() As Double
			Get
				Dim hasValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaSociocultural)
				if not hasValue.HasValue then
				return Nothing
				else
				return hasValue.Value
				end if
			End Get
			Set 
				SetColumnValue(Columns.MediaSociocultural, value)
			End Set
		End Property
		
		''' <summary>
		''' Same three-way setter as EctHasValue.
		''' </summary>
		<XmlIgnore()> _
		Public Property MediaSocioculturalHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of Double))(Columns.MediaSociocultural).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaSociocultural)

			If NOT value Then
				SetColumnValue(Columns.MediaSociocultural, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				SetColumnValue(Columns.MediaSociocultural, 0)
			End If
		End Set
		End Property
		  
		''' <summary>
		''' Null MediaCientifica reads as 0.0.
		''' </summary>
		<XmlAttribute("MediaCientifica")> _
		Public Property MediaCientifica() As Double
			Get
				Dim hasValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaCientifica)
				if not hasValue.HasValue then
				return Nothing
				else
				return hasValue.Value
				end if
			End Get
			Set 
				SetColumnValue(Columns.MediaCientifica, value)
			End Set
		End Property
		
		''' <summary>
		''' Same three-way setter as EctHasValue, applied to MediaCientifica.
		''' </summary>
		<XmlIgnore()> _
		Public Property MediaCientificaHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of Double))(Columns.MediaCientifica).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaCientifica)

			If NOT value Then
				SetColumnValue(Columns.MediaCientifica, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				SetColumnValue(Columns.MediaCientifica, 0)
			End If
		End Set
		End Property
		  
		''' <summary>
		''' Null MediaTecnologica reads as 0.0.
		''' </summary>
		<XmlAttribute("MediaTecnologica")> _
		Public Property MediaTecnologica() As Double
			Get
				Dim hasValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaTecnologica)
				if not hasValue.HasValue then
				return Nothing
				else
				return hasValue.Value
				end if
			End Get
			Set 
				SetColumnValue(Columns.MediaTecnologica, value)
			End Set
		End Property
		
		''' <summary>
		''' Same three-way setter, applied to MediaTecnologica.
		''' </summary>
		<XmlIgnore()> _
		Public Property MediaTecnologicaHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of Double))(Columns.MediaTecnologica).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaTecnologica)

			If NOT value Then
				SetColumnValue(Columns.MediaTecnologica, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				SetColumnValue(Columns.MediaTecnologica, 0)
			End If
		End Set
		End Property
		  
		''' <summary>
		''' Null FK_NivelEnsino reads as 0, like the other Int32 foreign-key-style columns.
		''' </summary>
		<XmlAttribute("Fk_NivelEnsino")> _
		Public Property Fk_NivelEnsino() As Integer
			Get
				Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
				if not hasValue.HasValue then
				return Nothing
				else
				return hasValue.Value
				end if
			End Get
			Set 
				SetColumnValue(Columns.Fk_NivelEnsino, value)
			End Set
		End Property
		
		''' <summary>
		''' Same three-way setter as Fk_AlunoHasValue.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_NivelEnsinoHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)

			If NOT value Then
				SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				SetColumnValue(Columns.Fk_NivelEnsino, 0)
			End If
		End Set
		End Property
		  
		''' <summary>
		''' Null CreatedOn reads as the same fixed DateTime used by the other date properties.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				if not hasValue.HasValue then
					return New DateTime(1900, 1, 1)
				else
					return hasValue.Value
				end if
			End Get
			Set 
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' Same three-way setter as DataConclusaoHasValue.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

			If NOT value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
			End If
		End Set
		End Property
		  
		''' <summary>
		''' A plain string pass-through. Insert and Update assign it from their varCreatedBy
		''' argument.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		''' <summary>
		''' Null ModifiedOn reads as the fixed DateTime, like CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				if not hasValue.HasValue then
					return New DateTime(1900, 1, 1)
				else
					return hasValue.Value
				end if
			End Get
			Set 
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' Same three-way setter as DataConclusaoHasValue.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

			If NOT value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
			End If
		End Set
		End Property
		  
		''' <summary>
		''' A plain string pass-through, overwritten by Insert and Update from varModifiedBy.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		  
		''' <summary>
		''' Null MediaAcesso reads as 0. It is an Integer, so fractional averages cannot be stored
		''' in this column.
		''' </summary>
		<XmlAttribute("MediaAcesso")> _
		Public Property MediaAcesso() As Integer
			Get
				Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MediaAcesso)
				if not hasValue.HasValue then
				return Nothing
				else
				return hasValue.Value
				end if
			End Get
			Set 
				SetColumnValue(Columns.MediaAcesso, value)
			End Set
		End Property
		
		''' <summary>
		''' Same three-way setter as Fk_AlunoHasValue, applied to MediaAcesso.
		''' </summary>
		<XmlIgnore()> _
		Public Property MediaAcessoHasValue() As Boolean
		Get
			return GetColumnValue(Of Nullable(Of Integer))(Columns.MediaAcesso).HasValue
		End Get
		Set
			Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MediaAcesso)

			If NOT value Then
				SetColumnValue(Columns.MediaAcesso, Nothing)
			ElseIf value AND NOT oValue.HasValue Then
				SetColumnValue(Columns.MediaAcesso, 0)
			End If
		End Set
		End Property
		#End Region
		
		
		#Region "Methods"
		 
		
		
		
				  
		''' <summary>
		''' Inserts one row from seventeen arguments, every column except the auto-increment key.
		''' The value-typed parameters cannot be Nothing, so this path stores 0, False or a given
		''' date rather than null for those columns. Only the three string columns can end up null.
		''' </summary>
		Public Overloads Shared Sub Insert(varFk_Aluno As Integer,varFk_Curso As Integer,varNomeCurso As String,varRegistoManual As Boolean,varEct As Double,varPaf As Double,varDataConclusao As DateTime,varDataDiploma As DateTime,varMediaSociocultural As Double,varMediaCientifica As Double,varMediaTecnologica As Double,varFk_NivelEnsino As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varMediaAcesso As Integer)
			' The parameterless constructor applies defaults and calls MarkNew, which makes the
			' Save below an insert.
			Dim item As New HabilitacoesCEFTipo5e6()
			
			item.Fk_Aluno = varFk_Aluno
					
			item.Fk_Curso = varFk_Curso
					
			item.NomeCurso = varNomeCurso
					
			item.RegistoManual = varRegistoManual
					
			item.Ect = varEct
					
			item.Paf = varPaf
					
			item.DataConclusao = varDataConclusao
					
			item.DataDiploma = varDataDiploma
					
			item.MediaSociocultural = varMediaSociocultural
					
			item.MediaCientifica = varMediaCientifica
					
			item.MediaTecnologica = varMediaTecnologica
					
			item.Fk_NivelEnsino = varFk_NivelEnsino
					
			item.CreatedOn = varCreatedOn
					
			item.CreatedBy = varCreatedBy
					
			item.ModifiedOn = varModifiedOn
					
			item.ModifiedBy = varModifiedBy
					
			item.MediaAcesso = varMediaAcesso
					
			' Inside a web request the web user's identity name is passed to Save. Outside one the
			' thread principal's name is used, so non-web callers need a principal set on the
			' thread.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End if
		End Sub
		
		''' <summary>
		''' Overwrites every column of the row with key varPk_HabilitacoesCEFTipo5e6, including the
		''' Created audit fields. The row is not loaded first, so any column a caller wants to keep
		''' must be passed back in with its current value.
		''' </summary>
		Public Overloads Shared Sub Update(varPk_HabilitacoesCEFTipo5e6 As Integer,varFk_Aluno As Integer,varFk_Curso As Integer,varNomeCurso As String,varRegistoManual As Boolean,varEct As Double,varPaf As Double,varDataConclusao As DateTime,varDataDiploma As DateTime,varMediaSociocultural As Double,varMediaCientifica As Double,varMediaTecnologica As Double,varFk_NivelEnsino As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varMediaAcesso As Integer)
			Dim item As New HabilitacoesCEFTipo5e6()
			
				' The key is set explicitly, since it is the only value that identifies which row
				' Save changes.
				item.Pk_HabilitacoesCEFTipo5e6 = varPk_HabilitacoesCEFTipo5e6
				
				item.Fk_Aluno = varFk_Aluno
				
				item.Fk_Curso = varFk_Curso
				
				item.NomeCurso = varNomeCurso
				
				item.RegistoManual = varRegistoManual
				
				item.Ect = varEct
				
				item.Paf = varPaf
				
				item.DataConclusao = varDataConclusao
				
				item.DataDiploma = varDataDiploma
				
				item.MediaSociocultural = varMediaSociocultural
				
				item.MediaCientifica = varMediaCientifica
				
				item.MediaTecnologica = varMediaTecnologica
				
				item.Fk_NivelEnsino = varFk_NivelEnsino
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.MediaAcesso = varMediaAcesso
				
			' The constructor marked the item new. Clearing IsNew makes Save issue an update of
			' the row with the given key instead of inserting a new one.
			item.IsNew = false
			' Chooses the user name for Save the same way Insert does.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		#End Region
		
			
		#Region "Columns Struct"
		''' <summary>
		''' Each accessor returns the schema column by position, so it relies on the Add order in
		''' GetTableSchema: the key at index 0.
		''' </summary>
		Public Shared ReadOnly Property Pk_HabilitacoesCEFTipo5e6Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
			Get
				' Index 1 is FK_Aluno, the second column added.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeCursoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property EctColumn() As TableSchema.TableColumn
			Get
				' Index 5 is the column named "ECT".
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property PafColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataConclusaoColumn() As TableSchema.TableColumn
			Get
				' Index 7 is DataConclusao, the first DateTime column added.
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataDiplomaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property MediaSocioculturalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property MediaCientificaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property MediaTecnologicaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 13 is CreatedOn, the first audit column.
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property MediaAcessoColumn() As TableSchema.TableColumn
			Get
				' Index 17 is MediaAcesso, the last of the eighteen columns added, so valid
				' positions run from 0 to 17.
				Return Schema.Columns(17)
			End Get
		End Property
		
		#End Region	
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names that every property passes to GetColumnValue and
		''' SetColumnValue. Each field must match a ColumnName set in GetTableSchema exactly, since
		''' the property names differ from them in several places.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' Visual Basic requires a Structure to declare at least one instance member variable
			''' or event, and x meets that requirement, since all the other fields are Shared.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' These fields are Shared and not ReadOnly, so assigning one at run time would change
			''' the column name used by every instance.
			''' </summary>
			Public Shared Pk_HabilitacoesCEFTipo5e6 As String = "PK_HabilitacoesCEFTipo5e6"
			Public Shared Fk_Aluno As String = "FK_Aluno"
			Public Shared Fk_Curso As String = "FK_Curso"
			Public Shared NomeCurso As String = "NomeCurso"
			Public Shared RegistoManual As String = "RegistoManual"
			''' <summary>
			''' Holds the upper-case "ECT", matching the schema column rather than the property Ect.
			''' </summary>
			Public Shared Ect As String = "ECT"
			Public Shared Paf As String = "PAF"
			Public Shared DataConclusao As String = "DataConclusao"
			Public Shared DataDiploma As String = "DataDiploma"
			Public Shared MediaSociocultural As String = "MediaSociocultural"
			Public Shared MediaCientifica As String = "MediaCientifica"
			Public Shared MediaTecnologica As String = "MediaTecnologica"
			Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			''' <summary>
			''' The last name matches the eighteenth column added to the schema.
			''' </summary>
			Public Shared MediaAcesso As String = "MediaAcesso"
			
		End Structure
		#End Region
		
	End Class
End Namespace
