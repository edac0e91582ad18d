' Maps one row of the P_ProfessorSinteses table in the dbo schema onto a SubSonic ActiveRecord
' object, reached through the SubSonicProviderEnsinoBasico data provider. A shared table schema is
' built once on first use and registered with that provider; each constructor, the Schema property
' and the typed column accessors reach it first, so the schema exists before any column is read or
' written. Instance properties read and write columns by the name strings in the Columns
' structure, turning database NULLs into 0 or 1900-01-01 and offering HasValue flags to tell them
' apart. The shared Insert and Update methods fill a fresh instance from their arguments and save
' it under the current web or thread user name.
Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' ActiveRecord class which wraps the P_ProfessorSinteses table.
''' </summary>
<Serializable()> _
Public Class ProfessorSintese
	Inherits ActiveRecord(Of ProfessorSintese)
	#Region ".ctors and Default Settings"
	
	''' <summary>
	''' Builds an empty record for a new row: the schema is ensured first because SetDefaults and
	''' MarkNew work against the column list, then the instance is flagged new so a later Save
	''' inserts rather than updates.
	''' </summary>
	Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub
	
	''' <summary>
	''' Variant of the empty constructor that skips SetDefaults; when useDatabaseDefaults is True it
	''' calls ForceDefaults instead, and when False no defaults are applied at all before the record
	''' is marked new.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		MarkNew()
	End Sub
	
	''' <summary>
	''' Thin wrapper so the key and column-value constructors apply the same defaults as the
	''' parameterless one before their load step overwrites them.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
	
	''' <summary>
	''' Loads an existing row by primary key; unlike the first two constructors it does not call
	''' MarkNew, leaving the new/old state to whatever LoadByKey sets.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub
	
	''' <summary>
	''' Loads a row by matching one column name against a value; the name should be one of the
	''' strings in Columns so it matches a ColumnName registered in GetTableSchema.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub
	
	''' <summary>
	''' Only ensures the shared schema exists; it is Protected Shared so every constructor and the
	''' Schema property can call it before touching columns.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
	
	#End Region
	
	#Region "Schema and Query Accessor"
	''' <summary>
	''' Lazily builds the schema on first access, so CreateQuery and the typed column properties
	''' work even if no instance has been constructed yet.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
			' BaseSchema stays Nothing until GetTableSchema assigns it, which is the signal that
			' setup has not run.
			If BaseSchema Is Nothing Then
				SetSQLProps()
			End If
			Return BaseSchema
		End Get
	End Property
	
	''' <summary>
	''' Describes all sixteen columns in a fixed order and publishes the table both as BaseSchema
	''' and to the named provider; the order of the Columns.Add calls is what the Typed Columns
	''' region relies on when it reads Schema.Columns by index.
	''' </summary>
	Private Shared Sub GetTableSchema()		
		' Guard that keeps the schema from being rebuilt and re-registered on each constructor
		' call; repeated calls after the first do nothing.
		If Not IsSchemaInitialized Then		
			'Schema declaration
			Dim schemaTable As TableSchema.Table = New TableSchema.Table("P_ProfessorSinteses", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
			' The column collection must exist before any column is added below, or the Add calls
			' would have nowhere to go.
			schemaTable.Columns = New TableSchema.TableColumnCollection
			schemaTable.SchemaName = "dbo"
			'columns
			
			Dim colvarPkProfessorSintese As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' Index 0 in Schema.Columns, read back by Pk_ProfessorSinteseColumn.
			colvarPkProfessorSintese.ColumnName = "PK_ProfessorSintese"
			colvarPkProfessorSintese.DataType = DbType.Int32
			colvarPkProfessorSintese.MaxLength = 0
			' Auto-increment and non-nullable key: the database assigns the value, which is why
			' Insert never sets Pk_ProfessorSintese.
			colvarPkProfessorSintese.AutoIncrement = True
			colvarPkProfessorSintese.IsNullable = False
			colvarPkProfessorSintese.IsPrimaryKey = True
			colvarPkProfessorSintese.IsForeignKey = false
			colvarPkProfessorSintese.IsReadOnly = false
			schemaTable.Columns.Add(colvarPkProfessorSintese)
				
			' Index 1; like the other integer columns except the key it is nullable, which is why
			' its property has a matching HasValue flag.
			Dim colvarFkProfessor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarFkProfessor.ColumnName = "FK_Professor"
			colvarFkProfessor.DataType = DbType.Int32
			colvarFkProfessor.MaxLength = 0
			colvarFkProfessor.AutoIncrement = False
			' Nullable in the database, yet the Fk_Professor property reports NULL as 0; callers
			' must check Fk_ProfessorHasValue to separate the two.
			colvarFkProfessor.IsNullable = True
			colvarFkProfessor.IsPrimaryKey = False
			colvarFkProfessor.IsForeignKey = false
			colvarFkProfessor.IsReadOnly = false
			schemaTable.Columns.Add(colvarFkProfessor)
				
			Dim colvarFkMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarFkMatricula.ColumnName = "FK_Matricula"
			colvarFkMatricula.DataType = DbType.Int32
			colvarFkMatricula.MaxLength = 0
			colvarFkMatricula.AutoIncrement = False
			colvarFkMatricula.IsNullable = True
			colvarFkMatricula.IsPrimaryKey = False
			colvarFkMatricula.IsForeignKey = false
			colvarFkMatricula.IsReadOnly = false
			schemaTable.Columns.Add(colvarFkMatricula)
				
			Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarFkTurma.ColumnName = "FK_Turma"
			colvarFkTurma.DataType = DbType.Int32
			colvarFkTurma.MaxLength = 0
			colvarFkTurma.AutoIncrement = False
			colvarFkTurma.IsNullable = True
			colvarFkTurma.IsPrimaryKey = False
			colvarFkTurma.IsForeignKey = false
			colvarFkTurma.IsReadOnly = false
			schemaTable.Columns.Add(colvarFkTurma)
				
			Dim colvarFkDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarFkDisciplina.ColumnName = "FK_Disciplina"
			colvarFkDisciplina.DataType = DbType.Int32
			colvarFkDisciplina.MaxLength = 0
			colvarFkDisciplina.AutoIncrement = False
			colvarFkDisciplina.IsNullable = True
			colvarFkDisciplina.IsPrimaryKey = False
			colvarFkDisciplina.IsForeignKey = false
			colvarFkDisciplina.IsReadOnly = false
			schemaTable.Columns.Add(colvarFkDisciplina)
				
			' Index 5: the sixth column added, so PeriodoColumn reads Schema.Columns(5); inserting
			' a new column above this point would shift every later index.
			Dim colvarPeriodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarPeriodo.ColumnName = "Periodo"
			colvarPeriodo.DataType = DbType.Int32
			colvarPeriodo.MaxLength = 0
			colvarPeriodo.AutoIncrement = False
			colvarPeriodo.IsNullable = True
			colvarPeriodo.IsPrimaryKey = False
			colvarPeriodo.IsForeignKey = false
			colvarPeriodo.IsReadOnly = false
			schemaTable.Columns.Add(colvarPeriodo)
				
			' Index 6; the first of six free-text columns that are AnsiString with no length cap.
			Dim colvarAreaCurrNaoDisciplinar As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarAreaCurrNaoDisciplinar.ColumnName = "AreaCurrNaoDisciplinar"
			colvarAreaCurrNaoDisciplinar.DataType = DbType.AnsiString
			' Integer.MaxValue marks the text columns as effectively unbounded, in contrast to the
			' 50-character limit on CreatedBy and ModifiedBy.
			colvarAreaCurrNaoDisciplinar.MaxLength = Integer.MaxValue
			colvarAreaCurrNaoDisciplinar.AutoIncrement = False
			colvarAreaCurrNaoDisciplinar.IsNullable = True
			colvarAreaCurrNaoDisciplinar.IsPrimaryKey = False
			colvarAreaCurrNaoDisciplinar.IsForeignKey = false
			colvarAreaCurrNaoDisciplinar.IsReadOnly = false
			schemaTable.Columns.Add(colvarAreaCurrNaoDisciplinar)
				
			Dim colvarAreaCurrDisciplinar As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarAreaCurrDisciplinar.ColumnName = "AreaCurrDisciplinar"
			colvarAreaCurrDisciplinar.DataType = DbType.AnsiString
			colvarAreaCurrDisciplinar.MaxLength = Integer.MaxValue
			colvarAreaCurrDisciplinar.AutoIncrement = False
			colvarAreaCurrDisciplinar.IsNullable = True
			colvarAreaCurrDisciplinar.IsPrimaryKey = False
			colvarAreaCurrDisciplinar.IsForeignKey = false
			colvarAreaCurrDisciplinar.IsReadOnly = false
			schemaTable.Columns.Add(colvarAreaCurrDisciplinar)
				
			Dim colvarEducacaoMoral As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarEducacaoMoral.ColumnName = "EducacaoMoral"
			colvarEducacaoMoral.DataType = DbType.AnsiString
			colvarEducacaoMoral.MaxLength = Integer.MaxValue
			colvarEducacaoMoral.AutoIncrement = False
			colvarEducacaoMoral.IsNullable = True
			colvarEducacaoMoral.IsPrimaryKey = False
			colvarEducacaoMoral.IsForeignKey = false
			colvarEducacaoMoral.IsReadOnly = false
			schemaTable.Columns.Add(colvarEducacaoMoral)
				
			Dim colvarEnriquecimentoCurricular As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarEnriquecimentoCurricular.ColumnName = "EnriquecimentoCurricular"
			colvarEnriquecimentoCurricular.DataType = DbType.AnsiString
			colvarEnriquecimentoCurricular.MaxLength = Integer.MaxValue
			colvarEnriquecimentoCurricular.AutoIncrement = False
			colvarEnriquecimentoCurricular.IsNullable = True
			colvarEnriquecimentoCurricular.IsPrimaryKey = False
			colvarEnriquecimentoCurricular.IsForeignKey = false
			colvarEnriquecimentoCurricular.IsReadOnly = false
			schemaTable.Columns.Add(colvarEnriquecimentoCurricular)
				
			Dim colvarApreciacaoGlobal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarApreciacaoGlobal.ColumnName = "ApreciacaoGlobal"
			colvarApreciacaoGlobal.DataType = DbType.AnsiString
			colvarApreciacaoGlobal.MaxLength = Integer.MaxValue
			colvarApreciacaoGlobal.AutoIncrement = False
			colvarApreciacaoGlobal.IsNullable = True
			colvarApreciacaoGlobal.IsPrimaryKey = False
			colvarApreciacaoGlobal.IsForeignKey = false
			colvarApreciacaoGlobal.IsReadOnly = false
			schemaTable.Columns.Add(colvarApreciacaoGlobal)
				
			Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarObservacoes.ColumnName = "Observacoes"
			colvarObservacoes.DataType = DbType.AnsiString
			colvarObservacoes.MaxLength = Integer.MaxValue
			colvarObservacoes.AutoIncrement = False
			colvarObservacoes.IsNullable = True
			colvarObservacoes.IsPrimaryKey = False
			colvarObservacoes.IsForeignKey = false
			colvarObservacoes.IsReadOnly = false
			schemaTable.Columns.Add(colvarObservacoes)
				
			' Index 12; the first of four audit columns, which Insert and Update fill from their
			' arguments like any other column.
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = False
			colvarCreatedOn.IsNullable = True
			colvarCreatedOn.IsPrimaryKey = False
			colvarCreatedOn.IsForeignKey = false
			colvarCreatedOn.IsReadOnly = false
			schemaTable.Columns.Add(colvarCreatedOn)
				
			' Index 13; Insert and Update take this value from their argument, not from the user
			' name passed to Save.
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			' Length limit of 50 characters for the user name stored here; ModifiedBy uses the
			' same limit.
			colvarCreatedBy.MaxLength = 50
			colvarCreatedBy.AutoIncrement = False
			colvarCreatedBy.IsNullable = True
			colvarCreatedBy.IsPrimaryKey = False
			colvarCreatedBy.IsForeignKey = false
			colvarCreatedBy.IsReadOnly = false
			schemaTable.Columns.Add(colvarCreatedBy)
				
			Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarModifiedOn.ColumnName = "ModifiedOn"
			colvarModifiedOn.DataType = DbType.DateTime
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = False
			colvarModifiedOn.IsNullable = True
			colvarModifiedOn.IsPrimaryKey = False
			colvarModifiedOn.IsForeignKey = false
			colvarModifiedOn.IsReadOnly = false
			schemaTable.Columns.Add(colvarModifiedOn)
				
			Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 50
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = false
			colvarModifiedBy.IsReadOnly = false
			schemaTable.Columns.Add(colvarModifiedBy)
				
			' Assigned only after all sixteen columns are added, so code reading BaseSchema never
			' sees a partly built column list.
			BaseSchema = schemaTable
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorSinteses",schemaTable)
		End If
	End Sub
	
	''' <summary>
	''' Returns a SubSonic Query over this table; going through Schema rather than BaseSchema makes
	''' sure the schema is built before the query is created.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	#End Region
	
	''' <summary>
	''' Holds the column name strings passed to GetColumnValue and SetColumnValue; each string must
	''' equal the ColumnName given in GetTableSchema for the lookups to find the column.
	''' </summary>
	Structure Columns
		''' <summary>
		''' Instance field not used by any code in this class; it gives the structure an instance
		''' member, which Visual Basic requires of every Structure.
		''' </summary>
		Public x As Integer
		
		#Region "Table Columns"
		
		''' <summary>
		''' These are ordinary Shared fields rather than constants, so they could in principle be
		''' reassigned at run time, changing which column the properties address.
		''' </summary>
		Shared Pk_ProfessorSintese As String = "PK_ProfessorSintese"
		
		Shared Fk_Professor As String = "FK_Professor"
		
		Shared Fk_Matricula As String = "FK_Matricula"
		
		Shared Fk_Turma As String = "FK_Turma"
		
		Shared Fk_Disciplina As String = "FK_Disciplina"
		
		Shared Periodo As String = "Periodo"
		
		Shared AreaCurrNaoDisciplinar As String = "AreaCurrNaoDisciplinar"
		
		Shared AreaCurrDisciplinar As String = "AreaCurrDisciplinar"
		
		Shared EducacaoMoral As String = "EducacaoMoral"
		
		Shared EnriquecimentoCurricular As String = "EnriquecimentoCurricular"
		
		Shared ApreciacaoGlobal As String = "ApreciacaoGlobal"
		
		Shared Observacoes As String = "Observacoes"
		
		Shared CreatedOn As String = "CreatedOn"
		
		Shared CreatedBy As String = "CreatedBy"
		
		Shared ModifiedOn As String = "ModifiedOn"
		
		Shared ModifiedBy As String = "ModifiedBy"
		
		#End Region
		
	End Structure
		
	#Region "Props"
	
	''' <summary>
	''' The XmlAttribute names match the property names, so serialized output uses the same
	''' identifiers as the code.
	''' </summary>
	<XmlAttribute("Pk_ProfessorSintese")> _
	Public Property Pk_ProfessorSintese As Integer
		Get
			' Read as a plain Integer with no null check, since the key column is declared
			' non-nullable.
			Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorSintese)
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.Pk_ProfessorSintese,value)
		End Set
	End Property
	  
	''' <summary>
	''' The integer properties serialize to XML while their HasValue companions carry XmlIgnore, so
	''' a NULL round-trips through XML as 0.
	''' </summary>
	<XmlAttribute("Fk_Professor")> _
	Public Property Fk_Professor As Integer
		Get
			' Maps NULL to 0: for example a row with FK_Professor NULL and a row with FK_Professor
			' 0 both return 0 here, so only Fk_ProfessorHasValue tells them apart.
			Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Professor) Is Nothing, 0, CInt(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Professor)))
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.Fk_Professor,value)
		End Set
	End Property
	''' <summary>
	''' Companion flag for the nullable column: reading gives True when a value is stored, including
	''' a stored 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_ProfessorHasValue() As Boolean
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Professor) Is Nothing, False, True)
		End Get
		Set(ByVal value As Boolean)
			' Setting False writes Nothing, which clears the column to NULL regardless of its
			' current value.
			If Not value Then
				SetColumnValue(Columns.Fk_Professor, Nothing)
			ElseIf value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Professor) Is Nothing Then
				' Setting True only fills a NULL column, with 0; a column that already holds a
				' value, such as 7, keeps 7.
				SetColumnValue(Columns.Fk_Professor, 0)
			End If
		End Set
	End Property
	  
	<XmlAttribute("Fk_Matricula")> _
	Public Property Fk_Matricula As Integer
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula) Is Nothing, 0, CInt(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula)))
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.Fk_Matricula,value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property Fk_MatriculaHasValue() As Boolean
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula) Is Nothing, False, True)
		End Get
		Set(ByVal value As Boolean)
			If Not value Then
				SetColumnValue(Columns.Fk_Matricula, Nothing)
			ElseIf value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula) Is Nothing Then
				SetColumnValue(Columns.Fk_Matricula, 0)
			End If
		End Set
	End Property
	  
	<XmlAttribute("Fk_Turma")> _
	Public Property Fk_Turma As Integer
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing, 0, CInt(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma)))
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.Fk_Turma,value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property Fk_TurmaHasValue() As Boolean
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing, False, True)
		End Get
		Set(ByVal value As Boolean)
			If Not value Then
				SetColumnValue(Columns.Fk_Turma, Nothing)
			ElseIf value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing Then
				SetColumnValue(Columns.Fk_Turma, 0)
			End If
		End Set
	End Property
	  
	<XmlAttribute("Fk_Disciplina")> _
	Public Property Fk_Disciplina As Integer
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing, 0, CInt(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina)))
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.Fk_Disciplina,value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property Fk_DisciplinaHasValue() As Boolean
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing, False, True)
		End Get
		Set(ByVal value As Boolean)
			If Not value Then
				SetColumnValue(Columns.Fk_Disciplina, Nothing)
			ElseIf value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing Then
				SetColumnValue(Columns.Fk_Disciplina, 0)
			End If
		End Set
	End Property
	  
	''' <summary>
	''' Periodo follows the same pattern as the foreign-key properties: NULL reads as 0 and
	''' PeriodoHasValue separates the two cases.
	''' </summary>
	<XmlAttribute("Periodo")> _
	Public Property Periodo As Integer
		Get
			' Example: a stored Periodo of 2 returns 2, a NULL returns 0, and PeriodoHasValue
			' returns True and False respectively.
			Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Periodo) Is Nothing, 0, CInt(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Periodo)))
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.Periodo,value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property PeriodoHasValue() As Boolean
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Periodo) Is Nothing, False, True)
		End Get
		Set(ByVal value As Boolean)
			If Not value Then
				SetColumnValue(Columns.Periodo, Nothing)
			ElseIf value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.Periodo) Is Nothing Then
				SetColumnValue(Columns.Periodo, 0)
			End If
		End Set
	End Property
	  
	''' <summary>
	''' String properties pass values straight through, so a NULL column reads as Nothing rather
	''' than an empty string.
	''' </summary>
	<XmlAttribute("AreaCurrNaoDisciplinar")> _
	Public Property AreaCurrNaoDisciplinar As String
		Get
			' No length check here; the schema allows text of any length for this column.
			Return GetColumnValue(Of String)(Columns.AreaCurrNaoDisciplinar)
		End Get
		Set(value As String)
			SetColumnValue(Columns.AreaCurrNaoDisciplinar,value)
		End Set
	End Property
	  
	<XmlAttribute("AreaCurrDisciplinar")> _
	Public Property AreaCurrDisciplinar As String
		Get
			Return GetColumnValue(Of String)(Columns.AreaCurrDisciplinar)
		End Get
		Set(value As String)
			SetColumnValue(Columns.AreaCurrDisciplinar,value)
		End Set
	End Property
	  
	<XmlAttribute("EducacaoMoral")> _
	Public Property EducacaoMoral As String
		Get
			Return GetColumnValue(Of String)(Columns.EducacaoMoral)
		End Get
		Set(value As String)
			SetColumnValue(Columns.EducacaoMoral,value)
		End Set
	End Property
	  
	<XmlAttribute("EnriquecimentoCurricular")> _
	Public Property EnriquecimentoCurricular As String
		Get
			Return GetColumnValue(Of String)(Columns.EnriquecimentoCurricular)
		End Get
		Set(value As String)
			SetColumnValue(Columns.EnriquecimentoCurricular,value)
		End Set
	End Property
	  
	<XmlAttribute("ApreciacaoGlobal")> _
	Public Property ApreciacaoGlobal As String
		Get
			Return GetColumnValue(Of String)(Columns.ApreciacaoGlobal)
		End Get
		Set(value As String)
			SetColumnValue(Columns.ApreciacaoGlobal,value)
		End Set
	End Property
	  
	<XmlAttribute("Observacoes")> _
	Public Property Observacoes As String
		Get
			Return GetColumnValue(Of String)(Columns.Observacoes)
		End Get
		Set(value As String)
			SetColumnValue(Columns.Observacoes,value)
		End Set
	End Property
	  
	''' <summary>
	''' Date properties follow the same NULL handling as the integers, but the placeholder is
	''' 1900-01-01 instead of 0.
	''' </summary>
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn As DateTime
		Get
			' NULL reads as 1 January 1900, so a row genuinely stamped with that date is
			' indistinguishable from a NULL unless CreatedOnHasValue is checked.
			Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing, new DateTime(1900, 1, 1), CType(GetColumnValue(Of DateTime?)(Columns.CreatedOn),DateTime))
		End Get
		Set
			SetColumnValue(Columns.CreatedOn,value)
		End Set
	End Property
		''' <summary>
		''' Reports whether CreatedOn holds a real value; excluded from XML like the integer flags.
		''' </summary>
		<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing, False, True)
		End Get
		Set(ByVal value As Boolean)
			' False clears the column to NULL, after which the CreatedOn getter returns the
			' 1900-01-01 placeholder.
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf value And GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
				' True on a NULL column stores the same 1900-01-01 date the getter uses as its
				' placeholder, so the visible value does not change while HasValue flips to True.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
			End If
		End Set
	End Property

	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(value As String)
			SetColumnValue(Columns.CreatedBy,value)
		End Set
	End Property
	  
	''' <summary>
	''' Same NULL-to-1900-01-01 mapping as CreatedOn, with ModifiedOnHasValue as its flag.
	''' </summary>
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn As DateTime
		Get
			Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing, new DateTime(1900, 1, 1), CType(GetColumnValue(Of DateTime?)(Columns.ModifiedOn),DateTime))
		End Get
		Set
			SetColumnValue(Columns.ModifiedOn,value)
		End Set
	End Property
		<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing, False, True)
		End Get
		Set(ByVal value As Boolean)
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf value And GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
			End If
		End Set
	End Property

	''' <summary>
	''' Plain string passthrough; values over 50 characters exceed the length declared for this
	''' column in the schema.
	''' </summary>
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(value As String)
			SetColumnValue(Columns.ModifiedBy,value)
		End Set
	End Property
	
	#End Region
	
	#Region "ForeignKey Properties"
	
	#End Region
	
	
	#Region "Shared Methods"

	
	#End Region
	
		
	#Region "Create/Update Methods"
	
	''' <summary>
	''' Creates and saves a new row from one argument per column except the auto-increment key;
	''' every integer argument is written as a value, so rows created here hold 0 rather than NULL
	''' where a caller passes 0.
	''' </summary>
	Public Shared Sub Insert(varFk_Professor As Integer,varFk_Matricula As Integer,varFk_Turma As Integer,varFk_Disciplina As Integer,varPeriodo As Integer,varAreaCurrNaoDisciplinar As String,varAreaCurrDisciplinar As String,varEducacaoMoral As String,varEnriquecimentoCurricular As String,varApreciacaoGlobal As String,varObservacoes As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
		' The parameterless constructor applies defaults and marks the instance new, which makes
		' the Save below an insert.
		Dim item As New ProfessorSintese()
		
		' Assigning through the property sets the column directly; the HasValue flags are not
		' used, so there is no way to request NULL through this method.
		item.Fk_Professor = varFk_Professor
		
		item.Fk_Matricula = varFk_Matricula
		
		item.Fk_Turma = varFk_Turma
		
		item.Fk_Disciplina = varFk_Disciplina
		
		item.Periodo = varPeriodo
		
		item.AreaCurrNaoDisciplinar = varAreaCurrNaoDisciplinar
		
		item.AreaCurrDisciplinar = varAreaCurrDisciplinar
		
		item.EducacaoMoral = varEducacaoMoral
		
		item.EnriquecimentoCurricular = varEnriquecimentoCurricular
		
		item.ApreciacaoGlobal = varApreciacaoGlobal
		
		item.Observacoes = varObservacoes
		
		' DateTime arguments cannot be Nothing, so CreatedOn and ModifiedOn always receive a
		' concrete date here.
		item.CreatedOn = varCreatedOn
		
		' The audit values come from the arguments; the name passed to Save below is a separate
		' value supplied to SubSonic.
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
	
		' Inside a web request the user name comes from the request's identity; outside one, such
		' as in a service or test, the current thread principal supplies it.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	''' <summary>
	''' Overwrites an existing row, identified by varPk_ProfessorSintese, with every argument; no
	''' current values are loaded first, so each column, including CreatedOn and CreatedBy, takes
	''' the value passed in.
	''' </summary>
	Public Shared Sub Update(varPk_ProfessorSintese As Integer,varFk_Professor As Integer,varFk_Matricula As Integer,varFk_Turma As Integer,varFk_Disciplina As Integer,varPeriodo As Integer,varAreaCurrNaoDisciplinar As String,varAreaCurrDisciplinar As String,varEducacaoMoral As String,varEnriquecimentoCurricular As String,varApreciacaoGlobal As String,varObservacoes As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
		' A fresh, unloaded instance: its other columns hold only constructor defaults until the
		' assignments below replace them.
		Dim item As New ProfessorSintese()
		
		' The key is the only thing linking this instance to a stored row; a key with no matching
		' row leaves nothing for the update to change.
		item.Pk_ProfessorSintese = varPk_ProfessorSintese
		
		item.Fk_Professor = varFk_Professor
		
		item.Fk_Matricula = varFk_Matricula
		
		item.Fk_Turma = varFk_Turma
		
		item.Fk_Disciplina = varFk_Disciplina
		
		item.Periodo = varPeriodo
		
		item.AreaCurrNaoDisciplinar = varAreaCurrNaoDisciplinar
		
		item.AreaCurrDisciplinar = varAreaCurrDisciplinar
		
		item.EducacaoMoral = varEducacaoMoral
		
		item.EnriquecimentoCurricular = varEnriquecimentoCurricular
		
		item.ApreciacaoGlobal = varApreciacaoGlobal
		
		item.Observacoes = varObservacoes
		
		' Because all columns are overwritten, callers that want to keep the original creation
		' data must pass the stored CreatedOn and CreatedBy back in.
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		' Required because the constructor marked the instance new; without this line Save would
		' attempt an insert instead of updating the row with this key.
		item.IsNew = False
		' Same user-name choice as in Insert: request identity when a web context exists, thread
		' principal otherwise.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	#End Region
	
	#Region "Typed Columns"
	
	''' <summary>
	''' Typed column accessors return schema column objects by position, which only works while the
	''' order in GetTableSchema is kept; each goes through Schema so the table is built on demand.
	''' </summary>
	Public Shared ReadOnly Property Pk_ProfessorSinteseColumn() As TableSchema.TableColumn
		Get
			' Position 0 is PK_ProfessorSintese because it was the first column added.
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	''' <summary>
	''' Returns the Periodo column object for building queries without spelling the column name as a
	''' string.
	''' </summary>
	Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
		Get
			' Position 5 matches the sixth Columns.Add call; if a column were added earlier in
			' GetTableSchema, this index and every later one would point at the wrong column.
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property AreaCurrNaoDisciplinarColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property AreaCurrDisciplinarColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property EducacaoMoralColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property EnriquecimentoCurricularColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property ApreciacaoGlobalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	
	Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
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
	
	''' <summary>
	''' Last of the sixteen columns, so the highest valid index into Schema.Columns.
	''' </summary>
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			' Index 15 corresponds to the final Columns.Add call in GetTableSchema.
			Return Schema.Columns(15)
		End Get
	End Property
	
	#End Region	
End Class
End Namespace
