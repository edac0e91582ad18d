' Maps rows of the D_Habilitacao2CicloSecundario table, reached through the provider named
' "SubSonicProviderIdentificacao", onto a SubSonic ActiveRecord object with one typed property per
' column. Every constructor first calls SetSQLProps, which builds the column schema once and
' stores it in the inherited BaseSchema, so that later loads, saves and queries have column
' metadata. Each property reads or writes through GetColumnValue/SetColumnValue using the
' column-name strings in the nested Columns structure. Nullable numeric, boolean and date columns
' get a companion ...HasValue property, because their main getters turn NULL into 0, False or
' 1900-01-01. The shared Insert and Update methods build an instance from plain arguments and save
' it under the current user name.
Imports System
Imports SubSonic
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic.Utilities

Namespace LorroTix.TORMERIO
	''' <summary>
	''' This is an ActiveRecord class which wraps the D_Habilitacao2CicloSecundario table.
	''' </summary>
	<Serializable()> _
	Public Class Habilitacao2CicloSecundario
		Inherits ActiveRecord(Of Habilitacao2CicloSecundario)
#Region "Default Settings"
		''' <summary>
		''' Called at the start of every constructor and by the Schema getter. It only delegates to
		''' GetTableSchema, which does nothing once the schema is initialized, so repeated calls are
		''' cheap.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
#End Region
#Region "Schema Accessor"
		''' <summary>
		''' Lazily builds the schema the first time any static member needs it (CreateQuery or the
		''' typed column accessors), even if no instance has been created yet. After the first build
		''' it returns the cached BaseSchema.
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
		''' Builds the table description only while the inherited IsSchemaInitialized reports false.
		''' The provider name passed here must match the one used when the schema is registered at
		''' the end of this method; otherwise queries would go to a provider that does not know this
		''' table.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As New TableSchema.Table("D_Habilitacao2CicloSecundario", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				' The collection has to exist before the first Columns.Add below, or the first add
				' would fail on a null reference.
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns

				Dim colvarPk_Habilitacao2CicloSecundario As New TableSchema.TableColumn(schemaTable)
				' The database name keeps the upper-case "PK_" prefix, while the .NET property is
				' Pk_Habilitacao2CicloSecundario. SQL is built from ColumnName, so the string
				' here, not the property name, has to match the real column.
				colvarPk_Habilitacao2CicloSecundario.ColumnName = "PK_Habilitacao2CicloSecundario"
				colvarPk_Habilitacao2CicloSecundario.DataType = DbType.Int32
				colvarPk_Habilitacao2CicloSecundario.MaxLength = 0
				' The key is marked auto-increment and non-nullable, so a new row gets its key
				' from the database, and only an existing record carries a meaningful key value.
				colvarPk_Habilitacao2CicloSecundario.AutoIncrement = True
				colvarPk_Habilitacao2CicloSecundario.IsNullable = False
				colvarPk_Habilitacao2CicloSecundario.IsPrimaryKey = True
				colvarPk_Habilitacao2CicloSecundario.IsForeignKey = False
				colvarPk_Habilitacao2CicloSecundario.IsReadOnly = False
				' The order of these Add calls fixes each column's index: key at 0, CodInterno at
				' 1, and so on up to DeletedBy at 17. The typed ...Column accessors read
				' Schema.Columns by those fixed indexes, so reordering, inserting or removing an
				' Add here shifts every later index.
				schemaTable.Columns.Add(colvarPk_Habilitacao2CicloSecundario)

				' Nullable integer. Its property returns 0 for NULL, so CodInternoHasValue is the
				' only way to tell NULL from a stored 0.
				Dim colvarCodInterno As New TableSchema.TableColumn(schemaTable)
				colvarCodInterno.ColumnName = "CodInterno"
				colvarCodInterno.DataType = DbType.Int32
				colvarCodInterno.MaxLength = 0
				colvarCodInterno.AutoIncrement = False
				colvarCodInterno.IsNullable = True
				colvarCodInterno.IsPrimaryKey = False
				colvarCodInterno.IsForeignKey = False
				colvarCodInterno.IsReadOnly = False
				schemaTable.Columns.Add(colvarCodInterno)

				' The column is named like a foreign key, but IsForeignKey is False, so this
				' schema records no relation to another table. It is treated as a plain nullable
				' integer.
				Dim colvarFk_Aluno As New TableSchema.TableColumn(schemaTable)
				colvarFk_Aluno.ColumnName = "FK_Aluno"
				colvarFk_Aluno.DataType = DbType.Int32
				colvarFk_Aluno.MaxLength = 0
				colvarFk_Aluno.AutoIncrement = False
				colvarFk_Aluno.IsNullable = True
				colvarFk_Aluno.IsPrimaryKey = False
				colvarFk_Aluno.IsForeignKey = False
				colvarFk_Aluno.IsReadOnly = False
				schemaTable.Columns.Add(colvarFk_Aluno)

				Dim colvarCurso As New TableSchema.TableColumn(schemaTable)
				colvarCurso.ColumnName = "Curso"
				' AnsiString with MaxLength 500 describes a non-Unicode text column of at most 500
				' characters. The property setter does not check length, so longer values reach
				' the database unchanged.
				colvarCurso.DataType = DbType.AnsiString
				colvarCurso.MaxLength = 500
				colvarCurso.AutoIncrement = False
				colvarCurso.IsNullable = True
				colvarCurso.IsPrimaryKey = False
				colvarCurso.IsForeignKey = False
				colvarCurso.IsReadOnly = False
				schemaTable.Columns.Add(colvarCurso)

				' Conclusao10, Conclusao11 and Conclusao12 are nullable DateTime columns. Their
				' properties return 1900-01-01 in place of NULL.
				Dim colvarConclusao10 As New TableSchema.TableColumn(schemaTable)
				colvarConclusao10.ColumnName = "Conclusao10"
				colvarConclusao10.DataType = DbType.DateTime
				colvarConclusao10.MaxLength = 0
				colvarConclusao10.AutoIncrement = False
				colvarConclusao10.IsNullable = True
				colvarConclusao10.IsPrimaryKey = False
				colvarConclusao10.IsForeignKey = False
				colvarConclusao10.IsReadOnly = False
				schemaTable.Columns.Add(colvarConclusao10)

				Dim colvarConclusao11 As New TableSchema.TableColumn(schemaTable)
				colvarConclusao11.ColumnName = "Conclusao11"
				colvarConclusao11.DataType = DbType.DateTime
				colvarConclusao11.MaxLength = 0
				colvarConclusao11.AutoIncrement = False
				colvarConclusao11.IsNullable = True
				colvarConclusao11.IsPrimaryKey = False
				colvarConclusao11.IsForeignKey = False
				colvarConclusao11.IsReadOnly = False
				schemaTable.Columns.Add(colvarConclusao11)

				Dim colvarConclusao12 As New TableSchema.TableColumn(schemaTable)
				colvarConclusao12.ColumnName = "Conclusao12"
				colvarConclusao12.DataType = DbType.DateTime
				colvarConclusao12.MaxLength = 0
				colvarConclusao12.AutoIncrement = False
				colvarConclusao12.IsNullable = True
				colvarConclusao12.IsPrimaryKey = False
				colvarConclusao12.IsForeignKey = False
				colvarConclusao12.IsReadOnly = False
				schemaTable.Columns.Add(colvarConclusao12)

				' Transita10, Transita11 and Transita12 are nullable integers declared the same
				' way as CodInterno. Their getters map NULL to 0.
				Dim colvarTransita10 As New TableSchema.TableColumn(schemaTable)
				colvarTransita10.ColumnName = "Transita10"
				colvarTransita10.DataType = DbType.Int32
				colvarTransita10.MaxLength = 0
				colvarTransita10.AutoIncrement = False
				colvarTransita10.IsNullable = True
				colvarTransita10.IsPrimaryKey = False
				colvarTransita10.IsForeignKey = False
				colvarTransita10.IsReadOnly = False
				schemaTable.Columns.Add(colvarTransita10)

				Dim colvarTransita11 As New TableSchema.TableColumn(schemaTable)
				colvarTransita11.ColumnName = "Transita11"
				colvarTransita11.DataType = DbType.Int32
				colvarTransita11.MaxLength = 0
				colvarTransita11.AutoIncrement = False
				colvarTransita11.IsNullable = True
				colvarTransita11.IsPrimaryKey = False
				colvarTransita11.IsForeignKey = False
				colvarTransita11.IsReadOnly = False
				schemaTable.Columns.Add(colvarTransita11)

				Dim colvarTransita12 As New TableSchema.TableColumn(schemaTable)
				colvarTransita12.ColumnName = "Transita12"
				colvarTransita12.DataType = DbType.Int32
				colvarTransita12.MaxLength = 0
				colvarTransita12.AutoIncrement = False
				colvarTransita12.IsNullable = True
				colvarTransita12.IsPrimaryKey = False
				colvarTransita12.IsForeignKey = False
				colvarTransita12.IsReadOnly = False
				schemaTable.Columns.Add(colvarTransita12)

				Dim colvarMedia As New TableSchema.TableColumn(schemaTable)
				colvarMedia.ColumnName = "Media"
				' Stored as a double-precision value. The Media getter returns 0 for NULL, so a
				' stored average of exactly 0 and a missing average look the same without
				' MediaHasValue.
				colvarMedia.DataType = DbType.Double
				colvarMedia.MaxLength = 0
				colvarMedia.AutoIncrement = False
				colvarMedia.IsNullable = True
				colvarMedia.IsPrimaryKey = False
				colvarMedia.IsForeignKey = False
				colvarMedia.IsReadOnly = False
				schemaTable.Columns.Add(colvarMedia)

				Dim colvarAtiva As New TableSchema.TableColumn(schemaTable)
				colvarAtiva.ColumnName = "Ativa"
				' Nullable boolean column. The Ativa getter reports NULL as False.
				colvarAtiva.DataType = DbType.Boolean
				colvarAtiva.MaxLength = 0
				colvarAtiva.AutoIncrement = False
				colvarAtiva.IsNullable = True
				colvarAtiva.IsPrimaryKey = False
				colvarAtiva.IsForeignKey = False
				colvarAtiva.IsReadOnly = False
				schemaTable.Columns.Add(colvarAtiva)

				' The six audit columns (CreatedOn/By, ModifiedOn/By, DeletedOn/By) are declared
				' as ordinary nullable columns. Nothing in this schema fills them automatically,
				' and Insert and Update copy whatever the caller passes.
				Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' The ...By audit columns hold non-Unicode text of at most 250 characters. The
				' same limit applies to ModifiedBy and DeletedBy.
				colvarCreatedBy.MaxLength = 250
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)

				Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedOn)

				Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedBy)

				' BaseSchema is assigned before the schema is registered with the provider, so
				' both the Schema property and provider-side queries see the same table object.
				' The provider key "D_Habilitacao2CicloSecundario" must equal the table name given
				' when the schema was created.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Habilitacao2CicloSecundario", schemaTable)
			End If
		End Sub
#End Region
#Region "Query Accessor"
		''' <summary>
		''' Returns a SubSonic Query bound to this table's schema. Reading Schema builds the schema
		''' first if no instance has done so yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region
