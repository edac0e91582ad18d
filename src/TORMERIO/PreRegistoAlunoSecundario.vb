' Maps one row of the dbo table I_PreRegistoAlunoSecundario, reached through the
' SubSonicProviderIdentificacao provider, onto an ActiveRecord object with one property per
' column. Every constructor first makes sure the shared table schema has been built and registered
' with the provider, and only then sets defaults or loads a row. That schema is built once and
' then shared by all instances. The typed properties read and write values through the column-name
' constants in the nested Columns structure. The shared Insert and Update helpers fill a fresh
' instance from parameters and save it under the current user's identity name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

	''' <summary>
	''' Serializable record class; its XML attribute names come from the XmlAttribute markers on the
	''' properties, and the HasValue helpers are kept out of XML by XmlIgnore.
	''' </summary>
	<Serializable()> _
Public Class PreRegistoAlunoSecundario
          Inherits ActiveRecord(Of PreRegistoAlunoSecundario)
#Region " Default Settings "

		''' <summary>
		''' Blank record for inserting. The schema must exist before SetDefaults runs. MarkNew then
		''' flags the object, so a later Save inserts rather than updates.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub 

		''' <summary>
		''' Blank record whose defaults are chosen by the caller: True applies ForceDefaults. False
		''' applies no defaults at all, because unlike the parameterless constructor this one never
		''' calls InitSetDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Single place the loading constructors go through to apply the base class's column
		''' defaults before any row data arrives.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads the row whose primary key, PK_PreRegistoAluno, equals keyID. Defaults are set
		''' first, so any column the load does not fill keeps its default.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads a row by matching an arbitrary column against a value. Pass a name from the
		''' Columns structure so it matches the schema's column names exactly.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Shared entry point that every constructor and the Schema property use, so the schema is
		''' always in place before a record touches its columns.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region " Schema Accessor "
		''' <summary>
		''' Lazily returns the shared table definition; the first access builds it if no constructor
		''' has run yet, so static helpers such as CreateQuery also work before any instance exists.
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
		''' Builds the table definition once per application domain; the IsSchemaInitialized guard
		''' turns later calls into no-ops.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' The schema is bound to the SubSonicProviderIdentificacao provider, so every query
			' and save for this class runs against that connection rather than the default one.
			If (Not IsSchemaInitialized) Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("I_PreRegistoAlunoSecundario", TableType.Table, SubSonic.DataService.GetInstance("SubSonicProviderIdentificacao"))
				' A fresh column collection is needed before any Add call. The order of the Add
				' calls below fixes each column's index, and the shared column accessors at the
				' end of the class depend on those indexes.
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarPkPreRegistoAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Identity primary key: AutoIncrement tells the base class the database supplies
				' the value on insert, so a new record's key is not written by the insert.
				colvarPkPreRegistoAluno.ColumnName = "PK_PreRegistoAluno"
				colvarPkPreRegistoAluno.DataType = System.Data.DbType.Int32
				colvarPkPreRegistoAluno.MaxLength = 0
				colvarPkPreRegistoAluno.AutoIncrement = True
				colvarPkPreRegistoAluno.IsNullable = False
				colvarPkPreRegistoAluno.IsPrimaryKey = True
				colvarPkPreRegistoAluno.IsForeignKey = False
				colvarPkPreRegistoAluno.IsReadOnly = False
				schema.Columns.Add(colvarPkPreRegistoAluno)

				' Every column after the key is nullable, which is why the value-typed properties
				' below come with HasValue companions.
				Dim colvarNProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNProcesso.ColumnName = "NProcesso"
				colvarNProcesso.DataType = System.Data.DbType.Int32
				colvarNProcesso.MaxLength = 0
				colvarNProcesso.AutoIncrement = False
				colvarNProcesso.IsNullable = True
				colvarNProcesso.IsPrimaryKey = False
				colvarNProcesso.IsForeignKey = False
				colvarNProcesso.IsReadOnly = False
				schema.Columns.Add(colvarNProcesso)

				Dim colvarFkAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkAluno.ColumnName = "Fk_Aluno"
				colvarFkAluno.DataType = System.Data.DbType.Int32
				colvarFkAluno.MaxLength = 0
				colvarFkAluno.AutoIncrement = False
				colvarFkAluno.IsNullable = True
				colvarFkAluno.IsPrimaryKey = False
				colvarFkAluno.IsForeignKey = False
				colvarFkAluno.IsReadOnly = False
				schema.Columns.Add(colvarFkAluno)

				Dim colvarDocID As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDocID.ColumnName = "DocID"
				' AnsiString with MaxLength 50 maps to a non-Unicode varchar of that width; the
				' schema only describes the width, and the setters do not trim longer values.
				colvarDocID.DataType = System.Data.DbType.AnsiString
				colvarDocID.MaxLength = 50
				colvarDocID.AutoIncrement = False
				colvarDocID.IsNullable = True
				colvarDocID.IsPrimaryKey = False
				colvarDocID.IsForeignKey = False
				colvarDocID.IsReadOnly = False
				schema.Columns.Add(colvarDocID)

				Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Database column name is upper case NOME, while the property and constant are
				' called Nome; the Columns constant keeps the upper-case spelling so lookups
				' match.
				colvarNome.ColumnName = "NOME"
				colvarNome.DataType = System.Data.DbType.AnsiString
				colvarNome.MaxLength = 255
				colvarNome.AutoIncrement = False
				colvarNome.IsNullable = True
				colvarNome.IsPrimaryKey = False
				colvarNome.IsForeignKey = False
				colvarNome.IsReadOnly = False
				schema.Columns.Add(colvarNome)

				Dim colvarAnoAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoAnterior.ColumnName = "AnoAnterior"
				colvarAnoAnterior.DataType = System.Data.DbType.Int32
				colvarAnoAnterior.MaxLength = 0
				colvarAnoAnterior.AutoIncrement = False
				colvarAnoAnterior.IsNullable = True
				colvarAnoAnterior.IsPrimaryKey = False
				colvarAnoAnterior.IsForeignKey = False
				colvarAnoAnterior.IsReadOnly = False
				schema.Columns.Add(colvarAnoAnterior)

				Dim colvarTransita As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTransita.ColumnName = "Transita"
				' Boolean columns map to SQL bit; a NULL here reads back as False through the
				' Transita property.
				colvarTransita.DataType = System.Data.DbType.Boolean
				colvarTransita.MaxLength = 0
				colvarTransita.AutoIncrement = False
				colvarTransita.IsNullable = True
				colvarTransita.IsPrimaryKey = False
				colvarTransita.IsForeignKey = False
				colvarTransita.IsReadOnly = False
				schema.Columns.Add(colvarTransita)

				Dim colvarFkCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkCurso.ColumnName = "FK_Curso"
				colvarFkCurso.DataType = System.Data.DbType.Int32
				colvarFkCurso.MaxLength = 0
				colvarFkCurso.AutoIncrement = False
				colvarFkCurso.IsNullable = True
				colvarFkCurso.IsPrimaryKey = False
				colvarFkCurso.IsForeignKey = False
				colvarFkCurso.IsReadOnly = False
				schema.Columns.Add(colvarFkCurso)

				Dim colvarLe As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarLe.ColumnName = "LE"
				colvarLe.DataType = System.Data.DbType.AnsiString
				colvarLe.MaxLength = 50
				colvarLe.AutoIncrement = False
				colvarLe.IsNullable = True
				colvarLe.IsPrimaryKey = False
				colvarLe.IsForeignKey = False
				colvarLe.IsReadOnly = False
				schema.Columns.Add(colvarLe)

				Dim colvarDiscOpcao1 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDiscOpcao1.ColumnName = "DiscOpcao1"
				colvarDiscOpcao1.DataType = System.Data.DbType.AnsiString
				colvarDiscOpcao1.MaxLength = 50
				colvarDiscOpcao1.AutoIncrement = False
				colvarDiscOpcao1.IsNullable = True
				colvarDiscOpcao1.IsPrimaryKey = False
				colvarDiscOpcao1.IsForeignKey = False
				colvarDiscOpcao1.IsReadOnly = False
				schema.Columns.Add(colvarDiscOpcao1)

				Dim colvarDiscOpcao2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDiscOpcao2.ColumnName = "DiscOpcao2"
				colvarDiscOpcao2.DataType = System.Data.DbType.AnsiString
				colvarDiscOpcao2.MaxLength = 50
				colvarDiscOpcao2.AutoIncrement = False
				colvarDiscOpcao2.IsNullable = True
				colvarDiscOpcao2.IsPrimaryKey = False
				colvarDiscOpcao2.IsForeignKey = False
				colvarDiscOpcao2.IsReadOnly = False
				schema.Columns.Add(colvarDiscOpcao2)

				Dim colvarDiscOpcao3 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDiscOpcao3.ColumnName = "DiscOpcao3"
				colvarDiscOpcao3.DataType = System.Data.DbType.AnsiString
				colvarDiscOpcao3.MaxLength = 50
				colvarDiscOpcao3.AutoIncrement = False
				colvarDiscOpcao3.IsNullable = True
				colvarDiscOpcao3.IsPrimaryKey = False
				colvarDiscOpcao3.IsForeignKey = False
				colvarDiscOpcao3.IsReadOnly = False
				schema.Columns.Add(colvarDiscOpcao3)

				Dim colvarRm As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarRm.ColumnName = "RM"
				colvarRm.DataType = System.Data.DbType.Boolean
				colvarRm.MaxLength = 0
				colvarRm.AutoIncrement = False
				colvarRm.IsNullable = True
				colvarRm.IsPrimaryKey = False
				colvarRm.IsForeignKey = False
				colvarRm.IsReadOnly = False
				schema.Columns.Add(colvarRm)

				Dim colvarRMDesc As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarRMDesc.ColumnName = "RMDesc"
				colvarRMDesc.DataType = System.Data.DbType.AnsiString
				colvarRMDesc.MaxLength = 255
				colvarRMDesc.AutoIncrement = False
				colvarRMDesc.IsNullable = True
				colvarRMDesc.IsPrimaryKey = False
				colvarRMDesc.IsForeignKey = False
				colvarRMDesc.IsReadOnly = False
				schema.Columns.Add(colvarRMDesc)

				Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				colvarAnoLectivo.DataType = System.Data.DbType.Int32
				colvarAnoLectivo.MaxLength = 0
				colvarAnoLectivo.AutoIncrement = False
				colvarAnoLectivo.IsNullable = True
				colvarAnoLectivo.IsPrimaryKey = False
				colvarAnoLectivo.IsForeignKey = False
				colvarAnoLectivo.IsReadOnly = False
				schema.Columns.Add(colvarAnoLectivo)

				Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarRegistoManual.ColumnName = "RegistoManual"
				colvarRegistoManual.DataType = System.Data.DbType.Boolean
				colvarRegistoManual.MaxLength = 0
				colvarRegistoManual.AutoIncrement = False
				colvarRegistoManual.IsNullable = True
				colvarRegistoManual.IsPrimaryKey = False
				colvarRegistoManual.IsForeignKey = False
				colvarRegistoManual.IsReadOnly = False
				schema.Columns.Add(colvarRegistoManual)

				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' DateTime column; when it is NULL, the CreatedOn getter returns 1 January 1900
				' instead.
				colvarCreatedOn.DataType = System.Data.DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schema.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = System.Data.DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schema.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = System.Data.DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schema.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = System.Data.DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schema.Columns.Add(colvarModifiedBy)

				Dim colvarId_TipoDocID As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Column name is spelled ID_TipoDocID in the database but Id_TipoDocID in code;
				' only the Columns constant carries the database spelling.
				colvarId_TipoDocID.ColumnName = "ID_TipoDocID"
				colvarId_TipoDocID.DataType = System.Data.DbType.Int32
				colvarId_TipoDocID.MaxLength = 0
				colvarId_TipoDocID.AutoIncrement = False
				colvarId_TipoDocID.IsNullable = True
				colvarId_TipoDocID.IsPrimaryKey = False
				colvarId_TipoDocID.IsForeignKey = False
				colvarId_TipoDocID.IsReadOnly = False
				schema.Columns.Add(colvarId_TipoDocID)

				Dim colvarTurmaAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTurmaAnterior.ColumnName = "TurmaAnterior"
				colvarTurmaAnterior.DataType = System.Data.DbType.AnsiString
				colvarTurmaAnterior.MaxLength = 50
				colvarTurmaAnterior.AutoIncrement = False
				colvarTurmaAnterior.IsNullable = True
				colvarTurmaAnterior.IsPrimaryKey = False
				colvarTurmaAnterior.IsForeignKey = False
				colvarTurmaAnterior.IsReadOnly = False
				schema.Columns.Add(colvarTurmaAnterior)

				' The schema is published to the shared BaseSchema first and then registered with
				' the provider under the table name, so provider-level queries can resolve the
				' table later.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("I_PreRegistoAlunoSecundario",schema)
			End If
		End Sub

