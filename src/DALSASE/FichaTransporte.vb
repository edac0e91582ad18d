' Maps one row of the T_FichaTransporte table onto a SubSonic ActiveRecord object that holds
' seventeen columns: an auto-increment integer key, eleven nullable integer or Boolean columns, a
' class-name string and four created/modified columns. GetTableSchema builds the column layout
' once, stores it in the shared BaseSchema and registers it with the provider. Every constructor,
' the Schema property and CreateQuery go through SetSQLProps, so the layout exists before any
' column is read or written. The typed properties read and write values through the name constants
' in the Columns structure, turning database nulls into 0, False or 1 January 1900, and companion
' HasValue properties tell a real value from a null. The shared Insert and Update methods fill a
' fresh instance from their arguments and save it under the name of the current web or thread
' user.
Option Explicit On
Option Strict On

Imports System
Imports SubSonic
imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the T_FichaTransporte table.
''' </summary>
<Serializable> _
Public Class FichaTransporte
     Inherits ActiveRecord(Of FichaTransporte)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an empty record for a new row. The schema is ensured first so the column layout
    ''' exists before defaults are applied. MarkNew then flags the instance so that a later Save
    ''' inserts rather than updates.
    ''' </summary>
    Public Sub New()
        SetSQLProps
        InitSetDefaults
        MarkNew
    End Sub
	
	''' <summary>
	''' With True, the base-class ForceDefaults is applied. With False, no defaults are set at all,
	''' unlike the parameterless constructor, which always calls SetDefaults. In both cases the
	''' instance is marked new.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps
		if(useDatabaseDefaults)
			ForceDefaults
		End if
		MarkNew
	End Sub
	
	''' <summary>
	''' Private wrapper so that the parameterless constructor and both loading constructors apply
	''' the same base-class defaults before any row values arrive.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults
	End Sub

	''' <summary>
	''' Loads an existing row by its primary-key value. Defaults are set first and are then replaced
	''' by whatever the load fills in. MarkNew is not called here, unlike the two constructors
	''' above.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps
		InitSetDefaults
		LoadByKey(keyID)
	End Sub
	
	''' <summary>
	''' Loads by an arbitrary column, so columnName should be one of the strings in the Columns
	''' structure. For example, New FichaTransporte(Columns.Fk_Aluno, 42) loads by FK_Aluno = 42.
	''' Defaults are set before the load, as in the key constructor.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps
		InitSetDefaults
		LoadByParam(columnName,columnValue)
	End Sub
	
	''' <summary>
	''' Single entry point that every constructor, the Schema property and CreateQuery use to make
	''' sure the table layout exists. It is shared, and the guard inside GetTableSchema keeps repeat
	''' calls from rebuilding the layout.
	''' </summary>
	Protected Shared Sub SetSQLProps() 
          GetTableSchema
	End Sub
	
#End Region