#Region ".ctors"
		''' <summary>
		''' Order matters here: the schema must exist before SetDefaults can apply column defaults,
		''' and MarkNew comes last so the object is saved as a new row.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Wraps the inherited SetDefaults so that three constructors share one call site.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this one skips SetDefaults. Passing True calls
		''' ForceDefaults instead; passing False leaves every column unset before MarkNew.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub


		''' <summary>
		''' Defaults are applied first, then LoadByKey fills the object from the row whose primary
		''' key equals keyID. The object is not marked new, so a later Save targets that row.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by an arbitrary column. columnName should be one of the Columns strings such as
		''' Columns.Curso, since those hold the database names ("FK_Aluno", not "Fk_Aluno").
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub
#End Region
#Region "Props"
		''' <summary>
		''' The key is read as a plain Integer with no HasValue companion, because the schema marks
		''' it non-nullable.
		''' </summary>
		<XmlAttribute("Pk_Habilitacao2CicloSecundario")> _
		Public Property Pk_Habilitacao2CicloSecundario() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Habilitacao2CicloSecundario)

			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_Habilitacao2CicloSecundario, value)

			End Set
		End Property

		<XmlAttribute("CodInterno")> _
		Public Property CodInterno() As Integer
			Get
				' A NULL column comes back as a Nullable without a value. In a function declared
				' As Integer, Return Nothing yields 0, so NULL reads as 0 here.
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodInterno)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return Nothing
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.CodInterno, value)

			End Set
		End Property
		''' <summary>
		''' XmlIgnore keeps this derived flag out of XML serialization, so only the column value
		''' itself is written as an attribute.
		''' </summary>
		<XmlIgnore()> _
		Public Property CodInternoHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodInterno)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' Setter rules: False writes NULL; True on a NULL column writes 0; True on a
				' column that already has a value leaves it alone. For example, if CodInterno
				' holds 7, setting True keeps 7 and setting False clears it to NULL.
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodInterno)
				If Not value Then
					SetColumnValue(Columns.CodInterno, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.CodInterno, 0)
				End If
			End Set
		End Property
		<XmlAttribute("Fk_Aluno")> _
		Public Property Fk_Aluno() As Integer
			Get
				' Same NULL-to-0 mapping as CodInterno. A student key of 0 read here may mean no
				' value at all, so check Fk_AlunoHasValue before using it.
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return Nothing
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Aluno, value)

			End Set
		End Property
		<XmlIgnore()> _
		Public Property Fk_AlunoHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' Clears to NULL on False, or fills 0 on True only when the column is currently
				' NULL, so an existing key is never overwritten by this setter.
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
				If Not value Then
					SetColumnValue(Columns.Fk_Aluno, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.Fk_Aluno, 0)
				End If
			End Set
		End Property
		<XmlAttribute("Curso")> _
		Public Property Curso() As String
			Get
				' Strings are reference types, so a NULL column passes through as Nothing with no
				' substitute value and needs no HasValue companion.
				Return GetColumnValue(Of String)(Columns.Curso)

			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Curso, value)

			End Set
		End Property

		<XmlAttribute("Conclusao10")> _
		Public Property Conclusao10() As Date
			Get
				' Returns 1900-01-01 when the column is NULL, so callers comparing dates should
				' treat that value as missing or check Conclusao10HasValue.
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao10)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.Conclusao10, value)

			End Set
		End Property
		<XmlIgnore()> _
		Public Property Conclusao10HasValue() As Boolean
			Get
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao10)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' Setting True on a NULL date writes 1900-01-01 itself, which Conclusao10HasValue
				' then reports as present even though the main getter returns the same
				' placeholder.
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao10)
				If Not value Then
					SetColumnValue(Columns.Conclusao10, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.Conclusao10, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		<XmlAttribute("Conclusao11")> _
		Public Property Conclusao11() As Date
			Get
				' Same NULL-to-1900-01-01 substitution as Conclusao10.
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao11)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.Conclusao11, value)

			End Set
		End Property
		<XmlIgnore()> _
		Public Property Conclusao11HasValue() As Boolean
			Get
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao11)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao11)
				If Not value Then
					SetColumnValue(Columns.Conclusao11, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.Conclusao11, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		<XmlAttribute("Conclusao12")> _
		Public Property Conclusao12() As Date
			Get
				' Same NULL-to-1900-01-01 substitution as Conclusao10.
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao12)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.Conclusao12, value)

			End Set
		End Property
		<XmlIgnore()> _
		Public Property Conclusao12HasValue() As Boolean
			Get
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao12)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao12)
				If Not value Then
					SetColumnValue(Columns.Conclusao12, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.Conclusao12, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		<XmlAttribute("Transita10")> _
		Public Property Transita10() As Integer
			Get
				' NULL reads as 0, the same as CodInterno. Transita10HasValue separates NULL from
				' a stored 0.
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita10)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return Nothing
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Transita10, value)

			End Set
		End Property
		<XmlIgnore()> _
		Public Property Transita10HasValue() As Boolean
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita10)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' False stores NULL; True stores 0 only if the column was NULL.
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita10)
				If Not value Then
					SetColumnValue(Columns.Transita10, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.Transita10, 0)
				End If
			End Set
		End Property
		<XmlAttribute("Transita11")> _
		Public Property Transita11() As Integer
			Get
				' Same NULL-to-0 mapping as Transita10.
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita11)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return Nothing
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Transita11, value)

			End Set
		End Property
		<XmlIgnore()> _
		Public Property Transita11HasValue() As Boolean
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita11)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita11)
				If Not value Then
					SetColumnValue(Columns.Transita11, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.Transita11, 0)
				End If
			End Set
		End Property
		<XmlAttribute("Transita12")> _
		Public Property Transita12() As Integer
			Get
				' Same NULL-to-0 mapping as Transita10.
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita12)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return Nothing
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Transita12, value)

			End Set
		End Property
		<XmlIgnore()> _
		Public Property Transita12HasValue() As Boolean
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita12)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita12)
				If Not value Then
					SetColumnValue(Columns.Transita12, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.Transita12, 0)
				End If
			End Set
		End Property
		<XmlAttribute("Media")> _
		Public Property Media() As Double
			Get
				' Return Nothing in a function declared As Double yields 0.0, so a NULL average
				' reads as 0.
				Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return Nothing
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Media, value)

			End Set
		End Property
		<XmlIgnore()> _
		Public Property MediaHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
				If Not value Then
					SetColumnValue(Columns.Media, Nothing)
				ElseIf value And Not ret.HasValue Then
					' The integer literal 0 is widened to a Double column value when MediaHasValue
					' is set True on a NULL column.
					SetColumnValue(Columns.Media, 0)
				End If
			End Set
		End Property
		<XmlAttribute("Ativa")> _
		Public Property Ativa() As Boolean
			Get
				' NULL reads as False, so an unset flag and an explicit False look the same here.
				' AtivaHasValue tells them apart.
				Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativa)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Ativa, value)

			End Set
		End Property
		<XmlIgnore()> _
		Public Property AtivaHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativa)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativa)
				If Not value Then
					SetColumnValue(Columns.Ativa, Nothing)
				ElseIf value And Not ret.HasValue Then
					' Setting AtivaHasValue True on a NULL column stores an explicit False, so the
					' getter result stays False while AtivaHasValue becomes True.
					SetColumnValue(Columns.Ativa, False)
				End If
			End Set
		End Property
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
			Get
				' Audit date. NULL reads as 1900-01-01, the same as the other date columns.
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.CreatedOn, value)

			End Set
		End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Passes NULL through as Nothing. The schema caps the stored text at 250
				' characters.
				Return GetColumnValue(Of String)(Columns.CreatedBy)

			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)

			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As Date
			Get
				' NULL reads as 1900-01-01.
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.ModifiedOn, value)

			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not ret.HasValue Then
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

		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As Date
			Get
				' NULL reads as 1900-01-01. DeletedOnHasValue tells a row never marked deleted
				' from one carrying the placeholder date.
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return ret.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.DeletedOn, value)

			End Set
		End Property
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If ret Is Nothing OrElse Not ret.HasValue Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				' Passes NULL through as Nothing, like the other ...By columns.
				Return GetColumnValue(Of String)(Columns.DeletedBy)

			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)

			End Set
		End Property