#End Region
		
#Region " Query Accessor "
		''' <summary>
		''' Starts a SubSonic Query over this table, using the lazily built Schema so it can be
		''' called before any record is created.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region

#Region " Properties "

		''' <summary>
		''' Primary key read as a plain Integer; on a new record it holds whatever default was set
		''' until the insert supplies the identity value.
		''' </summary>
		<XmlAttribute("Pk_PreRegistoAluno")> _
		Public Property Pk_PreRegistoAluno() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_PreRegistoAluno)
			End Get
			Set
				SetColumnValue(Columns.Pk_PreRegistoAluno, Value)
			End Set
		End Property

		''' <summary>
		''' Nullable column exposed as Integer: NULL reads as 0, so a stored 0 and a NULL look the
		''' same here; use NProcessoHasValue to tell them apart.
		''' </summary>
		<XmlAttribute("NProcesso")> _
		Public Property NProcesso() As Integer
			Get
				' Read as Nullable first, so a database NULL does not fail the conversion to
				' Integer.
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NProcesso)
				If ret Is Nothing Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set
				' Any assignment stores a real value, never NULL; to write NULL, set
				' NProcessoHasValue to False instead.
				SetColumnValue(Columns.NProcesso, Value)
			End Set
		End Property
		
		''' <summary>
		''' Reports or controls whether NProcesso is NULL. Setting it False writes NULL. Setting it
		''' True writes 0 only if the column is currently NULL and otherwise keeps the existing
		''' value: with NProcesso at 42, True leaves 42, while at NULL it becomes 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property NProcessoHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NProcesso)
				return If(ret Is Nothing, False, True)
			End Get
			Set
				' Current value is read before deciding, so setting True never overwrites an
				' existing number.
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NProcesso)
				If Not Value Then
					SetColumnValue(Columns.NProcesso, Nothing)
				ElseIf value and ret Is Nothing Then
					SetColumnValue(Columns.NProcesso, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Same NULL-as-0 mapping as NProcesso; 0 on read can mean a missing reference, so check
		''' Fk_AlunoHasValue.
		''' </summary>
		<XmlAttribute("Fk_Aluno")> _
		Public Property Fk_Aluno() As Integer
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
				If ret Is Nothing Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Aluno, Value)
			End Set
		End Property
		
		''' <summary>
		''' False clears Fk_Aluno to NULL; True turns a NULL into 0 but keeps an existing value
		''' unchanged.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_AlunoHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
				return If(ret Is Nothing, False, True)
			End Get
			Set
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
				If Not Value Then
					SetColumnValue(Columns.Fk_Aluno, Nothing)
				ElseIf value and ret Is Nothing Then
					SetColumnValue(Columns.Fk_Aluno, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' String columns pass straight through to the column value with no NULL substitution.
		''' </summary>
		<XmlAttribute("DocID")> _
		Public Property DocID() As String
			Get
				Return GetColumnValue(Of String)(Columns.DocID)
			End Get
			Set
				SetColumnValue(Columns.DocID, Value)
			End Set
		End Property

		''' <summary>
		''' Backed by the upper-case NOME column through Columns.Nome.
		''' </summary>
		<XmlAttribute("Nome")> _
		Public Property Nome() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nome)
			End Get
			Set
				SetColumnValue(Columns.Nome, Value)
			End Set
		End Property

		''' <summary>
		''' Nullable year-like integer; NULL reads as 0, so callers comparing years must check
		''' AnoAnteriorHasValue first.
		''' </summary>
		<XmlAttribute("AnoAnterior")> _
		Public Property AnoAnterior() As Integer
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoAnterior)
				If ret Is Nothing Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set
				SetColumnValue(Columns.AnoAnterior, Value)
			End Set
		End Property
		
		''' <summary>
		''' False writes NULL; True writes 0 only when the column is currently NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property AnoAnteriorHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoAnterior)
				return If(ret Is Nothing, False, True)
			End Get
			Set
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoAnterior)
				If Not Value Then
					SetColumnValue(Columns.AnoAnterior, Nothing)
				ElseIf value and ret Is Nothing Then
					SetColumnValue(Columns.AnoAnterior, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' NULL reads as False, so an unknown result and an explicit False look alike through this
		''' getter.
		''' </summary>
		<XmlAttribute("Transita")> _
		Public Property Transita() As Boolean
			Get
				Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita)
				If ret Is Nothing Then
					Return false
				Else
					Return ret
				End If
			End Get
			Set
				SetColumnValue(Columns.Transita, Value)
			End Set
		End Property
		
		''' <summary>
		''' False writes NULL. True writes False only when the column is NULL, so an existing True
		''' survives.
		''' </summary>
		<XmlIgnore()> _
		Public Property TransitaHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita)
				return If(ret Is Nothing, False, True)
			End Get
			Set
				Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita)
				If Not Value Then
					SetColumnValue(Columns.Transita, Nothing)
				ElseIf value and ret Is Nothing Then
					SetColumnValue(Columns.Transita, False)
				End If
			End Set
		End Property

		''' <summary>
		''' NULL reads as 0, the same mapping used for the other integer columns.
		''' </summary>
		<XmlAttribute("Fk_Curso")> _
		Public Property Fk_Curso() As Integer
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso)
				If ret Is Nothing Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Curso, Value)
			End Set
		End Property
		
		''' <summary>
		''' False clears FK_Curso to NULL; True fills a NULL with 0 and leaves set values alone.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_CursoHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso)
				return If(ret Is Nothing, False, True)
			End Get
			Set
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso)
				If Not Value Then
					SetColumnValue(Columns.Fk_Curso, Nothing)
				ElseIf value and ret Is Nothing Then
					SetColumnValue(Columns.Fk_Curso, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Backed by the upper-case LE column via Columns.Le.
		''' </summary>
		<XmlAttribute("Le")> _
		Public Property Le() As String
			Get
				Return GetColumnValue(Of String)(Columns.Le)
			End Get
			Set
				SetColumnValue(Columns.Le, Value)
			End Set
		End Property

		''' <summary>
		''' The three DiscOpcao columns are independent strings of up to 50 characters, each read
		''' and written directly.
		''' </summary>
		<XmlAttribute("DiscOpcao1")> _
		Public Property DiscOpcao1() As String
			Get
				Return GetColumnValue(Of String)(Columns.DiscOpcao1)
			End Get
			Set
				SetColumnValue(Columns.DiscOpcao1, Value)
			End Set
		End Property

		<XmlAttribute("DiscOpcao2")> _
		Public Property DiscOpcao2() As String
			Get
				Return GetColumnValue(Of String)(Columns.DiscOpcao2)
			End Get
			Set
				SetColumnValue(Columns.DiscOpcao2, Value)
			End Set
		End Property

		<XmlAttribute("DiscOpcao3")> _
		Public Property DiscOpcao3() As String
			Get
				Return GetColumnValue(Of String)(Columns.DiscOpcao3)
			End Get
			Set
				SetColumnValue(Columns.DiscOpcao3, Value)
			End Set
		End Property

		''' <summary>
		''' Backed by the RM column; NULL reads as False.
		''' </summary>
		<XmlAttribute("Rm")> _
		Public Property Rm() As Boolean
			Get
				Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rm)
				If ret Is Nothing Then
					Return false
				Else
					Return ret
				End If
			End Get
			Set
				SetColumnValue(Columns.Rm, Value)
			End Set
		End Property
		
		''' <summary>
		''' False writes NULL; True sets a NULL RM to False and keeps an existing True.
		''' </summary>
		<XmlIgnore()> _
		Public Property RmHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rm)
				return If(ret Is Nothing, False, True)
			End Get
			Set
				Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rm)
				If Not Value Then
					SetColumnValue(Columns.Rm, Nothing)
				ElseIf value and ret Is Nothing Then
					SetColumnValue(Columns.Rm, False)
				End If
			End Set
		End Property

		''' <summary>
		''' Free text of up to 255 characters in the schema, passed through unchanged.
		''' </summary>
		<XmlAttribute("RMDesc")> _
		Public Property RMDesc() As String
			Get
				Return GetColumnValue(Of String)(Columns.RMDesc)
			End Get
			Set
				SetColumnValue(Columns.RMDesc, Value)
			End Set
		End Property

		''' <summary>
		''' NULL reads as 0, so an unset year is indistinguishable from 0 without
		''' AnoLectivoHasValue.
		''' </summary>
		<XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo() As Integer
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
				If ret Is Nothing Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set
				SetColumnValue(Columns.AnoLectivo, Value)
			End Set
		End Property
		
		''' <summary>
		''' False writes NULL; True writes 0 only when AnoLectivo is currently NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property AnoLectivoHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
				return If(ret Is Nothing, False, True)
			End Get
			Set
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
				If Not Value Then
					SetColumnValue(Columns.AnoLectivo, Nothing)
				ElseIf value and ret Is Nothing Then
					SetColumnValue(Columns.AnoLectivo, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' NULL reads as False.
		''' </summary>
		<XmlAttribute("RegistoManual")> _
		Public Property RegistoManual() As Boolean
			Get
				Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
				If ret Is Nothing Then
					Return false
				Else
					Return ret
				End If
			End Get
			Set
				SetColumnValue(Columns.RegistoManual, Value)
			End Set
		End Property
		
		''' <summary>
		''' False writes NULL; True turns a NULL into False and keeps any stored value.
		''' </summary>
		<XmlIgnore()> _
		Public Property RegistoManualHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
				return If(ret Is Nothing, False, True)
			End Get
			Set
				Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
				If Not Value Then
					SetColumnValue(Columns.RegistoManual, Nothing)
				ElseIf value and ret Is Nothing Then
					SetColumnValue(Columns.RegistoManual, False)
				End If
			End Set
		End Property

		''' <summary>
		''' NULL reads as the sentinel 1 January 1900, not DateTime.MinValue, so code testing for a
		''' missing date must compare against that value or use CreatedOnHasValue.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If ret Is Nothing Then
					' Literal in VB month/day/year form, meaning 1 January 1900.
					Return #01/01/1900#
				Else
					Return ret
				End If
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
		
		''' <summary>
		''' False writes NULL; True fills a NULL with 1 January 1900 and leaves a real date
		''' untouched.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				return If(ret Is Nothing, False, True)
			End Get
			Set
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not Value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value and ret Is Nothing Then
					SetColumnValue(Columns.CreatedOn, #01/01/1900#)
				End If
			End Set
		End Property

		''' <summary>
		''' Plain string column written directly by its setter; whatever the caller assigns is
		''' stored.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property

		''' <summary>
		''' Same 1 January 1900 sentinel as CreatedOn for a NULL value.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If ret Is Nothing Then
					Return #01/01/1900#
				Else
					Return ret
				End If
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
		
		''' <summary>
		''' False writes NULL; True writes 1 January 1900 only when the column is NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				return If(ret Is Nothing, False, True)
			End Get
			Set
				Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not Value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value and ret Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, #01/01/1900#)
				End If
			End Set
		End Property

		''' <summary>
		''' Plain string column written directly by its setter.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property

		''' <summary>
		''' Backed by ID_TipoDocID through Columns.Id_TipoDocID; NULL reads as 0.
		''' </summary>
		<XmlAttribute("Id_TipoDocID")> _
		Public Property Id_TipoDocID() As Integer
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_TipoDocID)
				If ret Is Nothing Then
					Return 0
				Else
					Return ret
				End If
			End Get
			Set
				SetColumnValue(Columns.Id_TipoDocID, Value)
			End Set
		End Property
		
		''' <summary>
		''' False writes NULL; True writes 0 only when the column is NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Id_TipoDocIDHasValue() As Boolean
			Get
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_TipoDocID)
				return If(ret Is Nothing, False, True)
			End Get
			Set
				Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_TipoDocID)
				If Not Value Then
					SetColumnValue(Columns.Id_TipoDocID, Nothing)
				ElseIf value and ret Is Nothing Then
					SetColumnValue(Columns.Id_TipoDocID, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Last column in the schema; a plain string of up to 50 characters.
		''' </summary>
		<XmlAttribute("TurmaAnterior")> _
		Public Property TurmaAnterior() As String
			Get
				Return GetColumnValue(Of String)(Columns.TurmaAnterior)
			End Get
			Set
				SetColumnValue(Columns.TurmaAnterior, Value)
			End Set
		End Property

