' Maps one row of the dbo.P_PrevistasDadasProfij table, reached through the
' "SubSonicProviderEnsinoBasico" provider, onto a SubSonic ActiveRecord object. Every constructor
' first makes sure the shared table schema exists. It then applies defaults and either marks the
' object new or loads it by key or by column value. Typed properties read and write the underlying
' column values using the names in the Columns structure. Nullable columns come with HasValue
' companions that tell a real NULL apart from the fallback value. The shared Insert and Update
' helpers build a fresh object and save it under the current web user's name or, outside a web
' request, the thread principal's name.
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' This is an ActiveRecord class which wraps the P_PrevistasDadasProfij table.
	''' </summary>
	<Serializable()> _
	Public Class PrevistasDadasProfij
		Inherits ActiveRecord(Of PrevistasDadasProfij)

#Region " .ctors and Default Settings "

		''' <summary>
		''' The schema is set up first so that SetDefaults and MarkNew have the column definitions
		''' to work on. MarkNew flags the object so that Save issues an INSERT.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' When useDatabaseDefaults is False, no defaults are applied at all, which differs from
		''' the parameterless constructor that always calls SetDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then ForceDefaults()
			MarkNew()
		End Sub

		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads the row whose primary key equals keyID. MarkNew is not called, so whether a later
		''' Save updates or inserts depends on the outcome of the load.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads a row where the named column equals columnValue. The column name should be one of
		''' the strings in the Columns structure.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

#End Region

#Region " Schema and Query Accessor "
		''' <summary>
		''' Every constructor and the Schema property call this. GetTableSchema only builds the
		''' schema the first time, so repeated calls are cheap.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		''' <summary>
		''' Returns a TableSchema.TableColumnCollection object that contains information about the columns in your <seealso cref="Table"/>.
		''' </summary>
		Public Shared Shadows ReadOnly Property Schema() As TableSchema.Table
			Get
				' Lets shared members such as CreateQuery or the column accessors work before any
				' instance has been created.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

		''' <summary>
		''' Adds nine columns in a fixed order. The index-based accessors near the end of the class
		''' (Columns(0) to Columns(8)) depend on this order, so inserting or reordering columns here
		''' shifts what those accessors return.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				' The provider name must match a configured SubSonic provider, and it must be the
				' same name used in the AddSchema call below.
				Dim schema As New TableSchema.Table("P_PrevistasDadasProfij", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				' The primary key is an auto-increment, non-nullable Int32. Insert never sets it,
				' leaving the database to assign it.
				Dim colvarPkPrevistasDadasProfij As New TableSchema.TableColumn(schema)
				colvarPkPrevistasDadasProfij.ColumnName = "PK_PrevistasDadasProfij"
				colvarPkPrevistasDadasProfij.DataType = DbType.Int32
				colvarPkPrevistasDadasProfij.MaxLength = 0
				colvarPkPrevistasDadasProfij.AutoIncrement = True
				colvarPkPrevistasDadasProfij.IsNullable = False
				colvarPkPrevistasDadasProfij.IsPrimaryKey = True
				colvarPkPrevistasDadasProfij.IsForeignKey = False
				colvarPkPrevistasDadasProfij.IsReadOnly = False
				schema.Columns.Add(colvarPkPrevistasDadasProfij)

				' Declared as a nullable Int32 that is not flagged as a foreign key in this
				' schema.
				Dim colvarFkLinhaMatriculaModulo As New TableSchema.TableColumn(schema)
				colvarFkLinhaMatriculaModulo.ColumnName = "FK_LinhaMatriculaModulo"
				colvarFkLinhaMatriculaModulo.DataType = DbType.Int32
				colvarFkLinhaMatriculaModulo.MaxLength = 0
				colvarFkLinhaMatriculaModulo.AutoIncrement = False
				colvarFkLinhaMatriculaModulo.IsNullable = True
				colvarFkLinhaMatriculaModulo.IsPrimaryKey = False
				colvarFkLinhaMatriculaModulo.IsForeignKey = False
				colvarFkLinhaMatriculaModulo.IsReadOnly = False
				schema.Columns.Add(colvarFkLinhaMatriculaModulo)

				Dim colvarPeriodo As New TableSchema.TableColumn(schema)
				colvarPeriodo.ColumnName = "Periodo"
				colvarPeriodo.DataType = DbType.Int32
				colvarPeriodo.MaxLength = 0
				colvarPeriodo.AutoIncrement = False
				colvarPeriodo.IsNullable = True
				colvarPeriodo.IsPrimaryKey = False
				colvarPeriodo.IsForeignKey = False
				colvarPeriodo.IsReadOnly = False
				schema.Columns.Add(colvarPeriodo)

				' Class counts are stored as nullable Doubles, so fractional values are
				' representable.
				Dim colvarAulasPrevistas As New TableSchema.TableColumn(schema)
				colvarAulasPrevistas.ColumnName = "AulasPrevistas"
				colvarAulasPrevistas.DataType = DbType.Double
				colvarAulasPrevistas.MaxLength = 0
				colvarAulasPrevistas.AutoIncrement = False
				colvarAulasPrevistas.IsNullable = True
				colvarAulasPrevistas.IsPrimaryKey = False
				colvarAulasPrevistas.IsForeignKey = False
				colvarAulasPrevistas.IsReadOnly = False
				schema.Columns.Add(colvarAulasPrevistas)

				Dim colvarAulasDadas As New TableSchema.TableColumn(schema)
				colvarAulasDadas.ColumnName = "AulasDadas"
				colvarAulasDadas.DataType = DbType.Double
				colvarAulasDadas.MaxLength = 0
				colvarAulasDadas.AutoIncrement = False
				colvarAulasDadas.IsNullable = True
				colvarAulasDadas.IsPrimaryKey = False
				colvarAulasDadas.IsForeignKey = False
				colvarAulasDadas.IsReadOnly = False
				schema.Columns.Add(colvarAulasDadas)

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

				' Both audit name columns are AnsiString with a maximum length of 50.
				Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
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

				' BaseSchema is assigned before the schema is registered with the provider.
				' Registering it lets queries that name the table by string resolve to this column
				' definition.
				BaseSchema = schema
				' add this schema to the provider
				' so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_PrevistasDadasProfij", schema)
			End If
		End Sub

		''' <summary>
		''' Returns a query builder over this table's schema. Using Schema rather than BaseSchema
		''' forces the schema to be built if it is still missing.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