#End Region
#Region "ActiveRecord Methods"
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varCodInterno As Integer, ByVal varFk_Aluno As Integer, ByVal varCurso As String, ByVal varConclusao10 As Date, ByVal varConclusao11 As Date, ByVal varConclusao12 As Date, ByVal varTransita10 As Integer, ByVal varTransita11 As Integer, ByVal varTransita12 As Integer, ByVal varMedia As Double, ByVal varAtiva As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
			' Going through the parameterless constructor applies defaults and marks the object
			' new before the assignments. Every parameter is a non-nullable value type except the
			' strings, so this method cannot store NULL in numeric, boolean or date columns:
			' passing 0 for varCodInterno stores 0, not NULL.
			Dim item As New Habilitacao2CicloSecundario()

			item.CodInterno = varCodInterno

			item.Fk_Aluno = varFk_Aluno

			item.Curso = varCurso

			item.Conclusao10 = varConclusao10

			item.Conclusao11 = varConclusao11

			item.Conclusao12 = varConclusao12

			item.Transita10 = varTransita10

			item.Transita11 = varTransita11

			item.Transita12 = varTransita12

			item.Media = varMedia

			item.Ativa = varAtiva

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.DeletedOn = varDeletedOn

			item.DeletedBy = varDeletedBy

			' Outside a web request HttpContext.Current is Nothing, so the name of the thread's
			' current principal is used as the user passed to Save instead.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varPk_Habilitacao2CicloSecundario As Integer, ByVal varCodInterno As Integer, ByVal varFk_Aluno As Integer, ByVal varCurso As String, ByVal varConclusao10 As Date, ByVal varConclusao11 As Date, ByVal varConclusao12 As Date, ByVal varTransita10 As Integer, ByVal varTransita11 As Integer, ByVal varTransita12 As Integer, ByVal varMedia As Double, ByVal varAtiva As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
			' No row is loaded first. A fresh object receives every column from the arguments, so
			' any column the caller does not mean to change must still be passed its current
			' value, or it is overwritten.
			Dim item As New Habilitacao2CicloSecundario()

			' The key set here selects which row the save updates. It must name an existing row.
			item.Pk_Habilitacao2CicloSecundario = varPk_Habilitacao2CicloSecundario

			item.CodInterno = varCodInterno

			item.Fk_Aluno = varFk_Aluno

			item.Curso = varCurso

			item.Conclusao10 = varConclusao10

			item.Conclusao11 = varConclusao11

			item.Conclusao12 = varConclusao12

			item.Transita10 = varTransita10

			item.Transita11 = varTransita11

			item.Transita12 = varTransita12

			item.Media = varMedia

			item.Ativa = varAtiva

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.DeletedOn = varDeletedOn

			item.DeletedBy = varDeletedBy

			' The constructor marked the object new. Clearing IsNew makes Save treat it as an
			' existing row identified by the key set above, instead of inserting a new row.
			item.IsNew = False

			' Same user-name choice as in Insert: the web request user when one exists, otherwise
			' the thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
