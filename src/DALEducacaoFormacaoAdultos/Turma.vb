' Maps one row of the dbo.M_Turma table, reached through the SubSonicProviderEFA data provider,
' onto a SubSonic ActiveRecord object with one typed property per column. Every constructor first
' calls SetSQLProps, which builds the table schema once and registers it with the provider, and
' only then applies defaults or loads a row, so the property accessors always find BaseSchema in
' place. The column-name strings in the Columns structure are shared by the property accessors,
' the schema builder and the child-collection queries, while the typed column accessors depend on
' the order in which GetTableSchema adds columns. The shared Insert and Update methods build a
' complete record from their parameters and save it under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALEducacaoFormacaoAdultos
	''' <summary>
	''' Each nullable column is exposed as a pair: a value property that returns a fallback (a fixed
	''' date, 0 or False) when the column is NULL, and an XmlIgnore'd HasValue property that reports
	''' or toggles the NULL state. The fallback and a stored value equal to it read the same through
	''' the value property, so only the HasValue property tells them apart.
	''' </summary>
	<Serializable()> _
	Public Class Turma
		Inherits ActiveRecord(Of Turma)
		
		''' <summary>
		''' Creates an unsaved record: the schema comes first, then the SetDefaults values, then
		''' MarkNew, so a later Save inserts a new row rather than updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew()
		End Sub
		
		''' <summary>
		''' New-record constructor that skips SetDefaults. With useDatabaseDefaults True it calls
		''' ForceDefaults instead; with False the columns get neither kind of default before
		''' MarkNew.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Shared by the parameterless, key and column/value constructors so they apply the same
		''' defaults; the useDatabaseDefaults constructor does not call it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub

		''' <summary>
		''' Loads the row whose primary key matches keyID. SetDefaults runs before LoadByKey, so the
		''' values the load brings in replace the defaults.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a row by matching columnName against columnValue through LoadByParam. Passing one
		''' of the strings in Columns keeps the name spelled as the schema holds it, for example
		''' "Cod_MISI" rather than "Cod_Misi".
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Runs at the start of every constructor and whenever Schema finds BaseSchema missing. The
		''' real work is in GetTableSchema, which does nothing once the schema is initialised, so
		''' repeated calls are cheap.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#Region "Schema and Query Accessor"
		
		''' <summary>
		''' Builds the schema on demand when BaseSchema is still Nothing. Shared callers such as
		''' CreateQuery and the typed column accessors can therefore be used before any Turma
		''' instance has been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If (BaseSchema Is Nothing) Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get
		End Property
		
		#End Region
		
		#Region "Retrieval queries"
		
		''' <summary>
		''' Builds the column list once, guarded by IsSchemaInitialized. The order of the Add calls
		''' fixes each column's index, from Pk_Turma at 0 to ValidaHorasSumario at 19. The typed
		''' column accessors read those fixed indexes, so inserting or reordering a column here
		''' shifts every accessor after it.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If (Not IsSchemaInitialized) Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("M_Turma", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Identity key. Because AutoIncrement is True the database assigns the value on
				' insert, which is why Insert never sets it and Update must.
				colvarPk_Turma.ColumnName = "Pk_Turma"
				colvarPk_Turma.DataType = DbType.Int32
				colvarPk_Turma.MaxLength = 0
				colvarPk_Turma.AutoIncrement = true
				colvarPk_Turma.IsNullable = false
				colvarPk_Turma.IsPrimaryKey = true
				colvarPk_Turma.IsForeignKey = false
				colvarPk_Turma.IsReadOnly = false
				schema.Columns.Add(colvarPk_Turma)
				
				Dim colvarFk_Curso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' In the shown schema only this column is flagged IsForeignKey, and its target is
				' C_Curso. FK_ProfessorDirectorTurma and Fk_Escola are plain integer columns to
				' the schema despite their names.
				colvarFk_Curso.ColumnName = "Fk_Curso"
				colvarFk_Curso.DataType = DbType.Int32
				colvarFk_Curso.MaxLength = 0
				colvarFk_Curso.AutoIncrement = false
				colvarFk_Curso.IsNullable = false
				colvarFk_Curso.IsPrimaryKey = false
				colvarFk_Curso.IsForeignKey = true
				colvarFk_Curso.IsReadOnly = false
				colvarFk_Curso.ForeignKeyTableName = "C_Curso"
				schema.Columns.Add(colvarFk_Curso)
				
				Dim colvarLinguaEstrangeira As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarLinguaEstrangeira.ColumnName = "LinguaEstrangeira"
				' AnsiString maps to non-Unicode text. The declared widths are 50 here, 200 for
				' Designacao and 50 for Nome.
				colvarLinguaEstrangeira.DataType = DbType.AnsiString
				colvarLinguaEstrangeira.MaxLength = 50
				colvarLinguaEstrangeira.AutoIncrement = false
				colvarLinguaEstrangeira.IsNullable = false
				colvarLinguaEstrangeira.IsPrimaryKey = false
				colvarLinguaEstrangeira.IsForeignKey = false
				colvarLinguaEstrangeira.IsReadOnly = false
				schema.Columns.Add(colvarLinguaEstrangeira)
				
				Dim colvarDesignacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDesignacao.ColumnName = "Designacao"
				colvarDesignacao.DataType = DbType.AnsiString
				colvarDesignacao.MaxLength = 200
				colvarDesignacao.AutoIncrement = false
				colvarDesignacao.IsNullable = false
				colvarDesignacao.IsPrimaryKey = false
				colvarDesignacao.IsForeignKey = false
				colvarDesignacao.IsReadOnly = false
				schema.Columns.Add(colvarDesignacao)
				
				Dim colvarInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Inicio and Fim are the only date columns, and both allow NULL. That is why their
				' properties below come with HasValue companions.
				colvarInicio.ColumnName = "Inicio"
				colvarInicio.DataType = DbType.DateTime
				colvarInicio.MaxLength = 0
				colvarInicio.AutoIncrement = false
				colvarInicio.IsNullable = true
				colvarInicio.IsPrimaryKey = false
				colvarInicio.IsForeignKey = false
				colvarInicio.IsReadOnly = false
				schema.Columns.Add(colvarInicio)
				
				Dim colvarFim As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFim.ColumnName = "Fim"
				colvarFim.DataType = DbType.DateTime
				colvarFim.MaxLength = 0
				colvarFim.AutoIncrement = false
				colvarFim.IsNullable = true
				colvarFim.IsPrimaryKey = false
				colvarFim.IsForeignKey = false
				colvarFim.IsReadOnly = false
				schema.Columns.Add(colvarFim)
				
				Dim colvarTermo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Termo is a NOT NULL boolean, so its property reads the value directly with no
				' fallback and has no HasValue companion.
				colvarTermo.ColumnName = "Termo"
				colvarTermo.DataType = DbType.Boolean
				colvarTermo.MaxLength = 0
				colvarTermo.AutoIncrement = false
				colvarTermo.IsNullable = false
				colvarTermo.IsPrimaryKey = false
				colvarTermo.IsForeignKey = false
				colvarTermo.IsReadOnly = false
				schema.Columns.Add(colvarTermo)
				
				Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNome.ColumnName = "Nome"
				colvarNome.DataType = DbType.AnsiString
				colvarNome.MaxLength = 50
				colvarNome.AutoIncrement = false
				colvarNome.IsNullable = true
				colvarNome.IsPrimaryKey = false
				colvarNome.IsForeignKey = false
				colvarNome.IsReadOnly = false
				schema.Columns.Add(colvarNome)
				
				Dim colvarCodigoReferenciaUFCD As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' A NOT NULL integer, read without a fallback. By contrast, Cod_MISI and the
				' columns after it are nullable except where noted.
				colvarCodigoReferenciaUFCD.ColumnName = "CodigoReferenciaUFCD"
				colvarCodigoReferenciaUFCD.DataType = DbType.Int32
				colvarCodigoReferenciaUFCD.MaxLength = 0
				colvarCodigoReferenciaUFCD.AutoIncrement = false
				colvarCodigoReferenciaUFCD.IsNullable = false
				colvarCodigoReferenciaUFCD.IsPrimaryKey = false
				colvarCodigoReferenciaUFCD.IsForeignKey = false
				colvarCodigoReferenciaUFCD.IsReadOnly = false
				schema.Columns.Add(colvarCodigoReferenciaUFCD)
				
				Dim colvarCod_Misi As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The database spelling is Cod_MISI while the property and local names use
				' Cod_Misi. Columns.Cod_Misi holds the database spelling, and every lookup goes
				' through that string.
				colvarCod_Misi.ColumnName = "Cod_MISI"
				colvarCod_Misi.DataType = DbType.Int32
				colvarCod_Misi.MaxLength = 0
				colvarCod_Misi.AutoIncrement = false
				colvarCod_Misi.IsNullable = true
				colvarCod_Misi.IsPrimaryKey = false
				colvarCod_Misi.IsForeignKey = false
				colvarCod_Misi.IsReadOnly = false
				schema.Columns.Add(colvarCod_Misi)
				
				Dim colvarFk_ProfessorDirectorTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The database spells this FK_ProfessorDirectorTurma with capital K.
				' Columns.Fk_ProfessorDirectorTurma carries that exact spelling.
				colvarFk_ProfessorDirectorTurma.ColumnName = "FK_ProfessorDirectorTurma"
				colvarFk_ProfessorDirectorTurma.DataType = DbType.Int32
				colvarFk_ProfessorDirectorTurma.MaxLength = 0
				colvarFk_ProfessorDirectorTurma.AutoIncrement = false
				colvarFk_ProfessorDirectorTurma.IsNullable = true
				colvarFk_ProfessorDirectorTurma.IsPrimaryKey = false
				colvarFk_ProfessorDirectorTurma.IsForeignKey = false
				colvarFk_ProfessorDirectorTurma.IsReadOnly = false
				schema.Columns.Add(colvarFk_ProfessorDirectorTurma)
				
				Dim colvarFinanciamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFinanciamento.ColumnName = "Financiamento"
				colvarFinanciamento.DataType = DbType.Boolean
				colvarFinanciamento.MaxLength = 0
				colvarFinanciamento.AutoIncrement = false
				colvarFinanciamento.IsNullable = true
				colvarFinanciamento.IsPrimaryKey = false
				colvarFinanciamento.IsForeignKey = false
				colvarFinanciamento.IsReadOnly = false
				schema.Columns.Add(colvarFinanciamento)
				
				Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Escola.ColumnName = "Fk_Escola"
				colvarFk_Escola.DataType = DbType.Int32
				colvarFk_Escola.MaxLength = 0
				colvarFk_Escola.AutoIncrement = false
				colvarFk_Escola.IsNullable = true
				colvarFk_Escola.IsPrimaryKey = false
				colvarFk_Escola.IsForeignKey = false
				colvarFk_Escola.IsReadOnly = false
				schema.Columns.Add(colvarFk_Escola)
				
				Dim colvarNivelCursoUFCD As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNivelCursoUFCD.ColumnName = "NivelCursoUFCD"
				colvarNivelCursoUFCD.DataType = DbType.Int32
				colvarNivelCursoUFCD.MaxLength = 0
				colvarNivelCursoUFCD.AutoIncrement = false
				colvarNivelCursoUFCD.IsNullable = true
				colvarNivelCursoUFCD.IsPrimaryKey = false
				colvarNivelCursoUFCD.IsForeignKey = false
				colvarNivelCursoUFCD.IsReadOnly = false
				schema.Columns.Add(colvarNivelCursoUFCD)
				
				Dim colvarExportaMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarExportaMISI.ColumnName = "ExportaMISI"
				colvarExportaMISI.DataType = DbType.Boolean
				colvarExportaMISI.MaxLength = 0
				colvarExportaMISI.AutoIncrement = false
				colvarExportaMISI.IsNullable = true
				colvarExportaMISI.IsPrimaryKey = false
				colvarExportaMISI.IsForeignKey = false
				colvarExportaMISI.IsReadOnly = false
				schema.Columns.Add(colvarExportaMISI)
				
				Dim colvarAgrupaParaExportacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAgrupaParaExportacao.ColumnName = "AgrupaParaExportacao"
				colvarAgrupaParaExportacao.DataType = DbType.Boolean
				colvarAgrupaParaExportacao.MaxLength = 0
				colvarAgrupaParaExportacao.AutoIncrement = false
				colvarAgrupaParaExportacao.IsNullable = true
				colvarAgrupaParaExportacao.IsPrimaryKey = false
				colvarAgrupaParaExportacao.IsForeignKey = false
				colvarAgrupaParaExportacao.IsReadOnly = false
				schema.Columns.Add(colvarAgrupaParaExportacao)
				
				Dim colvarIDTurmaMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDTurmaMISI.ColumnName = "IDTurmaMISI"
				colvarIDTurmaMISI.DataType = DbType.Int32
				colvarIDTurmaMISI.MaxLength = 0
				colvarIDTurmaMISI.AutoIncrement = false
				colvarIDTurmaMISI.IsNullable = true
				colvarIDTurmaMISI.IsPrimaryKey = false
				colvarIDTurmaMISI.IsForeignKey = false
				colvarIDTurmaMISI.IsReadOnly = false
				schema.Columns.Add(colvarIDTurmaMISI)
				
				Dim colvarTurmaParaConsulta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTurmaParaConsulta.ColumnName = "TurmaParaConsulta"
				colvarTurmaParaConsulta.DataType = DbType.Boolean
				colvarTurmaParaConsulta.MaxLength = 0
				colvarTurmaParaConsulta.AutoIncrement = false
				colvarTurmaParaConsulta.IsNullable = true
				colvarTurmaParaConsulta.IsPrimaryKey = false
				colvarTurmaParaConsulta.IsForeignKey = false
				colvarTurmaParaConsulta.IsReadOnly = false
				schema.Columns.Add(colvarTurmaParaConsulta)
				
				Dim colvarFct As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The database name is FCT, and the Fct property reaches it through Columns.Fct,
				' which holds "FCT".
				colvarFct.ColumnName = "FCT"
				colvarFct.DataType = DbType.Boolean
				colvarFct.MaxLength = 0
				colvarFct.AutoIncrement = false
				colvarFct.IsNullable = true
				colvarFct.IsPrimaryKey = false
				colvarFct.IsForeignKey = false
				colvarFct.IsReadOnly = false
				schema.Columns.Add(colvarFct)
				
				Dim colvarValidaHorasSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarValidaHorasSumario.ColumnName = "ValidaHorasSumario"
				colvarValidaHorasSumario.DataType = DbType.Boolean
				colvarValidaHorasSumario.MaxLength = 0
				colvarValidaHorasSumario.AutoIncrement = false
				colvarValidaHorasSumario.IsNullable = true
				colvarValidaHorasSumario.IsPrimaryKey = false
				colvarValidaHorasSumario.IsForeignKey = false
				colvarValidaHorasSumario.IsReadOnly = false
				schema.Columns.Add(colvarValidaHorasSumario)
				
				' Assigning BaseSchema is what lets the Schema property skip its rebuild branch on
				' later calls.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEFA").AddSchema("M_Turma",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Querying"
		
		#Region "CreateQuery"
		''' <summary>
		''' Returns a SubSonic Query over M_Turma. Going through Schema guarantees the schema exists
		''' before the query is built.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' Non-nullable columns such as this one read straight through GetColumnValue with no
		''' fallback. The XmlAttribute names match the property names, so XML uses Cod_Misi and Fct
		''' rather than the database's Cod_MISI and FCT.
		''' </summary>
		<XmlAttribute("Pk_Turma")> _
		Public Property Pk_Turma() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Turma)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_Turma, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Curso")> _
		Public Property Fk_Curso() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Fk_Curso)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Curso, value)
			End Set
		End Property
		
		<XmlAttribute("LinguaEstrangeira")> _
		Public Property LinguaEstrangeira() As String
			Get
				Return GetColumnValue(Of String)(Columns.LinguaEstrangeira)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.LinguaEstrangeira, value)
			End Set
		End Property
		
		<XmlAttribute("Designacao")> _
		Public Property Designacao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Designacao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Designacao, value)
			End Set
		End Property
		
		''' <summary>
		''' A NULL Inicio reads as the fallback date built in the Else branch. Callers that need to
		''' know whether a date was really stored must check InicioHasValue.
		''' </summary>
		<XmlAttribute("Inicio")> _
		Public Property Inicio() As Date
			Get
				Dim tmpValue As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.Inicio)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return New Date(1900, 1, 1)
				End If
			End Get
			Set(ByVal value As Date)
				' Always stores a concrete date. The only way to write NULL is InicioHasValue =
				' False.
				SetColumnValue(Columns.Inicio, value)
			End Set
		End Property
		''' <summary>
		''' Setting False writes NULL. Setting True on a NULL column writes the same fallback date
		''' the getter already returns. Setting True when a date is stored changes nothing. Example:
		''' with Inicio NULL, InicioHasValue = True stores the fallback; Inicio then reads exactly
		''' as before, but InicioHasValue now reads True and the fallback is saved as a real date.
		''' </summary>
		<XmlIgnore()> _
		Public Property InicioHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Date))(Columns.Inicio).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.Inicio)
				If Not Value Then
					SetColumnValue(Columns.Inicio, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Inicio, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Same NULL-to-fallback rule as Inicio. A Fim equal to the fallback date is
		''' indistinguishable from NULL unless FimHasValue is checked.
		''' </summary>
		<XmlAttribute("Fim")> _
		Public Property Fim() As Date
			Get
				Dim tmpValue As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.Fim)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return New Date(1900, 1, 1)
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.Fim, value)
			End Set
		End Property
		''' <summary>
		''' Mirrors InicioHasValue: False clears Fim to NULL, and True fills a NULL Fim with the
		''' fallback date while leaving a stored date alone.
		''' </summary>
		<XmlIgnore()> _
		Public Property FimHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Date))(Columns.Fim).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.Fim)
				If Not Value Then
					SetColumnValue(Columns.Fim, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Fim, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' NOT NULL in the schema, so a plain Boolean read is enough here.
		''' </summary>
		<XmlAttribute("Termo")> _
		Public Property Termo() As Boolean
			Get
				Return GetColumnValue(Of Boolean)(Columns.Termo)
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Termo, value)
			End Set
		End Property
		
		<XmlAttribute("Nome")> _
		Public Property Nome() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nome)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Nome, value)
			End Set
		End Property
		
		<XmlAttribute("CodigoReferenciaUFCD")> _
		Public Property CodigoReferenciaUFCD() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.CodigoReferenciaUFCD)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.CodigoReferenciaUFCD, value)
			End Set
		End Property
		
		''' <summary>
		''' A NULL Cod_MISI reads as 0, the same as a stored 0. Cod_MisiHasValue distinguishes the
		''' two.
		''' </summary>
		<XmlAttribute("Cod_Misi")> _
		Public Property Cod_Misi() As Integer
			Get
				Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Cod_Misi)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Cod_Misi, value)
			End Set
		End Property
		''' <summary>
		''' True on a NULL column stores 0. Example: NULL, then set True, leaves Cod_Misi reading 0
		''' but now persisted as 0 instead of NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Cod_MisiHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Cod_Misi).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Cod_Misi)
				If Not Value Then
					SetColumnValue(Columns.Cod_Misi, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Cod_Misi, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Returns 0 for NULL. Because the schema does not mark this column as a foreign key, no
		''' related object is resolved from it here.
		''' </summary>
		<XmlAttribute("Fk_ProfessorDirectorTurma")> _
		Public Property Fk_ProfessorDirectorTurma() As Integer
			Get
				Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorDirectorTurma)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ProfessorDirectorTurma, value)
			End Set
		End Property
		''' <summary>
		''' Setting False writes NULL and setting True on NULL writes 0. Setting True when a value
		''' is present leaves it unchanged.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_ProfessorDirectorTurmaHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorDirectorTurma).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorDirectorTurma)
				If Not Value Then
					SetColumnValue(Columns.Fk_ProfessorDirectorTurma, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Fk_ProfessorDirectorTurma, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' A NULL Financiamento reads as False, the same as a stored False. Only
		''' FinanciamentoHasValue separates "not set" from "set to False".
		''' </summary>
		<XmlAttribute("Financiamento")> _
		Public Property Financiamento() As Boolean
			Get
				Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Financiamento)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Financiamento, value)
			End Set
		End Property
		''' <summary>
		''' Setting True on a NULL column stores False, so the property value stays False while the
		''' HasValue flag flips to True.
		''' </summary>
		<XmlIgnore()> _
		Public Property FinanciamentoHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.Financiamento).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Financiamento)
				If Not Value Then
					SetColumnValue(Columns.Financiamento, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Financiamento, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' 0 stands for NULL. No other Fk_Escola value is treated specially.
		''' </summary>
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola() As Integer
			Get
				Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property
		''' <summary>
		''' Follows the same toggle rule as the other integer HasValue properties, with 0 as the
		''' value written when True is set on NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
				If Not Value Then
					SetColumnValue(Columns.Fk_Escola, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Fk_Escola, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0.
		''' </summary>
		<XmlAttribute("NivelCursoUFCD")> _
		Public Property NivelCursoUFCD() As Integer
			Get
				Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NivelCursoUFCD)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.NivelCursoUFCD, value)
			End Set
		End Property
		''' <summary>
		''' False clears the column; True on NULL stores 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property NivelCursoUFCDHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Integer))(Columns.NivelCursoUFCD).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NivelCursoUFCD)
				If Not Value Then
					SetColumnValue(Columns.NivelCursoUFCD, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.NivelCursoUFCD, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as False, so an unset ExportaMISI and an explicit False look identical here.
		''' </summary>
		<XmlAttribute("ExportaMISI")> _
		Public Property ExportaMISI() As Boolean
			Get
				Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportaMISI)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.ExportaMISI, value)
			End Set
		End Property
		''' <summary>
		''' Setting True on NULL stores False.
		''' </summary>
		<XmlIgnore()> _
		Public Property ExportaMISIHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportaMISI).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportaMISI)
				If Not Value Then
					SetColumnValue(Columns.ExportaMISI, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.ExportaMISI, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as False.
		''' </summary>
		<XmlAttribute("AgrupaParaExportacao")> _
		Public Property AgrupaParaExportacao() As Boolean
			Get
				Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AgrupaParaExportacao)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.AgrupaParaExportacao, value)
			End Set
		End Property
		''' <summary>
		''' Same toggle: False writes NULL, and True on NULL stores False.
		''' </summary>
		<XmlIgnore()> _
		Public Property AgrupaParaExportacaoHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.AgrupaParaExportacao).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AgrupaParaExportacao)
				If Not Value Then
					SetColumnValue(Columns.AgrupaParaExportacao, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.AgrupaParaExportacao, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0.
		''' </summary>
		<XmlAttribute("IDTurmaMISI")> _
		Public Property IDTurmaMISI() As Integer
			Get
				Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDTurmaMISI)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDTurmaMISI, value)
			End Set
		End Property
		''' <summary>
		''' Setting True on NULL stores 0, and an existing IDTurmaMISI is kept.
		''' </summary>
		<XmlIgnore()> _
		Public Property IDTurmaMISIHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Integer))(Columns.IDTurmaMISI).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDTurmaMISI)
				If Not Value Then
					SetColumnValue(Columns.IDTurmaMISI, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.IDTurmaMISI, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as False.
		''' </summary>
		<XmlAttribute("TurmaParaConsulta")> _
		Public Property TurmaParaConsulta() As Boolean
			Get
				Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TurmaParaConsulta)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.TurmaParaConsulta, value)
			End Set
		End Property
		''' <summary>
		''' False writes NULL, and True on NULL stores False.
		''' </summary>
		<XmlIgnore()> _
		Public Property TurmaParaConsultaHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.TurmaParaConsulta).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TurmaParaConsulta)
				If Not Value Then
					SetColumnValue(Columns.TurmaParaConsulta, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.TurmaParaConsulta, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Backed by the FCT column through Columns.Fct; NULL reads as False.
		''' </summary>
		<XmlAttribute("Fct")> _
		Public Property Fct() As Boolean
			Get
				Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Fct)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Fct, value)
			End Set
		End Property
		''' <summary>
		''' Same toggle as the other nullable booleans, applied to FCT.
		''' </summary>
		<XmlIgnore()> _
		Public Property FctHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.Fct).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Fct)
				If Not Value Then
					SetColumnValue(Columns.Fct, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.Fct, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' The last column in the schema; NULL reads as False.
		''' </summary>
		<XmlAttribute("ValidaHorasSumario")> _
		Public Property ValidaHorasSumario() As Boolean
			Get
				Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValidaHorasSumario)
				If tmpValue.HasValue Then
					Return tmpValue
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.ValidaHorasSumario, value)
			End Set
		End Property
		''' <summary>
		''' False writes NULL, and True on NULL stores False. A stored value is left as it is.
		''' </summary>
		<XmlIgnore()> _
		Public Property ValidaHorasSumarioHasValue() As Boolean
			Get 
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.ValidaHorasSumario).HasValue Then 
					Return True
				Else
					Return False
				End If
			End Get
			Set (ByVal Value As Boolean)
				Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValidaHorasSumario)
				If Not Value Then
					SetColumnValue(Columns.ValidaHorasSumario, Nothing)
				ElseIf Value And Not tmpValue.HasValue Then
					SetColumnValue(Columns.ValidaHorasSumario, False)
				End If
			End Set
		End Property
		
		#End Region
		
		#Region "Reverse Constraints"
		
		''' <summary>
		''' Each call builds and loads a new collection of ModuloTurma rows whose Fk_Turma equals
		''' this record's Pk_Turma. Nothing is cached, so every call queries again and sees the
		''' current rows.
		''' </summary>
		Public Function ModuloTurmaRecords() As ModuloTurmaCollection
		
			Return new ModuloTurmaCollection().Where(ModuloTurma.Columns.Fk_Turma, Pk_Turma).Load()
		End Function
		
		''' <summary>
		''' Same pattern as ModuloTurmaRecords, matching ModuloUfcdTurma.Fk_Turma against Pk_Turma
		''' on every call.
		''' </summary>
		Public Function ModuloUfcdTurmaRecords() As ModuloUfcdTurmaCollection
		
			Return new ModuloUfcdTurmaCollection().Where(ModuloUfcdTurma.Columns.Fk_Turma, Pk_Turma).Load()
		End Function
		
		''' <summary>
		''' Loads the Matricula rows whose Fk_Turma equals Pk_Turma. The result is a fresh query
		''' each time.
		''' </summary>
		Public Function MatriculaRecords() As MatriculaCollection
		
			Return new MatriculaCollection().Where(Matricula.Columns.Fk_Turma, Pk_Turma).Load()
		End Function
		
		#End Region
		
		#Region "ForeignKey Properties"
		
		''' <summary>
		''' Returns a Curso ActiveRecord object related to this Turma
		''' </summary>
		Public Property Curso() As Curso
			Get
				' Fetches the related Curso by Fk_Curso on every read rather than holding a
				' reference, so a change to Fk_Curso shows up on the next read.
				Return Curso.FetchByID(Me.Fk_Curso)
			End Get
			Set(ByVal value As Curso)
				' Stores only the key, value.Pk_Curso, through the literal column name. Assigning
				' Nothing raises a NullReferenceException before anything is written.
				Me.SetColumnValue("Fk_Curso", value.Pk_Curso)
			End Set
		End Property
		
		#End Region
		
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' Inserts one row built entirely from the parameters. The setters take non-nullable
		''' values, so every nullable column gets a concrete value and never NULL. For example,
		''' varCod_Misi = 0 stores 0, and varInicio stores that date even if it equals the getter's
		''' fallback.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Curso As Integer, ByVal varLinguaEstrangeira As String, ByVal varDesignacao As String, ByVal varInicio As Date, ByVal varFim As Date, ByVal varTermo As Boolean, ByVal varNome As String, ByVal varCodigoReferenciaUFCD As Integer, ByVal varCod_Misi As Integer, ByVal varFk_ProfessorDirectorTurma As Integer, ByVal varFinanciamento As Boolean, ByVal varFk_Escola As Integer, ByVal varNivelCursoUFCD As Integer, ByVal varExportaMISI As Boolean, ByVal varAgrupaParaExportacao As Boolean, ByVal varIDTurmaMISI As Integer, ByVal varTurmaParaConsulta As Boolean, ByVal varFct As Boolean, ByVal varValidaHorasSumario As Boolean)
			' New Turma() applies SetDefaults and MarkNew, so the Save below inserts. Pk_Turma is
			' left for the database to generate.
			Dim item As Turma = New Turma()
			item.Fk_Curso = varFk_Curso
			item.LinguaEstrangeira = varLinguaEstrangeira
			item.Designacao = varDesignacao
			item.Inicio = varInicio
			item.Fim = varFim
			item.Termo = varTermo
			item.Nome = varNome
			item.CodigoReferenciaUFCD = varCodigoReferenciaUFCD
			item.Cod_Misi = varCod_Misi
			item.Fk_ProfessorDirectorTurma = varFk_ProfessorDirectorTurma
			item.Financiamento = varFinanciamento
			item.Fk_Escola = varFk_Escola
			item.NivelCursoUFCD = varNivelCursoUFCD
			item.ExportaMISI = varExportaMISI
			item.AgrupaParaExportacao = varAgrupaParaExportacao
			item.IDTurmaMISI = varIDTurmaMISI
			item.TurmaParaConsulta = varTurmaParaConsulta
			item.Fct = varFct
			item.ValidaHorasSumario = varValidaHorasSumario
			' Save receives the web request user's name when running under ASP.NET. Otherwise it
			' uses the current thread principal's name, so the method also works outside a web
			' request.
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Overwrites every column of the row keyed by varPk_Turma. There is no partial update, so
		''' callers must pass current values for the columns they do not mean to change, and
		''' nullable columns end up non-NULL.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_Turma As Integer, ByVal varFk_Curso As Integer, ByVal varLinguaEstrangeira As String, ByVal varDesignacao As String, ByVal varInicio As Date, ByVal varFim As Date, ByVal varTermo As Boolean, ByVal varNome As String, ByVal varCodigoReferenciaUFCD As Integer, ByVal varCod_Misi As Integer, ByVal varFk_ProfessorDirectorTurma As Integer, ByVal varFinanciamento As Boolean, ByVal varFk_Escola As Integer, ByVal varNivelCursoUFCD As Integer, ByVal varExportaMISI As Boolean, ByVal varAgrupaParaExportacao As Boolean, ByVal varIDTurmaMISI As Integer, ByVal varTurmaParaConsulta As Boolean, ByVal varFct As Boolean, ByVal varValidaHorasSumario As Boolean)
			' The record is assembled in memory rather than loaded, so no read happens before the
			' write.
			Dim item As Turma = New Turma()
			item.Pk_Turma = varPk_Turma
			item.Fk_Curso = varFk_Curso
			item.LinguaEstrangeira = varLinguaEstrangeira
			item.Designacao = varDesignacao
			item.Inicio = varInicio
			item.Fim = varFim
			item.Termo = varTermo
			item.Nome = varNome
			item.CodigoReferenciaUFCD = varCodigoReferenciaUFCD
			item.Cod_Misi = varCod_Misi
			item.Fk_ProfessorDirectorTurma = varFk_ProfessorDirectorTurma
			item.Financiamento = varFinanciamento
			item.Fk_Escola = varFk_Escola
			item.NivelCursoUFCD = varNivelCursoUFCD
			item.ExportaMISI = varExportaMISI
			item.AgrupaParaExportacao = varAgrupaParaExportacao
			item.IDTurmaMISI = varIDTurmaMISI
			item.TurmaParaConsulta = varTurmaParaConsulta
			item.Fct = varFct
			item.ValidaHorasSumario = varValidaHorasSumario
			' New Turma() marked the object as new. Clearing IsNew makes Save treat it as an
			' existing row and update it by key instead of inserting another row.
			item.IsNew = False
			' The user name for Save is chosen the same way as in Insert.
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' The typed column accessors index Schema.Columns by position. Index 0 matches Pk_Turma as
		''' the first column added in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_TurmaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
			Get
				' Index 1 is Fk_Curso, the second Add in GetTableSchema.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property LinguaEstrangeiraColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property InicioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property FimColumn() As TableSchema.TableColumn
			Get
				' Index 5 is Fim. Both date columns sit at 4 and 5.
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property TermoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property CodigoReferenciaUFCDColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cod_MisiColumn() As TableSchema.TableColumn
			Get
				' Index 9 is the Cod_MISI column.
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ProfessorDirectorTurmaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property FinanciamentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
			Get
				' Index 12 is Fk_Escola.
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property NivelCursoUFCDColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property ExportaMISIColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property AgrupaParaExportacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDTurmaMISIColumn() As TableSchema.TableColumn
			Get
				' Index 16 is IDTurmaMISI.
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property TurmaParaConsultaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property FctColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValidaHorasSumarioColumn() As TableSchema.TableColumn
			Get
				' Index 19 is the last column added, ValidaHorasSumario. Adding a column after it
				' needs a new accessor at index 20.
				Return Schema.Columns(19)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings. Each must equal a ColumnName set in
		''' GetTableSchema, including the differing capitals in Cod_MISI, FK_ProfessorDirectorTurma
		''' and FCT, because the property accessors and child queries look columns up by these
		''' strings.
		''' </summary>
		Public Structure Columns
			
			Public x As Integer
			Public Shared Pk_Turma As String = "Pk_Turma"
			Public Shared Fk_Curso As String = "Fk_Curso"
			Public Shared LinguaEstrangeira As String = "LinguaEstrangeira"
			Public Shared Designacao As String = "Designacao"
			Public Shared Inicio As String = "Inicio"
			Public Shared Fim As String = "Fim"
			Public Shared Termo As String = "Termo"
			Public Shared Nome As String = "Nome"
			Public Shared CodigoReferenciaUFCD As String = "CodigoReferenciaUFCD"
			''' <summary>
			''' The member is Cod_Misi but the value is Cod_MISI. The value, not the member name, is
			''' what reaches the column lookup.
			''' </summary>
			Public Shared Cod_Misi As String = "Cod_MISI"
			Public Shared Fk_ProfessorDirectorTurma As String = "FK_ProfessorDirectorTurma"
			Public Shared Financiamento As String = "Financiamento"
			Public Shared Fk_Escola As String = "Fk_Escola"
			Public Shared NivelCursoUFCD As String = "NivelCursoUFCD"
			Public Shared ExportaMISI As String = "ExportaMISI"
			Public Shared AgrupaParaExportacao As String = "AgrupaParaExportacao"
			Public Shared IDTurmaMISI As String = "IDTurmaMISI"
			Public Shared TurmaParaConsulta As String = "TurmaParaConsulta"
			''' <summary>
			''' Holds "FCT", the database spelling, for the Fct property.
			''' </summary>
			Public Shared Fct As String = "FCT"
			Public Shared ValidaHorasSumario As String = "ValidaHorasSumario"
		End Structure
		#End Region
		
		Public Sub SetPKValues()
			
		End Sub
		
		''' <summary>
		''' Calls the parameterless Save, so no user name is passed. Only this record is written;
		''' the collections returned by the reverse-constraint methods are not saved.
		''' </summary>
		Public Sub DeepSave()
			Save()
			
		End Sub
	End Class
	
End Namespace