#End Region

		
#Region " Columns Struct "
		''' <summary>
		''' Column-name constants used by every property accessor and by LoadByParam callers; each
		''' value must equal the ColumnName given in the schema, including case differences such as
		''' NOME, FK_Curso, LE, RM and ID_TipoDocID.
		''' </summary>
		Public Structure Columns
		Dim x as Integer
			''' <summary>
			''' Shared fields, so they are read as Columns.Name without creating the structure.
			''' </summary>
			Public Shared Pk_PreRegistoAluno As String = "PK_PreRegistoAluno"
      Public Shared  NProcesso As String= "NProcesso"
      Public Shared  Fk_Aluno As String= "Fk_Aluno"
      Public Shared  DocID As String= "DocID"
      Public Shared  Nome As String= "NOME"
      Public Shared  AnoAnterior As String= "AnoAnterior"
      Public Shared  Transita As String= "Transita"
      Public Shared  Fk_Curso As String= "FK_Curso"
      Public Shared  Le As String= "LE"
      Public Shared  DiscOpcao1 As String= "DiscOpcao1"
      Public Shared  DiscOpcao2 As String= "DiscOpcao2"
      Public Shared  DiscOpcao3 As String= "DiscOpcao3"
      Public Shared  Rm As String= "RM"
      Public Shared  RMDesc As String= "RMDesc"
      Public Shared  AnoLectivo As String= "AnoLectivo"
      Public Shared  RegistoManual As String= "RegistoManual"
      Public Shared  CreatedOn As String= "CreatedOn"
      Public Shared  CreatedBy As String= "CreatedBy"
      Public Shared  ModifiedOn As String= "ModifiedOn"
      Public Shared  ModifiedBy As String= "ModifiedBy"
      Public Shared  Id_TipoDocID As String= "ID_TipoDocID"
      Public Shared  TurmaAnterior As String= "TurmaAnterior"

		End Structure