#End Region
#Region "Typed Columns"


		''' <summary>
		''' Each accessor returns a column by fixed index, and the index must match the order of the
		''' Add calls in GetTableSchema. Index 0 is the primary key.
		''' </summary>
		Public Shared ReadOnly Property Pk_Habilitacao2CicloSecundarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property CodInternoColumn() As TableSchema.TableColumn
			Get
				' Index 1, the second column added.
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
			Get
				' Index 2.
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property CursoColumn() As TableSchema.TableColumn
			Get
				' Index 3.
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property Conclusao10Column() As TableSchema.TableColumn
			Get
				' Index 4; Conclusao11 and Conclusao12 follow at 5 and 6.
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property Conclusao11Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property Conclusao12Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property Transita10Column() As TableSchema.TableColumn
			Get
				' Index 7; the other two Transita columns follow at 8 and 9.
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property Transita11Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property Transita12Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property MediaColumn() As TableSchema.TableColumn
			Get
				' Index 10.
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property AtivaColumn() As TableSchema.TableColumn
			Get
				' Index 11.
				Return Schema.Columns(11)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 12; the audit columns run from here to the last index, 17.
				Return Schema.Columns(12)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				' Index 17, the last column added. Adding a column to the schema means adding a
				' new accessor at index 18 or shifting the ones after it.
				Return Schema.Columns(17)
			End Get
		End Property