#Region " Props "
		<XmlAttribute("Pk_PrevistasDadasProfij")> _
		Public Property Pk_PrevistasDadasProfij() As Integer
			Get
				' Reads the key as a plain Integer; there is no HasValue companion because the
				' column is not nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_PrevistasDadasProfij)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_PrevistasDadasProfij, value)
			End Set
		End Property

		<XmlAttribute("Fk_LinhaMatriculaModulo")> _
		Public Property Fk_LinhaMatriculaModulo() As Integer
			Get
				' A database NULL is returned as 0, so 0 is ambiguous. Example: for a row with
				' NULL in FK_LinhaMatriculaModulo this returns 0 while
				' Fk_LinhaMatriculaModuloHasValue returns False.
				Return GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatriculaModulo).GetValueOrDefault(0)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_LinhaMatriculaModulo, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_LinhaMatriculaModuloHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatriculaModulo).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Setting False stores NULL. Setting True only writes 0 when the column is
				' currently NULL and otherwise leaves an existing value untouched; for example, 42
				' stays 42.
				If (Not value) Then
					SetColumnValue(Columns.Fk_LinhaMatriculaModulo, Nothing)
				ElseIf (value And Not GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatriculaModulo).HasValue) Then
					SetColumnValue(Columns.Fk_LinhaMatriculaModulo, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Periodo")> _
		Public Property Periodo() As Integer
			Get
				' Same NULL-to-0 mapping as the other nullable integers; check PeriodoHasValue to
				' tell a stored 0 from NULL.
				Return GetColumnValue(Of Integer?)(Columns.Periodo).GetValueOrDefault(0)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Periodo, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property PeriodoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Periodo).HasValue
			End Get
			Set(ByVal value As Boolean)
				If (Not value) Then
					SetColumnValue(Columns.Periodo, Nothing)
				ElseIf (value And Not GetColumnValue(Of Integer?)(Columns.Periodo).HasValue) Then
					SetColumnValue(Columns.Periodo, 0)
				End If
			End Set
		End Property

		<XmlAttribute("AulasPrevistas")> _
		Public Property AulasPrevistas() As Double
			Get
				' NULL is read as 0.0, so check AulasPrevistasHasValue to tell it from a real
				' zero.
				Return GetColumnValue(Of Double?)(Columns.AulasPrevistas).GetValueOrDefault(0.0)
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.AulasPrevistas, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property AulasPrevistasHasValue() As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.AulasPrevistas).HasValue
			End Get
			Set(ByVal value As Boolean)
				If (Not value) Then
					SetColumnValue(Columns.AulasPrevistas, Nothing)
				ElseIf (value And Not GetColumnValue(Of Double?)(Columns.AulasPrevistas).HasValue) Then
					SetColumnValue(Columns.AulasPrevistas, 0)
				End If
			End Set
		End Property

		<XmlAttribute("AulasDadas")> _
		Public Property AulasDadas() As Double
			Get
				' NULL is read as 0.0, so check AulasDadasHasValue to tell it from a real zero.
				Return GetColumnValue(Of Double?)(Columns.AulasDadas).GetValueOrDefault(0.0)
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.AulasDadas, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property AulasDadasHasValue() As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.AulasDadas).HasValue
			End Get
			Set(ByVal value As Boolean)
				If (Not value) Then
					SetColumnValue(Columns.AulasDadas, Nothing)
				ElseIf (value And Not GetColumnValue(Of Double?)(Columns.AulasDadas).HasValue) Then
					SetColumnValue(Columns.AulasDadas, 0)
				End If
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
			Get
				' A NULL date is read as 1900-01-01. That same date is written when
				' CreatedOnHasValue is set to True on a NULL column, so a stored 1900-01-01 looks
				' like a value rather than NULL.
				Return GetColumnValue(Of Date?)(Columns.CreatedOn).GetValueOrDefault(New Date(1900, 1, 1))
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				If (Not value) Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf (value And Not GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue) Then
					SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' String columns return Nothing for NULL and have no HasValue companion.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As Date
			Get
				' Uses the same 1900-01-01 fallback for NULL as CreatedOn.
				Return GetColumnValue(Of Date?)(Columns.ModifiedOn).GetValueOrDefault(New Date(1900, 1, 1))
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				If (Not value) Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf (value And Not GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue) Then
					SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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