#Region "Schema and Query Accessor"

	''' <summary>
	''' Builds the layout on first access. This lets static callers such as the Column properties
	''' and CreateQuery work even before any instance has been constructed.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
	    Get
	          If BaseSchema Is Nothing Then
	             SetSQLProps
	          End If
	          Return BaseSchema
	     End Get
    End Property

	''' <summary>
	''' Builds the column metadata for T_FichaTransporte and stores it in BaseSchema; the
	''' IsSchemaInitialized check turns later calls into no-ops. Columns are added in a fixed order
	''' that the Column properties below read back by index. Inserting, removing or reordering a
	''' column here shifts every index after it.
	''' </summary>
	Private Shared Sub GetTableSchema() 
		If(Not IsSchemaInitialized)Then
		
			'Real Schema
			Dim schema as new TableSchema.Table("T_FichaTransporte", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
			' A fresh collection is assigned before any column is added, so the Add calls below
			' have somewhere to go.
			schema.Columns = new TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			'columns
			Dim colvarPkFichaTransporte As New TableSchema.TableColumn(schema)
			' Index 0 is the primary key. It is marked auto-increment, so the database assigns its
			' value on insert, which is why Insert takes no key argument.
			colvarPkFichaTransporte.ColumnName = "PK_FichaTransporte"
			colvarPkFichaTransporte.DataType = DbType.Int32
			colvarPkFichaTransporte.MaxLength = 0
			colvarPkFichaTransporte.AutoIncrement = true
			colvarPkFichaTransporte.IsNullable = false
			colvarPkFichaTransporte.IsPrimaryKey = true
			colvarPkFichaTransporte.IsForeignKey = false
			colvarPkFichaTransporte.IsReadOnly = false
			schema.Columns.Add(colvarPkFichaTransporte)
				
			' Indexes 1 to 6 are nullable Int32 columns. MaxLength stays 0 on every non-text
			' column; only the AnsiString columns carry a length.
			Dim colvarFkEscola As New TableSchema.TableColumn(schema)
			colvarFkEscola.ColumnName = "FK_Escola"
			colvarFkEscola.DataType = DbType.Int32
			colvarFkEscola.MaxLength = 0
			colvarFkEscola.AutoIncrement = false
			colvarFkEscola.IsNullable = true
			colvarFkEscola.IsPrimaryKey = false
			colvarFkEscola.IsForeignKey = false
			colvarFkEscola.IsReadOnly = false
			schema.Columns.Add(colvarFkEscola)
				
			Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
			colvarAnoLectivo.ColumnName = "AnoLectivo"
			colvarAnoLectivo.DataType = DbType.Int32
			colvarAnoLectivo.MaxLength = 0
			colvarAnoLectivo.AutoIncrement = false
			colvarAnoLectivo.IsNullable = true
			colvarAnoLectivo.IsPrimaryKey = false
			colvarAnoLectivo.IsForeignKey = false
			colvarAnoLectivo.IsReadOnly = false
			schema.Columns.Add(colvarAnoLectivo)
				
			Dim colvarFkAluno As New TableSchema.TableColumn(schema)
			colvarFkAluno.ColumnName = "FK_Aluno"
			colvarFkAluno.DataType = DbType.Int32
			colvarFkAluno.MaxLength = 0
			colvarFkAluno.AutoIncrement = false
			colvarFkAluno.IsNullable = true
			colvarFkAluno.IsPrimaryKey = false
			colvarFkAluno.IsForeignKey = false
			colvarFkAluno.IsReadOnly = false
			schema.Columns.Add(colvarFkAluno)
				
			Dim colvarFkMatricula As New TableSchema.TableColumn(schema)
			colvarFkMatricula.ColumnName = "FK_Matricula"
			colvarFkMatricula.DataType = DbType.Int32
			colvarFkMatricula.MaxLength = 0
			colvarFkMatricula.AutoIncrement = false
			colvarFkMatricula.IsNullable = true
			colvarFkMatricula.IsPrimaryKey = false
			colvarFkMatricula.IsForeignKey = false
			colvarFkMatricula.IsReadOnly = false
			schema.Columns.Add(colvarFkMatricula)
				
			Dim colvarFkAnoEscolar As New TableSchema.TableColumn(schema)
			colvarFkAnoEscolar.ColumnName = "FK_AnoEscolar"
			colvarFkAnoEscolar.DataType = DbType.Int32
			colvarFkAnoEscolar.MaxLength = 0
			colvarFkAnoEscolar.AutoIncrement = false
			colvarFkAnoEscolar.IsNullable = true
			colvarFkAnoEscolar.IsPrimaryKey = false
			colvarFkAnoEscolar.IsForeignKey = false
			colvarFkAnoEscolar.IsReadOnly = false
			schema.Columns.Add(colvarFkAnoEscolar)
				
			Dim colvarFkTurma As New TableSchema.TableColumn(schema)
			colvarFkTurma.ColumnName = "FK_Turma"
			colvarFkTurma.DataType = DbType.Int32
			colvarFkTurma.MaxLength = 0
			colvarFkTurma.AutoIncrement = false
			colvarFkTurma.IsNullable = true
			colvarFkTurma.IsPrimaryKey = false
			colvarFkTurma.IsForeignKey = false
			colvarFkTurma.IsReadOnly = false
			schema.Columns.Add(colvarFkTurma)
				
			' Index 7 is the only text column among the row data. AnsiString is a non-Unicode
			' string type, here with room for 100 characters.
			Dim colvarNomeTurma As New TableSchema.TableColumn(schema)
			colvarNomeTurma.ColumnName = "NomeTurma"
			colvarNomeTurma.DataType = DbType.AnsiString
			colvarNomeTurma.MaxLength = 100
			colvarNomeTurma.AutoIncrement = false
			colvarNomeTurma.IsNullable = true
			colvarNomeTurma.IsPrimaryKey = false
			colvarNomeTurma.IsForeignKey = false
			colvarNomeTurma.IsReadOnly = false
			schema.Columns.Add(colvarNomeTurma)
				
			' Index 8 is another nullable Int32, which the IdadeAluno property reads as 0 when
			' null.
			Dim colvarIdadeAluno As New TableSchema.TableColumn(schema)
			colvarIdadeAluno.ColumnName = "IdadeAluno"
			colvarIdadeAluno.DataType = DbType.Int32
			colvarIdadeAluno.MaxLength = 0
			colvarIdadeAluno.AutoIncrement = false
			colvarIdadeAluno.IsNullable = true
			colvarIdadeAluno.IsPrimaryKey = false
			colvarIdadeAluno.IsForeignKey = false
			colvarIdadeAluno.IsReadOnly = false
			schema.Columns.Add(colvarIdadeAluno)
				
			' Indexes 9 to 11 are nullable Boolean flags, which their properties read back as
			' False when null.
			Dim colvarMatriculaNoBasico As New TableSchema.TableColumn(schema)
			colvarMatriculaNoBasico.ColumnName = "MatriculaNoBasico"
			colvarMatriculaNoBasico.DataType = DbType.Boolean
			colvarMatriculaNoBasico.MaxLength = 0
			colvarMatriculaNoBasico.AutoIncrement = false
			colvarMatriculaNoBasico.IsNullable = true
			colvarMatriculaNoBasico.IsPrimaryKey = false
			colvarMatriculaNoBasico.IsForeignKey = false
			colvarMatriculaNoBasico.IsReadOnly = false
			schema.Columns.Add(colvarMatriculaNoBasico)
				
			Dim colvarMatriculaNoProfissional As New TableSchema.TableColumn(schema)
			colvarMatriculaNoProfissional.ColumnName = "MatriculaNoProfissional"
			colvarMatriculaNoProfissional.DataType = DbType.Boolean
			colvarMatriculaNoProfissional.MaxLength = 0
			colvarMatriculaNoProfissional.AutoIncrement = false
			colvarMatriculaNoProfissional.IsNullable = true
			colvarMatriculaNoProfissional.IsPrimaryKey = false
			colvarMatriculaNoProfissional.IsForeignKey = false
			colvarMatriculaNoProfissional.IsReadOnly = false
			schema.Columns.Add(colvarMatriculaNoProfissional)
				
			Dim colvarMatriculaNoEFA As New TableSchema.TableColumn(schema)
			colvarMatriculaNoEFA.ColumnName = "MatriculaNoEFA"
			colvarMatriculaNoEFA.DataType = DbType.Boolean
			colvarMatriculaNoEFA.MaxLength = 0
			colvarMatriculaNoEFA.AutoIncrement = false
			colvarMatriculaNoEFA.IsNullable = true
			colvarMatriculaNoEFA.IsPrimaryKey = false
			colvarMatriculaNoEFA.IsForeignKey = false
			colvarMatriculaNoEFA.IsReadOnly = false
			schema.Columns.Add(colvarMatriculaNoEFA)
				
			' Index 12 is the last of the nullable Int32 columns.
			Dim colvarFkGestorTransporte As New TableSchema.TableColumn(schema)
			colvarFkGestorTransporte.ColumnName = "FK_GestorTransporte"
			colvarFkGestorTransporte.DataType = DbType.Int32
			colvarFkGestorTransporte.MaxLength = 0
			colvarFkGestorTransporte.AutoIncrement = false
			colvarFkGestorTransporte.IsNullable = true
			colvarFkGestorTransporte.IsPrimaryKey = false
			colvarFkGestorTransporte.IsForeignKey = false
			colvarFkGestorTransporte.IsReadOnly = false
			schema.Columns.Add(colvarFkGestorTransporte)
				
			' Indexes 13 to 16 are the created/modified columns: two DateTime columns and two
			' 50-character AnsiString columns. All four are nullable, so a row may be stored
			' without them.
			Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = false
			colvarCreatedOn.IsNullable = true
			colvarCreatedOn.IsPrimaryKey = false
			colvarCreatedOn.IsForeignKey = false
			colvarCreatedOn.IsReadOnly = false
			schema.Columns.Add(colvarCreatedOn)
				
			Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 50
			colvarCreatedBy.AutoIncrement = false
			colvarCreatedBy.IsNullable = true
			colvarCreatedBy.IsPrimaryKey = false
			colvarCreatedBy.IsForeignKey = false
			colvarCreatedBy.IsReadOnly = false
			schema.Columns.Add(colvarCreatedBy)
				
			Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
			colvarModifiedOn.ColumnName = "ModifiedOn"
			colvarModifiedOn.DataType = DbType.DateTime
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = false
			colvarModifiedOn.IsNullable = true
			colvarModifiedOn.IsPrimaryKey = false
			colvarModifiedOn.IsForeignKey = false
			colvarModifiedOn.IsReadOnly = false
			schema.Columns.Add(colvarModifiedOn)
				
			Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 50
			colvarModifiedBy.AutoIncrement = false
			colvarModifiedBy.IsNullable = true
			colvarModifiedBy.IsPrimaryKey = false
			colvarModifiedBy.IsForeignKey = false
			colvarModifiedBy.IsReadOnly = false
			schema.Columns.Add(colvarModifiedBy)
				
			' BaseSchema is assigned only after every column has been added. The provider
			' registration that follows lets lookups by table name through the named provider find
			' this same schema object.
			BaseSchema = schema
            ' add this schema to the provider's schema collection
            DataService.Providers("SubSonicProviderGallerex").AddSchema("T_FichaTransporte",schema)
        End if
    End Sub

	''' <summary>
	''' Starts a SubSonic Query bound to this table's schema. Reading Schema here ensures the layout
	''' is built first.
	''' </summary>
	Public Shared function CreateQuery() As Query
		return New Query(Schema)
	End Function
	
#End Region

#Region "Props"
  
	''' <summary>
	''' The key is read as a plain Integer with no null handling, matching its non-nullable
	''' declaration in the schema.
	''' </summary>
	<XmlAttribute("Pk_FichaTransporte")> _
	Public Property Pk_FichaTransporte As Integer
	    Get
	        Return GetColumnValue(Of Integer)(Columns.Pk_FichaTransporte)
	    End Get
		Set(ByVal value As Integer)
		    SetColumnValue(Columns.Pk_FichaTransporte, value)
        End Set
    End Property
		
	''' <summary>
	''' Nullable integer columns are exposed as plain Integer, and a database null reads as 0. A 0
	''' therefore cannot tell a null from a stored zero; use Fk_EscolaHasValue for that. The setter
	''' always stores the given integer, so it can never put a null back.
	''' </summary>
	<XmlAttribute("Fk_Escola")> _
	Public Property Fk_Escola As Integer
	    Get
	        Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
		    If retVal is Nothing Then
		        Return 0
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As Integer)
		    SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
	
	''' <summary>
	''' Tests and switches nullness for FK_Escola. Setting False writes Nothing, so the column saves
	''' as null. Setting True acts only when the column is currently null, storing 0 as a
	''' placeholder; an existing value is left untouched. Example: on a record whose FK_Escola is
	''' null, HasValue = True makes Fk_Escola read 0 and HasValue read True, while on a record
	''' holding 7 the value stays 7.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_EscolaHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
			If Not hasValue Then
				SetColumnValue(Columns.Fk_Escola, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.Fk_Escola, 0)
			End If
		End Set
	End Property
		
	''' <summary>
	''' Same null-to-0 mapping as Fk_Escola; check AnoLectivoHasValue before trusting a 0.
	''' </summary>
	<XmlAttribute("AnoLectivo")> _
	Public Property AnoLectivo As Integer
	    Get
	        Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
		    If retVal is Nothing Then
		        Return 0
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As Integer)
		    SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property
	
	''' <summary>
	''' Same switch as Fk_EscolaHasValue: False stores null, and True stores 0 only when the column
	''' is null.
	''' </summary>
	<XmlIgnore()> _
	Public Property AnoLectivoHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
			If Not hasValue Then
				SetColumnValue(Columns.AnoLectivo, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.AnoLectivo, 0)
			End If
		End Set
	End Property
		
	''' <summary>
	''' Reads 0 for a null FK_Aluno; pair it with Fk_AlunoHasValue to tell the two apart.
	''' </summary>
	<XmlAttribute("Fk_Aluno")> _
	Public Property Fk_Aluno As Integer
	    Get
	        Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
		    If retVal is Nothing Then
		        Return 0
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As Integer)
		    SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property
	
	''' <summary>
	''' False clears FK_Aluno to null; True fills a null with 0 and leaves any existing value alone.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_AlunoHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
			If Not hasValue Then
				SetColumnValue(Columns.Fk_Aluno, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.Fk_Aluno, 0)
			End If
		End Set
	End Property
		
	''' <summary>
	''' Null reads as 0, as for the other integer columns.
	''' </summary>
	<XmlAttribute("Fk_Matricula")> _
	Public Property Fk_Matricula As Integer
	    Get
	        Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
		    If retVal is Nothing Then
		        Return 0
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As Integer)
		    SetColumnValue(Columns.Fk_Matricula, value)
        End Set
    End Property
	
	''' <summary>
	''' Same null switch as the other integer columns, with 0 as the placeholder.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_MatriculaHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
			If Not hasValue Then
				SetColumnValue(Columns.Fk_Matricula, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.Fk_Matricula, 0)
			End If
		End Set
	End Property
		
	''' <summary>
	''' Null reads as 0; Fk_AnoEscolarHasValue distinguishes a null from a stored zero.
	''' </summary>
	<XmlAttribute("Fk_AnoEscolar")> _
	Public Property Fk_AnoEscolar As Integer
	    Get
	        Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEscolar)
		    If retVal is Nothing Then
		        Return 0
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As Integer)
		    SetColumnValue(Columns.Fk_AnoEscolar, value)
        End Set
    End Property
	
	''' <summary>
	''' False stores null; True stores 0 only if the column is null.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_AnoEscolarHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEscolar) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEscolar)
			If Not hasValue Then
				SetColumnValue(Columns.Fk_AnoEscolar, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.Fk_AnoEscolar, 0)
			End If
		End Set
	End Property
		
	''' <summary>
	''' Null reads as 0, as for the other integer columns.
	''' </summary>
	<XmlAttribute("Fk_Turma")> _
	Public Property Fk_Turma As Integer
	    Get
	        Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
		    If retVal is Nothing Then
		        Return 0
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As Integer)
		    SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property
	
	''' <summary>
	''' Same null switch, with 0 as the placeholder when turning a null on.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_TurmaHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
			If Not hasValue Then
				SetColumnValue(Columns.Fk_Turma, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.Fk_Turma, 0)
			End If
		End Set
	End Property
		
	''' <summary>
	''' Strings are returned as stored with no substitution, so a null NomeTurma reads as Nothing
	''' rather than an empty string. No length check is made here against the 100-character column.
	''' </summary>
	<XmlAttribute("NomeTurma")> _
	Public Property NomeTurma As String
	    Get
	        Return GetColumnValue(Of String)(Columns.NomeTurma)
	    End Get
		Set(ByVal value As String)
		    SetColumnValue(Columns.NomeTurma, value)
        End Set
    End Property
		
	''' <summary>
	''' Null reads as 0, so an unknown age and an age of 0 look the same here; IdadeAlunoHasValue
	''' separates them.
	''' </summary>
	<XmlAttribute("IdadeAluno")> _
	Public Property IdadeAluno As Integer
	    Get
	        Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IdadeAluno)
		    If retVal is Nothing Then
		        Return 0
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As Integer)
		    SetColumnValue(Columns.IdadeAluno, value)
        End Set
    End Property
	
	''' <summary>
	''' False stores null; True stores 0 only when the column is null.
	''' </summary>
	<XmlIgnore()> _
	Public Property IdadeAlunoHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.IdadeAluno) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of Integer))(Columns.IdadeAluno)
			If Not hasValue Then
				SetColumnValue(Columns.IdadeAluno, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.IdadeAluno, 0)
			End If
		End Set
	End Property
		
	''' <summary>
	''' Boolean flags read a null as False, so False can mean either unset or explicitly false.
	''' MatriculaNoBasicoHasValue separates the two cases.
	''' </summary>
	<XmlAttribute("MatriculaNoBasico")> _
	Public Property MatriculaNoBasico As Boolean
	    Get
	        Dim retVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaNoBasico)
		    If retVal is Nothing Then
		        Return False
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As Boolean)
		    SetColumnValue(Columns.MatriculaNoBasico, value)
        End Set
    End Property
	
	''' <summary>
	''' Setting True on a null flag stores False as the placeholder. The flag becomes present but
	''' still reads False.
	''' </summary>
	<XmlIgnore()> _
	Public Property MatriculaNoBasicoHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaNoBasico) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaNoBasico)
			If Not hasValue Then
				SetColumnValue(Columns.MatriculaNoBasico, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.MatriculaNoBasico, False)
			End If
		End Set
	End Property
		
	''' <summary>
	''' Null reads as False, as for the other flags.
	''' </summary>
	<XmlAttribute("MatriculaNoProfissional")> _
	Public Property MatriculaNoProfissional As Boolean
	    Get
	        Dim retVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaNoProfissional)
		    If retVal is Nothing Then
		        Return False
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As Boolean)
		    SetColumnValue(Columns.MatriculaNoProfissional, value)
        End Set
    End Property
	
	''' <summary>
	''' Same switch as MatriculaNoBasicoHasValue, with False as the placeholder.
	''' </summary>
	<XmlIgnore()> _
	Public Property MatriculaNoProfissionalHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaNoProfissional) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaNoProfissional)
			If Not hasValue Then
				SetColumnValue(Columns.MatriculaNoProfissional, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.MatriculaNoProfissional, False)
			End If
		End Set
	End Property
		
	''' <summary>
	''' Null reads as False, as for the other flags.
	''' </summary>
	<XmlAttribute("MatriculaNoEFA")> _
	Public Property MatriculaNoEFA As Boolean
	    Get
	        Dim retVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaNoEFA)
		    If retVal is Nothing Then
		        Return False
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As Boolean)
		    SetColumnValue(Columns.MatriculaNoEFA, value)
        End Set
    End Property
	
	''' <summary>
	''' False clears the flag to null; True stores False only when it is null.
	''' </summary>
	<XmlIgnore()> _
	Public Property MatriculaNoEFAHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaNoEFA) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaNoEFA)
			If Not hasValue Then
				SetColumnValue(Columns.MatriculaNoEFA, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.MatriculaNoEFA, False)
			End If
		End Set
	End Property
		
	''' <summary>
	''' Null reads as 0, as for the other integer columns.
	''' </summary>
	<XmlAttribute("Fk_GestorTransporte")> _
	Public Property Fk_GestorTransporte As Integer
	    Get
	        Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GestorTransporte)
		    If retVal is Nothing Then
		        Return 0
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As Integer)
		    SetColumnValue(Columns.Fk_GestorTransporte, value)
        End Set
    End Property
	
	''' <summary>
	''' Same null switch as the other integer columns, with 0 as the placeholder.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_GestorTransporteHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GestorTransporte) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GestorTransporte)
			If Not hasValue Then
				SetColumnValue(Columns.Fk_GestorTransporte, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.Fk_GestorTransporte, 0)
			End If
		End Set
	End Property
		
	''' <summary>
	''' A null date reads as 1 January 1900 rather than DateTime.MinValue. Callers comparing dates
	''' should check CreatedOnHasValue, because a stored 1900-01-01 looks the same.
	''' </summary>
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn As DateTime
	    Get
	        Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
		    If retVal is Nothing Then
		        Return new DateTime(1900,1,1)
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As DateTime)
		    SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
	
	''' <summary>
	''' Setting True on a null date stores 1 January 1900, matching the getter's fallback. The value
	''' read does not change, but the column is no longer null.
	''' </summary>
	<XmlIgnore()> _
	Public Property CreatedOnHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If Not hasValue Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
			End If
		End Set
	End Property
		
	''' <summary>
	''' Returned as stored, so a null reads as Nothing.
	''' </summary>
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy As String
	    Get
	        Return GetColumnValue(Of String)(Columns.CreatedBy)
	    End Get
		Set(ByVal value As String)
		    SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
		
	''' <summary>
	''' Uses the same 1 January 1900 fallback for null as CreatedOn.
	''' </summary>
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn As DateTime
	    Get
	        Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
		    If retVal is Nothing Then
		        Return new DateTime(1900,1,1)
		    Else
		        Return retVal.Value
		    End If
		End Get
		Set(ByVal value As DateTime)
		    SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
	
	''' <summary>
	''' Same switch as CreatedOnHasValue, with 1 January 1900 as the placeholder.
	''' </summary>
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue As Boolean
		Get
			If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal hasValue As Boolean)
			Dim checkValue = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not hasValue Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf hasValue And checkValue Is Nothing Then
				'if we are being asked to updated, but we have nothing there, then set someting to get past the UPDATE clause check
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
			End If
		End Set
	End Property
		
	''' <summary>
	''' Returned as stored, so a null reads as Nothing.
	''' </summary>
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy As String
	    Get
	        Return GetColumnValue(Of String)(Columns.ModifiedBy)
	    End Get
		Set(ByVal value As String)
		    SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
		
#End Region


#Region "Inserts  "

		''' <summary>
		''' Creates and saves a new row in one call. Every column except the auto-increment key is
		''' assigned from the arguments. Because the parameters are non-nullable, each nullable
		''' column is written with a value: passing 0, False or a default DateTime stores that
		''' value, not null. The key the database assigns is not returned to the caller.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Escola As Integer,ByVal varAnoLectivo As Integer,ByVal varFk_Aluno As Integer,ByVal varFk_Matricula As Integer,ByVal varFk_AnoEscolar As Integer,ByVal varFk_Turma As Integer,ByVal varNomeTurma As String,ByVal varIdadeAluno As Integer,ByVal varMatriculaNoBasico As Boolean,ByVal varMatriculaNoProfissional As Boolean,ByVal varMatriculaNoEFA As Boolean,ByVal varFk_GestorTransporte As Integer,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
            ' The parameterless constructor marks the item new, which is what makes the Save below
            ' insert a row.
            Dim item As New FichaTransporte()
            
            item.Fk_Escola = varFk_Escola
            
            item.AnoLectivo = varAnoLectivo
            
            item.Fk_Aluno = varFk_Aluno
            
            item.Fk_Matricula = varFk_Matricula
            
            item.Fk_AnoEscolar = varFk_AnoEscolar
            
            item.Fk_Turma = varFk_Turma
            
            item.NomeTurma = varNomeTurma
            
            item.IdadeAluno = varIdadeAluno
            
            item.MatriculaNoBasico = varMatriculaNoBasico
            
            item.MatriculaNoProfissional = varMatriculaNoProfissional
            
            item.MatriculaNoEFA = varMatriculaNoEFA
            
            item.Fk_GestorTransporte = varFk_GestorTransporte
            
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            ' Save takes a user name. Inside a web request the signed-in user from HttpContext is
            ' used; otherwise the principal of the current thread is used.
            if System.Web.HttpContext.Current isnot nothing then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region
	