#End Region

#Region " Shared Methods "

		''' <summary>
		''' Creates and saves a new row in one call. Because the value-typed parameters are not
		''' Nullable, such a column can never be stored as NULL this way: passing 0 for varFk_Curso
		''' writes 0. The primary key is not a parameter, since the identity column supplies it.
		''' </summary>
		Public Shared Sub Insert(ByVal varNProcesso As Integer, ByVal varFk_Aluno As Integer, ByVal varDocID As String, ByVal varNome As String, ByVal varAnoAnterior As Integer, ByVal varTransita As Boolean, ByVal varFk_Curso As Integer, ByVal varLe As String, ByVal varDiscOpcao1 As String, ByVal varDiscOpcao2 As String, ByVal varDiscOpcao3 As String, ByVal varRm As Boolean, ByVal varRMDesc As String, ByVal varAnoLectivo As Integer, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, _
 ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varId_TipoDocID As Integer, ByVal varTurmaAnterior As String)
			' The parameterless constructor marks the record as new and applies defaults, so Save
			' performs an insert.
			Dim item As PreRegistoAlunoSecundario = New PreRegistoAlunoSecundario()

			' Every setter call stores a concrete value, so a NULL-able integer column ends up
			' with the number passed, even 0.
			item.NProcesso = varNProcesso
			item.Fk_Aluno = varFk_Aluno
			item.DocID = varDocID
			item.Nome = varNome
			item.AnoAnterior = varAnoAnterior
			item.Transita = varTransita
			item.Fk_Curso = varFk_Curso
			item.Le = varLe
			item.DiscOpcao1 = varDiscOpcao1
			item.DiscOpcao2 = varDiscOpcao2
			item.DiscOpcao3 = varDiscOpcao3
			item.Rm = varRm
			item.RMDesc = varRMDesc
			item.AnoLectivo = varAnoLectivo
			item.RegistoManual = varRegistoManual
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.Id_TipoDocID = varId_TipoDocID
			item.TurmaAnterior = varTurmaAnterior
		
			' Outside a web request there is no HttpContext, so the user name comes from the
			' thread's current principal.
			If System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			Else
				' Inside a web request the authenticated user's name is passed to Save instead.
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			End If
	End Sub
	
	''' <summary>
	''' Overwrites an existing row identified by varPk_PreRegistoAluno without loading it first.
	''' Every column, audit fields included, is replaced with the passed values, so callers must
	''' supply current values for anything they mean to keep.
	''' </summary>
	Public Shared Sub Update(ByVal varPk_PreRegistoAluno As Integer, ByVal varNProcesso As Integer, ByVal varFk_Aluno As Integer, ByVal varDocID As String, ByVal varNome As String, ByVal varAnoAnterior As Integer, ByVal varTransita As Boolean, ByVal varFk_Curso As Integer, ByVal varLe As String, ByVal varDiscOpcao1 As String, ByVal varDiscOpcao2 As String, ByVal varDiscOpcao3 As String, ByVal varRm As Boolean, ByVal varRMDesc As String, ByVal varAnoLectivo As Integer, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, _
 ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varId_TipoDocID As Integer, ByVal varTurmaAnterior As String)
			' A blank instance is used rather than loading the row, so nothing read from the
			' database takes part in the update.
			Dim item As PreRegistoAlunoSecundario = New PreRegistoAlunoSecundario()

			' The key assignment is what ties this instance to the row that Save will update.
			item.Pk_PreRegistoAluno = varPk_PreRegistoAluno
			item.NProcesso = varNProcesso
			item.Fk_Aluno = varFk_Aluno
			item.DocID = varDocID
			item.Nome = varNome
			item.AnoAnterior = varAnoAnterior
			item.Transita = varTransita
			item.Fk_Curso = varFk_Curso
			item.Le = varLe
			item.DiscOpcao1 = varDiscOpcao1
			item.DiscOpcao2 = varDiscOpcao2
			item.DiscOpcao3 = varDiscOpcao3
			item.Rm = varRm
			item.RMDesc = varRMDesc
			item.AnoLectivo = varAnoLectivo
			item.RegistoManual = varRegistoManual
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.Id_TipoDocID = varId_TipoDocID
			item.TurmaAnterior = varTurmaAnterior
		
			' Clearing IsNew after the fields are set makes Save treat the record as existing and
			' issue an update keyed on the primary key rather than an insert.
			item.IsNew = False
            ' Same user-name choice as Insert: thread principal when there is no web request,
            ' request user otherwise.
            If System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
    End Sub
	
