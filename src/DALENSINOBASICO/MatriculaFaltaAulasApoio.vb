' Maps rows of the M_MatriculaFaltaAulasApoio table to objects through SubSonic's ActiveRecord
' base class. Every constructor first makes sure the shared table schema is built and registered
' with the SubSonicProviderEnsinoBasico provider. The Schema property, CreateQuery and the
' per-column accessors all read that one shared schema. Typed properties get and set column values
' by the database names held in the Columns structure. They turn a database NULL into 0 or a fixed
' fallback date, and each has a matching HasValue property that tells NULL apart. The shared
' Insert and Update methods fill a fresh instance from their arguments and save it under the
' current web or thread user name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Xml.Serialization


Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' This is an ActiveRecord class which wraps the M_MatriculaFaltaAulasApoio table.
	''' </summary>
	<Serializable()> _
	Partial Public Class MatriculaFaltaAulasApoio
		Inherits ActiveRecord(Of MatriculaFaltaAulasApoio)

#Region " Constructors "

		''' <summary>
		''' Constructor for a brand-new record: the schema comes first so that column values can be
		''' set against it, then the default values, then MarkNew so that a later Save inserts a
		''' row.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Skips SetDefaults. When useDatabaseDefaults is True, the base class's ForceDefaults
		''' supplies column values instead; when it is False, the columns are left unset. Either way
		''' the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Indirection over the base class's SetDefaults, used by every constructor except the
		''' Boolean one.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by its primary key value after applying defaults; unlike the two
		''' constructors above, it does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads the row whose named column equals columnValue. columnName is a database column
		''' name such as the strings in Columns, for example FK_Matricula, not a property name.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Shared entry point used by the constructors and by Schema. Calling it repeatedly is
		''' harmless because GetTableSchema only builds anything while IsSchemaInitialized is False.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region " Schema and Query Accessor  "

		''' <summary>
		''' Reading this before any instance exists still works, because a missing BaseSchema
		''' triggers the build.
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
		''' Describes the table column by column and registers the result so that SubSonic can
		''' generate SQL for it. The order of the Columns.Add calls fixes the indexes used by the
		''' ...Column properties further down, so adding, removing or reordering a column here must
		''' be matched there.
		''' </summary>
		Private Shared Sub GetTableSchema()

			If Not IsSchemaInitialized Then

				'Schema declaration
				Dim schema As New TableSchema.Table("M_MatriculaFaltaAulasApoio", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				' The table is tied to the SubSonicProviderEnsinoBasico data service, the same
				' provider name the schema is registered under at the end, so both names must
				' change together.
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				Dim colvarPkMatriculaFaltaAulasApoio As New TableSchema.TableColumn(schema)
				colvarPkMatriculaFaltaAulasApoio.ColumnName = "PK_MatriculaFaltaAulasApoio"
				colvarPkMatriculaFaltaAulasApoio.DataType = DbType.Int32
				colvarPkMatriculaFaltaAulasApoio.MaxLength = 0
				' The key is generated by the database, so Insert never sets it and Update must be
				' given it.
				colvarPkMatriculaFaltaAulasApoio.AutoIncrement = True
				colvarPkMatriculaFaltaAulasApoio.IsNullable = False
				colvarPkMatriculaFaltaAulasApoio.IsPrimaryKey = True
				colvarPkMatriculaFaltaAulasApoio.IsForeignKey = False
				colvarPkMatriculaFaltaAulasApoio.IsReadOnly = False
				schema.Columns.Add(colvarPkMatriculaFaltaAulasApoio)

				Dim colvarFkMatricula As New TableSchema.TableColumn(schema)
				colvarFkMatricula.ColumnName = "FK_Matricula"
				colvarFkMatricula.DataType = DbType.Int32
				colvarFkMatricula.MaxLength = 0
				colvarFkMatricula.AutoIncrement = False
				' Every column except the key allows NULL. This is why each non-string property
				' below has a HasValue companion.
				colvarFkMatricula.IsNullable = True
				colvarFkMatricula.IsPrimaryKey = False
				' IsForeignKey is False even for the FK_ columns, so this schema declares no
				' relations to other tables.
				colvarFkMatricula.IsForeignKey = False
				colvarFkMatricula.IsReadOnly = False
				schema.Columns.Add(colvarFkMatricula)

				Dim colvarFkTipoFalta As New TableSchema.TableColumn(schema)
				colvarFkTipoFalta.ColumnName = "FK_TipoFalta"
				colvarFkTipoFalta.DataType = DbType.Int32
				colvarFkTipoFalta.MaxLength = 0
				colvarFkTipoFalta.AutoIncrement = False
				colvarFkTipoFalta.IsNullable = True
				colvarFkTipoFalta.IsPrimaryKey = False
				colvarFkTipoFalta.IsForeignKey = False
				colvarFkTipoFalta.IsReadOnly = False
				schema.Columns.Add(colvarFkTipoFalta)

				Dim colvarFkDisciplina As New TableSchema.TableColumn(schema)
				colvarFkDisciplina.ColumnName = "FK_Disciplina"
				colvarFkDisciplina.DataType = DbType.Int32
				colvarFkDisciplina.MaxLength = 0
				colvarFkDisciplina.AutoIncrement = False
				colvarFkDisciplina.IsNullable = True
				colvarFkDisciplina.IsPrimaryKey = False
				colvarFkDisciplina.IsForeignKey = False
				colvarFkDisciplina.IsReadOnly = False
				schema.Columns.Add(colvarFkDisciplina)

				Dim colvarFkTempoLectivo As New TableSchema.TableColumn(schema)
				colvarFkTempoLectivo.ColumnName = "FK_TempoLectivo"
				colvarFkTempoLectivo.DataType = DbType.Int32
				colvarFkTempoLectivo.MaxLength = 0
				colvarFkTempoLectivo.AutoIncrement = False
				colvarFkTempoLectivo.IsNullable = True
				colvarFkTempoLectivo.IsPrimaryKey = False
				colvarFkTempoLectivo.IsForeignKey = False
				colvarFkTempoLectivo.IsReadOnly = False
				schema.Columns.Add(colvarFkTempoLectivo)

				Dim colvarDataFalta As New TableSchema.TableColumn(schema)
				colvarDataFalta.ColumnName = "DataFalta"
				' DataFalta is the only business date column; CreatedOn and ModifiedOn further
				' down share its DateTime handling.
				colvarDataFalta.DataType = DbType.DateTime
				colvarDataFalta.MaxLength = 0
				colvarDataFalta.AutoIncrement = False
				colvarDataFalta.IsNullable = True
				colvarDataFalta.IsPrimaryKey = False
				colvarDataFalta.IsForeignKey = False
				colvarDataFalta.IsReadOnly = False
				schema.Columns.Add(colvarDataFalta)

				Dim colvarFkProfessorAulasApoio As New TableSchema.TableColumn(schema)
				colvarFkProfessorAulasApoio.ColumnName = "FK_ProfessorAulasApoio"
				colvarFkProfessorAulasApoio.DataType = DbType.Int32
				colvarFkProfessorAulasApoio.MaxLength = 0
				colvarFkProfessorAulasApoio.AutoIncrement = False
				colvarFkProfessorAulasApoio.IsNullable = True
				colvarFkProfessorAulasApoio.IsPrimaryKey = False
				colvarFkProfessorAulasApoio.IsForeignKey = False
				colvarFkProfessorAulasApoio.IsReadOnly = False
				schema.Columns.Add(colvarFkProfessorAulasApoio)

				Dim colvarFkLinhaMatricula As New TableSchema.TableColumn(schema)
				colvarFkLinhaMatricula.ColumnName = "FK_LinhaMatricula"
				colvarFkLinhaMatricula.DataType = DbType.Int32
				colvarFkLinhaMatricula.MaxLength = 0
				colvarFkLinhaMatricula.AutoIncrement = False
				colvarFkLinhaMatricula.IsNullable = True
				colvarFkLinhaMatricula.IsPrimaryKey = False
				colvarFkLinhaMatricula.IsForeignKey = False
				colvarFkLinhaMatricula.IsReadOnly = False
				schema.Columns.Add(colvarFkLinhaMatricula)

				Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schema.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' AnsiString with MaxLength 50 means a non-Unicode text column of up to 50
				' characters; ModifiedBy uses the same definition.
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schema.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schema.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schema.Columns.Add(colvarModifiedBy)

				' Setting BaseSchema is what stops the Schema property from rebuilding on later
				' reads. The provider registration that follows lets queries built elsewhere find
				' the table by its name.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_MatriculaFaltaAulasApoio", schema)
			End If

		End Sub

#End Region

#Region "Query Accessor"
		''' <summary>
		''' Starts a SubSonic Query over this table. Going through Schema guarantees that the schema
		''' exists even if no instance was ever created.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region