#Region " ForeignKey Properties (Read/Write)    "

#End Region

#Region " ForeignKey Properties (ReadOnly)    "

#End Region

#Region "ExpandoPropertyAttribute "
#End Region

#Region " One to One Tables "

#End Region

#Region " Many to Many Tables "
#End Region

#Region " ObjectDataSource functions "

		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_LinhaMatriculaModulo As Integer, ByVal varPeriodo As Integer, ByVal varAulasPrevistas As Double, ByVal varAulasDadas As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
			' The parameterless constructor marks the record as new, so the Save below inserts it.
			' Because every typed setter stores a concrete value, nullable numeric and date
			' columns cannot be saved as NULL through this helper.
			Dim item As New PrevistasDadasProfij()

			item.Fk_LinhaMatriculaModulo = varFk_LinhaMatriculaModulo

			item.Periodo = varPeriodo

			item.AulasPrevistas = varAulasPrevistas

			item.AulasDadas = varAulasDadas

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			' Inside an ASP.NET request the web user's identity name is passed to Save; otherwise
			' the current thread principal's name is used.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varPk_PrevistasDadasProfij As Integer, ByVal varFk_LinhaMatriculaModulo As Integer, ByVal varPeriodo As Integer, ByVal varAulasPrevistas As Double, ByVal varAulasDadas As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
			' Builds a new object instead of loading the existing row, so no read happens before
			' the write.
			Dim item As New PrevistasDadasProfij()

			' The key identifies the row that Save will update.
			item.Pk_PrevistasDadasProfij = varPk_PrevistasDadasProfij

			item.Fk_LinhaMatriculaModulo = varFk_LinhaMatriculaModulo

			item.Periodo = varPeriodo

			item.AulasPrevistas = varAulasPrevistas

			item.AulasDadas = varAulasDadas

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			' Clearing IsNew makes Save issue an UPDATE for the row with the given key instead of
			' an INSERT. Every property is assigned above, so all columns take the passed values,
			' including CreatedOn and CreatedBy; callers must pass the existing values to keep
			' them.
			item.IsNew = False

			' Uses the same identity choice as Insert: the web user inside a request, the thread
			' principal otherwise.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