#End Region
	
	
#Region " Columns  "
	
		''' <summary>
		''' Column accessors index Schema.Columns by position, so each index must match the order of
		''' the Add calls in GetTableSchema; the key is added first and is index 0.
		''' </summary>
		Public Shared ReadOnly Property Pk_PreRegistoAlunoColumn() As TableSchema.TableColumn
            Get
                    ' Reading Schema here also triggers the lazy schema build when no record has
                    ' been created yet.
                    Return Schema.Columns(0)
            End Get
		End Property

		''' <summary>
		''' NProcesso was the second column added, hence index 1; inserting a column earlier in
		''' GetTableSchema would shift this and every later index.
		''' </summary>
		Public Shared ReadOnly Property NProcessoColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(1)
            End Get
		End Property

		Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(2)
            End Get
		End Property

		Public Shared ReadOnly Property DocIDColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(3)
            End Get
		End Property

		Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(4)
            End Get
		End Property

		Public Shared ReadOnly Property AnoAnteriorColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(5)
            End Get
		End Property

		Public Shared ReadOnly Property TransitaColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(6)
            End Get
		End Property

		Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(7)
            End Get
		End Property

		Public Shared ReadOnly Property LeColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(8)
            End Get
		End Property

		Public Shared ReadOnly Property DiscOpcao1Column() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(9)
            End Get
		End Property

		Public Shared ReadOnly Property DiscOpcao2Column() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(10)
            End Get
		End Property

		Public Shared ReadOnly Property DiscOpcao3Column() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(11)
            End Get
		End Property

		Public Shared ReadOnly Property RmColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(12)
            End Get
		End Property

		Public Shared ReadOnly Property RMDescColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(13)
            End Get
		End Property

		Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(14)
            End Get
		End Property

		Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(15)
            End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(16)
            End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(17)
            End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(18)
            End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(19)
            End Get
		End Property

		Public Shared ReadOnly Property Id_TipoDocIDColumn() As TableSchema.TableColumn
            Get
                    Return Schema.Columns(20)
            End Get
		End Property

		''' <summary>
		''' TurmaAnterior is the twenty-second column added, so its zero-based index is 21.
		''' </summary>
		Public Shared ReadOnly Property TurmaAnteriorColumn() As TableSchema.TableColumn
            Get
                    ' Index 21 is the last valid position while the schema holds 22 columns.
                    Return Schema.Columns(21)
            End Get
		End Property

#End Region

End Class
End Namespace