#Region " Props "

		<XmlAttribute("Pk_MatriculaFaltaAulasApoio")> _
		Public Property Pk_MatriculaFaltaAulasApoio() As Integer
			Get
				' Read as a plain Integer with no NULL fallback, since the key column is declared
				' non-nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaFaltaAulasApoio)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_MatriculaFaltaAulasApoio, value)
			End Set
		End Property

		<XmlAttribute("Fk_Matricula")> _
		Public Property Fk_Matricula() As Integer
			Get
				' Returns 0 when the column is NULL, so a stored 0 and a NULL look the same here;
				' check Fk_MatriculaHasValue to tell them apart. Every Integer foreign-key
				' property below follows the same pattern.
				Return If(GetColumnValue(Of Int32?)(Columns.Fk_Matricula), 0)
			End Get
			Set(ByVal value As Integer)
				' The setter always stores a non-NULL value; set Fk_MatriculaHasValue to False to
				' store NULL.
				SetColumnValue(Columns.Fk_Matricula, value)
			End Set
		End Property
		''' <summary>
		''' Excluded from XML, so the XML carries only the Fk_Matricula attribute. A NULL column is
		''' written as 0 and therefore reads back as a stored 0 after a round trip.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_MatriculaHasValue() As Boolean
			Get
				Return Not (GetColumnValue(Of Int32?)(Columns.Fk_Matricula) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				' Setter rules: False stores NULL; True on a NULL column stores 0; True when a
				' value is already present leaves it unchanged. Example: with FK_Matricula NULL,
				' setting True makes Fk_Matricula read 0 and Fk_MatriculaHasValue read True.
				Dim localValue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Matricula)
				If Not value Then
					SetColumnValue(Columns.Fk_Matricula, Nothing)
				ElseIf value And Not localValue.HasValue Then
					SetColumnValue(Columns.Fk_Matricula, 0)
				End If
			End Set
		End Property


		<XmlAttribute("Fk_TipoFalta")> _
		Public Property Fk_TipoFalta() As Integer
			Get
				Return If(GetColumnValue(Of Int32?)(Columns.Fk_TipoFalta), 0)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_TipoFalta, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property Fk_TipoFaltaHasValue() As Boolean
			Get
				Return Not (GetColumnValue(Of Int32?)(Columns.Fk_TipoFalta) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim localValue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_TipoFalta)
				If Not value Then
					SetColumnValue(Columns.Fk_TipoFalta, Nothing)
				ElseIf value And Not localValue.HasValue Then
					SetColumnValue(Columns.Fk_TipoFalta, 0)
				End If
			End Set
		End Property


		<XmlAttribute("Fk_Disciplina")> _
		Public Property Fk_Disciplina() As Integer
			Get
				Return If(GetColumnValue(Of Int32?)(Columns.Fk_Disciplina), 0)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Disciplina, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property Fk_DisciplinaHasValue() As Boolean
			Get
				Return Not (GetColumnValue(Of Int32?)(Columns.Fk_Disciplina) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim localValue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Disciplina)
				If Not value Then
					SetColumnValue(Columns.Fk_Disciplina, Nothing)
				ElseIf value And Not localValue.HasValue Then
					SetColumnValue(Columns.Fk_Disciplina, 0)
				End If
			End Set
		End Property


		<XmlAttribute("Fk_TempoLectivo")> _
		Public Property Fk_TempoLectivo() As Integer
			Get
				Return If(GetColumnValue(Of Int32?)(Columns.Fk_TempoLectivo), 0)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_TempoLectivo, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property Fk_TempoLectivoHasValue() As Boolean
			Get
				Return Not (GetColumnValue(Of Int32?)(Columns.Fk_TempoLectivo) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim localValue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_TempoLectivo)
				If Not value Then
					SetColumnValue(Columns.Fk_TempoLectivo, Nothing)
				ElseIf value And Not localValue.HasValue Then
					SetColumnValue(Columns.Fk_TempoLectivo, 0)
				End If
			End Set
		End Property


		<XmlAttribute("DataFalta")> _
		Public Property DataFalta() As DateTime
			Get
				' A NULL DataFalta reads as a fixed fallback date rather than DateTime.MinValue.
				' Test DataFaltaHasValue instead of comparing against that date.
				Return If(GetColumnValue(Of DateTime?)(Columns.DataFalta), New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataFalta, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DataFaltaHasValue() As Boolean
			Get
				Return Not (GetColumnValue(Of DateTime?)(Columns.DataFalta) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim localValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataFalta)
				If Not value Then
					SetColumnValue(Columns.DataFalta, Nothing)
				ElseIf value And Not localValue.HasValue Then
					' True on a NULL date stores the same fallback date the getter already
					' returns. The value you read does not change, but the column becomes non-NULL
					' and is written as a real date on the next save.
					SetColumnValue(Columns.DataFalta, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property


		<XmlAttribute("Fk_ProfessorAulasApoio")> _
		Public Property Fk_ProfessorAulasApoio() As Integer
			Get
				Return If(GetColumnValue(Of Int32?)(Columns.Fk_ProfessorAulasApoio), 0)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ProfessorAulasApoio, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property Fk_ProfessorAulasApoioHasValue() As Boolean
			Get
				Return Not (GetColumnValue(Of Int32?)(Columns.Fk_ProfessorAulasApoio) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim localValue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_ProfessorAulasApoio)
				If Not value Then
					SetColumnValue(Columns.Fk_ProfessorAulasApoio, Nothing)
				ElseIf value And Not localValue.HasValue Then
					SetColumnValue(Columns.Fk_ProfessorAulasApoio, 0)
				End If
			End Set
		End Property


		<XmlAttribute("Fk_LinhaMatricula")> _
		Public Property Fk_LinhaMatricula() As Integer
			Get
				Return If(GetColumnValue(Of Int32?)(Columns.Fk_LinhaMatricula), 0)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_LinhaMatricula, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property Fk_LinhaMatriculaHasValue() As Boolean
			Get
				Return Not (GetColumnValue(Of Int32?)(Columns.Fk_LinhaMatricula) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim localValue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_LinhaMatricula)
				If Not value Then
					SetColumnValue(Columns.Fk_LinhaMatricula, Nothing)
				ElseIf value And Not localValue.HasValue Then
					SetColumnValue(Columns.Fk_LinhaMatricula, 0)
				End If
			End Set
		End Property


		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' Same NULL-to-fallback-date rule as DataFalta; ModifiedOn follows it as well.
				Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return Not (GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim localValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not localValue.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property


		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Strings pass NULL through as Nothing, so the two text columns need no HasValue
				' companion.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return Not (GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim localValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not localValue.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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

#Region " Shared Finders "

#Region " Shared Inserts "

		''' <summary>
		''' Inserts a record, can be used with the Object Query Builder
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Matricula As Integer, ByVal varFk_TipoFalta As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_TempoLectivo As Integer, ByVal varDataFalta As DateTime, ByVal varFk_ProfessorAulasApoio As Integer, ByVal varFk_LinhaMatricula As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			' Every argument is a value type or a string, so each Integer and date column is
			' written non-NULL. For example, passing 0 for varFk_Disciplina stores 0, not NULL.
			' The key is left to the database's auto-increment, and the default constructor has
			' already marked the item new.
			Dim item As New MatriculaFaltaAulasApoio()

			item.Fk_Matricula = varFk_Matricula

			item.Fk_TipoFalta = varFk_TipoFalta

			item.Fk_Disciplina = varFk_Disciplina

			item.Fk_TempoLectivo = varFk_TempoLectivo

			item.DataFalta = varDataFalta

			item.Fk_ProfessorAulasApoio = varFk_ProfessorAulasApoio

			item.Fk_LinhaMatricula = varFk_LinhaMatricula

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			' Inside an ASP.NET request the save is attributed to the request user's name; outside
			' one, such as in a service or console process, it uses the current thread principal's
			' name.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If

		End Sub

#End Region

#Region " Shared Updates "

		''' <summary>
		''' Updates a record, can be used with the Object Query Builder
		''' </summary>
		Public Shared Sub Update(ByVal varPk_MatriculaFaltaAulasApoio As Integer, ByVal varFk_Matricula As Integer, ByVal varFk_TipoFalta As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_TempoLectivo As Integer, ByVal varDataFalta As DateTime, ByVal varFk_ProfessorAulasApoio As Integer, ByVal varFk_LinhaMatricula As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			' Starts from an empty instance rather than loading the existing row, so all eleven
			' data columns are overwritten with the arguments, including CreatedOn and CreatedBy.
			Dim item As New MatriculaFaltaAulasApoio()

			' The key argument selects which existing row the save updates.
			item.Pk_MatriculaFaltaAulasApoio = varPk_MatriculaFaltaAulasApoio

			item.Fk_Matricula = varFk_Matricula

			item.Fk_TipoFalta = varFk_TipoFalta

			item.Fk_Disciplina = varFk_Disciplina

			item.Fk_TempoLectivo = varFk_TempoLectivo

			item.DataFalta = varDataFalta

			item.Fk_ProfessorAulasApoio = varFk_ProfessorAulasApoio

			item.Fk_LinhaMatricula = varFk_LinhaMatricula

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			' The default constructor called MarkNew, so IsNew must be cleared here or Save would
			' insert a new row instead of updating the keyed one.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If

		End Sub

#End Region

#End Region

#Region " Columns Struct "
		''' <summary>
		''' Each of these accessors returns a schema column by its position, so index 0 must remain
		''' the first column added in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_MatriculaFaltaAulasApoioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_TipoFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_TempoLectivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property DataFaltaColumn() As TableSchema.TableColumn
			Get
				' Index 5 is DataFalta because it is the sixth Columns.Add call: after the key and
				' the four FK_ columns that precede it.
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_ProfessorAulasApoioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_LinhaMatriculaColumn() As TableSchema.TableColumn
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
				' Index 11 is the last of the twelve columns added, so the schema must keep at
				' least twelve columns in this order.
				Return Schema.Columns(11)
			End Get
		End Property

#End Region
#Region "Columns Struct"
		''' <summary>
		''' Database column names used by the property accessors, and usable with LoadByParam. Each
		''' string must match a ColumnName in GetTableSchema exactly, including the upper-case PK_
		''' and FK_ prefixes that the member names do not share.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member; this field
			''' exists for that reason and holds no data.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' These are Shared but not ReadOnly, so reassigning one at run time changes the column
			''' every matching property and HasValue accessor reads and writes.
			''' </summary>
			Public Shared Pk_MatriculaFaltaAulasApoio As String = "PK_MatriculaFaltaAulasApoio"
			Public Shared Fk_Matricula As String = "FK_Matricula"
			Public Shared Fk_TipoFalta As String = "FK_TipoFalta"
			Public Shared Fk_Disciplina As String = "FK_Disciplina"
			Public Shared Fk_TempoLectivo As String = "FK_TempoLectivo"
			Public Shared DataFalta As String = "DataFalta"
			Public Shared Fk_ProfessorAulasApoio As String = "FK_ProfessorAulasApoio"
			Public Shared Fk_LinhaMatricula As String = "FK_LinhaMatricula"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure
#End Region

	End Class

End Namespace