#End Region
#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used by every property getter and setter. Each string
		''' must match the ColumnName declared in GetTableSchema, including case, such as "PK_" and
		''' "FK_".
		''' </summary>
		Public Structure Columns

			''' <summary>
			''' Visual Basic requires a structure to declare at least one instance member. The rest
			''' of this structure is shared fields, so this field exists only to satisfy that rule.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' Declared as Public Shared fields rather than constants, so code elsewhere can
			''' reassign them at run time, and every property would then use the new column name.
			''' </summary>
			Public Shared Pk_Habilitacao2CicloSecundario As String = "PK_Habilitacao2CicloSecundario"
			Public Shared CodInterno As String = "CodInterno"
			''' <summary>
			''' The database spelling "FK_Aluno" differs in case from the property name Fk_Aluno.
			''' LoadByParam callers should pass this field rather than a literal.
			''' </summary>
			Public Shared Fk_Aluno As String = "FK_Aluno"
			Public Shared Curso As String = "Curso"
			Public Shared Conclusao10 As String = "Conclusao10"
			Public Shared Conclusao11 As String = "Conclusao11"
			Public Shared Conclusao12 As String = "Conclusao12"
			Public Shared Transita10 As String = "Transita10"
			Public Shared Transita11 As String = "Transita11"
			Public Shared Transita12 As String = "Transita12"
			Public Shared Media As String = "Media"
			Public Shared Ativa As String = "Ativa"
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
