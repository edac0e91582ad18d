' Maps one row of the CA_SintesesDisciplinaFinal table on the "SubSonicProviderEnsinoBasico"
' provider to a SubSonic ActiveRecord object. Every constructor first makes sure the shared table
' schema exists, then applies defaults and either marks the object new or loads a row. Each typed
' property reads and writes the record's column bag through the name strings in the nested Columns
' structure. The shared column properties pick schema columns by position, so they depend on the
' order in which GetTableSchema adds them. Insert and Update fill a fresh instance from arguments
' and save it under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' A single record. Its column values and new/dirty state live in the ActiveRecord base, and
	''' the schema is shared by all instances.
	''' </summary>
	<Serializable()> _
	Public Class SintesesDisciplinaFinal
		Inherits ActiveRecord(Of SintesesDisciplinaFinal)

		''' <summary>
		''' Builds the schema before SetDefaults so defaults can be applied per column. MarkNew
		''' makes a later Save issue an insert.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this never calls SetDefaults. When
		''' useDatabaseDefaults is False, no defaults are applied at all before the object is marked
		''' new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				Me.ForceDefaults()
			End If
			Me.MarkNew()
		End Sub

		Private Sub InitSetDefaults()
			Me.SetDefaults()
		End Sub

		''' <summary>
		''' The schema must exist before LoadByKey, because loading needs the table name and primary
		''' key column that GetTableSchema defines.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.LoadByKey(keyID)
		End Sub

		''' <summary>
		''' columnName should be one of the Columns structure strings, which are the real database
		''' column names.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Shared, so calling it from each constructor is cheap after the first time, because
		''' GetTableSchema returns early once the schema is initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			Call GetTableSchema()
		End Sub

		''' <summary>
		''' Lets shared members such as CreateQuery and the *Column properties work before any
		''' instance has been constructed, by building the schema on first access.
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
			' Guard on the base flag so the column list is built and registered with the provider
			' once, not on every construction.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("CA_SintesesDisciplinaFinal", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"

				' Auto-increment primary key: the database assigns it on insert, which is why
				' Insert never sets Pk_StinteseDisciplinaFinal.
				Dim colPk_StinteseDisciplinaFinal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colPk_StinteseDisciplinaFinal.ColumnName = "PK_StinteseDisciplinaFinal"
				colPk_StinteseDisciplinaFinal.DataType = DbType.Int32
				colPk_StinteseDisciplinaFinal.MaxLength = 0
				colPk_StinteseDisciplinaFinal.AutoIncrement = True
				colPk_StinteseDisciplinaFinal.IsNullable = False
				colPk_StinteseDisciplinaFinal.IsPrimaryKey = True
				colPk_StinteseDisciplinaFinal.IsForeignKey = False
				colPk_StinteseDisciplinaFinal.IsReadOnly = False
				schema.Columns.Add(colPk_StinteseDisciplinaFinal)

				' FK_Aluno, FK_Matricula and FK_Disciplina are plain required integers with
				' IsForeignKey False, so the schema records no relationships for them.
				Dim colFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colFk_Aluno.ColumnName = "FK_Aluno"
				colFk_Aluno.DataType = DbType.Int32
				colFk_Aluno.MaxLength = 0
				colFk_Aluno.AutoIncrement = False
				colFk_Aluno.IsNullable = False
				colFk_Aluno.IsPrimaryKey = False
				colFk_Aluno.IsForeignKey = False
				colFk_Aluno.IsReadOnly = False
				schema.Columns.Add(colFk_Aluno)

				Dim colFk_Matricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colFk_Matricula.ColumnName = "FK_Matricula"
				colFk_Matricula.DataType = DbType.Int32
				colFk_Matricula.MaxLength = 0
				colFk_Matricula.AutoIncrement = False
				colFk_Matricula.IsNullable = False
				colFk_Matricula.IsPrimaryKey = False
				colFk_Matricula.IsForeignKey = False
				colFk_Matricula.IsReadOnly = False
				schema.Columns.Add(colFk_Matricula)

				Dim colFk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colFk_Disciplina.ColumnName = "FK_Disciplina"
				colFk_Disciplina.DataType = DbType.Int32
				colFk_Disciplina.MaxLength = 0
				colFk_Disciplina.AutoIncrement = False
				colFk_Disciplina.IsNullable = False
				colFk_Disciplina.IsPrimaryKey = False
				colFk_Disciplina.IsForeignKey = False
				colFk_Disciplina.IsReadOnly = False
				schema.Columns.Add(colFk_Disciplina)

				' The three period texts are nullable non-Unicode strings with MaxLength 4000. A
				' Nothing value in the property is allowed and stored as NULL.
				Dim colSinteseDisciplinaFinalPeriodo1 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colSinteseDisciplinaFinalPeriodo1.ColumnName = "SinteseDisciplinaFinalPeriodo1"
				colSinteseDisciplinaFinalPeriodo1.DataType = DbType.AnsiString
				colSinteseDisciplinaFinalPeriodo1.MaxLength = 4000
				colSinteseDisciplinaFinalPeriodo1.AutoIncrement = False
				colSinteseDisciplinaFinalPeriodo1.IsNullable = True
				colSinteseDisciplinaFinalPeriodo1.IsPrimaryKey = False
				colSinteseDisciplinaFinalPeriodo1.IsForeignKey = False
				colSinteseDisciplinaFinalPeriodo1.IsReadOnly = False
				schema.Columns.Add(colSinteseDisciplinaFinalPeriodo1)

				Dim colSinteseDisciplinaFinalPeriodo2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colSinteseDisciplinaFinalPeriodo2.ColumnName = "SinteseDisciplinaFinalPeriodo2"
				colSinteseDisciplinaFinalPeriodo2.DataType = DbType.AnsiString
				colSinteseDisciplinaFinalPeriodo2.MaxLength = 4000
				colSinteseDisciplinaFinalPeriodo2.AutoIncrement = False
				colSinteseDisciplinaFinalPeriodo2.IsNullable = True
				colSinteseDisciplinaFinalPeriodo2.IsPrimaryKey = False
				colSinteseDisciplinaFinalPeriodo2.IsForeignKey = False
				colSinteseDisciplinaFinalPeriodo2.IsReadOnly = False
				schema.Columns.Add(colSinteseDisciplinaFinalPeriodo2)

				Dim colSinteseDisciplinaFinalPeriodo3 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colSinteseDisciplinaFinalPeriodo3.ColumnName = "SinteseDisciplinaFinalPeriodo3"
				colSinteseDisciplinaFinalPeriodo3.DataType = DbType.AnsiString
				colSinteseDisciplinaFinalPeriodo3.MaxLength = 4000
				colSinteseDisciplinaFinalPeriodo3.AutoIncrement = False
				colSinteseDisciplinaFinalPeriodo3.IsNullable = True
				colSinteseDisciplinaFinalPeriodo3.IsPrimaryKey = False
				colSinteseDisciplinaFinalPeriodo3.IsForeignKey = False
				colSinteseDisciplinaFinalPeriodo3.IsReadOnly = False
				schema.Columns.Add(colSinteseDisciplinaFinalPeriodo3)

				' Required integer, unlike the audit columns that follow.
				Dim colAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colAnoLectivo.ColumnName = "AnoLectivo"
				colAnoLectivo.DataType = DbType.Int32
				colAnoLectivo.MaxLength = 0
				colAnoLectivo.AutoIncrement = False
				colAnoLectivo.IsNullable = False
				colAnoLectivo.IsPrimaryKey = False
				colAnoLectivo.IsForeignKey = False
				colAnoLectivo.IsReadOnly = False
				schema.Columns.Add(colAnoLectivo)

				' The four audit columns are all nullable. The DateTime getters below turn a NULL
				' into the 1900-01-01 sentinel.
				Dim colCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colCreatedOn.ColumnName = "CreatedOn"
				colCreatedOn.DataType = DbType.DateTime
				colCreatedOn.MaxLength = 0
				colCreatedOn.AutoIncrement = False
				colCreatedOn.IsNullable = True
				colCreatedOn.IsPrimaryKey = False
				colCreatedOn.IsForeignKey = False
				colCreatedOn.IsReadOnly = False
				schema.Columns.Add(colCreatedOn)

				Dim colCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colCreatedBy.ColumnName = "CreatedBy"
				colCreatedBy.DataType = DbType.AnsiString
				colCreatedBy.MaxLength = 50
				colCreatedBy.AutoIncrement = False
				colCreatedBy.IsNullable = True
				colCreatedBy.IsPrimaryKey = False
				colCreatedBy.IsForeignKey = False
				colCreatedBy.IsReadOnly = False
				schema.Columns.Add(colCreatedBy)

				Dim colModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colModifiedOn.ColumnName = "ModifiedOn"
				colModifiedOn.DataType = DbType.DateTime
				colModifiedOn.MaxLength = 0
				colModifiedOn.AutoIncrement = False
				colModifiedOn.IsNullable = True
				colModifiedOn.IsPrimaryKey = False
				colModifiedOn.IsForeignKey = False
				colModifiedOn.IsReadOnly = False
				schema.Columns.Add(colModifiedOn)

				Dim colModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colModifiedBy.ColumnName = "ModifiedBy"
				colModifiedBy.DataType = DbType.AnsiString
				colModifiedBy.MaxLength = 50
				colModifiedBy.AutoIncrement = False
				colModifiedBy.IsNullable = True
				colModifiedBy.IsPrimaryKey = False
				colModifiedBy.IsForeignKey = False
				colModifiedBy.IsReadOnly = False
				schema.Columns.Add(colModifiedBy)

				' BaseSchema is set before registration, so the Schema property returns this table
				' even if AddSchema throws.
				BaseSchema = schema

				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_SintesesDisciplinaFinal", schema)
			End If
		End Sub

		''' <summary>
		''' Starts a query bound to this table's schema, triggering schema creation if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#Region " Columns "
        ''' <summary>
        ''' XmlAttribute makes each column serialize as an attribute named as shown, rather than as
        ''' a child element.
        ''' </summary>
        <XmlAttribute("Pk_StinteseDisciplinaFinal")> _
		Public Property Pk_StinteseDisciplinaFinal() As Integer
			Get
				' The generic GetColumnValue converts the stored value to Integer. The key is the
				' database column name from Columns.
				Return Me.GetColumnValue(Of Integer)(SintesesDisciplinaFinal.Columns.Pk_StinteseDisciplinaFinal)
			End Get
			Set(ByVal value As Integer)
				Me.SetColumnValue(SintesesDisciplinaFinal.Columns.Pk_StinteseDisciplinaFinal, value)
			End Set
        End Property

        <XmlAttribute("Fk_Aluno")> _
		Public Property Fk_Aluno() As Integer
			Get
				Return Me.GetColumnValue(Of Integer)(SintesesDisciplinaFinal.Columns.Fk_Aluno)
			End Get
			Set(ByVal value As Integer)
				Me.SetColumnValue(SintesesDisciplinaFinal.Columns.Fk_Aluno, value)
			End Set
        End Property

        <XmlAttribute("Fk_Matricula")> _
		Public Property Fk_Matricula() As Integer
			Get
				Return Me.GetColumnValue(Of Integer)(SintesesDisciplinaFinal.Columns.Fk_Matricula)
			End Get
			Set(ByVal value As Integer)
				Me.SetColumnValue(SintesesDisciplinaFinal.Columns.Fk_Matricula, value)
			End Set
        End Property

        <XmlAttribute("Fk_Disciplina")> _
		Public Property Fk_Disciplina() As Integer
			Get
				Return Me.GetColumnValue(Of Integer)(SintesesDisciplinaFinal.Columns.Fk_Disciplina)
			End Get
			Set(ByVal value As Integer)
				Me.SetColumnValue(SintesesDisciplinaFinal.Columns.Fk_Disciplina, value)
			End Set
        End Property

        <XmlAttribute("SinteseDisciplinaFinalPeriodo1")> _
		Public Property SinteseDisciplinaFinalPeriodo1() As String
			Get
				Return Me.GetColumnValue(Of String)(SintesesDisciplinaFinal.Columns.SinteseDisciplinaFinalPeriodo1)
			End Get
			Set(ByVal value As String)
				Me.SetColumnValue(SintesesDisciplinaFinal.Columns.SinteseDisciplinaFinalPeriodo1, value)
			End Set
        End Property

        <XmlAttribute("SinteseDisciplinaFinalPeriodo2")> _
		Public Property SinteseDisciplinaFinalPeriodo2() As String
			Get
				Return Me.GetColumnValue(Of String)(SintesesDisciplinaFinal.Columns.SinteseDisciplinaFinalPeriodo2)
			End Get
			Set(ByVal value As String)
				Me.SetColumnValue(SintesesDisciplinaFinal.Columns.SinteseDisciplinaFinalPeriodo2, value)
			End Set
        End Property

        <XmlAttribute("SinteseDisciplinaFinalPeriodo3")> _
		Public Property SinteseDisciplinaFinalPeriodo3() As String
			Get
				Return Me.GetColumnValue(Of String)(SintesesDisciplinaFinal.Columns.SinteseDisciplinaFinalPeriodo3)
			End Get
			Set(ByVal value As String)
				Me.SetColumnValue(SintesesDisciplinaFinal.Columns.SinteseDisciplinaFinalPeriodo3, value)
			End Set
        End Property

        <XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo() As Integer
			Get
				Return Me.GetColumnValue(Of Integer)(SintesesDisciplinaFinal.Columns.AnoLectivo)
			End Get
			Set(ByVal value As Integer)
				Me.SetColumnValue(SintesesDisciplinaFinal.Columns.AnoLectivo, value)
			End Set
        End Property

        ''' <summary>
        ''' Never returns Nothing: a NULL column comes back as 1900-01-01, so a real 1900-01-01
        ''' value and a missing one look the same here. Use CreatedOnHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim tmp As System.Nullable(Of DateTime) = Me.GetColumnValue(Of System.Nullable(Of DateTime))(SintesesDisciplinaFinal.Columns.CreatedOn)
				If (tmp Is Nothing) Then
					Return New DateTime(1900, 1, 1)
				Else
					Return tmp.Value
				End If

			End Get
			Set(ByVal value As DateTime)
				Me.SetColumnValue(SintesesDisciplinaFinal.Columns.CreatedOn, value)
			End Set
		End Property

		''' <summary>
		''' Excluded from XML because it only describes CreatedOn. Reading it checks for NULL
		''' directly instead of going through the sentinel getter.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If (Me.GetColumnValue(Of System.Nullable(Of DateTime))(SintesesDisciplinaFinal.Columns.CreatedOn) Is Nothing) Then
					Return False
				Else
					Return True
				End If

			End Get
			Set(ByVal value As Boolean)
				' Current value, read so that setting True can keep an existing date.
				Dim tmp As System.Nullable(Of DateTime) = Me.GetColumnValue(Of System.Nullable(Of DateTime))(SintesesDisciplinaFinal.Columns.CreatedOn)
				' False clears the column to NULL. True fills in 1900-01-01 only when the column
				' is NULL. For example, a stored value of 2020-05-01 stays unchanged when True is
				' assigned.
				If value = False Then
					Me.SetColumnValue(SintesesDisciplinaFinal.Columns.CreatedOn, Nothing)
				ElseIf value = True And tmp Is Nothing Then
					Me.SetColumnValue(SintesesDisciplinaFinal.Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If

			End Set
		End Property

        <XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return Me.GetColumnValue(Of String)(SintesesDisciplinaFinal.Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				Me.SetColumnValue(SintesesDisciplinaFinal.Columns.CreatedBy, value)
			End Set
        End Property

        ''' <summary>
        ''' Same NULL-to-1900-01-01 mapping as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim tmp As System.Nullable(Of DateTime) = Me.GetColumnValue(Of System.Nullable(Of DateTime))(SintesesDisciplinaFinal.Columns.ModifiedOn)
				If (tmp Is Nothing) Then
					Return New DateTime(1900, 1, 1)
				Else
					Return tmp.Value
				End If

			End Get
			Set(ByVal value As DateTime)
				Me.SetColumnValue(SintesesDisciplinaFinal.Columns.ModifiedOn, value)
			End Set
		End Property

		''' <summary>
		''' Same rules as CreatedOnHasValue, applied to ModifiedOn: False stores NULL, and True sets
		''' the sentinel only if the column is empty.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If (Me.GetColumnValue(Of System.Nullable(Of DateTime))(SintesesDisciplinaFinal.Columns.ModifiedOn) Is Nothing) Then
					Return False
				Else
					Return True
				End If

			End Get
			Set(ByVal value As Boolean)
				Dim tmp As System.Nullable(Of DateTime) = Me.GetColumnValue(Of System.Nullable(Of DateTime))(SintesesDisciplinaFinal.Columns.ModifiedOn)
				If value = False Then
					Me.SetColumnValue(SintesesDisciplinaFinal.Columns.ModifiedOn, Nothing)
				ElseIf value = True And tmp Is Nothing Then
					Me.SetColumnValue(SintesesDisciplinaFinal.Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If

			End Set
		End Property

        <XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return Me.GetColumnValue(Of String)(SintesesDisciplinaFinal.Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				Me.SetColumnValue(SintesesDisciplinaFinal.Columns.ModifiedBy, value)
			End Set
		End Property


#End Region


#Region " ForeignKeys "

#End Region


#Region " Querys "

#End Region

#Region " Methods "

		''' <summary>
		''' Inserts a record
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_Matricula As Integer, ByVal varFk_Disciplina As Integer, ByVal varSinteseDisciplinaFinalPeriodo1 As String, ByVal varSinteseDisciplinaFinalPeriodo2 As String, ByVal varSinteseDisciplinaFinalPeriodo3 As String, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			' The parameterless constructor marks the item new, so Save inserts a row and the
			' database supplies the key. CreatedOn and ModifiedOn are always written, since
			' DateTime arguments cannot be Nothing.
			Dim item As New SintesesDisciplinaFinal()

			item.Fk_Aluno = varFk_Aluno

			item.Fk_Matricula = varFk_Matricula

			item.Fk_Disciplina = varFk_Disciplina

			item.SinteseDisciplinaFinalPeriodo1 = varSinteseDisciplinaFinalPeriodo1

			item.SinteseDisciplinaFinalPeriodo2 = varSinteseDisciplinaFinalPeriodo2

			item.SinteseDisciplinaFinalPeriodo3 = varSinteseDisciplinaFinalPeriodo3

			item.AnoLectivo = varAnoLectivo

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			' Outside a web request HttpContext.Current is Nothing, so the user name passed to
			' Save comes from the thread's principal instead.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Updates a record
		''' </summary>
		Public Shared Sub Update(ByVal varPk_StinteseDisciplinaFinal As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_Matricula As Integer, ByVal varFk_Disciplina As Integer, ByVal varSinteseDisciplinaFinalPeriodo1 As String, ByVal varSinteseDisciplinaFinalPeriodo2 As String, ByVal varSinteseDisciplinaFinalPeriodo3 As String, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			' Builds an unloaded instance rather than reading the row first. Every column is
			' overwritten with the arguments, so callers must pass the current values of fields
			' they do not mean to change, CreatedOn and CreatedBy included.
			Dim item As New SintesesDisciplinaFinal()

			item.Pk_StinteseDisciplinaFinal = varPk_StinteseDisciplinaFinal

			item.Fk_Aluno = varFk_Aluno

			item.Fk_Matricula = varFk_Matricula

			item.Fk_Disciplina = varFk_Disciplina

			item.SinteseDisciplinaFinalPeriodo1 = varSinteseDisciplinaFinalPeriodo1

			item.SinteseDisciplinaFinalPeriodo2 = varSinteseDisciplinaFinalPeriodo2

			item.SinteseDisciplinaFinalPeriodo3 = varSinteseDisciplinaFinalPeriodo3

			item.AnoLectivo = varAnoLectivo

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			' The constructor marked the item new. Clearing IsNew makes Save update the row whose
			' key was set above instead of inserting a duplicate.
			item.IsNew = False

			' Same user-name choice as in Insert.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

#End Region

#Region " Shared Column Properties "

        ''' <summary>
        ''' Index 0 is valid only because the primary key is the first column added in
        ''' GetTableSchema. The indexes run 0 to 11 in that add order, so reordering or inserting a
        ''' column there shifts every property below.
        ''' </summary>
        Public Shared ReadOnly Property Pk_StinteseDisciplinaFinalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
        End Property

        ''' <summary>
        ''' Index 1, the second column added.
        ''' </summary>
        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
        End Property

        Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
        End Property

        Public Shared ReadOnly Property SinteseDisciplinaFinalPeriodo1Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
        End Property

        Public Shared ReadOnly Property SinteseDisciplinaFinalPeriodo2Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
        End Property

        Public Shared ReadOnly Property SinteseDisciplinaFinalPeriodo3Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
        End Property

        ''' <summary>
        ''' Index 7 follows the three period columns at 4, 5 and 6.
        ''' </summary>
        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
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

        ''' <summary>
        ''' Index 11 is the last of the twelve columns added.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
        End Property


#End Region

		''' <summary>
		''' These strings are the keys used by every property getter and setter. Their values must
		''' equal the ColumnName set in GetTableSchema, including case, such as
		''' "PK_StinteseDisciplinaFinal", even where the field name is spelled differently.
		''' </summary>
		Public Structure Columns

			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, and only shared
			''' fields carry the names.
			''' </summary>
			Dim x As Integer
			Public Shared Pk_StinteseDisciplinaFinal As String = "PK_StinteseDisciplinaFinal"
			Public Shared Fk_Aluno As String = "FK_Aluno"
			Public Shared Fk_Matricula As String = "FK_Matricula"
			Public Shared Fk_Disciplina As String = "FK_Disciplina"
			Public Shared SinteseDisciplinaFinalPeriodo1 As String = "SinteseDisciplinaFinalPeriodo1"
			Public Shared SinteseDisciplinaFinalPeriodo2 As String = "SinteseDisciplinaFinalPeriodo2"
			Public Shared SinteseDisciplinaFinalPeriodo3 As String = "SinteseDisciplinaFinalPeriodo3"
			Public Shared AnoLectivo As String = "AnoLectivo"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"

		End Structure

	End Class

End Namespace
