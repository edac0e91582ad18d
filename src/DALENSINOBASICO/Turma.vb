Imports System.ComponentModel
Imports System.Data.Common


Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Active record for table M_Turma in schema dbo, reached through the
    ''' SubSonicProviderEnsinoBasico provider. Integer, Boolean and Date columns that allow NULL are
    ''' exposed twice: once as a plain value and once as a companion HasValue flag.
    ''' </summary>
    <Serializable()> _
	Public Class Turma
        Inherits ActiveRecord(Of Turma)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' The schema is built first so that SetDefaults and MarkNew have column definitions to
		''' work on. MarkNew makes the next Save an insert.
		''' </summary>
		Public Sub New()
			' Every constructor opens with this call, so no path can reach SetDefaults, LoadByKey
			' or LoadByParam before the M_Turma column definitions exist.
			Me.SetSQLProps()
			' InitSetDefaults only forwards to SetDefaults, so this constructor and both loading
			' constructors apply identical defaults; New(useDatabaseDefaults) is the one
			' constructor that never calls it.
			Me.InitSetDefaults()
			' Insert creates its record through this constructor, so the record it fills starts
			' out marked new and its Save adds a row rather than changing one.
			Me.MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults False no defaults are applied at all, not even SetDefaults.
		''' With True, column defaults come through ForceDefaults instead.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			' Runs ahead of the If, so the schema is in place whichever branch useDatabaseDefaults
			' selects.
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				Me.ForceDefaults()
			End If
			' Reached on both branches, so New(True) and New(False) each leave the record marked
			' new, the same as New().
			Me.MarkNew()
		End Sub
		
		''' <summary>
		''' The three constructors that apply defaults share this single call, so a change to how
		''' defaults are set reaches all three of them together.
		''' </summary>
		Private Sub InitSetDefaults()
			Me.SetDefaults()
		End Sub
		
		''' <summary>
		''' MarkNew is not called here, unlike in the constructors for new records, because the
		''' values come from the row loaded by key.
		''' </summary>
		Public Sub New(keyID As Object)
			Me.SetSQLProps()
			' Defaults are set before the load, so values read from the row replace them rather
			' than being replaced by them.
			Me.InitSetDefaults()
			' keyID is passed on untouched; the key column PK_Turma is declared Int32 in
			' GetTableSchema, so an Integer such as 12 is the matching argument.
			Me.LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' columnName should be one of the names in Columns, for example Columns.Designacao, since
		''' those are the names the schema knows.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			' Both arguments go to LoadByParam unchanged; for example New
			' Turma(Turma.Columns.Fk_Escola, 3) looks up the column "FK_Escola" with the value 3,
			' because the field holds the upper-case database spelling.
			Me.LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' This is Shared, so the schema is built once for the type rather than once per instance.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			' GetTableSchema is Private, so this Protected Shared wrapper is how the constructors,
			' the Schema property and any subclass start the build.
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		
		''' <summary>
		''' Builds the schema on first access, so Shared callers such as CreateQuery and the column
		''' accessors work before any instance exists.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				' Once built, the same Table object is handed to every caller, so every Turma
				' instance, every query from CreateQuery and every column accessor shares one
				' description of the table.
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Builds the table description only while IsSchemaInitialized is False; later calls return
		''' at once. The order of the Columns.Add calls is relied on by the positional accessors
		''' further down.
		''' </summary>
		Private Shared Sub GetTableSchema()			
			If Not IsSchemaInitialized Then		
				'Schema declaration
				Dim schema as new TableSchema.Table("M_Turma", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				' The collection starts empty and the Adds below fill it in order, 35 columns in
				' all, at positions 0 to 34.
				schema.Columns = new TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				Dim colvarPkTurma As New TableSchema.TableColumn(schema)
				' Position 0, read back by Pk_TurmaColumn; this name string must equal
				' Columns.Pk_Turma exactly, upper-case PK_ included, because the properties look
				' columns up by that string.
				colvarPkTurma.ColumnName = "PK_Turma"
				colvarPkTurma.DataType = DbType.Int32
				' MaxLength stays 0 on every Int32, Boolean and DateTime column in this method;
				' only the AnsiString columns carry a length.
				colvarPkTurma.MaxLength = 0
				' PK_Turma is an identity column: the database assigns it on insert, which is why
				' Insert has no parameter for it.
				colvarPkTurma.AutoIncrement = True
				' The key is the only column declared non-nullable; the other 34 allow NULL, which
				' is why each Integer, Boolean and Date property below has a HasValue companion
				' while Pk_Turma has none.
				colvarPkTurma.IsNullable = False
				colvarPkTurma.IsPrimaryKey = True
				colvarPkTurma.IsForeignKey = False
				colvarPkTurma.IsReadOnly = False
				
				' Must stay the first Add, because Pk_TurmaColumn returns Schema.Columns(0).
				schema.Columns.Add(colvarPkTurma)
				
				Dim colvarFkEscola As New TableSchema.TableColumn(schema)
				colvarFkEscola.ColumnName = "FK_Escola"
				colvarFkEscola.DataType = DbType.Int32
				colvarFkEscola.MaxLength = 0
				colvarFkEscola.AutoIncrement = False
				colvarFkEscola.IsNullable = True
				colvarFkEscola.IsPrimaryKey = False
				' No column here is marked as a foreign key, despite the FK_ prefixes, so these
				' are plain integers and nothing in this class loads the rows they point to.
				colvarFkEscola.IsForeignKey = False
				colvarFkEscola.IsReadOnly = False
				
				' Position 1, read back by Fk_EscolaColumn.
				schema.Columns.Add(colvarFkEscola)
				
				Dim colvarFkAno As New TableSchema.TableColumn(schema)
				colvarFkAno.ColumnName = "FK_Ano"
				colvarFkAno.DataType = DbType.Int32
				colvarFkAno.MaxLength = 0
				colvarFkAno.AutoIncrement = False
				colvarFkAno.IsNullable = True
				colvarFkAno.IsPrimaryKey = False
				colvarFkAno.IsForeignKey = False
				colvarFkAno.IsReadOnly = False
				
				' Position 2, read back by Fk_AnoColumn.
				schema.Columns.Add(colvarFkAno)
				
				Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				' Declared Int32, so the school year is held as one whole number, not as a
				' DateTime or a range of dates.
				colvarAnoLectivo.DataType = DbType.Int32
				colvarAnoLectivo.MaxLength = 0
				colvarAnoLectivo.AutoIncrement = False
				colvarAnoLectivo.IsNullable = True
				colvarAnoLectivo.IsPrimaryKey = False
				colvarAnoLectivo.IsForeignKey = False
				colvarAnoLectivo.IsReadOnly = False
				
				' Position 3, read back by AnoLectivoColumn.
				schema.Columns.Add(colvarAnoLectivo)
				
				Dim colvarDesignacao As New TableSchema.TableColumn(schema)
				colvarDesignacao.ColumnName = "Designacao"
				' Designacao is a non-Unicode string of at most 50 characters. CreatedBy,
				' ModifiedBy and the attendance hour columns use the same limit.
				colvarDesignacao.DataType = DbType.AnsiString
				colvarDesignacao.MaxLength = 50
				colvarDesignacao.AutoIncrement = False
				colvarDesignacao.IsNullable = True
				colvarDesignacao.IsPrimaryKey = False
				colvarDesignacao.IsForeignKey = False
				colvarDesignacao.IsReadOnly = False
				
				' Position 4, DesignacaoColumn; this is the first string column, and string
				' columns get no HasValue companion because Nothing already stands for NULL.
				schema.Columns.Add(colvarDesignacao)
				
				Dim colvarNumeroOfertaCurso As New TableSchema.TableColumn(schema)
				colvarNumeroOfertaCurso.ColumnName = "NumeroOfertaCurso"
				colvarNumeroOfertaCurso.DataType = DbType.Int32
				colvarNumeroOfertaCurso.MaxLength = 0
				colvarNumeroOfertaCurso.AutoIncrement = False
				colvarNumeroOfertaCurso.IsNullable = True
				colvarNumeroOfertaCurso.IsPrimaryKey = False
				colvarNumeroOfertaCurso.IsForeignKey = False
				colvarNumeroOfertaCurso.IsReadOnly = False
				
				' Position 5, read back by NumeroOfertaCursoColumn.
				schema.Columns.Add(colvarNumeroOfertaCurso)
				
				Dim colvarFkProfessorDirectorTurma As New TableSchema.TableColumn(schema)
				colvarFkProfessorDirectorTurma.ColumnName = "FK_ProfessorDirectorTurma"
				colvarFkProfessorDirectorTurma.DataType = DbType.Int32
				colvarFkProfessorDirectorTurma.MaxLength = 0
				colvarFkProfessorDirectorTurma.AutoIncrement = False
				colvarFkProfessorDirectorTurma.IsNullable = True
				colvarFkProfessorDirectorTurma.IsPrimaryKey = False
				colvarFkProfessorDirectorTurma.IsForeignKey = False
				colvarFkProfessorDirectorTurma.IsReadOnly = False
				
				' Position 6, Fk_ProfessorDirectorTurmaColumn; FK_ProfessorSubDirectorTurma and
				' FK_ProfessorSecretario are separate columns at positions 21 and 34.
				schema.Columns.Add(colvarFkProfessorDirectorTurma)
				
				Dim colvarDTDiaSemanaAtende As New TableSchema.TableColumn(schema)
				colvarDTDiaSemanaAtende.ColumnName = "DTDiaSemanaAtende"
				' An Int32, not a DateTime; the matching property reads NULL as 0.
				colvarDTDiaSemanaAtende.DataType = DbType.Int32
				colvarDTDiaSemanaAtende.MaxLength = 0
				colvarDTDiaSemanaAtende.AutoIncrement = False
				colvarDTDiaSemanaAtende.IsNullable = True
				colvarDTDiaSemanaAtende.IsPrimaryKey = False
				colvarDTDiaSemanaAtende.IsForeignKey = False
				colvarDTDiaSemanaAtende.IsReadOnly = False
				
				' Position 7, read back by DTDiaSemanaAtendeColumn.
				schema.Columns.Add(colvarDTDiaSemanaAtende)
				
				Dim colvarFkTempoLectivoTurmaDTTempoAtende As New TableSchema.TableColumn(schema)
				colvarFkTempoLectivoTurmaDTTempoAtende.ColumnName = "FK_TempoLectivoTurmaDTTempoAtende"
				colvarFkTempoLectivoTurmaDTTempoAtende.DataType = DbType.Int32
				colvarFkTempoLectivoTurmaDTTempoAtende.MaxLength = 0
				colvarFkTempoLectivoTurmaDTTempoAtende.AutoIncrement = False
				colvarFkTempoLectivoTurmaDTTempoAtende.IsNullable = True
				colvarFkTempoLectivoTurmaDTTempoAtende.IsPrimaryKey = False
				colvarFkTempoLectivoTurmaDTTempoAtende.IsForeignKey = False
				colvarFkTempoLectivoTurmaDTTempoAtende.IsReadOnly = False
				
				' Position 8, read back by Fk_TempoLectivoTurmaDTTempoAtendeColumn.
				schema.Columns.Add(colvarFkTempoLectivoTurmaDTTempoAtende)
				
				Dim colvarMigrouTurmaParaNovoAno As New TableSchema.TableColumn(schema)
				colvarMigrouTurmaParaNovoAno.ColumnName = "MigrouTurmaParaNovoAno"
				' A nullable Boolean has three stored states, NULL, False and True; the
				' MigrouTurmaParaNovoAno property folds NULL into False and its HasValue flag
				' keeps the two apart.
				colvarMigrouTurmaParaNovoAno.DataType = DbType.Boolean
				colvarMigrouTurmaParaNovoAno.MaxLength = 0
				colvarMigrouTurmaParaNovoAno.AutoIncrement = False
				colvarMigrouTurmaParaNovoAno.IsNullable = True
				colvarMigrouTurmaParaNovoAno.IsPrimaryKey = False
				colvarMigrouTurmaParaNovoAno.IsForeignKey = False
				colvarMigrouTurmaParaNovoAno.IsReadOnly = False
				
				' Position 9, read back by MigrouTurmaParaNovoAnoColumn.
				schema.Columns.Add(colvarMigrouTurmaParaNovoAno)
				
				Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' Nullable DateTime; the CreatedOn and ModifiedOn properties both turn NULL into 1
				' January 1900 when read.
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
				' Position 10, read back by CreatedOnColumn.
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
				' Position 11, read back by CreatedByColumn.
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
				
				' Position 12, read back by ModifiedOnColumn.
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
				
				' Position 13, the last of the four audit columns CreatedOn, CreatedBy, ModifiedOn
				' and ModifiedBy, which sit together at 10 to 13.
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarFkGestor As New TableSchema.TableColumn(schema)
				colvarFkGestor.ColumnName = "FK_Gestor"
				colvarFkGestor.DataType = DbType.Int32
				colvarFkGestor.MaxLength = 0
				colvarFkGestor.AutoIncrement = False
				colvarFkGestor.IsNullable = True
				colvarFkGestor.IsPrimaryKey = False
				colvarFkGestor.IsForeignKey = False
				colvarFkGestor.IsReadOnly = False
				
				' Position 14, read back by Fk_GestorColumn.
				schema.Columns.Add(colvarFkGestor)
				
				Dim colvarObservacao1Periodo As New TableSchema.TableColumn(schema)
				colvarObservacao1Periodo.ColumnName = "Observacao1Periodo"
				colvarObservacao1Periodo.DataType = DbType.AnsiString
				' The three per-term note columns each allow up to 255 non-Unicode characters.
				colvarObservacao1Periodo.MaxLength = 255
				colvarObservacao1Periodo.AutoIncrement = False
				colvarObservacao1Periodo.IsNullable = True
				colvarObservacao1Periodo.IsPrimaryKey = False
				colvarObservacao1Periodo.IsForeignKey = False
				colvarObservacao1Periodo.IsReadOnly = False
				
				' Positions 15 to 17 hold the three term notes in the order 1, 2, 3.
				schema.Columns.Add(colvarObservacao1Periodo)
				
				Dim colvarObservacao2Periodo As New TableSchema.TableColumn(schema)
				colvarObservacao2Periodo.ColumnName = "Observacao2Periodo"
				colvarObservacao2Periodo.DataType = DbType.AnsiString
				colvarObservacao2Periodo.MaxLength = 255
				colvarObservacao2Periodo.AutoIncrement = False
				colvarObservacao2Periodo.IsNullable = True
				colvarObservacao2Periodo.IsPrimaryKey = False
				colvarObservacao2Periodo.IsForeignKey = False
				colvarObservacao2Periodo.IsReadOnly = False
				
				schema.Columns.Add(colvarObservacao2Periodo)
				
				Dim colvarObservacao3Periodo As New TableSchema.TableColumn(schema)
				colvarObservacao3Periodo.ColumnName = "Observacao3Periodo"
				colvarObservacao3Periodo.DataType = DbType.AnsiString
				colvarObservacao3Periodo.MaxLength = 255
				colvarObservacao3Periodo.AutoIncrement = False
				colvarObservacao3Periodo.IsNullable = True
				colvarObservacao3Periodo.IsPrimaryKey = False
				colvarObservacao3Periodo.IsForeignKey = False
				colvarObservacao3Periodo.IsReadOnly = False
				
				' Position 17, read back by Observacao3PeriodoColumn.
				schema.Columns.Add(colvarObservacao3Periodo)
				
				Dim colvarHoraInicioDTAtende As New TableSchema.TableColumn(schema)
				colvarHoraInicioDTAtende.ColumnName = "HoraInicioDTAtende"
				' The start hour is text, not DateTime, so the value is kept in whatever format it
				' is written and this class does no time arithmetic on it.
				colvarHoraInicioDTAtende.DataType = DbType.AnsiString
				colvarHoraInicioDTAtende.MaxLength = 50
				colvarHoraInicioDTAtende.AutoIncrement = False
				colvarHoraInicioDTAtende.IsNullable = True
				colvarHoraInicioDTAtende.IsPrimaryKey = False
				colvarHoraInicioDTAtende.IsForeignKey = False
				colvarHoraInicioDTAtende.IsReadOnly = False
				
				' Position 18; the end hour at position 19 uses the same AnsiString type with the
				' same 50-character limit.
				schema.Columns.Add(colvarHoraInicioDTAtende)
				
				Dim colvarHoraTermoDTAtende As New TableSchema.TableColumn(schema)
				colvarHoraTermoDTAtende.ColumnName = "HoraTermoDTAtende"
				colvarHoraTermoDTAtende.DataType = DbType.AnsiString
				colvarHoraTermoDTAtende.MaxLength = 50
				colvarHoraTermoDTAtende.AutoIncrement = False
				colvarHoraTermoDTAtende.IsNullable = True
				colvarHoraTermoDTAtende.IsPrimaryKey = False
				colvarHoraTermoDTAtende.IsForeignKey = False
				colvarHoraTermoDTAtende.IsReadOnly = False
				
				' Position 19, read back by HoraTermoDTAtendeColumn.
				schema.Columns.Add(colvarHoraTermoDTAtende)
				
				Dim colvarDadosExtra As New TableSchema.TableColumn(schema)
				colvarDadosExtra.ColumnName = "DadosExtra"
				colvarDadosExtra.DataType = DbType.AnsiString
				' Integer.MaxValue marks DadosExtra as unbounded text, unlike the 50 and 255
				' character string columns.
				colvarDadosExtra.MaxLength = Integer.MaxValue
				colvarDadosExtra.AutoIncrement = False
				colvarDadosExtra.IsNullable = True
				colvarDadosExtra.IsPrimaryKey = False
				colvarDadosExtra.IsForeignKey = False
				colvarDadosExtra.IsReadOnly = False
				
				' Position 20, read back by DadosExtraColumn.
				schema.Columns.Add(colvarDadosExtra)
				
				Dim colvarFkProfessorSubDirectorTurma As New TableSchema.TableColumn(schema)
				colvarFkProfessorSubDirectorTurma.ColumnName = "FK_ProfessorSubDirectorTurma"
				colvarFkProfessorSubDirectorTurma.DataType = DbType.Int32
				colvarFkProfessorSubDirectorTurma.MaxLength = 0
				colvarFkProfessorSubDirectorTurma.AutoIncrement = False
				colvarFkProfessorSubDirectorTurma.IsNullable = True
				colvarFkProfessorSubDirectorTurma.IsPrimaryKey = False
				colvarFkProfessorSubDirectorTurma.IsForeignKey = False
				colvarFkProfessorSubDirectorTurma.IsReadOnly = False
				
				' Position 21, read back by Fk_ProfessorSubDirectorTurmaColumn.
				schema.Columns.Add(colvarFkProfessorSubDirectorTurma)
				
				Dim colvarPrevistas1P As New TableSchema.TableColumn(schema)
				colvarPrevistas1P.ColumnName = "Previstas1P"
				' Previstas1P to Previstas3P hold one Int32 count per term; each count has a
				' Boolean column of the same number added right after the three counts.
				colvarPrevistas1P.DataType = DbType.Int32
				colvarPrevistas1P.MaxLength = 0
				colvarPrevistas1P.AutoIncrement = False
				colvarPrevistas1P.IsNullable = True
				colvarPrevistas1P.IsPrimaryKey = False
				colvarPrevistas1P.IsForeignKey = False
				colvarPrevistas1P.IsReadOnly = False
				
				' Position 22; the three counts occupy 22 to 24 and their Boolean partners 25 to
				' 27.
				schema.Columns.Add(colvarPrevistas1P)
				
				Dim colvarPrevistas2P As New TableSchema.TableColumn(schema)
				colvarPrevistas2P.ColumnName = "Previstas2P"
				colvarPrevistas2P.DataType = DbType.Int32
				colvarPrevistas2P.MaxLength = 0
				colvarPrevistas2P.AutoIncrement = False
				colvarPrevistas2P.IsNullable = True
				colvarPrevistas2P.IsPrimaryKey = False
				colvarPrevistas2P.IsForeignKey = False
				colvarPrevistas2P.IsReadOnly = False
				
				schema.Columns.Add(colvarPrevistas2P)
				
				Dim colvarPrevistas3P As New TableSchema.TableColumn(schema)
				colvarPrevistas3P.ColumnName = "Previstas3P"
				colvarPrevistas3P.DataType = DbType.Int32
				colvarPrevistas3P.MaxLength = 0
				colvarPrevistas3P.AutoIncrement = False
				colvarPrevistas3P.IsNullable = True
				colvarPrevistas3P.IsPrimaryKey = False
				colvarPrevistas3P.IsForeignKey = False
				colvarPrevistas3P.IsReadOnly = False
				
				schema.Columns.Add(colvarPrevistas3P)
				
				Dim colvarPrevistas1PBloqueadas As New TableSchema.TableColumn(schema)
				colvarPrevistas1PBloqueadas.ColumnName = "Previstas1PBloqueadas"
				' The Bloqueadas columns are numbered like the counts, so Previstas1PBloqueadas
				' pairs with Previstas1P, 2 with 2 and 3 with 3.
				colvarPrevistas1PBloqueadas.DataType = DbType.Boolean
				colvarPrevistas1PBloqueadas.MaxLength = 0
				colvarPrevistas1PBloqueadas.AutoIncrement = False
				colvarPrevistas1PBloqueadas.IsNullable = True
				colvarPrevistas1PBloqueadas.IsPrimaryKey = False
				colvarPrevistas1PBloqueadas.IsForeignKey = False
				colvarPrevistas1PBloqueadas.IsReadOnly = False
				
				' Position 25, read back by Previstas1PBloqueadasColumn.
				schema.Columns.Add(colvarPrevistas1PBloqueadas)
				
				Dim colvarPrevistas2PBloqueadas As New TableSchema.TableColumn(schema)
				colvarPrevistas2PBloqueadas.ColumnName = "Previstas2PBloqueadas"
				colvarPrevistas2PBloqueadas.DataType = DbType.Boolean
				colvarPrevistas2PBloqueadas.MaxLength = 0
				colvarPrevistas2PBloqueadas.AutoIncrement = False
				colvarPrevistas2PBloqueadas.IsNullable = True
				colvarPrevistas2PBloqueadas.IsPrimaryKey = False
				colvarPrevistas2PBloqueadas.IsForeignKey = False
				colvarPrevistas2PBloqueadas.IsReadOnly = False
				
				schema.Columns.Add(colvarPrevistas2PBloqueadas)
				
				Dim colvarPrevistas3PBloqueadas As New TableSchema.TableColumn(schema)
				colvarPrevistas3PBloqueadas.ColumnName = "Previstas3PBloqueadas"
				colvarPrevistas3PBloqueadas.DataType = DbType.Boolean
				colvarPrevistas3PBloqueadas.MaxLength = 0
				colvarPrevistas3PBloqueadas.AutoIncrement = False
				colvarPrevistas3PBloqueadas.IsNullable = True
				colvarPrevistas3PBloqueadas.IsPrimaryKey = False
				colvarPrevistas3PBloqueadas.IsForeignKey = False
				colvarPrevistas3PBloqueadas.IsReadOnly = False
				
				' Position 27, the last of the six Previstas columns.
				schema.Columns.Add(colvarPrevistas3PBloqueadas)
				
				Dim colvarIntercalares1P As New TableSchema.TableColumn(schema)
				colvarIntercalares1P.ColumnName = "Intercalares1P"
				' The Intercalares columns repeat the Previstas layout: three Int32 counts at
				' positions 28 to 30, then three Boolean columns at 31 to 33.
				colvarIntercalares1P.DataType = DbType.Int32
				colvarIntercalares1P.MaxLength = 0
				colvarIntercalares1P.AutoIncrement = False
				colvarIntercalares1P.IsNullable = True
				colvarIntercalares1P.IsPrimaryKey = False
				colvarIntercalares1P.IsForeignKey = False
				colvarIntercalares1P.IsReadOnly = False
				
				' Position 28, read back by Intercalares1PColumn.
				schema.Columns.Add(colvarIntercalares1P)
				
				Dim colvarIntercalares2P As New TableSchema.TableColumn(schema)
				colvarIntercalares2P.ColumnName = "Intercalares2P"
				colvarIntercalares2P.DataType = DbType.Int32
				colvarIntercalares2P.MaxLength = 0
				colvarIntercalares2P.AutoIncrement = False
				colvarIntercalares2P.IsNullable = True
				colvarIntercalares2P.IsPrimaryKey = False
				colvarIntercalares2P.IsForeignKey = False
				colvarIntercalares2P.IsReadOnly = False
				
				schema.Columns.Add(colvarIntercalares2P)
				
				Dim colvarIntercalares3P As New TableSchema.TableColumn(schema)
				colvarIntercalares3P.ColumnName = "Intercalares3P"
				colvarIntercalares3P.DataType = DbType.Int32
				colvarIntercalares3P.MaxLength = 0
				colvarIntercalares3P.AutoIncrement = False
				colvarIntercalares3P.IsNullable = True
				colvarIntercalares3P.IsPrimaryKey = False
				colvarIntercalares3P.IsForeignKey = False
				colvarIntercalares3P.IsReadOnly = False
				
				schema.Columns.Add(colvarIntercalares3P)
				
				Dim colvarIntercalares1PBloqueadas As New TableSchema.TableColumn(schema)
				colvarIntercalares1PBloqueadas.ColumnName = "Intercalares1PBloqueadas"
				colvarIntercalares1PBloqueadas.DataType = DbType.Boolean
				colvarIntercalares1PBloqueadas.MaxLength = 0
				colvarIntercalares1PBloqueadas.AutoIncrement = False
				colvarIntercalares1PBloqueadas.IsNullable = True
				colvarIntercalares1PBloqueadas.IsPrimaryKey = False
				colvarIntercalares1PBloqueadas.IsForeignKey = False
				colvarIntercalares1PBloqueadas.IsReadOnly = False
				
				' Position 31, read back by Intercalares1PBloqueadasColumn.
				schema.Columns.Add(colvarIntercalares1PBloqueadas)
				
				Dim colvarIntercalares2PBloqueadas As New TableSchema.TableColumn(schema)
				colvarIntercalares2PBloqueadas.ColumnName = "Intercalares2PBloqueadas"
				colvarIntercalares2PBloqueadas.DataType = DbType.Boolean
				colvarIntercalares2PBloqueadas.MaxLength = 0
				colvarIntercalares2PBloqueadas.AutoIncrement = False
				colvarIntercalares2PBloqueadas.IsNullable = True
				colvarIntercalares2PBloqueadas.IsPrimaryKey = False
				colvarIntercalares2PBloqueadas.IsForeignKey = False
				colvarIntercalares2PBloqueadas.IsReadOnly = False
				
				schema.Columns.Add(colvarIntercalares2PBloqueadas)
				
				Dim colvarIntercalares3PBloqueadas As New TableSchema.TableColumn(schema)
				colvarIntercalares3PBloqueadas.ColumnName = "Intercalares3PBloqueadas"
				colvarIntercalares3PBloqueadas.DataType = DbType.Boolean
				colvarIntercalares3PBloqueadas.MaxLength = 0
				colvarIntercalares3PBloqueadas.AutoIncrement = False
				colvarIntercalares3PBloqueadas.IsNullable = True
				colvarIntercalares3PBloqueadas.IsPrimaryKey = False
				colvarIntercalares3PBloqueadas.IsForeignKey = False
				colvarIntercalares3PBloqueadas.IsReadOnly = False
				
				' Position 33, the last of the six Intercalares columns.
				schema.Columns.Add(colvarIntercalares3PBloqueadas)
				
				Dim colvarFkProfessorSecretario As New TableSchema.TableColumn(schema)
				colvarFkProfessorSecretario.ColumnName = "FK_ProfessorSecretario"
				colvarFkProfessorSecretario.DataType = DbType.Int32
				colvarFkProfessorSecretario.MaxLength = 0
				colvarFkProfessorSecretario.AutoIncrement = False
				colvarFkProfessorSecretario.IsNullable = True
				colvarFkProfessorSecretario.IsPrimaryKey = False
				colvarFkProfessorSecretario.IsForeignKey = False
				colvarFkProfessorSecretario.IsReadOnly = False
				
				' Position 34, the final Add; Fk_ProfessorSecretarioColumn reads this index, and a
				' column appended after it would take index 35.
				schema.Columns.Add(colvarFkProfessorSecretario)
				
				' BaseSchema is set before registration, so Schema returns this object from then
				' on. Registering it under "M_Turma" lets queries that name the table find the
				' column definitions.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_Turma",schema)
			End If
		End Sub
		
		''' <summary>
		''' Each call returns a new query over this table's schema.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' The XML attribute takes the property spelling Pk_Turma while the database column is
		''' PK_Turma; the same case difference holds for every FK_ column below.
		''' </summary>
		<XmlAttribute("Pk_Turma")> _
		Public Property Pk_Turma() As Integer
			Get
				' Read as a plain Integer with no Nullable step, because the key is the one column
				' declared non-nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_Turma)
			End Get
			Set(value As Integer)
				' Update uses this setter to aim a fresh record at an existing row; Insert never
				' assigns it and leaves the value to the identity column.
				SetColumnValue(Columns.Pk_Turma, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola() As Integer
			Get
				' A NULL column reads back as 0, because Nothing converts to the Integer default.
				' For example, a class with no school stored reads Fk_Escola = 0. Only
				' Fk_EscolaHasValue tells NULL apart from a stored 0.
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
				If Not varReturn.HasValue Then
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				' Any Integer is stored as a real value, 0 included, so after Fk_Escola = 0 the
				' flag Fk_EscolaHasValue reads True.
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property
		
		''' <summary>
		''' XmlIgnore keeps the flag out of XML, so a NULL FK_Escola serializes as Fk_Escola="0"
		''' and, when that XML is read back through the setter, becomes a stored 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
				' Computed from the column on every read rather than kept in a field, so it cannot
				' drift from what Fk_Escola returns.
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				' False writes NULL. True writes 0 only when the column is NULL and keeps any
				' existing value, so setting True on a row holding 7 leaves 7.
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
				If Not value
					SetColumnValue(Columns.Fk_Escola, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Fk_Escola, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_Ano")> _
		Public Property Fk_Ano() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
				If Not varReturn.HasValue Then
					' Nothing converts to 0 here as well, so a row whose FK_Ano is NULL reads
					' Fk_Ano = 0 and Fk_AnoHasValue = False.
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				' Writing any value makes Fk_AnoHasValue True from then on, until the flag itself
				' is set to False.
				SetColumnValue(Columns.Fk_Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_AnoHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
				If Not value
					' False stores NULL whatever was there before, so a stored 5 becomes NULL and
					' Fk_Ano then reads 0.
					SetColumnValue(Columns.Fk_Ano, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Fk_Ano, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
				If Not varReturn.HasValue Then
					' A missing school year reads as 0, so code comparing AnoLectivo with a year
					' has to check AnoLectivoHasValue to avoid treating NULL as year 0.
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.AnoLectivo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoLectivoHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
				If Not value
					SetColumnValue(Columns.AnoLectivo, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					' Turning the flag on for a NULL AnoLectivo stores 0, so the record then reads
					' AnoLectivo = 0 with AnoLectivoHasValue = True.
					SetColumnValue(Columns.AnoLectivo, CType(0,Integer))
				End If
			End Set
		End Property
		
		''' <summary>
		''' String columns have no substitute value: NULL comes back as Nothing.
		''' </summary>
		<XmlAttribute("Designacao")> _
		Public Property Designacao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Designacao)
			End Get
			Set(value As String)
				' Assigning Nothing leaves the column NULL and an empty string is kept as an empty
				' string, so the two stay distinct.
				SetColumnValue(Columns.Designacao, value)
			End Set
		End Property
		
		<XmlAttribute("NumeroOfertaCurso")> _
		Public Property NumeroOfertaCurso() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroOfertaCurso)
				If Not varReturn.HasValue Then
					' NULL becomes 0 through Return Nothing, the same as in the other Integer
					' properties.
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.NumeroOfertaCurso, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumeroOfertaCursoHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroOfertaCurso)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroOfertaCurso)
				' False writes NULL whatever the column held; the currentValue read above matters
				' only for the True branch.
				If Not value
					SetColumnValue(Columns.NumeroOfertaCurso, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.NumeroOfertaCurso, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_ProfessorDirectorTurma")> _
		Public Property Fk_ProfessorDirectorTurma() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorDirectorTurma)
				If Not varReturn.HasValue Then
					' A NULL FK_ProfessorDirectorTurma reads 0 here, so a 0 is ambiguous unless
					' Fk_ProfessorDirectorTurmaHasValue is checked.
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_ProfessorDirectorTurma, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ProfessorDirectorTurmaHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorDirectorTurma)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorDirectorTurma)
				If Not value
					SetColumnValue(Columns.Fk_ProfessorDirectorTurma, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					' On reaching the ElseIf, value is already known True, so the test reduces to
					' whether the column is NULL; a key already stored is kept as it is.
					SetColumnValue(Columns.Fk_ProfessorDirectorTurma, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("DTDiaSemanaAtende")> _
		Public Property DTDiaSemanaAtende() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DTDiaSemanaAtende)
				If Not varReturn.HasValue Then
					' NULL reads as 0 here; DTDiaSemanaAtendeHasValue tells a stored 0 apart from
					' no value.
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				' Any Integer is written as given; this setter applies no range check.
				SetColumnValue(Columns.DTDiaSemanaAtende, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DTDiaSemanaAtendeHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DTDiaSemanaAtende)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DTDiaSemanaAtende)
				If Not value
					SetColumnValue(Columns.DTDiaSemanaAtende, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.DTDiaSemanaAtende, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_TempoLectivoTurmaDTTempoAtende")> _
		Public Property Fk_TempoLectivoTurmaDTTempoAtende() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TempoLectivoTurmaDTTempoAtende)
				If Not varReturn.HasValue Then
					' Same NULL-to-0 reading as the other Integer properties.
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_TempoLectivoTurmaDTTempoAtende, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_TempoLectivoTurmaDTTempoAtendeHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TempoLectivoTurmaDTTempoAtende)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TempoLectivoTurmaDTTempoAtende)
				If Not value
					SetColumnValue(Columns.Fk_TempoLectivoTurmaDTTempoAtende, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					' True on a NULL column writes 0; on a column holding 9 it writes nothing and
					' 9 remains.
					SetColumnValue(Columns.Fk_TempoLectivoTurmaDTTempoAtende, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("MigrouTurmaParaNovoAno")> _
		Public Property MigrouTurmaParaNovoAno() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MigrouTurmaParaNovoAno)
				If Not varReturn.HasValue Then
					' NULL reads as False, so an unset flag and an explicit False look the same.
					' MigrouTurmaParaNovoAnoHasValue separates them.
					Return False
				End If
				Return varReturn.Value
			End Get
			Set(value As Boolean)
				' Assigning False stores a real False, after which MigrouTurmaParaNovoAnoHasValue
				' reads True even though the getter shows the same False it showed for NULL.
				SetColumnValue(Columns.MigrouTurmaParaNovoAno, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property MigrouTurmaParaNovoAnoHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MigrouTurmaParaNovoAno)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MigrouTurmaParaNovoAno)
				If Not value
					SetColumnValue(Columns.MigrouTurmaParaNovoAno, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					' For a Boolean the filler is False, so turning the flag on never changes what
					' MigrouTurmaParaNovoAno returns; it only replaces NULL with a stored False.
					SetColumnValue(Columns.MigrouTurmaParaNovoAno, CType(False,Boolean))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
			Get
				Dim varReturn As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
				If Not varReturn.HasValue Then
					' A NULL date reads as 1 January 1900 instead of failing, so a row never
					' stamped shows that date.
					Return New date(1900, 1, 1)
				End If
				' Every stored date is returned unchanged, dates before 1900 included; only NULL
				' is replaced.
				Return varReturn.Value
			End Get
			Set(value As Date)
				' The Date is written as given; nothing here stamps the current time, so callers
				' supply it.
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
				If Not value
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					' Setting True on a NULL column stores 1 January 1900, the same value the
					' getter reports for NULL, so the two only differ through this flag.
					SetColumnValue(Columns.CreatedOn, CType(New date(1900, 1, 1),Date))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' NULL reads as Nothing and an empty string as an empty string, so no HasValue
				' flag is needed to tell them apart.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As Date
			Get
				Dim varReturn As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
				If Not varReturn.HasValue Then
					' Same substitute as CreatedOn, so on a row where both dates are NULL,
					' ModifiedOn and CreatedOn compare equal.
					Return New date(1900, 1, 1)
				End If
				Return varReturn.Value
			End Get
			Set(value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
				If Not value
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					' Matches the getter's substitute, as in CreatedOnHasValue; only
					' ModifiedOnHasValue shows whether a real date was stored.
					SetColumnValue(Columns.ModifiedOn, CType(New date(1900, 1, 1),Date))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				' Written as given, like CreatedBy; the name that Insert and Update pass to Save
				' is a separate argument and is not copied into this column by this class.
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Gestor")> _
		Public Property Fk_Gestor() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Gestor)
				If Not varReturn.HasValue Then
					' NULL reads as 0 here too.
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_Gestor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_GestorHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Gestor)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Gestor)
				If Not value
					' On a row holding FK_Gestor 4, setting False stores NULL and Fk_Gestor then
					' reads 0.
					SetColumnValue(Columns.Fk_Gestor, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Fk_Gestor, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("Observacao1Periodo")> _
		Public Property Observacao1Periodo() As String
			Get
				' Each term note is its own column, so writing one of the three leaves the other
				' two unchanged.
				Return GetColumnValue(Of String)(Columns.Observacao1Periodo)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Observacao1Periodo, value)
			End Set
		End Property
		
		<XmlAttribute("Observacao2Periodo")> _
		Public Property Observacao2Periodo() As String
			Get
				Return GetColumnValue(Of String)(Columns.Observacao2Periodo)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Observacao2Periodo, value)
			End Set
		End Property
		
		<XmlAttribute("Observacao3Periodo")> _
		Public Property Observacao3Periodo() As String
			Get
				Return GetColumnValue(Of String)(Columns.Observacao3Periodo)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Observacao3Periodo, value)
			End Set
		End Property
		
		<XmlAttribute("HoraInicioDTAtende")> _
		Public Property HoraInicioDTAtende() As String
			Get
				' Returned as stored text with no conversion to a time, so any ordering of start
				' and end hours follows the text format the callers chose.
				Return GetColumnValue(Of String)(Columns.HoraInicioDTAtende)
			End Get
			Set(value As String)
				SetColumnValue(Columns.HoraInicioDTAtende, value)
			End Set
		End Property
		
		<XmlAttribute("HoraTermoDTAtende")> _
		Public Property HoraTermoDTAtende() As String
			Get
				' Read and written as text, the partner of HoraInicioDTAtende.
				Return GetColumnValue(Of String)(Columns.HoraTermoDTAtende)
			End Get
			Set(value As String)
				SetColumnValue(Columns.HoraTermoDTAtende, value)
			End Set
		End Property
		
		<XmlAttribute("DadosExtra")> _
		Public Property DadosExtra() As String
			Get
				' The whole stored string is returned; the schema gives this column no length
				' limit.
				Return GetColumnValue(Of String)(Columns.DadosExtra)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DadosExtra, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_ProfessorSubDirectorTurma")> _
		Public Property Fk_ProfessorSubDirectorTurma() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSubDirectorTurma)
				If Not varReturn.HasValue Then
					' NULL reads as 0, as for the other professor columns.
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_ProfessorSubDirectorTurma, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ProfessorSubDirectorTurmaHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSubDirectorTurma)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSubDirectorTurma)
				If Not value
					' False writes NULL even over a stored key.
					SetColumnValue(Columns.Fk_ProfessorSubDirectorTurma, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Fk_ProfessorSubDirectorTurma, CType(0,Integer))
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0, so an unset planned count and a planned count of zero look alike. Use
		''' Previstas1PHasValue to tell them apart.
		''' </summary>
		<XmlAttribute("Previstas1P")> _
		Public Property Previstas1P() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Previstas1P)
				If Not varReturn.HasValue Then
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				' Writing 0 stores 0 and makes Previstas1PHasValue True, so returning a count to
				' NULL takes Previstas1PHasValue = False, not Previstas1P = 0.
				SetColumnValue(Columns.Previstas1P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Previstas1PHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Previstas1P)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Previstas1P)
				If Not value
					SetColumnValue(Columns.Previstas1P, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Previstas1P, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("Previstas2P")> _
		Public Property Previstas2P() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Previstas2P)
				If Not varReturn.HasValue Then
					' NULL reads as 0; Previstas2PHasValue separates it from a planned 0.
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Previstas2P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Previstas2PHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Previstas2P)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Previstas2P)
				If Not value
					SetColumnValue(Columns.Previstas2P, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					' True on a NULL Previstas2P stores 0; a stored count such as 30 is left as it
					' is.
					SetColumnValue(Columns.Previstas2P, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("Previstas3P")> _
		Public Property Previstas3P() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Previstas3P)
				If Not varReturn.HasValue Then
					' Same NULL-to-0 reading for the third term.
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Previstas3P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Previstas3PHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Previstas3P)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Previstas3P)
				If Not value
					' False writes NULL regardless of the count stored before.
					SetColumnValue(Columns.Previstas3P, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Previstas3P, CType(0,Integer))
				End If
			End Set
		End Property
		
		''' <summary>
		''' A NULL lock reads as False, the same as an unlocked term. The same holds for the other
		''' five Bloqueadas columns.
		''' </summary>
		<XmlAttribute("Previstas1PBloqueadas")> _
		Public Property Previstas1PBloqueadas() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Previstas1PBloqueadas)
				If Not varReturn.HasValue Then
					Return False
				End If
				Return varReturn.Value
			End Get
			Set(value As Boolean)
				' Assigning False stores a real False, so Previstas1PBloqueadasHasValue turns True
				' though the getter result is unchanged.
				SetColumnValue(Columns.Previstas1PBloqueadas, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Previstas1PBloqueadasHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Previstas1PBloqueadas)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Previstas1PBloqueadas)
				If Not value
					SetColumnValue(Columns.Previstas1PBloqueadas, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					' Turning the flag on for a NULL column stores False, so the term reads as
					' unlocked both before and after.
					SetColumnValue(Columns.Previstas1PBloqueadas, CType(False,Boolean))
				End If
			End Set
		End Property
		
		<XmlAttribute("Previstas2PBloqueadas")> _
		Public Property Previstas2PBloqueadas() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Previstas2PBloqueadas)
				If Not varReturn.HasValue Then
					' NULL reads as False, as for the first-term column.
					Return False
				End If
				Return varReturn.Value
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.Previstas2PBloqueadas, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Previstas2PBloqueadasHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Previstas2PBloqueadas)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Previstas2PBloqueadas)
				If Not value
					SetColumnValue(Columns.Previstas2PBloqueadas, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Previstas2PBloqueadas, CType(False,Boolean))
				End If
			End Set
		End Property
		
		<XmlAttribute("Previstas3PBloqueadas")> _
		Public Property Previstas3PBloqueadas() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Previstas3PBloqueadas)
				If Not varReturn.HasValue Then
					' NULL reads as False, as for the other two terms.
					Return False
				End If
				Return varReturn.Value
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.Previstas3PBloqueadas, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Previstas3PBloqueadasHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Previstas3PBloqueadas)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Previstas3PBloqueadas)
				If Not value
					SetColumnValue(Columns.Previstas3PBloqueadas, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Previstas3PBloqueadas, CType(False,Boolean))
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0, the same as a stored zero. Intercalares1PHasValue separates the two
		''' cases.
		''' </summary>
		<XmlAttribute("Intercalares1P")> _
		Public Property Intercalares1P() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Intercalares1P)
				If Not varReturn.HasValue Then
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				' As with Previstas1P, writing 0 leaves Intercalares1PHasValue True; NULL comes
				' back only through the flag.
				SetColumnValue(Columns.Intercalares1P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Intercalares1PHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Intercalares1P)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Intercalares1P)
				If Not value
					SetColumnValue(Columns.Intercalares1P, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Intercalares1P, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("Intercalares2P")> _
		Public Property Intercalares2P() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Intercalares2P)
				If Not varReturn.HasValue Then
					' NULL reads as 0; Intercalares2PHasValue tells it from a stored 0.
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Intercalares2P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Intercalares2PHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Intercalares2P)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Intercalares2P)
				If Not value
					SetColumnValue(Columns.Intercalares2P, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					' Fills only a NULL with 0; a stored count is kept.
					SetColumnValue(Columns.Intercalares2P, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("Intercalares3P")> _
		Public Property Intercalares3P() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Intercalares3P)
				If Not varReturn.HasValue Then
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Intercalares3P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Intercalares3PHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Intercalares3P)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Intercalares3P)
				If Not value
					SetColumnValue(Columns.Intercalares3P, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Intercalares3P, CType(0,Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("Intercalares1PBloqueadas")> _
		Public Property Intercalares1PBloqueadas() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Intercalares1PBloqueadas)
				If Not varReturn.HasValue Then
					' NULL reads as False, so a column never written looks the same as an explicit
					' False.
					Return False
				End If
				Return varReturn.Value
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.Intercalares1PBloqueadas, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Intercalares1PBloqueadasHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Intercalares1PBloqueadas)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Intercalares1PBloqueadas)
				If Not value
					SetColumnValue(Columns.Intercalares1PBloqueadas, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					' True stores False only when the column is NULL; a stored True stays True.
					SetColumnValue(Columns.Intercalares1PBloqueadas, CType(False,Boolean))
				End If
			End Set
		End Property
		
		<XmlAttribute("Intercalares2PBloqueadas")> _
		Public Property Intercalares2PBloqueadas() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Intercalares2PBloqueadas)
				If Not varReturn.HasValue Then
					Return False
				End If
				Return varReturn.Value
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.Intercalares2PBloqueadas, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Intercalares2PBloqueadasHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Intercalares2PBloqueadas)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Intercalares2PBloqueadas)
				If Not value
					SetColumnValue(Columns.Intercalares2PBloqueadas, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Intercalares2PBloqueadas, CType(False,Boolean))
				End If
			End Set
		End Property
		
		<XmlAttribute("Intercalares3PBloqueadas")> _
		Public Property Intercalares3PBloqueadas() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Intercalares3PBloqueadas)
				If Not varReturn.HasValue Then
					' NULL reads as False for the third term as well.
					Return False
				End If
				Return varReturn.Value
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.Intercalares3PBloqueadas, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Intercalares3PBloqueadasHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Intercalares3PBloqueadas)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Intercalares3PBloqueadas)
				If Not value
					SetColumnValue(Columns.Intercalares3PBloqueadas, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Intercalares3PBloqueadas, CType(False,Boolean))
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_ProfessorSecretario")> _
		Public Property Fk_ProfessorSecretario() As Integer
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSecretario)
				If Not varReturn.HasValue Then
					' NULL reads as 0, as for the other FK_ columns.
					Return Nothing
				End If
				Return varReturn.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_ProfessorSecretario, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ProfessorSecretarioHasValue() As Boolean
			Get
				Dim varReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSecretario)
				Return varReturn.HasValue
			End Get
			Set(value As Boolean)
				Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSecretario)
				If Not value
					' False writes NULL; True only fills a NULL with 0.
					SetColumnValue(Columns.Fk_ProfessorSecretario, Nothing)
				ElseIf value AndAlso Not currentValue.HasValue Then
					SetColumnValue(Columns.Fk_ProfessorSecretario, CType(0,Integer))
				End If
			End Set
		End Property
		
		#End Region
		
		
		'no foreign key tables defined (0)
		
		
		
		
		
		
		
		
		
		#Region "ObjectDataSource support"
		
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_Escola As Integer,varFk_Ano As Integer,varAnoLectivo As Integer,varDesignacao As String,varNumeroOfertaCurso As Integer,varFk_ProfessorDirectorTurma As Integer,varDTDiaSemanaAtende As Integer,varFk_TempoLectivoTurmaDTTempoAtende As Integer,varMigrouTurmaParaNovoAno As Boolean,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String,varFk_Gestor As Integer,varObservacao1Periodo As String,varObservacao2Periodo As String,varObservacao3Periodo As String,varHoraInicioDTAtende As String,varHoraTermoDTAtende As String,varDadosExtra As String,varFk_ProfessorSubDirectorTurma As Integer,varPrevistas1P As Integer,varPrevistas2P As Integer,varPrevistas3P As Integer,varPrevistas1PBloqueadas As Boolean,varPrevistas2PBloqueadas As Boolean,varPrevistas3PBloqueadas As Boolean,varIntercalares1P As Integer,varIntercalares2P As Integer,varIntercalares3P As Integer,varIntercalares1PBloqueadas As Boolean,varIntercalares2PBloqueadas As Boolean,varIntercalares3PBloqueadas As Boolean,varFk_ProfessorSecretario As Integer)
			' Every parameter is non-nullable, so each nullable column receives a value: passing 0
			' for Fk_Escola stores 0, not NULL. Pk_Turma is never set here and is left to the
			' identity column.
			Dim item As New Turma()
			
			' Each setter touches only its own column, so the order of these assignments has no
			' effect on the saved row.
			item.Fk_Escola = varFk_Escola
			
			item.Fk_Ano = varFk_Ano
			
			item.AnoLectivo = varAnoLectivo
			
			' A Nothing Designacao stays Nothing, so the string columns are the only ones Insert
			' can leave NULL.
			item.Designacao = varDesignacao
			
			item.NumeroOfertaCurso = varNumeroOfertaCurso
			
			item.Fk_ProfessorDirectorTurma = varFk_ProfessorDirectorTurma
			
			item.DTDiaSemanaAtende = varDTDiaSemanaAtende
			
			item.Fk_TempoLectivoTurmaDTTempoAtende = varFk_TempoLectivoTurmaDTTempoAtende
			
			' False is stored as False, not NULL, so MigrouTurmaParaNovoAnoHasValue on the saved
			' record reads True.
			item.MigrouTurmaParaNovoAno = varMigrouTurmaParaNovoAno
			
			' The audit values are taken from the arguments as given. Nothing in this method
			' stamps the current time or user into them.
			item.CreatedOn = varCreatedOn
			
			' Strings are stored as passed, Nothing included.
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.Fk_Gestor = varFk_Gestor
			
			item.Observacao1Periodo = varObservacao1Periodo
			
			item.Observacao2Periodo = varObservacao2Periodo
			
			item.Observacao3Periodo = varObservacao3Periodo
			
			item.HoraInicioDTAtende = varHoraInicioDTAtende
			
			item.HoraTermoDTAtende = varHoraTermoDTAtende
			
			item.DadosExtra = varDadosExtra
			
			item.Fk_ProfessorSubDirectorTurma = varFk_ProfessorSubDirectorTurma
			
			' Passing 0 stores a planned count of 0 rather than leaving the count unset.
			item.Previstas1P = varPrevistas1P
			
			item.Previstas2P = varPrevistas2P
			
			item.Previstas3P = varPrevistas3P
			
			' The Bloqueadas values are stored as passed; False here becomes a stored False, not
			' NULL.
			item.Previstas1PBloqueadas = varPrevistas1PBloqueadas
			
			item.Previstas2PBloqueadas = varPrevistas2PBloqueadas
			
			item.Previstas3PBloqueadas = varPrevistas3PBloqueadas
			
			item.Intercalares1P = varIntercalares1P
			
			item.Intercalares2P = varIntercalares2P
			
			item.Intercalares3P = varIntercalares3P
			
			item.Intercalares1PBloqueadas = varIntercalares1PBloqueadas
			
			item.Intercalares2PBloqueadas = varIntercalares2PBloqueadas
			
			item.Intercalares3PBloqueadas = varIntercalares3PBloqueadas
			
			' The last column set; Pk_Turma is the one column Insert leaves alone.
			item.Fk_ProfessorSecretario = varFk_ProfessorSecretario
			
		
			' Outside a web request there is no HttpContext, so the name of the current thread
			' principal is passed to Save instead of the request user.
			If System.Web.HttpContext.Current IsNot Nothing Then
				' The name passed to Save is the identity name of the web request user.
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_Turma As Integer,varFk_Escola As Integer,varFk_Ano As Integer,varAnoLectivo As Integer,varDesignacao As String,varNumeroOfertaCurso As Integer,varFk_ProfessorDirectorTurma As Integer,varDTDiaSemanaAtende As Integer,varFk_TempoLectivoTurmaDTTempoAtende As Integer,varMigrouTurmaParaNovoAno As Boolean,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String,varFk_Gestor As Integer,varObservacao1Periodo As String,varObservacao2Periodo As String,varObservacao3Periodo As String,varHoraInicioDTAtende As String,varHoraTermoDTAtende As String,varDadosExtra As String,varFk_ProfessorSubDirectorTurma As Integer,varPrevistas1P As Integer,varPrevistas2P As Integer,varPrevistas3P As Integer,varPrevistas1PBloqueadas As Boolean,varPrevistas2PBloqueadas As Boolean,varPrevistas3PBloqueadas As Boolean,varIntercalares1P As Integer,varIntercalares2P As Integer,varIntercalares3P As Integer,varIntercalares1PBloqueadas As Boolean,varIntercalares2PBloqueadas As Boolean,varIntercalares3PBloqueadas As Boolean,varFk_ProfessorSecretario As Integer)
			' Update builds a fresh record and never reads the stored row, so every column value
			' comes from the arguments. CreatedOn and CreatedBy are overwritten as well. No
			' nullable column can be set back to NULL here, because its parameter is a plain
			' Integer, Boolean or Date.
			Dim item As New Turma()
			
			' The key selects the row that Save writes once IsNew is turned off below; every other
			' column of that row is then replaced from the arguments.
			item.Pk_Turma = varPk_Turma
			
			' From here the assignments mirror Insert one for one, so a column added to one method
			' has to be added to the other too.
			item.Fk_Escola = varFk_Escola
			
			item.Fk_Ano = varFk_Ano
			
			item.AnoLectivo = varAnoLectivo
			
			item.Designacao = varDesignacao
			
			item.NumeroOfertaCurso = varNumeroOfertaCurso
			
			item.Fk_ProfessorDirectorTurma = varFk_ProfessorDirectorTurma
			
			item.DTDiaSemanaAtende = varDTDiaSemanaAtende
			
			item.Fk_TempoLectivoTurmaDTTempoAtende = varFk_TempoLectivoTurmaDTTempoAtende
			
			item.MigrouTurmaParaNovoAno = varMigrouTurmaParaNovoAno
			
			' CreatedOn is replaced by the argument, so callers must pass the stored creation date
			' to keep it.
			item.CreatedOn = varCreatedOn
			
			' Overwritten from the argument like CreatedOn; passing Nothing leaves the creator
			' column NULL.
			item.CreatedBy = varCreatedBy
			
			' ModifiedOn is taken from the argument as well, so the caller supplies the
			' modification time.
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.Fk_Gestor = varFk_Gestor
			
			item.Observacao1Periodo = varObservacao1Periodo
			
			item.Observacao2Periodo = varObservacao2Periodo
			
			item.Observacao3Periodo = varObservacao3Periodo
			
			item.HoraInicioDTAtende = varHoraInicioDTAtende
			
			item.HoraTermoDTAtende = varHoraTermoDTAtende
			
			' DadosExtra is replaced in full with the argument, so a caller changing only other
			' columns must pass the stored text back to keep it.
			item.DadosExtra = varDadosExtra
			
			item.Fk_ProfessorSubDirectorTurma = varFk_ProfessorSubDirectorTurma
			
			item.Previstas1P = varPrevistas1P
			
			item.Previstas2P = varPrevistas2P
			
			item.Previstas3P = varPrevistas3P
			
			item.Previstas1PBloqueadas = varPrevistas1PBloqueadas
			
			item.Previstas2PBloqueadas = varPrevistas2PBloqueadas
			
			item.Previstas3PBloqueadas = varPrevistas3PBloqueadas
			
			item.Intercalares1P = varIntercalares1P
			
			item.Intercalares2P = varIntercalares2P
			
			item.Intercalares3P = varIntercalares3P
			
			item.Intercalares1PBloqueadas = varIntercalares1PBloqueadas
			
			item.Intercalares2PBloqueadas = varIntercalares2PBloqueadas
			
			item.Intercalares3PBloqueadas = varIntercalares3PBloqueadas
			
			' The last assignment; no column has been read from the database at any point in this
			' method.
			item.Fk_ProfessorSecretario = varFk_ProfessorSecretario
			
			' Without this, Save would insert a new row instead of updating the one identified by
			' Pk_Turma. It has to be set before Save is called.
			item.IsNew = False
		
			' Identity is chosen as in Insert: the request user inside a web request, the thread
			' principal otherwise.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		
		
		#Region "Columns Struct"
		''' <summary>
		''' The column accessors index Schema.Columns by position, from 0 to 34. Each index must
		''' match the order of Columns.Add in GetTableSchema, so adding a column anywhere but the
		''' end shifts every later index.
		''' </summary>
		Public Shared ReadOnly Property Pk_TurmaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
			Get
				' Position 1, the second Add in GetTableSchema, FK_Escola.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
			Get
				' Position 3 is AnoLectivo.
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumeroOfertaCursoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ProfessorDirectorTurmaColumn() As TableSchema.TableColumn
			Get
				' Position 6 is FK_ProfessorDirectorTurma; the other two professor columns are at
				' 21 and 34.
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property DTDiaSemanaAtendeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_TempoLectivoTurmaDTTempoAtendeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property MigrouTurmaParaNovoAnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' CreatedOn is the eleventh Add, hence index 10.
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				' Index 13 closes the audit group that starts at 10.
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_GestorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property Observacao1PeriodoColumn() As TableSchema.TableColumn
			Get
				' Indexes 15 to 17 are the term notes, first to third.
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property Observacao2PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property Observacao3PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property HoraInicioDTAtendeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property HoraTermoDTAtendeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property DadosExtraColumn() As TableSchema.TableColumn
			Get
				' DadosExtra, the only column declared with MaxLength Integer.MaxValue.
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ProfessorSubDirectorTurmaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property
		
		Public Shared ReadOnly Property Previstas1PColumn() As TableSchema.TableColumn
			Get
				' Indexes 22 to 24 are the planned counts; their Boolean partners follow at 25 to
				' 27.
				Return Schema.Columns(22)
			End Get
		End Property
		
		Public Shared ReadOnly Property Previstas2PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(23)
			End Get
		End Property
		
		Public Shared ReadOnly Property Previstas3PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(24)
			End Get
		End Property
		
		Public Shared ReadOnly Property Previstas1PBloqueadasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(25)
			End Get
		End Property
		
		Public Shared ReadOnly Property Previstas2PBloqueadasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(26)
			End Get
		End Property
		
		Public Shared ReadOnly Property Previstas3PBloqueadasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(27)
			End Get
		End Property
		
		Public Shared ReadOnly Property Intercalares1PColumn() As TableSchema.TableColumn
			Get
				' Indexes 28 to 30 are the Intercalares counts, with their Boolean partners at 31
				' to 33.
				Return Schema.Columns(28)
			End Get
		End Property
		
		Public Shared ReadOnly Property Intercalares2PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(29)
			End Get
		End Property
		
		Public Shared ReadOnly Property Intercalares3PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(30)
			End Get
		End Property
		
		Public Shared ReadOnly Property Intercalares1PBloqueadasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(31)
			End Get
		End Property
		
		Public Shared ReadOnly Property Intercalares2PBloqueadasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(32)
			End Get
		End Property
		
		Public Shared ReadOnly Property Intercalares3PBloqueadasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(33)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ProfessorSecretarioColumn() As TableSchema.TableColumn
			Get
				' The last index, 34, matches the last Add; a column appended to GetTableSchema
				' would take 35.
				Return Schema.Columns(34)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Formats the column names to be used in CRUD or other 'stringy' situations
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance field or event, and x
			''' meets that rule; every column name below is Shared.
			''' </summary>
			Dim x as integer
		
			''' <summary>
			''' Each value must match the ColumnName given in GetTableSchema exactly, because every
			''' property reads and writes its column through these names. Note the upper-case PK_
			''' and FK_ prefixes.
			''' </summary>
			Public Shared Pk_Turma As String = "PK_Turma"
			''' <summary>
			''' The field keeps the property spelling Fk_Escola while its value is the database
			''' spelling FK_Escola; only the value reaches GetColumnValue and SetColumnValue.
			''' </summary>
			Public Shared Fk_Escola As String = "FK_Escola"
			Public Shared Fk_Ano As String = "FK_Ano"
			''' <summary>
			''' Names without a key prefix are spelled the same in property, field and column.
			''' </summary>
			Public Shared AnoLectivo As String = "AnoLectivo"
			Public Shared Designacao As String = "Designacao"
			Public Shared NumeroOfertaCurso As String = "NumeroOfertaCurso"
			''' <summary>
			''' Holds FK_ProfessorDirectorTurma with the upper-case prefix used in the schema.
			''' </summary>
			Public Shared Fk_ProfessorDirectorTurma As String = "FK_ProfessorDirectorTurma"
			Public Shared DTDiaSemanaAtende As String = "DTDiaSemanaAtende"
			Public Shared Fk_TempoLectivoTurmaDTTempoAtende As String = "FK_TempoLectivoTurmaDTTempoAtende"
			Public Shared MigrouTurmaParaNovoAno As String = "MigrouTurmaParaNovoAno"
			''' <summary>
			''' The four audit names, CreatedOn to ModifiedBy, carry no prefix and need no case
			''' change.
			''' </summary>
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			''' <summary>
			''' Holds FK_Gestor, upper-case prefix as in the schema.
			''' </summary>
			Public Shared Fk_Gestor As String = "FK_Gestor"
			Public Shared Observacao1Periodo As String = "Observacao1Periodo"
			Public Shared Observacao2Periodo As String = "Observacao2Periodo"
			Public Shared Observacao3Periodo As String = "Observacao3Periodo"
			Public Shared HoraInicioDTAtende As String = "HoraInicioDTAtende"
			Public Shared HoraTermoDTAtende As String = "HoraTermoDTAtende"
			Public Shared DadosExtra As String = "DadosExtra"
			Public Shared Fk_ProfessorSubDirectorTurma As String = "FK_ProfessorSubDirectorTurma"
			''' <summary>
			''' The Previstas names match the schema spelling exactly, unlike the FK_ fields.
			''' </summary>
			Public Shared Previstas1P As String = "Previstas1P"
			Public Shared Previstas2P As String = "Previstas2P"
			Public Shared Previstas3P As String = "Previstas3P"
			Public Shared Previstas1PBloqueadas As String = "Previstas1PBloqueadas"
			Public Shared Previstas2PBloqueadas As String = "Previstas2PBloqueadas"
			Public Shared Previstas3PBloqueadas As String = "Previstas3PBloqueadas"
			Public Shared Intercalares1P As String = "Intercalares1P"
			Public Shared Intercalares2P As String = "Intercalares2P"
			Public Shared Intercalares3P As String = "Intercalares3P"
			Public Shared Intercalares1PBloqueadas As String = "Intercalares1PBloqueadas"
			Public Shared Intercalares2PBloqueadas As String = "Intercalares2PBloqueadas"
			Public Shared Intercalares3PBloqueadas As String = "Intercalares3PBloqueadas"
			''' <summary>
			''' The last name, matching the last column added in GetTableSchema.
			''' </summary>
			Public Shared Fk_ProfessorSecretario As String = "FK_ProfessorSecretario"
		End Structure
		#End Region
		
	End Class
End Namespace