#Region "Updates"

	 ''' <summary>
	 ''' Overwrites the existing row identified by varPk_FichaTransporte with all the given values,
	 ''' without loading it first. Every column is replaced, including CreatedOn and CreatedBy, so
	 ''' callers must pass the original creation values to keep them. As with Insert, no nullable
	 ''' column can be set to null this way. Example: Update(5, ...) writes the sixteen supplied
	 ''' values into the row whose PK_FichaTransporte is 5.
	 ''' </summary>
	 Public Shared Sub Update(ByVal varPk_FichaTransporte As Integer,ByVal varFk_Escola As Integer,ByVal varAnoLectivo As Integer,ByVal varFk_Aluno As Integer,ByVal varFk_Matricula As Integer,ByVal varFk_AnoEscolar As Integer,ByVal varFk_Turma As Integer,ByVal varNomeTurma As String,ByVal varIdadeAluno As Integer,ByVal varMatriculaNoBasico As Boolean,ByVal varMatriculaNoProfissional As Boolean,ByVal varMatriculaNoEFA As Boolean,ByVal varFk_GestorTransporte As Integer,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
            Dim item As New FichaTransporte()
            
                item.Pk_FichaTransporte = varPk_FichaTransporte
                
                item.Fk_Escola = varFk_Escola
                
                item.AnoLectivo = varAnoLectivo
                
                item.Fk_Aluno = varFk_Aluno
                
                item.Fk_Matricula = varFk_Matricula
                
                item.Fk_AnoEscolar = varFk_AnoEscolar
                
                item.Fk_Turma = varFk_Turma
                
                item.NomeTurma = varNomeTurma
                
                item.IdadeAluno = varIdadeAluno
                
                item.MatriculaNoBasico = varMatriculaNoBasico
                
                item.MatriculaNoProfissional = varMatriculaNoProfissional
                
                item.MatriculaNoEFA = varMatriculaNoEFA
                
                item.Fk_GestorTransporte = varFk_GestorTransporte
                
                item.CreatedOn = varCreatedOn
                
                item.CreatedBy = varCreatedBy
                
                item.ModifiedOn = varModifiedOn
                
                item.ModifiedBy = varModifiedBy
                
	            ' The constructor marked the item new. Clearing IsNew makes Save treat it as an
	            ' existing row keyed on the assigned primary key instead of inserting another row.
	            item.IsNew = false
	            ' Same user-name choice as in Insert: the web user when a request is present,
	            ' otherwise the thread principal.
	            If System.Web.HttpContext.Current IsNot Nothing Then
                    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	            Else
                    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	            End If
        End Sub
	
#End Region

#Region "Schema Item Attributes"
	


        ''' <summary>
        ''' These shared accessors return column metadata by position, so each index must match the
        ''' order in which GetTableSchema adds columns, from 0 for PK_FichaTransporte to 16 for
        ''' ModifiedBy. Each one goes through Schema, which builds the layout if needed.
        ''' </summary>
        Public Shared ReadOnly Property Pk_FichaTransporteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_AnoEscolarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Index 7 is NomeTurma, the first non-integer column in the add order.
        ''' </summary>
        Public Shared ReadOnly Property NomeTurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property IdadeAlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Index 9 is the first of the three Boolean flags, which run through index 11.
        ''' </summary>
        Public Shared ReadOnly Property MatriculaNoBasicoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property MatriculaNoProfissionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property MatriculaNoEFAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_GestorTransporteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Indexes 13 to 16 cover the created/modified columns, the last four added.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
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
        
        
	
	''' <summary>
	''' Column-name constants used by the typed properties and usable with the column-name
	''' constructor and queries. Each string repeats a ColumnName set in GetTableSchema; the members
	''' use Fk_ and Pk_ casing, while the column names use FK_ and PK_.
	''' </summary>
	Public Structure Columns
	
	 ''' <summary>
	 ''' A Visual Basic structure must declare at least one instance member, which this field
	 ''' provides; all the members that carry names are shared.
	 ''' </summary>
	 Dim x As Integer
		
		 ''' <summary>
		 ''' Key column name, used by the Pk_FichaTransporte property when reading and writing the
		 ''' key value.
		 ''' </summary>
		 Public Shared Pk_FichaTransporte As String = "PK_FichaTransporte"
	     
		 Public Shared Fk_Escola As String = "FK_Escola"
	     
		 Public Shared AnoLectivo As String = "AnoLectivo"
	     
		 Public Shared Fk_Aluno As String = "FK_Aluno"
	     
		 Public Shared Fk_Matricula As String = "FK_Matricula"
	     
		 Public Shared Fk_AnoEscolar As String = "FK_AnoEscolar"
	     
		 Public Shared Fk_Turma As String = "FK_Turma"
	     
		 Public Shared NomeTurma As String = "NomeTurma"
	     
		 Public Shared IdadeAluno As String = "IdadeAluno"
	     
		 Public Shared MatriculaNoBasico As String = "MatriculaNoBasico"
	     
		 Public Shared MatriculaNoProfissional As String = "MatriculaNoProfissional"
	     
		 Public Shared MatriculaNoEFA As String = "MatriculaNoEFA"
	     
		 Public Shared Fk_GestorTransporte As String = "FK_GestorTransporte"
	     
		 Public Shared CreatedOn As String = "CreatedOn"
	     
		 Public Shared CreatedBy As String = "CreatedBy"
	     
		 Public Shared ModifiedOn As String = "ModifiedOn"
	     
		 Public Shared ModifiedBy As String = "ModifiedBy"
	     
	End Structure

#End Region
	
End Class
End Namespace