#End Region

		''' <summary>
		''' Gets the <see cref="TableSchema.TableColumn" /> for Pk_PrevistasDadasProfij.
		''' </summary>
		Public Shared ReadOnly Property Pk_PrevistasDadasProfijColumn() As TableSchema.TableColumn
			Get
				' The position 0 here matches the order in which GetTableSchema adds columns, and
				' the same holds for the accessors that follow.
				Return Schema.Columns(0)
			End Get
		End Property
		''' <summary>
		''' Gets the <see cref="TableSchema.TableColumn" /> for Fk_LinhaMatriculaModulo.
		''' </summary>
		Public Shared ReadOnly Property Fk_LinhaMatriculaModuloColumn() As TableSchema.TableColumn
			Get
				' Position 1 corresponds to FK_LinhaMatriculaModulo as added second in
				' GetTableSchema.
				Return Schema.Columns(1)
			End Get
		End Property
		''' <summary>
		''' Gets the <see cref="TableSchema.TableColumn" /> for Periodo.
		''' </summary>
		Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		''' <summary>
		''' Gets the <see cref="TableSchema.TableColumn" /> for AulasPrevistas.
		''' </summary>
		Public Shared ReadOnly Property AulasPrevistasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		''' <summary>
		''' Gets the <see cref="TableSchema.TableColumn" /> for AulasDadas.
		''' </summary>
		Public Shared ReadOnly Property AulasDadasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		''' <summary>
		''' Gets the <see cref="TableSchema.TableColumn" /> for CreatedOn.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		''' <summary>
		''' Gets the <see cref="TableSchema.TableColumn" /> for CreatedBy.
		''' </summary>
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		''' <summary>
		''' Gets the <see cref="TableSchema.TableColumn" /> for ModifiedOn.
		''' </summary>
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		''' <summary>
		''' Gets the <see cref="TableSchema.TableColumn" /> for ModifiedBy.
		''' </summary>
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				' Position 8 is the last column added, ModifiedBy.
				Return Schema.Columns(8)
			End Get
		End Property

#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used as keys by GetColumnValue and SetColumnValue. The
		''' instance field x exists because a Visual Basic Structure must declare at least one
		''' non-shared member.
		''' </summary>
		Public Structure Columns
			Dim x As Integer
			''' <summary>
			''' The string uses the database casing "PK_" rather than the property's "Pk_", matching
			''' the ColumnName set in GetTableSchema.
			''' </summary>
			Public Shared Pk_PrevistasDadasProfij As String = "PK_PrevistasDadasProfij"
			Public Shared Fk_LinhaMatriculaModulo As String = "FK_LinhaMatriculaModulo"
			Public Shared Periodo As String = "Periodo"
			Public Shared AulasPrevistas As String = "AulasPrevistas"
			Public Shared AulasDadas As String = "AulasDadas"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure
#End Region
	End Class
End Namespace
