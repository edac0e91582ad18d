' Maps rows of the M_AdicaoCurriculoAluno table, reached through the SubSonicProviderEnsinoBasico
' provider, onto a SubSonic ActiveRecord class. Every constructor first builds the shared table
' schema, once per process, and registers it with that provider. It then either applies defaults
' and marks the object new, or loads a stored row. Typed properties read and write the base
' record's column store by the names kept in the Columns structure. Nullable columns read back as
' 0, False or 1900-01-01 when empty, and each has a HasValue property that exposes or writes NULL.
' Shared Insert and Update copy their arguments into a fresh instance and save it under the
' current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Marked Serializable so instances can go through binary serialization. XML serialization instead
''' follows the XmlAttribute and XmlIgnore markings on the properties: each column becomes an
''' attribute and the HasValue flags are left out. As a result, a NULL integer column is written as
''' 0 and reads back as a stored 0. For example, a NULL Ordem serializes as Ordem="0" and, after a
''' round trip, OrdemHasValue is True.
''' </summary>
<Serializable()> _
Public Class AdicaoCurriculoAluno 
	Inherits ActiveRecord(Of AdicaoCurriculoAluno)	

#Region ".ctors and Default Settings"
	
	''' <summary>
	''' Builds an empty record meant for insertion, and is the constructor Insert and Update both
	''' use. The order is schema first, then default values, then the new-record mark. If that mark
	''' were dropped, Save would not treat the object as a row that has never been stored.
	''' </summary>
	Public Sub New()
		' Schema construction has to come before defaults and before any column access, because
		' those resolve against the shared table description. After the first instance in the
		' process, this call only passes through the initialization guard in GetTableSchema.
		SetSQLProps()
		InitSetDefaults()
		' Marking new after the defaults keeps the record flagged as unsaved, so Save inserts it
		' and the database fills the auto-increment key.
		MarkNew()
	End Sub
	
    ''' <summary>
    ''' Unlike the parameterless form, this constructor never calls InitSetDefaults. With True it
    ''' applies the base class's forced defaults; with False the column store is left exactly as the
    ''' base class initialises it. Both paths build the schema first.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
		SetSQLProps()
        If useDatabaseDefaults Then
            ' ForceDefaults takes the place of SetDefaults here. The values it applies are decided
            ' by the base record, not by anything declared in this class.
            ForceDefaults()
        End If
            ' Both branches end marked new, so either variant produces a record to insert rather
            ' than one bound to an existing row.
            MarkNew()
    End Sub
	
	''' <summary>
	''' Single indirection over the base SetDefaults, shared by the parameterless, key and
	''' column/value constructors. This way all three start from the same default values before they
	''' mark or load.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
	
    ''' <summary>
    ''' Loads the stored row whose primary key equals keyID. Defaults are applied first and the load
    ''' happens after them, so the result reflects the row read from the database. No MarkNew is
    ''' called on this path.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
    End Sub
	
    ''' <summary>
    ''' Loads a row whose named column equals columnValue. columnName is matched against the
    ''' schema's column names, so pass one of the Columns structure strings, which carry the
    ''' database spelling. For example, Columns.Fk_Matricula yields "FK_Matricula".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub
	
#End Region

	
#Region "Schema and Query Accessor"
	
	''' <summary>
	''' Shared entry point that makes sure the table description exists. Every constructor and the
	''' Schema property call it before touching columns. It is Protected so derived code can trigger
	''' the same initialization.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
	
	''' <summary>
	''' Exposes the table description that CreateQuery and all the positional Column accessors read.
	''' Reading it builds the schema on demand, so those shared members work even before any
	''' instance has been created.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
		    ' BaseSchema stays Nothing until GetTableSchema assigns it near its end, so the first
		    ' reader of this property triggers construction.
		    If BaseSchema Is Nothing Then
		        SetSQLProps()
		    End If
			Return BaseSchema
		End Get
	End Property
	
	''' <summary>
	''' Builds the column list once and registers it. The order of the Columns.Add calls fixes each
	''' column's position, and the Column accessors near the end of the class read by those
	''' positions: 0 for the key through 59 for Nota3PFantasia. Adding, removing or reordering a
	''' column here means renumbering those accessors.
	''' </summary>
	Private Shared Sub GetTableSchema() 
		' This guard keeps repeated constructor calls from rebuilding the schema and from
		' registering it with the provider a second time.
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("M_AdicaoCurriculoAluno", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
			' A fresh collection is assigned so that the columns added below are the only ones the
			' schema holds, in exactly the order they are added.
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			'columns
			
			Dim colvarPk_AdicaoCurriculoAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 0. This is the only column declared non-nullable and the only
			' auto-increment one. Insert therefore never assigns it, while Update relies on it to
			' address the row it overwrites.
			colvarPk_AdicaoCurriculoAluno.ColumnName = "PK_AdicaoCurriculoAluno"
			colvarPk_AdicaoCurriculoAluno.DataType = DbType.Int32
			colvarPk_AdicaoCurriculoAluno.MaxLength = 0
			' Because this is auto-increment, a new record is saved without a key value and the
			' database supplies it.
			colvarPk_AdicaoCurriculoAluno.AutoIncrement = True
			colvarPk_AdicaoCurriculoAluno.IsNullable = False
			colvarPk_AdicaoCurriculoAluno.IsPrimaryKey = True
			colvarPk_AdicaoCurriculoAluno.IsForeignKey = False
			colvarPk_AdicaoCurriculoAluno.IsReadOnly = False
			schema.Columns.Add(colvarPk_AdicaoCurriculoAluno)
			
			Dim colvarFk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 1. Every column from here on is declared nullable, and every non-string one
			' uses MaxLength 0. IsForeignKey is False here even though the name begins with FK_,
			' and the same holds for every FK_-named column below.
			colvarFk_Disciplina.ColumnName = "FK_Disciplina"
			colvarFk_Disciplina.DataType = DbType.Int32
			colvarFk_Disciplina.MaxLength = 0
			colvarFk_Disciplina.AutoIncrement = False
			colvarFk_Disciplina.IsNullable = True
			colvarFk_Disciplina.IsPrimaryKey = False
			colvarFk_Disciplina.IsForeignKey = False
			colvarFk_Disciplina.IsReadOnly = False
			schema.Columns.Add(colvarFk_Disciplina)
			
			Dim colvarFk_Matricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 2, nullable Int32. Its property reads NULL as 0, like the other integer
			' columns.
			colvarFk_Matricula.ColumnName = "FK_Matricula"
			colvarFk_Matricula.DataType = DbType.Int32
			colvarFk_Matricula.MaxLength = 0
			colvarFk_Matricula.AutoIncrement = False
			colvarFk_Matricula.IsNullable = True
			colvarFk_Matricula.IsPrimaryKey = False
			colvarFk_Matricula.IsForeignKey = False
			colvarFk_Matricula.IsReadOnly = False
			schema.Columns.Add(colvarFk_Matricula)
			
			Dim colvarOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 3, nullable Int32, with no key or foreign-key marking.
			colvarOrdem.ColumnName = "Ordem"
			colvarOrdem.DataType = DbType.Int32
			colvarOrdem.MaxLength = 0
			colvarOrdem.AutoIncrement = False
			colvarOrdem.IsNullable = True
			colvarOrdem.IsPrimaryKey = False
			colvarOrdem.IsForeignKey = False
			colvarOrdem.IsReadOnly = False
			schema.Columns.Add(colvarOrdem)
			
			Dim colvarFk_TipoAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 4, nullable Int32. It is declared exactly like positions 1 to 3, so it
			' differs only in name.
			colvarFk_TipoAvaliacao.ColumnName = "FK_TipoAvaliacao"
			colvarFk_TipoAvaliacao.DataType = DbType.Int32
			colvarFk_TipoAvaliacao.MaxLength = 0
			colvarFk_TipoAvaliacao.AutoIncrement = False
			colvarFk_TipoAvaliacao.IsNullable = True
			colvarFk_TipoAvaliacao.IsPrimaryKey = False
			colvarFk_TipoAvaliacao.IsForeignKey = False
			colvarFk_TipoAvaliacao.IsReadOnly = False
			schema.Columns.Add(colvarFk_TipoAvaliacao)
			
			Dim colvarFk_SituacaoMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 5, the last of the single integer columns that precede the date at position
			' 6.
			colvarFk_SituacaoMatricula.ColumnName = "FK_SituacaoMatricula"
			colvarFk_SituacaoMatricula.DataType = DbType.Int32
			colvarFk_SituacaoMatricula.MaxLength = 0
			colvarFk_SituacaoMatricula.AutoIncrement = False
			colvarFk_SituacaoMatricula.IsNullable = True
			colvarFk_SituacaoMatricula.IsPrimaryKey = False
			colvarFk_SituacaoMatricula.IsForeignKey = False
			colvarFk_SituacaoMatricula.IsReadOnly = False
			schema.Columns.Add(colvarFk_SituacaoMatricula)
			
			Dim colvarDataSituacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 6 and the first DateTime column. Its property turns NULL into 1 January
			' 1900 instead of DateTime.MinValue.
			colvarDataSituacao.ColumnName = "DataSituacao"
			colvarDataSituacao.DataType = DbType.DateTime
			colvarDataSituacao.MaxLength = 0
			colvarDataSituacao.AutoIncrement = False
			colvarDataSituacao.IsNullable = True
			colvarDataSituacao.IsPrimaryKey = False
			colvarDataSituacao.IsForeignKey = False
			colvarDataSituacao.IsReadOnly = False
			schema.Columns.Add(colvarDataSituacao)
			
			Dim colvarFk_AvaliacaoQuantitativaQualitativa1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 7. This starts the first of three four-column groups whose names differ
			' only by the digit 1, 2 or 3: positions 7–10, 11–14 and 15–18. Each group holds two
			' FK_-named integers followed by two integer counts.
			colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.ColumnName = "FK_AvaliacaoQuantitativaQualitativa1Periodo"
			colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.DataType = DbType.Int32
			colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.MaxLength = 0
			colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.AutoIncrement = False
			colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.IsNullable = True
			colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.IsPrimaryKey = False
			colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.IsForeignKey = False
			colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.IsReadOnly = False
			schema.Columns.Add(colvarFk_AvaliacaoQuantitativaQualitativa1Periodo)
			
			Dim colvarFk_Alinea1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 8, second member of the digit-1 group.
			colvarFk_Alinea1Periodo.ColumnName = "FK_Alinea1Periodo"
			colvarFk_Alinea1Periodo.DataType = DbType.Int32
			colvarFk_Alinea1Periodo.MaxLength = 0
			colvarFk_Alinea1Periodo.AutoIncrement = False
			colvarFk_Alinea1Periodo.IsNullable = True
			colvarFk_Alinea1Periodo.IsPrimaryKey = False
			colvarFk_Alinea1Periodo.IsForeignKey = False
			colvarFk_Alinea1Periodo.IsReadOnly = False
			schema.Columns.Add(colvarFk_Alinea1Periodo)
			
			Dim colvarFaltasJustificadas1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 9. Like its neighbours it is a nullable Int32, so the declaration sets no
			' length or range limit.
			colvarFaltasJustificadas1Periodo.ColumnName = "FaltasJustificadas1Periodo"
			colvarFaltasJustificadas1Periodo.DataType = DbType.Int32
			colvarFaltasJustificadas1Periodo.MaxLength = 0
			colvarFaltasJustificadas1Periodo.AutoIncrement = False
			colvarFaltasJustificadas1Periodo.IsNullable = True
			colvarFaltasJustificadas1Periodo.IsPrimaryKey = False
			colvarFaltasJustificadas1Periodo.IsForeignKey = False
			colvarFaltasJustificadas1Periodo.IsReadOnly = False
			schema.Columns.Add(colvarFaltasJustificadas1Periodo)
			
			Dim colvarFaltasInjustificadas1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 10, closing the digit-1 group.
			colvarFaltasInjustificadas1Periodo.ColumnName = "FaltasInjustificadas1Periodo"
			colvarFaltasInjustificadas1Periodo.DataType = DbType.Int32
			colvarFaltasInjustificadas1Periodo.MaxLength = 0
			colvarFaltasInjustificadas1Periodo.AutoIncrement = False
			colvarFaltasInjustificadas1Periodo.IsNullable = True
			colvarFaltasInjustificadas1Periodo.IsPrimaryKey = False
			colvarFaltasInjustificadas1Periodo.IsForeignKey = False
			colvarFaltasInjustificadas1Periodo.IsReadOnly = False
			schema.Columns.Add(colvarFaltasInjustificadas1Periodo)
			
			Dim colvarFk_AvaliacaoQuantitativaQualitativa2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 11, opening the digit-2 group, which mirrors positions 7–10 column for
			' column.
			colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.ColumnName = "FK_AvaliacaoQuantitativaQualitativa2Periodo"
			colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.DataType = DbType.Int32
			colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.MaxLength = 0
			colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.AutoIncrement = False
			colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.IsNullable = True
			colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.IsPrimaryKey = False
			colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.IsForeignKey = False
			colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.IsReadOnly = False
			schema.Columns.Add(colvarFk_AvaliacaoQuantitativaQualitativa2Periodo)
			
			Dim colvarFk_Alinea2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_Alinea2Periodo.ColumnName = "FK_Alinea2Periodo"
			colvarFk_Alinea2Periodo.DataType = DbType.Int32
			colvarFk_Alinea2Periodo.MaxLength = 0
			colvarFk_Alinea2Periodo.AutoIncrement = False
			colvarFk_Alinea2Periodo.IsNullable = True
			colvarFk_Alinea2Periodo.IsPrimaryKey = False
			colvarFk_Alinea2Periodo.IsForeignKey = False
			colvarFk_Alinea2Periodo.IsReadOnly = False
			schema.Columns.Add(colvarFk_Alinea2Periodo)
			
			Dim colvarFaltasJustificadas2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFaltasJustificadas2Periodo.ColumnName = "FaltasJustificadas2Periodo"
			colvarFaltasJustificadas2Periodo.DataType = DbType.Int32
			colvarFaltasJustificadas2Periodo.MaxLength = 0
			colvarFaltasJustificadas2Periodo.AutoIncrement = False
			colvarFaltasJustificadas2Periodo.IsNullable = True
			colvarFaltasJustificadas2Periodo.IsPrimaryKey = False
			colvarFaltasJustificadas2Periodo.IsForeignKey = False
			colvarFaltasJustificadas2Periodo.IsReadOnly = False
			schema.Columns.Add(colvarFaltasJustificadas2Periodo)
			
			Dim colvarFaltasInjustificadas2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFaltasInjustificadas2Periodo.ColumnName = "FaltasInjustificadas2Periodo"
			colvarFaltasInjustificadas2Periodo.DataType = DbType.Int32
			colvarFaltasInjustificadas2Periodo.MaxLength = 0
			colvarFaltasInjustificadas2Periodo.AutoIncrement = False
			colvarFaltasInjustificadas2Periodo.IsNullable = True
			colvarFaltasInjustificadas2Periodo.IsPrimaryKey = False
			colvarFaltasInjustificadas2Periodo.IsForeignKey = False
			colvarFaltasInjustificadas2Periodo.IsReadOnly = False
			schema.Columns.Add(colvarFaltasInjustificadas2Periodo)
			
			Dim colvarFk_AvaliacaoQuantitativaQualitativa3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 15, opening the digit-3 group, which ends at position 18.
			colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.ColumnName = "FK_AvaliacaoQuantitativaQualitativa3Periodo"
			colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.DataType = DbType.Int32
			colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.MaxLength = 0
			colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.AutoIncrement = False
			colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.IsNullable = True
			colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.IsPrimaryKey = False
			colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.IsForeignKey = False
			colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.IsReadOnly = False
			schema.Columns.Add(colvarFk_AvaliacaoQuantitativaQualitativa3Periodo)
			
			Dim colvarFk_Alinea3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_Alinea3Periodo.ColumnName = "FK_Alinea3Periodo"
			colvarFk_Alinea3Periodo.DataType = DbType.Int32
			colvarFk_Alinea3Periodo.MaxLength = 0
			colvarFk_Alinea3Periodo.AutoIncrement = False
			colvarFk_Alinea3Periodo.IsNullable = True
			colvarFk_Alinea3Periodo.IsPrimaryKey = False
			colvarFk_Alinea3Periodo.IsForeignKey = False
			colvarFk_Alinea3Periodo.IsReadOnly = False
			schema.Columns.Add(colvarFk_Alinea3Periodo)
			
			Dim colvarFaltasJustificadas3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFaltasJustificadas3Periodo.ColumnName = "FaltasJustificadas3Periodo"
			colvarFaltasJustificadas3Periodo.DataType = DbType.Int32
			colvarFaltasJustificadas3Periodo.MaxLength = 0
			colvarFaltasJustificadas3Periodo.AutoIncrement = False
			colvarFaltasJustificadas3Periodo.IsNullable = True
			colvarFaltasJustificadas3Periodo.IsPrimaryKey = False
			colvarFaltasJustificadas3Periodo.IsForeignKey = False
			colvarFaltasJustificadas3Periodo.IsReadOnly = False
			schema.Columns.Add(colvarFaltasJustificadas3Periodo)
			
			Dim colvarFaltasInjustificadas3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFaltasInjustificadas3Periodo.ColumnName = "FaltasInjustificadas3Periodo"
			colvarFaltasInjustificadas3Periodo.DataType = DbType.Int32
			colvarFaltasInjustificadas3Periodo.MaxLength = 0
			colvarFaltasInjustificadas3Periodo.AutoIncrement = False
			colvarFaltasInjustificadas3Periodo.IsNullable = True
			colvarFaltasInjustificadas3Periodo.IsPrimaryKey = False
			colvarFaltasInjustificadas3Periodo.IsForeignKey = False
			colvarFaltasInjustificadas3Periodo.IsReadOnly = False
			schema.Columns.Add(colvarFaltasInjustificadas3Periodo)
			
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy occupy positions 19–22. The two
			' dates are nullable DateTime, and their properties read NULL as 1900-01-01.
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = False
			colvarCreatedOn.IsNullable = True
			colvarCreatedOn.IsPrimaryKey = False
			colvarCreatedOn.IsForeignKey = False
			colvarCreatedOn.IsReadOnly = False
			schema.Columns.Add(colvarCreatedOn)
			
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			' AnsiString maps to a non-Unicode database string. MaxLength 50 is the declared limit
			' for this column and for ModifiedBy.
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 50
			colvarCreatedBy.AutoIncrement = False
			colvarCreatedBy.IsNullable = True
			colvarCreatedBy.IsPrimaryKey = False
			colvarCreatedBy.IsForeignKey = False
			colvarCreatedBy.IsReadOnly = False
			schema.Columns.Add(colvarCreatedBy)
			
			Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarModifiedOn.ColumnName = "ModifiedOn"
			colvarModifiedOn.DataType = DbType.DateTime
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = False
			colvarModifiedOn.IsNullable = True
			colvarModifiedOn.IsPrimaryKey = False
			colvarModifiedOn.IsForeignKey = False
			colvarModifiedOn.IsReadOnly = False
			schema.Columns.Add(colvarModifiedOn)
			
			Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 50
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False
			schema.Columns.Add(colvarModifiedBy)
			
			Dim colvarAulasPrevistas1P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 23. This opens three triples of integer columns, with suffix 1P, 2P and 3P
			' at positions 23–25, 26–28 and 29–31.
			colvarAulasPrevistas1P.ColumnName = "AulasPrevistas1P"
			colvarAulasPrevistas1P.DataType = DbType.Int32
			colvarAulasPrevistas1P.MaxLength = 0
			colvarAulasPrevistas1P.AutoIncrement = False
			colvarAulasPrevistas1P.IsNullable = True
			colvarAulasPrevistas1P.IsPrimaryKey = False
			colvarAulasPrevistas1P.IsForeignKey = False
			colvarAulasPrevistas1P.IsReadOnly = False
			schema.Columns.Add(colvarAulasPrevistas1P)
			
			Dim colvarAulasDadas1P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAulasDadas1P.ColumnName = "AulasDadas1P"
			colvarAulasDadas1P.DataType = DbType.Int32
			colvarAulasDadas1P.MaxLength = 0
			colvarAulasDadas1P.AutoIncrement = False
			colvarAulasDadas1P.IsNullable = True
			colvarAulasDadas1P.IsPrimaryKey = False
			colvarAulasDadas1P.IsForeignKey = False
			colvarAulasDadas1P.IsReadOnly = False
			schema.Columns.Add(colvarAulasDadas1P)
			
			Dim colvarAulasAssistidas1P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAulasAssistidas1P.ColumnName = "AulasAssistidas1P"
			colvarAulasAssistidas1P.DataType = DbType.Int32
			colvarAulasAssistidas1P.MaxLength = 0
			colvarAulasAssistidas1P.AutoIncrement = False
			colvarAulasAssistidas1P.IsNullable = True
			colvarAulasAssistidas1P.IsPrimaryKey = False
			colvarAulasAssistidas1P.IsForeignKey = False
			colvarAulasAssistidas1P.IsReadOnly = False
			schema.Columns.Add(colvarAulasAssistidas1P)
			
			Dim colvarAulasPrevistas2P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 26, first column of the 2P triple.
			colvarAulasPrevistas2P.ColumnName = "AulasPrevistas2P"
			colvarAulasPrevistas2P.DataType = DbType.Int32
			colvarAulasPrevistas2P.MaxLength = 0
			colvarAulasPrevistas2P.AutoIncrement = False
			colvarAulasPrevistas2P.IsNullable = True
			colvarAulasPrevistas2P.IsPrimaryKey = False
			colvarAulasPrevistas2P.IsForeignKey = False
			colvarAulasPrevistas2P.IsReadOnly = False
			schema.Columns.Add(colvarAulasPrevistas2P)
			
			Dim colvarAulasDadas2P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAulasDadas2P.ColumnName = "AulasDadas2P"
			colvarAulasDadas2P.DataType = DbType.Int32
			colvarAulasDadas2P.MaxLength = 0
			colvarAulasDadas2P.AutoIncrement = False
			colvarAulasDadas2P.IsNullable = True
			colvarAulasDadas2P.IsPrimaryKey = False
			colvarAulasDadas2P.IsForeignKey = False
			colvarAulasDadas2P.IsReadOnly = False
			schema.Columns.Add(colvarAulasDadas2P)
			
			Dim colvarAulasAssistidas2P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAulasAssistidas2P.ColumnName = "AulasAssistidas2P"
			colvarAulasAssistidas2P.DataType = DbType.Int32
			colvarAulasAssistidas2P.MaxLength = 0
			colvarAulasAssistidas2P.AutoIncrement = False
			colvarAulasAssistidas2P.IsNullable = True
			colvarAulasAssistidas2P.IsPrimaryKey = False
			colvarAulasAssistidas2P.IsForeignKey = False
			colvarAulasAssistidas2P.IsReadOnly = False
			schema.Columns.Add(colvarAulasAssistidas2P)
			
			Dim colvarAulasPrevistas3P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 29, first column of the 3P triple, which ends at position 31.
			colvarAulasPrevistas3P.ColumnName = "AulasPrevistas3P"
			colvarAulasPrevistas3P.DataType = DbType.Int32
			colvarAulasPrevistas3P.MaxLength = 0
			colvarAulasPrevistas3P.AutoIncrement = False
			colvarAulasPrevistas3P.IsNullable = True
			colvarAulasPrevistas3P.IsPrimaryKey = False
			colvarAulasPrevistas3P.IsForeignKey = False
			colvarAulasPrevistas3P.IsReadOnly = False
			schema.Columns.Add(colvarAulasPrevistas3P)
			
			Dim colvarAulasDadas3P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAulasDadas3P.ColumnName = "AulasDadas3P"
			colvarAulasDadas3P.DataType = DbType.Int32
			colvarAulasDadas3P.MaxLength = 0
			colvarAulasDadas3P.AutoIncrement = False
			colvarAulasDadas3P.IsNullable = True
			colvarAulasDadas3P.IsPrimaryKey = False
			colvarAulasDadas3P.IsForeignKey = False
			colvarAulasDadas3P.IsReadOnly = False
			schema.Columns.Add(colvarAulasDadas3P)
			
			Dim colvarAulasAssistidas3P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAulasAssistidas3P.ColumnName = "AulasAssistidas3P"
			colvarAulasAssistidas3P.DataType = DbType.Int32
			colvarAulasAssistidas3P.MaxLength = 0
			colvarAulasAssistidas3P.AutoIncrement = False
			colvarAulasAssistidas3P.IsNullable = True
			colvarAulasAssistidas3P.IsPrimaryKey = False
			colvarAulasAssistidas3P.IsForeignKey = False
			colvarAulasAssistidas3P.IsReadOnly = False
			schema.Columns.Add(colvarAulasAssistidas3P)
			
			Dim colvarFk_Avaliacao1PeriodoIntercalar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Positions 32–34 hold the three Fk_Avaliacao...PeriodoIntercalar integers, and
			' positions 35–37 hold the three Fk_Alinea...PeriodoIntercalar integers that follow.
			colvarFk_Avaliacao1PeriodoIntercalar.ColumnName = "FK_Avaliacao1PeriodoIntercalar"
			colvarFk_Avaliacao1PeriodoIntercalar.DataType = DbType.Int32
			colvarFk_Avaliacao1PeriodoIntercalar.MaxLength = 0
			colvarFk_Avaliacao1PeriodoIntercalar.AutoIncrement = False
			colvarFk_Avaliacao1PeriodoIntercalar.IsNullable = True
			colvarFk_Avaliacao1PeriodoIntercalar.IsPrimaryKey = False
			colvarFk_Avaliacao1PeriodoIntercalar.IsForeignKey = False
			colvarFk_Avaliacao1PeriodoIntercalar.IsReadOnly = False
			schema.Columns.Add(colvarFk_Avaliacao1PeriodoIntercalar)
			
			Dim colvarFk_Avaliacao2PeriodoIntercalar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_Avaliacao2PeriodoIntercalar.ColumnName = "FK_Avaliacao2PeriodoIntercalar"
			colvarFk_Avaliacao2PeriodoIntercalar.DataType = DbType.Int32
			colvarFk_Avaliacao2PeriodoIntercalar.MaxLength = 0
			colvarFk_Avaliacao2PeriodoIntercalar.AutoIncrement = False
			colvarFk_Avaliacao2PeriodoIntercalar.IsNullable = True
			colvarFk_Avaliacao2PeriodoIntercalar.IsPrimaryKey = False
			colvarFk_Avaliacao2PeriodoIntercalar.IsForeignKey = False
			colvarFk_Avaliacao2PeriodoIntercalar.IsReadOnly = False
			schema.Columns.Add(colvarFk_Avaliacao2PeriodoIntercalar)
			
			Dim colvarFk_Avaliacao3PeriodoIntercalar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_Avaliacao3PeriodoIntercalar.ColumnName = "FK_Avaliacao3PeriodoIntercalar"
			colvarFk_Avaliacao3PeriodoIntercalar.DataType = DbType.Int32
			colvarFk_Avaliacao3PeriodoIntercalar.MaxLength = 0
			colvarFk_Avaliacao3PeriodoIntercalar.AutoIncrement = False
			colvarFk_Avaliacao3PeriodoIntercalar.IsNullable = True
			colvarFk_Avaliacao3PeriodoIntercalar.IsPrimaryKey = False
			colvarFk_Avaliacao3PeriodoIntercalar.IsForeignKey = False
			colvarFk_Avaliacao3PeriodoIntercalar.IsReadOnly = False
			schema.Columns.Add(colvarFk_Avaliacao3PeriodoIntercalar)
			
			Dim colvarFk_Alinea1PeriodoIntercalar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 35. Its properties and Columns string follow the same FK_ spelling pattern
			' as the rest of the block.
			colvarFk_Alinea1PeriodoIntercalar.ColumnName = "FK_Alinea1PeriodoIntercalar"
			colvarFk_Alinea1PeriodoIntercalar.DataType = DbType.Int32
			colvarFk_Alinea1PeriodoIntercalar.MaxLength = 0
			colvarFk_Alinea1PeriodoIntercalar.AutoIncrement = False
			colvarFk_Alinea1PeriodoIntercalar.IsNullable = True
			colvarFk_Alinea1PeriodoIntercalar.IsPrimaryKey = False
			colvarFk_Alinea1PeriodoIntercalar.IsForeignKey = False
			colvarFk_Alinea1PeriodoIntercalar.IsReadOnly = False
			schema.Columns.Add(colvarFk_Alinea1PeriodoIntercalar)
			
			Dim colvarFk_Alinea2PeriodoIntercalar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_Alinea2PeriodoIntercalar.ColumnName = "FK_Alinea2PeriodoIntercalar"
			colvarFk_Alinea2PeriodoIntercalar.DataType = DbType.Int32
			colvarFk_Alinea2PeriodoIntercalar.MaxLength = 0
			colvarFk_Alinea2PeriodoIntercalar.AutoIncrement = False
			colvarFk_Alinea2PeriodoIntercalar.IsNullable = True
			colvarFk_Alinea2PeriodoIntercalar.IsPrimaryKey = False
			colvarFk_Alinea2PeriodoIntercalar.IsForeignKey = False
			colvarFk_Alinea2PeriodoIntercalar.IsReadOnly = False
			schema.Columns.Add(colvarFk_Alinea2PeriodoIntercalar)
			
			Dim colvarFk_Alinea3PeriodoIntercalar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_Alinea3PeriodoIntercalar.ColumnName = "FK_Alinea3PeriodoIntercalar"
			colvarFk_Alinea3PeriodoIntercalar.DataType = DbType.Int32
			colvarFk_Alinea3PeriodoIntercalar.MaxLength = 0
			colvarFk_Alinea3PeriodoIntercalar.AutoIncrement = False
			colvarFk_Alinea3PeriodoIntercalar.IsNullable = True
			colvarFk_Alinea3PeriodoIntercalar.IsPrimaryKey = False
			colvarFk_Alinea3PeriodoIntercalar.IsForeignKey = False
			colvarFk_Alinea3PeriodoIntercalar.IsReadOnly = False
			schema.Columns.Add(colvarFk_Alinea3PeriodoIntercalar)
			
			Dim colvarNota1P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 38. This opens the Nota triples, each made of a 50-character string, a
			' 250-character description and a Boolean. They come in the order 1P, 2P, 3P
			' (positions 38–46) and then the Intercalar 1P, 2P, 3P set (positions 47–55).
			colvarNota1P.ColumnName = "Nota1P"
			colvarNota1P.DataType = DbType.AnsiString
			colvarNota1P.MaxLength = 50
			colvarNota1P.AutoIncrement = False
			colvarNota1P.IsNullable = True
			colvarNota1P.IsPrimaryKey = False
			colvarNota1P.IsForeignKey = False
			colvarNota1P.IsReadOnly = False
			schema.Columns.Add(colvarNota1P)
			
			Dim colvarNota1PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota1PDescricao.ColumnName = "Nota1PDescricao"
			colvarNota1PDescricao.DataType = DbType.AnsiString
			' Descriptions are allowed 250 characters, five times the length declared for the
			' plain Nota column just before.
			colvarNota1PDescricao.MaxLength = 250
			colvarNota1PDescricao.AutoIncrement = False
			colvarNota1PDescricao.IsNullable = True
			colvarNota1PDescricao.IsPrimaryKey = False
			colvarNota1PDescricao.IsForeignKey = False
			colvarNota1PDescricao.IsReadOnly = False
			schema.Columns.Add(colvarNota1PDescricao)
			
			Dim colvarNota1PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota1PPositiva.ColumnName = "Nota1PPositiva"
			' A nullable Boolean. Its property reads NULL as False, so a stored False and an empty
			' value look the same without the matching HasValue property.
			colvarNota1PPositiva.DataType = DbType.Boolean
			colvarNota1PPositiva.MaxLength = 0
			colvarNota1PPositiva.AutoIncrement = False
			colvarNota1PPositiva.IsNullable = True
			colvarNota1PPositiva.IsPrimaryKey = False
			colvarNota1PPositiva.IsForeignKey = False
			colvarNota1PPositiva.IsReadOnly = False
			schema.Columns.Add(colvarNota1PPositiva)
			
			Dim colvarNota2P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 41, Nota2P, with the same 50-character AnsiString declaration as Nota1P.
			colvarNota2P.ColumnName = "Nota2P"
			colvarNota2P.DataType = DbType.AnsiString
			colvarNota2P.MaxLength = 50
			colvarNota2P.AutoIncrement = False
			colvarNota2P.IsNullable = True
			colvarNota2P.IsPrimaryKey = False
			colvarNota2P.IsForeignKey = False
			colvarNota2P.IsReadOnly = False
			schema.Columns.Add(colvarNota2P)
			
			Dim colvarNota2PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota2PDescricao.ColumnName = "Nota2PDescricao"
			colvarNota2PDescricao.DataType = DbType.AnsiString
			colvarNota2PDescricao.MaxLength = 250
			colvarNota2PDescricao.AutoIncrement = False
			colvarNota2PDescricao.IsNullable = True
			colvarNota2PDescricao.IsPrimaryKey = False
			colvarNota2PDescricao.IsForeignKey = False
			colvarNota2PDescricao.IsReadOnly = False
			schema.Columns.Add(colvarNota2PDescricao)
			
			Dim colvarNota2PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota2PPositiva.ColumnName = "Nota2PPositiva"
			colvarNota2PPositiva.DataType = DbType.Boolean
			colvarNota2PPositiva.MaxLength = 0
			colvarNota2PPositiva.AutoIncrement = False
			colvarNota2PPositiva.IsNullable = True
			colvarNota2PPositiva.IsPrimaryKey = False
			colvarNota2PPositiva.IsForeignKey = False
			colvarNota2PPositiva.IsReadOnly = False
			schema.Columns.Add(colvarNota2PPositiva)
			
			Dim colvarNota3P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 44, Nota3P, the last plain Nota triple before the Intercalar set.
			colvarNota3P.ColumnName = "Nota3P"
			colvarNota3P.DataType = DbType.AnsiString
			colvarNota3P.MaxLength = 50
			colvarNota3P.AutoIncrement = False
			colvarNota3P.IsNullable = True
			colvarNota3P.IsPrimaryKey = False
			colvarNota3P.IsForeignKey = False
			colvarNota3P.IsReadOnly = False
			schema.Columns.Add(colvarNota3P)
			
			Dim colvarNota3PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota3PDescricao.ColumnName = "Nota3PDescricao"
			colvarNota3PDescricao.DataType = DbType.AnsiString
			colvarNota3PDescricao.MaxLength = 250
			colvarNota3PDescricao.AutoIncrement = False
			colvarNota3PDescricao.IsNullable = True
			colvarNota3PDescricao.IsPrimaryKey = False
			colvarNota3PDescricao.IsForeignKey = False
			colvarNota3PDescricao.IsReadOnly = False
			schema.Columns.Add(colvarNota3PDescricao)
			
			Dim colvarNota3PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota3PPositiva.ColumnName = "Nota3PPositiva"
			colvarNota3PPositiva.DataType = DbType.Boolean
			colvarNota3PPositiva.MaxLength = 0
			colvarNota3PPositiva.AutoIncrement = False
			colvarNota3PPositiva.IsNullable = True
			colvarNota3PPositiva.IsPrimaryKey = False
			colvarNota3PPositiva.IsForeignKey = False
			colvarNota3PPositiva.IsReadOnly = False
			schema.Columns.Add(colvarNota3PPositiva)
			
			Dim colvarNota1PIntercalar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 47. This starts the Intercalar Nota triples, declared exactly like
			' positions 38–46: 50, 250, then Boolean.
			colvarNota1PIntercalar.ColumnName = "Nota1PIntercalar"
			colvarNota1PIntercalar.DataType = DbType.AnsiString
			colvarNota1PIntercalar.MaxLength = 50
			colvarNota1PIntercalar.AutoIncrement = False
			colvarNota1PIntercalar.IsNullable = True
			colvarNota1PIntercalar.IsPrimaryKey = False
			colvarNota1PIntercalar.IsForeignKey = False
			colvarNota1PIntercalar.IsReadOnly = False
			schema.Columns.Add(colvarNota1PIntercalar)
			
			Dim colvarNota1PIntercalarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota1PIntercalarDescricao.ColumnName = "Nota1PIntercalarDescricao"
			colvarNota1PIntercalarDescricao.DataType = DbType.AnsiString
			colvarNota1PIntercalarDescricao.MaxLength = 250
			colvarNota1PIntercalarDescricao.AutoIncrement = False
			colvarNota1PIntercalarDescricao.IsNullable = True
			colvarNota1PIntercalarDescricao.IsPrimaryKey = False
			colvarNota1PIntercalarDescricao.IsForeignKey = False
			colvarNota1PIntercalarDescricao.IsReadOnly = False
			schema.Columns.Add(colvarNota1PIntercalarDescricao)
			
			Dim colvarNota1PIntercalarPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota1PIntercalarPositiva.ColumnName = "Nota1PIntercalarPositiva"
			colvarNota1PIntercalarPositiva.DataType = DbType.Boolean
			colvarNota1PIntercalarPositiva.MaxLength = 0
			colvarNota1PIntercalarPositiva.AutoIncrement = False
			colvarNota1PIntercalarPositiva.IsNullable = True
			colvarNota1PIntercalarPositiva.IsPrimaryKey = False
			colvarNota1PIntercalarPositiva.IsForeignKey = False
			colvarNota1PIntercalarPositiva.IsReadOnly = False
			schema.Columns.Add(colvarNota1PIntercalarPositiva)
			
			Dim colvarNota2PIntercalar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota2PIntercalar.ColumnName = "Nota2PIntercalar"
			colvarNota2PIntercalar.DataType = DbType.AnsiString
			colvarNota2PIntercalar.MaxLength = 50
			colvarNota2PIntercalar.AutoIncrement = False
			colvarNota2PIntercalar.IsNullable = True
			colvarNota2PIntercalar.IsPrimaryKey = False
			colvarNota2PIntercalar.IsForeignKey = False
			colvarNota2PIntercalar.IsReadOnly = False
			schema.Columns.Add(colvarNota2PIntercalar)
			
			Dim colvarNota2PIntercalarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota2PIntercalarDescricao.ColumnName = "Nota2PIntercalarDescricao"
			colvarNota2PIntercalarDescricao.DataType = DbType.AnsiString
			colvarNota2PIntercalarDescricao.MaxLength = 250
			colvarNota2PIntercalarDescricao.AutoIncrement = False
			colvarNota2PIntercalarDescricao.IsNullable = True
			colvarNota2PIntercalarDescricao.IsPrimaryKey = False
			colvarNota2PIntercalarDescricao.IsForeignKey = False
			colvarNota2PIntercalarDescricao.IsReadOnly = False
			schema.Columns.Add(colvarNota2PIntercalarDescricao)
			
			Dim colvarNota2PIntercalarPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota2PIntercalarPositiva.ColumnName = "Nota2PIntercalarPositiva"
			colvarNota2PIntercalarPositiva.DataType = DbType.Boolean
			colvarNota2PIntercalarPositiva.MaxLength = 0
			colvarNota2PIntercalarPositiva.AutoIncrement = False
			colvarNota2PIntercalarPositiva.IsNullable = True
			colvarNota2PIntercalarPositiva.IsPrimaryKey = False
			colvarNota2PIntercalarPositiva.IsForeignKey = False
			colvarNota2PIntercalarPositiva.IsReadOnly = False
			schema.Columns.Add(colvarNota2PIntercalarPositiva)
			
			Dim colvarNota3PIntercalar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota3PIntercalar.ColumnName = "Nota3PIntercalar"
			colvarNota3PIntercalar.DataType = DbType.AnsiString
			colvarNota3PIntercalar.MaxLength = 50
			colvarNota3PIntercalar.AutoIncrement = False
			colvarNota3PIntercalar.IsNullable = True
			colvarNota3PIntercalar.IsPrimaryKey = False
			colvarNota3PIntercalar.IsForeignKey = False
			colvarNota3PIntercalar.IsReadOnly = False
			schema.Columns.Add(colvarNota3PIntercalar)
			
			Dim colvarNota3PIntercalarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota3PIntercalarDescricao.ColumnName = "Nota3PIntercalarDescricao"
			colvarNota3PIntercalarDescricao.DataType = DbType.AnsiString
			colvarNota3PIntercalarDescricao.MaxLength = 250
			colvarNota3PIntercalarDescricao.AutoIncrement = False
			colvarNota3PIntercalarDescricao.IsNullable = True
			colvarNota3PIntercalarDescricao.IsPrimaryKey = False
			colvarNota3PIntercalarDescricao.IsForeignKey = False
			colvarNota3PIntercalarDescricao.IsReadOnly = False
			schema.Columns.Add(colvarNota3PIntercalarDescricao)
			
			Dim colvarNota3PIntercalarPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota3PIntercalarPositiva.ColumnName = "Nota3PIntercalarPositiva"
			colvarNota3PIntercalarPositiva.DataType = DbType.Boolean
			colvarNota3PIntercalarPositiva.MaxLength = 0
			colvarNota3PIntercalarPositiva.AutoIncrement = False
			colvarNota3PIntercalarPositiva.IsNullable = True
			colvarNota3PIntercalarPositiva.IsPrimaryKey = False
			colvarNota3PIntercalarPositiva.IsForeignKey = False
			colvarNota3PIntercalarPositiva.IsReadOnly = False
			schema.Columns.Add(colvarNota3PIntercalarPositiva)
			
			Dim colvarFk_Avaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Position 56. The column name is spelled Fk_Avaliacao rather than FK_, and the
			' matching Columns string uses that same spelling.
			colvarFk_Avaliacao.ColumnName = "Fk_Avaliacao"
			colvarFk_Avaliacao.DataType = DbType.Int32
			colvarFk_Avaliacao.MaxLength = 0
			colvarFk_Avaliacao.AutoIncrement = False
			colvarFk_Avaliacao.IsNullable = True
			colvarFk_Avaliacao.IsPrimaryKey = False
			colvarFk_Avaliacao.IsForeignKey = False
			colvarFk_Avaliacao.IsReadOnly = False
			schema.Columns.Add(colvarFk_Avaliacao)
			
			Dim colvarNota1PFantasia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota1PFantasia.ColumnName = "Nota1PFantasia"
			colvarNota1PFantasia.DataType = DbType.AnsiString
			' Positions 57–59 are the three Fantasia strings. Each is declared 255 characters
			' long, which differs from both the 50 and the 250 used by the other Nota columns.
			colvarNota1PFantasia.MaxLength = 255
			colvarNota1PFantasia.AutoIncrement = False
			colvarNota1PFantasia.IsNullable = True
			colvarNota1PFantasia.IsPrimaryKey = False
			colvarNota1PFantasia.IsForeignKey = False
			colvarNota1PFantasia.IsReadOnly = False
			schema.Columns.Add(colvarNota1PFantasia)
			
			Dim colvarNota2PFantasia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota2PFantasia.ColumnName = "Nota2PFantasia"
			colvarNota2PFantasia.DataType = DbType.AnsiString
			colvarNota2PFantasia.MaxLength = 255
			colvarNota2PFantasia.AutoIncrement = False
			colvarNota2PFantasia.IsNullable = True
			colvarNota2PFantasia.IsPrimaryKey = False
			colvarNota2PFantasia.IsForeignKey = False
			colvarNota2PFantasia.IsReadOnly = False
			schema.Columns.Add(colvarNota2PFantasia)
			
			Dim colvarNota3PFantasia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota3PFantasia.ColumnName = "Nota3PFantasia"
			colvarNota3PFantasia.DataType = DbType.AnsiString
			colvarNota3PFantasia.MaxLength = 255
			colvarNota3PFantasia.AutoIncrement = False
			colvarNota3PFantasia.IsNullable = True
			colvarNota3PFantasia.IsPrimaryKey = False
			colvarNota3PFantasia.IsForeignKey = False
			colvarNota3PFantasia.IsReadOnly = False
			schema.Columns.Add(colvarNota3PFantasia)
			
			' Assigning BaseSchema only after all 60 columns are added means the Schema property
			' never returns a partly filled column list.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_AdicaoCurriculoAluno",schema)
		End If
	End Sub
	
#End Region

#Region "Query Accessor"
	''' <summary>
	''' Returns a SubSonic Query over this table. Going through Schema guarantees the table
	''' description exists even when no instance has been constructed yet.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region
	
#Region "Properties"
	
	''' <summary>
	''' Read without a Nullable wrapper because the key column is the one non-nullable column. On a
	''' record built by the parameterless constructor, it holds whatever the defaults left rather
	''' than a database-assigned key.
	''' </summary>
	<XmlAttribute("Pk_AdicaoCurriculoAluno")> _
	Public Property Pk_AdicaoCurriculoAluno() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_AdicaoCurriculoAluno)
		End Get
		Set(ByVal value As Integer)
			' Setting the key is how Update chooses which stored row its save overwrites.
			SetColumnValue(Columns.Pk_AdicaoCurriculoAluno, value)
		End Set
	End Property
	
	
	''' <summary>
	''' NULL and 0 both read as 0 here, so callers must consult Fk_DisciplinaHasValue to tell them
	''' apart. Example: a loaded row with FK_Disciplina NULL gives Fk_Disciplina = 0 and
	''' Fk_DisciplinaHasValue = False.
	''' </summary>
	<XmlAttribute("Fk_Disciplina")> _
	Public Property Fk_Disciplina() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			' An Integer setter can never store NULL. Clearing the column has to go through
			' Fk_DisciplinaHasValue = False.
			SetColumnValue(Columns.Fk_Disciplina, value)
		End Set
	End Property
	
	''' <summary>
	''' Excluded from XML so serialized records carry only column values. The getter reports whether
	''' the column holds anything. Setting False writes NULL. Setting True writes 0 only when the
	''' column was NULL and otherwise keeps the current value. Example: 7 with True stays 7; NULL
	''' with True becomes 0; 7 with False becomes NULL.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_DisciplinaHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina) IsNot Nothing Then
				Return True
			Else 
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then 
				SetColumnValue(Columns.Fk_Disciplina, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing Then
                ' After this fill, HasValue reads True while the Integer getter still returns 0,
                ' exactly as it did for NULL. Only the stored value changes.
                SetColumnValue(Columns.Fk_Disciplina, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same NULL-to-0 rule as Fk_Disciplina, applied to the column at position 2. A row with
	''' FK_Matricula = 15 reads 15, and a NULL row reads 0.
	''' </summary>
	<XmlAttribute("Fk_Matricula")> _
	Public Property Fk_Matricula() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Matricula, value)
		End Set
	End Property
	
	''' <summary>
	''' The only way to read back whether FK_Matricula is NULL, since the typed getter folds NULL
	''' into 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_MatriculaHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				' Writing Nothing here is what stores a database NULL. Assigning 0 through
				' Fk_Matricula would store a real zero instead.
				SetColumnValue(Columns.Fk_Matricula, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula) Is Nothing Then
				SetColumnValue(Columns.Fk_Matricula, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 3. NULL reads as 0, so an empty Ordem and an Ordem of 0 are indistinguishable
	''' through this property alone.
	''' </summary>
	<XmlAttribute("Ordem")> _
	Public Property Ordem() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Ordem, value)
		End Set
	End Property
	
	''' <summary>
	''' Pair this with Ordem whenever 0 is a meaningful value, because OrdemHasValue is the only
	''' member that separates a stored 0 from NULL.
	''' </summary>
	<XmlIgnore()> _
	Public Property OrdemHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Ordem, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem) Is Nothing Then
				' Filling an empty Ordem with 0 changes its state from NULL to a real zero without
				' changing what the Ordem getter reports.
				SetColumnValue(Columns.Ordem, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 4 integer, following the same pattern: NULL comes back as 0, and any Integer
	''' assigned is stored as is, including 0 and negative values.
	''' </summary>
	<XmlAttribute("Fk_TipoAvaliacao")> _
	Public Property Fk_TipoAvaliacao() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoAvaliacao)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_TipoAvaliacao, value)
		End Set
	End Property
	
	''' <summary>
	''' Reports and controls NULL for FK_TipoAvaliacao. Setting True on a column that already holds
	''' 3 leaves it at 3.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_TipoAvaliacaoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoAvaliacao) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_TipoAvaliacao, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoAvaliacao) Is Nothing Then
				SetColumnValue(Columns.Fk_TipoAvaliacao, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 5 integer. Because the getter maps NULL to 0, code comparing this property to 0
	''' also matches rows where the column was never filled.
	''' </summary>
	<XmlAttribute("Fk_SituacaoMatricula")> _
	Public Property Fk_SituacaoMatricula() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_SituacaoMatricula)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_SituacaoMatricula, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting False stores NULL regardless of the previous value. Setting True never overwrites an
	''' existing value.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_SituacaoMatriculaHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_SituacaoMatricula) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_SituacaoMatricula, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_SituacaoMatricula) Is Nothing Then
				SetColumnValue(Columns.Fk_SituacaoMatricula, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' An empty DataSituacao is returned as 1 January 1900 rather than DateTime.MinValue. A stored
	''' 1900-01-01 and a NULL therefore read the same, and DataSituacaoHasValue is what
	''' distinguishes them.
	''' </summary>
	<XmlAttribute("DataSituacao")> _
	Public Property DataSituacao() As DateTime
		Get
			Dim result As DateTime 
			Dim dataValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataSituacao)
   			If Not dataValue.HasValue Then
				result = New DateTime(1900, 1, 1)
			Else
   				result = dataValue.Value
			End If
   			Return result 
		End Get
		Set(ByVal value As DateTime)
			' Every DateTime assigned is stored as given. There is no mapping back from 1900-01-01
			' to NULL on the way in.
			SetColumnValue(Columns.DataSituacao, value)
		End Set
	End Property
	
	''' <summary>
	''' Reports whether DataSituacao holds a date. Setting False clears it to NULL; setting True on
	''' an empty column stores 1900-01-01.
	''' </summary>
	<XmlIgnore()> _
	Public Property DataSituacaoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataSituacao) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.DataSituacao, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataSituacao) Is Nothing Then
				SetColumnValue(Columns.DataSituacao, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 7, first of the digit-1 group. NULL reads as 0, and any Integer written is stored
	''' directly.
	''' </summary>
	<XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa1Periodo")> _
	Public Property Fk_AvaliacaoQuantitativaQualitativa1Periodo() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo, value)
		End Set
	End Property
	
	''' <summary>
	''' The getter is True once a value is present, even if that value is 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_AvaliacaoQuantitativaQualitativa1PeriodoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo) Is Nothing Then
				SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 8 integer with the usual NULL-to-0 read. Example: a stored 2 reads 2, and NULL
	''' reads 0.
	''' </summary>
	<XmlAttribute("Fk_Alinea1Periodo")> _
	Public Property Fk_Alinea1Periodo() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea1Periodo)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Alinea1Periodo, value)
		End Set
	End Property
	
	''' <summary>
	''' Clearing through False writes NULL. Filling through True uses 0 and only when the column is
	''' empty.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_Alinea1PeriodoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea1Periodo) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_Alinea1Periodo, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea1Periodo) Is Nothing Then
				SetColumnValue(Columns.Fk_Alinea1Periodo, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 9 count. NULL reads as 0, which makes a missing count look like zero unless
	''' FaltasJustificadas1PeriodoHasValue is checked.
	''' </summary>
	<XmlAttribute("FaltasJustificadas1Periodo")> _
	Public Property FaltasJustificadas1Periodo() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasJustificadas1Periodo)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.FaltasJustificadas1Periodo, value)
		End Set
	End Property
	
	''' <summary>
	''' Lets callers keep "not recorded" separate from 0 for this count. Set False to record NULL
	''' explicitly.
	''' </summary>
	<XmlIgnore()> _
	Public Property FaltasJustificadas1PeriodoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasJustificadas1Periodo) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.FaltasJustificadas1Periodo, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasJustificadas1Periodo) Is Nothing Then
				SetColumnValue(Columns.FaltasJustificadas1Periodo, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 10 count, read with the same NULL-to-0 rule. Negative values are not rejected by
	''' this property.
	''' </summary>
	<XmlAttribute("FaltasInjustificadas1Periodo")> _
	Public Property FaltasInjustificadas1Periodo() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasInjustificadas1Periodo)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.FaltasInjustificadas1Periodo, value)
		End Set
	End Property
	
	''' <summary>
	''' True whenever FaltasInjustificadas1Periodo holds any value, including 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property FaltasInjustificadas1PeriodoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasInjustificadas1Periodo) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.FaltasInjustificadas1Periodo, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasInjustificadas1Periodo) Is Nothing Then
				SetColumnValue(Columns.FaltasInjustificadas1Periodo, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 11, opening the digit-2 group. It behaves exactly like its digit-1 counterpart at
	''' position 7.
	''' </summary>
	<XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa2Periodo")> _
	Public Property Fk_AvaliacaoQuantitativaQualitativa2Periodo() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo, value)
		End Set
	End Property
	
	''' <summary>
	''' NULL control for position 11. When the column is empty, True fills it with 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_AvaliacaoQuantitativaQualitativa2PeriodoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo) Is Nothing Then
				SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 12 integer. An empty column reads as 0.
	''' </summary>
	<XmlAttribute("Fk_Alinea2Periodo")> _
	Public Property Fk_Alinea2Periodo() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea2Periodo)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Alinea2Periodo, value)
		End Set
	End Property
	
	''' <summary>
	''' Only this member distinguishes NULL from 0 for FK_Alinea2Periodo.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_Alinea2PeriodoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea2Periodo) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_Alinea2Periodo, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea2Periodo) Is Nothing Then
				SetColumnValue(Columns.Fk_Alinea2Periodo, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 13 count. Reading an empty column yields 0.
	''' </summary>
	<XmlAttribute("FaltasJustificadas2Periodo")> _
	Public Property FaltasJustificadas2Periodo() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasJustificadas2Periodo)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.FaltasJustificadas2Periodo, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting False stores NULL. Setting True keeps a present value and fills an empty one with 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property FaltasJustificadas2PeriodoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasJustificadas2Periodo) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.FaltasJustificadas2Periodo, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasJustificadas2Periodo) Is Nothing Then
				SetColumnValue(Columns.FaltasJustificadas2Periodo, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 14 count, the last of the digit-2 group.
	''' </summary>
	<XmlAttribute("FaltasInjustificadas2Periodo")> _
	Public Property FaltasInjustificadas2Periodo() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasInjustificadas2Periodo)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.FaltasInjustificadas2Periodo, value)
		End Set
	End Property
	
	''' <summary>
	''' True when FaltasInjustificadas2Periodo is non-NULL, whatever its value.
	''' </summary>
	<XmlIgnore()> _
	Public Property FaltasInjustificadas2PeriodoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasInjustificadas2Periodo) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.FaltasInjustificadas2Periodo, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasInjustificadas2Periodo) Is Nothing Then
				SetColumnValue(Columns.FaltasInjustificadas2Periodo, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 15, opening the digit-3 group. NULL reads as 0.
	''' </summary>
	<XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa3Periodo")> _
	Public Property Fk_AvaliacaoQuantitativaQualitativa3Periodo() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo, value)
		End Set
	End Property
	
	''' <summary>
	''' NULL control for position 15, with the same fill-with-0 rule as the other integer HasValue
	''' properties.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_AvaliacaoQuantitativaQualitativa3PeriodoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo) Is Nothing Then
				SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 16 integer. Example: NULL reads 0, and a stored 4 reads 4.
	''' </summary>
	<XmlAttribute("Fk_Alinea3Periodo")> _
	Public Property Fk_Alinea3Periodo() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea3Periodo)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Alinea3Periodo, value)
		End Set
	End Property
	
	''' <summary>
	''' Distinguishes an empty FK_Alinea3Periodo from one holding 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_Alinea3PeriodoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea3Periodo) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_Alinea3Periodo, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea3Periodo) Is Nothing Then
				SetColumnValue(Columns.Fk_Alinea3Periodo, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 17 count. An empty column reads as 0.
	''' </summary>
	<XmlAttribute("FaltasJustificadas3Periodo")> _
	Public Property FaltasJustificadas3Periodo() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasJustificadas3Periodo)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.FaltasJustificadas3Periodo, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting True on a column holding 6 leaves 6 in place. Only a NULL column is changed, to 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property FaltasJustificadas3PeriodoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasJustificadas3Periodo) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.FaltasJustificadas3Periodo, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasJustificadas3Periodo) Is Nothing Then
				SetColumnValue(Columns.FaltasJustificadas3Periodo, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 18 count, closing the three four-column groups.
	''' </summary>
	<XmlAttribute("FaltasInjustificadas3Periodo")> _
	Public Property FaltasInjustificadas3Periodo() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasInjustificadas3Periodo)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.FaltasInjustificadas3Periodo, value)
		End Set
	End Property
	
	''' <summary>
	''' Reports and sets NULL for the last digit-3 count.
	''' </summary>
	<XmlIgnore()> _
	Public Property FaltasInjustificadas3PeriodoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasInjustificadas3Periodo) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.FaltasInjustificadas3Periodo, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasInjustificadas3Periodo) Is Nothing Then
				SetColumnValue(Columns.FaltasInjustificadas3Periodo, 0)
			End If
		End Set
	End Property
	
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
			Dim result As DateTime 
			Dim dataValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
   			If Not dataValue.HasValue Then
				result = New DateTime(1900, 1, 1)
			Else
   				result = dataValue.Value
			End If
   			Return result 
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	
	''' <summary>
	''' Only this member shows whether CreatedOn is actually stored. Setting True on an empty column
	''' writes 1900-01-01.
	''' </summary>
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	
	''' <summary>
	''' String columns have no HasValue companion. The raw column value is returned as is, and
	''' whatever string is assigned, including Nothing, is passed straight to the column store. The
	''' schema declares a 50-character AnsiString.
	''' </summary>
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 21. NULL reads as 1900-01-01, so code that checks for an unset modification date
	''' has to use ModifiedOnHasValue.
	''' </summary>
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
		Get
			Dim result As DateTime 
			Dim dataValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
   			If Not dataValue.HasValue Then
				result = New DateTime(1900, 1, 1)
			Else
   				result = dataValue.Value
			End If
   			Return result 
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting False clears ModifiedOn to NULL. Setting True fills an empty one with 1900-01-01.
	''' </summary>
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 22 string, declared with the same 50-character limit as CreatedBy and passed
	''' through without conversion.
	''' </summary>
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 23, first of the 1P integer triple. NULL reads as 0.
	''' </summary>
	<XmlAttribute("AulasPrevistas1P")> _
	Public Property AulasPrevistas1P() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasPrevistas1P)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AulasPrevistas1P, value)
		End Set
	End Property
	
	''' <summary>
	''' Keeps an unrecorded AulasPrevistas1P apart from a recorded 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property AulasPrevistas1PHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasPrevistas1P) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.AulasPrevistas1P, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasPrevistas1P) Is Nothing Then
				SetColumnValue(Columns.AulasPrevistas1P, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 24 integer. An empty column reads 0, so totals that sum these properties count
	''' empty columns as zero.
	''' </summary>
	<XmlAttribute("AulasDadas1P")> _
	Public Property AulasDadas1P() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasDadas1P)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AulasDadas1P, value)
		End Set
	End Property
	
	''' <summary>
	''' Clearing writes NULL. Filling an empty column writes 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property AulasDadas1PHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasDadas1P) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.AulasDadas1P, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasDadas1P) Is Nothing Then
				SetColumnValue(Columns.AulasDadas1P, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 25, closing the 1P triple, read with the usual NULL-to-0 rule.
	''' </summary>
	<XmlAttribute("AulasAssistidas1P")> _
	Public Property AulasAssistidas1P() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasAssistidas1P)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AulasAssistidas1P, value)
		End Set
	End Property
	
	''' <summary>
	''' True once AulasAssistidas1P is non-NULL, even when it is 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property AulasAssistidas1PHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasAssistidas1P) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.AulasAssistidas1P, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasAssistidas1P) Is Nothing Then
				SetColumnValue(Columns.AulasAssistidas1P, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 26, opening the 2P triple, behaving like its 1P counterpart.
	''' </summary>
	<XmlAttribute("AulasPrevistas2P")> _
	Public Property AulasPrevistas2P() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasPrevistas2P)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AulasPrevistas2P, value)
		End Set
	End Property
	
	''' <summary>
	''' NULL control for AulasPrevistas2P.
	''' </summary>
	<XmlIgnore()> _
	Public Property AulasPrevistas2PHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasPrevistas2P) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.AulasPrevistas2P, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasPrevistas2P) Is Nothing Then
				SetColumnValue(Columns.AulasPrevistas2P, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 27 integer. Example: NULL reads 0, and a stored 12 reads 12.
	''' </summary>
	<XmlAttribute("AulasDadas2P")> _
	Public Property AulasDadas2P() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasDadas2P)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AulasDadas2P, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting True never replaces an existing value. It only fills NULL with 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property AulasDadas2PHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasDadas2P) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.AulasDadas2P, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasDadas2P) Is Nothing Then
				SetColumnValue(Columns.AulasDadas2P, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 28, closing the 2P triple.
	''' </summary>
	<XmlAttribute("AulasAssistidas2P")> _
	Public Property AulasAssistidas2P() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasAssistidas2P)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AulasAssistidas2P, value)
		End Set
	End Property
	
	''' <summary>
	''' Distinguishes NULL from 0 for AulasAssistidas2P.
	''' </summary>
	<XmlIgnore()> _
	Public Property AulasAssistidas2PHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasAssistidas2P) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.AulasAssistidas2P, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasAssistidas2P) Is Nothing Then
				SetColumnValue(Columns.AulasAssistidas2P, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 29, opening the 3P triple. An empty column reads 0.
	''' </summary>
	<XmlAttribute("AulasPrevistas3P")> _
	Public Property AulasPrevistas3P() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasPrevistas3P)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AulasPrevistas3P, value)
		End Set
	End Property
	
	''' <summary>
	''' Set False to store NULL for AulasPrevistas3P.
	''' </summary>
	<XmlIgnore()> _
	Public Property AulasPrevistas3PHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasPrevistas3P) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.AulasPrevistas3P, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasPrevistas3P) Is Nothing Then
				SetColumnValue(Columns.AulasPrevistas3P, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 30 integer with the standard NULL-to-0 read.
	''' </summary>
	<XmlAttribute("AulasDadas3P")> _
	Public Property AulasDadas3P() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasDadas3P)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AulasDadas3P, value)
		End Set
	End Property
	
	''' <summary>
	''' True when AulasDadas3P holds a value, including 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property AulasDadas3PHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasDadas3P) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.AulasDadas3P, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasDadas3P) Is Nothing Then
				SetColumnValue(Columns.AulasDadas3P, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 31, the last integer triple member before the Intercalar columns.
	''' </summary>
	<XmlAttribute("AulasAssistidas3P")> _
	Public Property AulasAssistidas3P() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasAssistidas3P)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AulasAssistidas3P, value)
		End Set
	End Property
	
	''' <summary>
	''' Fills an empty AulasAssistidas3P with 0 when set True, and writes NULL when set False.
	''' </summary>
	<XmlIgnore()> _
	Public Property AulasAssistidas3PHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasAssistidas3P) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.AulasAssistidas3P, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.AulasAssistidas3P) Is Nothing Then
				SetColumnValue(Columns.AulasAssistidas3P, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 32, first of the three Intercalar evaluation integers. NULL reads as 0.
	''' </summary>
	<XmlAttribute("Fk_Avaliacao1PeriodoIntercalar")> _
	Public Property Fk_Avaliacao1PeriodoIntercalar() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Avaliacao1PeriodoIntercalar)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Avaliacao1PeriodoIntercalar, value)
		End Set
	End Property
	
	''' <summary>
	''' Only this member reveals whether FK_Avaliacao1PeriodoIntercalar is NULL.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_Avaliacao1PeriodoIntercalarHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Avaliacao1PeriodoIntercalar) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_Avaliacao1PeriodoIntercalar, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Avaliacao1PeriodoIntercalar) Is Nothing Then
				SetColumnValue(Columns.Fk_Avaliacao1PeriodoIntercalar, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 33 integer, paired by name with position 32 and position 34.
	''' </summary>
	<XmlAttribute("Fk_Avaliacao2PeriodoIntercalar")> _
	Public Property Fk_Avaliacao2PeriodoIntercalar() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Avaliacao2PeriodoIntercalar)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Avaliacao2PeriodoIntercalar, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting True keeps an existing value and fills an empty column with 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_Avaliacao2PeriodoIntercalarHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Avaliacao2PeriodoIntercalar) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_Avaliacao2PeriodoIntercalar, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Avaliacao2PeriodoIntercalar) Is Nothing Then
				SetColumnValue(Columns.Fk_Avaliacao2PeriodoIntercalar, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 34. An empty column reads 0.
	''' </summary>
	<XmlAttribute("Fk_Avaliacao3PeriodoIntercalar")> _
	Public Property Fk_Avaliacao3PeriodoIntercalar() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Avaliacao3PeriodoIntercalar)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Avaliacao3PeriodoIntercalar, value)
		End Set
	End Property
	
	''' <summary>
	''' NULL control for the third Intercalar evaluation column.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_Avaliacao3PeriodoIntercalarHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Avaliacao3PeriodoIntercalar) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_Avaliacao3PeriodoIntercalar, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Avaliacao3PeriodoIntercalar) Is Nothing Then
				SetColumnValue(Columns.Fk_Avaliacao3PeriodoIntercalar, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 35, first of the three Intercalar Alinea integers. NULL reads as 0.
	''' </summary>
	<XmlAttribute("Fk_Alinea1PeriodoIntercalar")> _
	Public Property Fk_Alinea1PeriodoIntercalar() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea1PeriodoIntercalar)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Alinea1PeriodoIntercalar, value)
		End Set
	End Property
	
	''' <summary>
	''' Distinguishes NULL from 0 for FK_Alinea1PeriodoIntercalar.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_Alinea1PeriodoIntercalarHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea1PeriodoIntercalar) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_Alinea1PeriodoIntercalar, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea1PeriodoIntercalar) Is Nothing Then
				SetColumnValue(Columns.Fk_Alinea1PeriodoIntercalar, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 36 integer with the same NULL-to-0 read as its neighbours.
	''' </summary>
	<XmlAttribute("Fk_Alinea2PeriodoIntercalar")> _
	Public Property Fk_Alinea2PeriodoIntercalar() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea2PeriodoIntercalar)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Alinea2PeriodoIntercalar, value)
		End Set
	End Property
	
	''' <summary>
	''' Set False to clear to NULL. Set True fills with 0 only when the column is empty.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_Alinea2PeriodoIntercalarHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea2PeriodoIntercalar) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_Alinea2PeriodoIntercalar, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea2PeriodoIntercalar) Is Nothing Then
				SetColumnValue(Columns.Fk_Alinea2PeriodoIntercalar, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 37, last of the integer columns before the Nota strings begin at position 38.
	''' </summary>
	<XmlAttribute("Fk_Alinea3PeriodoIntercalar")> _
	Public Property Fk_Alinea3PeriodoIntercalar() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea3PeriodoIntercalar)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Alinea3PeriodoIntercalar, value)
		End Set
	End Property
	
	''' <summary>
	''' True when FK_Alinea3PeriodoIntercalar is non-NULL.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_Alinea3PeriodoIntercalarHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea3PeriodoIntercalar) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_Alinea3PeriodoIntercalar, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Alinea3PeriodoIntercalar) Is Nothing Then
				SetColumnValue(Columns.Fk_Alinea3PeriodoIntercalar, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 38 string, passed through unchanged. The schema declares it as a 50-character
	''' AnsiString, shorter than the 250-character description that follows.
	''' </summary>
	<XmlAttribute("Nota1P")> _
	Public Property Nota1P() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota1P)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota1P, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 39. A 250-character AnsiString column with no HasValue companion, like every string
	''' column here.
	''' </summary>
	<XmlAttribute("Nota1PDescricao")> _
	Public Property Nota1PDescricao() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota1PDescricao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota1PDescricao, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 40. NULL reads as False, so a missing flag and a stored False look identical here.
	''' </summary>
	<XmlAttribute("Nota1PPositiva")> _
	Public Property Nota1PPositiva() As Boolean
		Get
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota1PPositiva)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Nota1PPositiva, value)
		End Set
	End Property
	
	''' <summary>
	''' The only way to tell a NULL Nota1PPositiva from a stored False. Setting True on an empty
	''' column writes False, which leaves the getter's result unchanged.
	''' </summary>
	<XmlIgnore()> _
	Public Property Nota1PPositivaHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota1PPositiva) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Nota1PPositiva, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota1PPositiva) Is Nothing Then
				' Filling with False mirrors the integer columns' fill with 0: the column becomes
				' non-NULL while the typed getter keeps reporting False.
				SetColumnValue(Columns.Nota1PPositiva, false)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 41 string, 50 characters, first of the 2P Nota triple.
	''' </summary>
	<XmlAttribute("Nota2P")> _
	Public Property Nota2P() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota2P)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota2P, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 42 description, declared 250 characters.
	''' </summary>
	<XmlAttribute("Nota2PDescricao")> _
	Public Property Nota2PDescricao() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota2PDescricao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota2PDescricao, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 43 Boolean. An empty column reads False.
	''' </summary>
	<XmlAttribute("Nota2PPositiva")> _
	Public Property Nota2PPositiva() As Boolean
		Get
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota2PPositiva)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Nota2PPositiva, value)
		End Set
	End Property
	
	''' <summary>
	''' Separates NULL from False for Nota2PPositiva. Setting False stores NULL, not the value
	''' False.
	''' </summary>
	<XmlIgnore()> _
	Public Property Nota2PPositivaHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota2PPositiva) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Nota2PPositiva, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota2PPositiva) Is Nothing Then
				SetColumnValue(Columns.Nota2PPositiva, false)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 44 string, opening the 3P Nota triple.
	''' </summary>
	<XmlAttribute("Nota3P")> _
	Public Property Nota3P() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota3P)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota3P, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 45 description, 250 characters.
	''' </summary>
	<XmlAttribute("Nota3PDescricao")> _
	Public Property Nota3PDescricao() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota3PDescricao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota3PDescricao, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 46 Boolean, read with the NULL-to-False rule.
	''' </summary>
	<XmlAttribute("Nota3PPositiva")> _
	Public Property Nota3PPositiva() As Boolean
		Get
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota3PPositiva)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Nota3PPositiva, value)
		End Set
	End Property
	
	''' <summary>
	''' Note that setting this property to False clears the column to NULL, which is different from
	''' assigning False to Nota3PPositiva.
	''' </summary>
	<XmlIgnore()> _
	Public Property Nota3PPositivaHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota3PPositiva) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Nota3PPositiva, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota3PPositiva) Is Nothing Then
				SetColumnValue(Columns.Nota3PPositiva, false)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 47, first Intercalar Nota string, declared like Nota1P.
	''' </summary>
	<XmlAttribute("Nota1PIntercalar")> _
	Public Property Nota1PIntercalar() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota1PIntercalar)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota1PIntercalar, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 48 description, 250 characters.
	''' </summary>
	<XmlAttribute("Nota1PIntercalarDescricao")> _
	Public Property Nota1PIntercalarDescricao() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota1PIntercalarDescricao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota1PIntercalarDescricao, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 49 Boolean. NULL reads as False.
	''' </summary>
	<XmlAttribute("Nota1PIntercalarPositiva")> _
	Public Property Nota1PIntercalarPositiva() As Boolean
		Get
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota1PIntercalarPositiva)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Nota1PIntercalarPositiva, value)
		End Set
	End Property
	
	''' <summary>
	''' NULL control for Nota1PIntercalarPositiva. When the column is empty, True fills it with
	''' False.
	''' </summary>
	<XmlIgnore()> _
	Public Property Nota1PIntercalarPositivaHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota1PIntercalarPositiva) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Nota1PIntercalarPositiva, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota1PIntercalarPositiva) Is Nothing Then
				SetColumnValue(Columns.Nota1PIntercalarPositiva, false)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 50 string, opening the second Intercalar Nota triple.
	''' </summary>
	<XmlAttribute("Nota2PIntercalar")> _
	Public Property Nota2PIntercalar() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota2PIntercalar)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota2PIntercalar, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 51 description.
	''' </summary>
	<XmlAttribute("Nota2PIntercalarDescricao")> _
	Public Property Nota2PIntercalarDescricao() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota2PIntercalarDescricao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota2PIntercalarDescricao, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 52 Boolean with the NULL-to-False read.
	''' </summary>
	<XmlAttribute("Nota2PIntercalarPositiva")> _
	Public Property Nota2PIntercalarPositiva() As Boolean
		Get
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota2PIntercalarPositiva)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Nota2PIntercalarPositiva, value)
		End Set
	End Property
	
	''' <summary>
	''' Distinguishes an empty Nota2PIntercalarPositiva from a stored False.
	''' </summary>
	<XmlIgnore()> _
	Public Property Nota2PIntercalarPositivaHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota2PIntercalarPositiva) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Nota2PIntercalarPositiva, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota2PIntercalarPositiva) Is Nothing Then
				SetColumnValue(Columns.Nota2PIntercalarPositiva, false)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 53 string, opening the last Intercalar Nota triple.
	''' </summary>
	<XmlAttribute("Nota3PIntercalar")> _
	Public Property Nota3PIntercalar() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota3PIntercalar)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota3PIntercalar, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 54 description, 250 characters.
	''' </summary>
	<XmlAttribute("Nota3PIntercalarDescricao")> _
	Public Property Nota3PIntercalarDescricao() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota3PIntercalarDescricao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota3PIntercalarDescricao, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 55 Boolean, the last of the nine Boolean-bearing Nota triples' flags.
	''' </summary>
	<XmlAttribute("Nota3PIntercalarPositiva")> _
	Public Property Nota3PIntercalarPositiva() As Boolean
		Get
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota3PIntercalarPositiva)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Nota3PIntercalarPositiva, value)
		End Set
	End Property
	
	''' <summary>
	''' Set False to store NULL. Set True to fill an empty column with False.
	''' </summary>
	<XmlIgnore()> _
	Public Property Nota3PIntercalarPositivaHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota3PIntercalarPositiva) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Nota3PIntercalarPositiva, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota3PIntercalarPositiva) Is Nothing Then
				SetColumnValue(Columns.Nota3PIntercalarPositiva, false)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 56. It reads through Columns.Fk_Avaliacao, whose string keeps the schema's Fk_
	''' spelling. NULL reads as 0.
	''' </summary>
	<XmlAttribute("Fk_Avaliacao")> _
	Public Property Fk_Avaliacao() As Integer
		Get
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Avaliacao)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Avaliacao, value)
		End Set
	End Property
	
	''' <summary>
	''' Distinguishes NULL from 0 for Fk_Avaliacao, with the same fill-with-0 rule as the other
	''' integer columns.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_AvaliacaoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Avaliacao) IsNot Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			If (value = False) Then
				SetColumnValue(Columns.Fk_Avaliacao, Nothing)
			Else If value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Avaliacao) Is Nothing Then
				SetColumnValue(Columns.Fk_Avaliacao, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Position 57 string, declared 255 characters, passed through unchanged.
	''' </summary>
	<XmlAttribute("Nota1PFantasia")> _
	Public Property Nota1PFantasia() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota1PFantasia)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota1PFantasia, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 58, the second Fantasia string, also 255 characters.
	''' </summary>
	<XmlAttribute("Nota2PFantasia")> _
	Public Property Nota2PFantasia() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota2PFantasia)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota2PFantasia, value)
		End Set
	End Property
	
	''' <summary>
	''' Position 59, the last column in the schema and the highest index read by the Column
	''' accessors.
	''' </summary>
	<XmlAttribute("Nota3PFantasia")> _
	Public Property Nota3PFantasia() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota3PFantasia)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nota3PFantasia, value)
		End Set
	End Property
	
#End Region
	

	
#Region "Shared DB Methods"

''' <summary>
''' Inserts a record
''' </summary>
 Public Shared Sub Insert(varFk_Disciplina As Integer,varFk_Matricula As Integer,varOrdem As Integer,varFk_TipoAvaliacao As Integer,varFk_SituacaoMatricula As Integer,varDataSituacao As DateTime,varFk_AvaliacaoQuantitativaQualitativa1Periodo As Integer,varFk_Alinea1Periodo As Integer,varFaltasJustificadas1Periodo As Integer,varFaltasInjustificadas1Periodo As Integer,varFk_AvaliacaoQuantitativaQualitativa2Periodo As Integer,varFk_Alinea2Periodo As Integer,varFaltasJustificadas2Periodo As Integer,varFaltasInjustificadas2Periodo As Integer,varFk_AvaliacaoQuantitativaQualitativa3Periodo As Integer,varFk_Alinea3Periodo As Integer,varFaltasJustificadas3Periodo As Integer,varFaltasInjustificadas3Periodo As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varAulasPrevistas1P As Integer,varAulasDadas1P As Integer,varAulasAssistidas1P As Integer,varAulasPrevistas2P As Integer,varAulasDadas2P As Integer,varAulasAssistidas2P As Integer,varAulasPrevistas3P As Integer,varAulasDadas3P As Integer,varAulasAssistidas3P As Integer,varFk_Avaliacao1PeriodoIntercalar As Integer,varFk_Avaliacao2PeriodoIntercalar As Integer,varFk_Avaliacao3PeriodoIntercalar As Integer,varFk_Alinea1PeriodoIntercalar As Integer,varFk_Alinea2PeriodoIntercalar As Integer,varFk_Alinea3PeriodoIntercalar As Integer,varNota1P As String,varNota1PDescricao As String,varNota1PPositiva As Boolean,varNota2P As String,varNota2PDescricao As String,varNota2PPositiva As Boolean,varNota3P As String,varNota3PDescricao As String,varNota3PPositiva As Boolean,varNota1PIntercalar As String,varNota1PIntercalarDescricao As String,varNota1PIntercalarPositiva As Boolean,varNota2PIntercalar As String,varNota2PIntercalarDescricao As String,varNota2PIntercalarPositiva As Boolean,varNota3PIntercalar As String,varNota3PIntercalarDescricao As String,varNota3PIntercalarPositiva As Boolean,varFk_Avaliacao As Integer,varNota1PFantasia As String,varNota2PFantasia As String,varNota3PFantasia As String)
	' Insert takes one argument per column except the auto-increment key, in schema order.
	' Integer, Boolean and DateTime arguments cannot be Nothing, so every such column is written
	' with a concrete value. Passing 0 for varOrdem stores 0, not NULL. The parameterless
	' constructor applies defaults and marks the record new before these assignments overwrite the
	' defaults.
	Dim item As New AdicaoCurriculoAluno()
	
	' Every assignment goes through the typed property setters, so values reach the column store
	' under the Columns names. Example: varFk_Disciplina = 5 is stored under "FK_Disciplina".
	item.Fk_Disciplina = varFk_Disciplina
	
	item.Fk_Matricula = varFk_Matricula
	
	item.Ordem = varOrdem
	
	item.Fk_TipoAvaliacao = varFk_TipoAvaliacao
	
	item.Fk_SituacaoMatricula = varFk_SituacaoMatricula
	
	' The date is stored as given. A default DateTime argument is written as that value, not as
	' NULL and not as 1900-01-01.
	item.DataSituacao = varDataSituacao
	
	item.Fk_AvaliacaoQuantitativaQualitativa1Periodo = varFk_AvaliacaoQuantitativaQualitativa1Periodo
	
	item.Fk_Alinea1Periodo = varFk_Alinea1Periodo
	
	item.FaltasJustificadas1Periodo = varFaltasJustificadas1Periodo
	
	item.FaltasInjustificadas1Periodo = varFaltasInjustificadas1Periodo
	
	item.Fk_AvaliacaoQuantitativaQualitativa2Periodo = varFk_AvaliacaoQuantitativaQualitativa2Periodo
	
	item.Fk_Alinea2Periodo = varFk_Alinea2Periodo
	
	item.FaltasJustificadas2Periodo = varFaltasJustificadas2Periodo
	
	item.FaltasInjustificadas2Periodo = varFaltasInjustificadas2Periodo
	
	item.Fk_AvaliacaoQuantitativaQualitativa3Periodo = varFk_AvaliacaoQuantitativaQualitativa3Periodo
	
	item.Fk_Alinea3Periodo = varFk_Alinea3Periodo
	
	item.FaltasJustificadas3Periodo = varFaltasJustificadas3Periodo
	
	item.FaltasInjustificadas3Periodo = varFaltasInjustificadas3Periodo
	
	' The four values from CreatedOn to ModifiedBy are copied from the arguments like any other
	' column. String arguments such as varCreatedBy may be Nothing, and strings are the only
	' columns these shared methods can leave without a concrete value.
	item.CreatedOn = varCreatedOn
	
	item.CreatedBy = varCreatedBy
	
	item.ModifiedOn = varModifiedOn
	
	item.ModifiedBy = varModifiedBy
	
	item.AulasPrevistas1P = varAulasPrevistas1P
	
	item.AulasDadas1P = varAulasDadas1P
	
	item.AulasAssistidas1P = varAulasAssistidas1P
	
	item.AulasPrevistas2P = varAulasPrevistas2P
	
	item.AulasDadas2P = varAulasDadas2P
	
	item.AulasAssistidas2P = varAulasAssistidas2P
	
	item.AulasPrevistas3P = varAulasPrevistas3P
	
	item.AulasDadas3P = varAulasDadas3P
	
	item.AulasAssistidas3P = varAulasAssistidas3P
	
	item.Fk_Avaliacao1PeriodoIntercalar = varFk_Avaliacao1PeriodoIntercalar
	
	item.Fk_Avaliacao2PeriodoIntercalar = varFk_Avaliacao2PeriodoIntercalar
	
	item.Fk_Avaliacao3PeriodoIntercalar = varFk_Avaliacao3PeriodoIntercalar
	
	item.Fk_Alinea1PeriodoIntercalar = varFk_Alinea1PeriodoIntercalar
	
	item.Fk_Alinea2PeriodoIntercalar = varFk_Alinea2PeriodoIntercalar
	
	item.Fk_Alinea3PeriodoIntercalar = varFk_Alinea3PeriodoIntercalar
	
	' The Nota strings are copied without any length check in this method, even though the schema
	' declares 50, 250 and 255 character limits for them.
	item.Nota1P = varNota1P
	
	item.Nota1PDescricao = varNota1PDescricao
	
	' Boolean arguments are always written, so a False argument stores False and never NULL.
	item.Nota1PPositiva = varNota1PPositiva
	
	item.Nota2P = varNota2P
	
	item.Nota2PDescricao = varNota2PDescricao
	
	item.Nota2PPositiva = varNota2PPositiva
	
	item.Nota3P = varNota3P
	
	item.Nota3PDescricao = varNota3PDescricao
	
	item.Nota3PPositiva = varNota3PPositiva
	
	item.Nota1PIntercalar = varNota1PIntercalar
	
	item.Nota1PIntercalarDescricao = varNota1PIntercalarDescricao
	
	item.Nota1PIntercalarPositiva = varNota1PIntercalarPositiva
	
	item.Nota2PIntercalar = varNota2PIntercalar
	
	item.Nota2PIntercalarDescricao = varNota2PIntercalarDescricao
	
	item.Nota2PIntercalarPositiva = varNota2PIntercalarPositiva
	
	item.Nota3PIntercalar = varNota3PIntercalar
	
	item.Nota3PIntercalarDescricao = varNota3PIntercalarDescricao
	
	item.Nota3PIntercalarPositiva = varNota3PIntercalarPositiva
	
	item.Fk_Avaliacao = varFk_Avaliacao
	
	item.Nota1PFantasia = varNota1PFantasia
	
	item.Nota2PFantasia = varNota2PFantasia
	
	item.Nota3PFantasia = varNota3PFantasia
	
	' Save receives the current identity's name. Inside a web request that is the request user;
	' otherwise it is the thread principal. This lets the same method run from pages and from code
	' outside a request.
	If System.Web.HttpContext.Current IsNot Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End If
End Sub

''' <summary>
''' Updates a record
''' </summary>
Public Shared Sub Update(varPk_AdicaoCurriculoAluno As Integer,varFk_Disciplina As Integer,varFk_Matricula As Integer,varOrdem As Integer,varFk_TipoAvaliacao As Integer,varFk_SituacaoMatricula As Integer,varDataSituacao As DateTime,varFk_AvaliacaoQuantitativaQualitativa1Periodo As Integer,varFk_Alinea1Periodo As Integer,varFaltasJustificadas1Periodo As Integer,varFaltasInjustificadas1Periodo As Integer,varFk_AvaliacaoQuantitativaQualitativa2Periodo As Integer,varFk_Alinea2Periodo As Integer,varFaltasJustificadas2Periodo As Integer,varFaltasInjustificadas2Periodo As Integer,varFk_AvaliacaoQuantitativaQualitativa3Periodo As Integer,varFk_Alinea3Periodo As Integer,varFaltasJustificadas3Periodo As Integer,varFaltasInjustificadas3Periodo As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varAulasPrevistas1P As Integer,varAulasDadas1P As Integer,varAulasAssistidas1P As Integer,varAulasPrevistas2P As Integer,varAulasDadas2P As Integer,varAulasAssistidas2P As Integer,varAulasPrevistas3P As Integer,varAulasDadas3P As Integer,varAulasAssistidas3P As Integer,varFk_Avaliacao1PeriodoIntercalar As Integer,varFk_Avaliacao2PeriodoIntercalar As Integer,varFk_Avaliacao3PeriodoIntercalar As Integer,varFk_Alinea1PeriodoIntercalar As Integer,varFk_Alinea2PeriodoIntercalar As Integer,varFk_Alinea3PeriodoIntercalar As Integer,varNota1P As String,varNota1PDescricao As String,varNota1PPositiva As Boolean,varNota2P As String,varNota2PDescricao As String,varNota2PPositiva As Boolean,varNota3P As String,varNota3PDescricao As String,varNota3PPositiva As Boolean,varNota1PIntercalar As String,varNota1PIntercalarDescricao As String,varNota1PIntercalarPositiva As Boolean,varNota2PIntercalar As String,varNota2PIntercalarDescricao As String,varNota2PIntercalarPositiva As Boolean,varNota3PIntercalar As String,varNota3PIntercalarDescricao As String,varNota3PIntercalarPositiva As Boolean,varFk_Avaliacao As Integer,varNota1PFantasia As String,varNota2PFantasia As String,varNota3PFantasia As String)
	' Update does not load the existing row. It builds a fresh instance, copies every argument in
	' including the key, and marks it as not new. Every column is therefore overwritten. Example:
	' Update(42, …) with varOrdem = 0 and varNota1P = Nothing sets Ordem to 0 and Nota1P to
	' Nothing on row 42, whatever they held before.
	Dim item As New AdicaoCurriculoAluno()
	
		' The key chooses the row that the later save overwrites. A key that matches no row is not
		' checked here.
		item.Pk_AdicaoCurriculoAluno = varPk_AdicaoCurriculoAluno
	
		item.Fk_Disciplina = varFk_Disciplina
	
		item.Fk_Matricula = varFk_Matricula
	
		item.Ordem = varOrdem
	
		item.Fk_TipoAvaliacao = varFk_TipoAvaliacao
	
		item.Fk_SituacaoMatricula = varFk_SituacaoMatricula
	
		item.DataSituacao = varDataSituacao
	
		item.Fk_AvaliacaoQuantitativaQualitativa1Periodo = varFk_AvaliacaoQuantitativaQualitativa1Periodo
	
		item.Fk_Alinea1Periodo = varFk_Alinea1Periodo
	
		item.FaltasJustificadas1Periodo = varFaltasJustificadas1Periodo
	
		item.FaltasInjustificadas1Periodo = varFaltasInjustificadas1Periodo
	
		item.Fk_AvaliacaoQuantitativaQualitativa2Periodo = varFk_AvaliacaoQuantitativaQualitativa2Periodo
	
		item.Fk_Alinea2Periodo = varFk_Alinea2Periodo
	
		item.FaltasJustificadas2Periodo = varFaltasJustificadas2Periodo
	
		item.FaltasInjustificadas2Periodo = varFaltasInjustificadas2Periodo
	
		item.Fk_AvaliacaoQuantitativaQualitativa3Periodo = varFk_AvaliacaoQuantitativaQualitativa3Periodo
	
		item.Fk_Alinea3Periodo = varFk_Alinea3Periodo
	
		item.FaltasJustificadas3Periodo = varFaltasJustificadas3Periodo
	
		item.FaltasInjustificadas3Periodo = varFaltasInjustificadas3Periodo
	
		' CreatedOn and CreatedBy are overwritten too, so callers must pass the stored values back
		' in if those should stay unchanged.
		item.CreatedOn = varCreatedOn
	
		item.CreatedBy = varCreatedBy
	
		item.ModifiedOn = varModifiedOn
	
		item.ModifiedBy = varModifiedBy
	
		item.AulasPrevistas1P = varAulasPrevistas1P
	
		item.AulasDadas1P = varAulasDadas1P
	
		item.AulasAssistidas1P = varAulasAssistidas1P
	
		item.AulasPrevistas2P = varAulasPrevistas2P
	
		item.AulasDadas2P = varAulasDadas2P
	
		item.AulasAssistidas2P = varAulasAssistidas2P
	
		item.AulasPrevistas3P = varAulasPrevistas3P
	
		item.AulasDadas3P = varAulasDadas3P
	
		item.AulasAssistidas3P = varAulasAssistidas3P
	
		item.Fk_Avaliacao1PeriodoIntercalar = varFk_Avaliacao1PeriodoIntercalar
	
		item.Fk_Avaliacao2PeriodoIntercalar = varFk_Avaliacao2PeriodoIntercalar
	
		item.Fk_Avaliacao3PeriodoIntercalar = varFk_Avaliacao3PeriodoIntercalar
	
		item.Fk_Alinea1PeriodoIntercalar = varFk_Alinea1PeriodoIntercalar
	
		item.Fk_Alinea2PeriodoIntercalar = varFk_Alinea2PeriodoIntercalar
	
		item.Fk_Alinea3PeriodoIntercalar = varFk_Alinea3PeriodoIntercalar
	
		item.Nota1P = varNota1P
	
		item.Nota1PDescricao = varNota1PDescricao
	
		item.Nota1PPositiva = varNota1PPositiva
	
		item.Nota2P = varNota2P
	
		item.Nota2PDescricao = varNota2PDescricao
	
		item.Nota2PPositiva = varNota2PPositiva
	
		item.Nota3P = varNota3P
	
		item.Nota3PDescricao = varNota3PDescricao
	
		item.Nota3PPositiva = varNota3PPositiva
	
		item.Nota1PIntercalar = varNota1PIntercalar
	
		item.Nota1PIntercalarDescricao = varNota1PIntercalarDescricao
	
		item.Nota1PIntercalarPositiva = varNota1PIntercalarPositiva
	
		item.Nota2PIntercalar = varNota2PIntercalar
	
		item.Nota2PIntercalarDescricao = varNota2PIntercalarDescricao
	
		item.Nota2PIntercalarPositiva = varNota2PIntercalarPositiva
	
		item.Nota3PIntercalar = varNota3PIntercalar
	
		item.Nota3PIntercalarDescricao = varNota3PIntercalarDescricao
	
		item.Nota3PIntercalarPositiva = varNota3PIntercalarPositiva
	
		item.Fk_Avaliacao = varFk_Avaliacao
	
		item.Nota1PFantasia = varNota1PFantasia
	
		item.Nota2PFantasia = varNota2PFantasia
	
		item.Nota3PFantasia = varNota3PFantasia
	
	' Clearing IsNew after the assignments is what makes the save target the existing row with
	' this key. Without this line, the record would still carry the new mark set by the
	' constructor.
	item.IsNew = False
	
	' The identity choice matches Insert: the request user when an HttpContext exists, otherwise
	' the thread principal.
	If System.Web.HttpContext.Current IsNot Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End If
End Sub
#End Region
    
    
#Region "Columns Struct"
    ''' <summary>
    ''' Positional accessors. Each one returns Schema.Columns at a fixed index, so the indices must
    ''' follow the Add order in GetTableSchema. Reading any of them builds the schema on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_AdicaoCurriculoAlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_Disciplina, the first column after the key.
            Return Schema.Columns(1)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get 
    End Property
        
    Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_TipoAvaliacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_SituacaoMatriculaColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is FK_SituacaoMatricula, the last single integer before the date column.
            Return Schema.Columns(5)
        End Get 
    End Property
        
    Public Shared ReadOnly Property DataSituacaoColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is DataSituacao, the first DateTime in the schema.
            Return Schema.Columns(6)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativa1PeriodoColumn() As TableSchema.TableColumn
        Get
            ' Indices 7–18 cover the three four-column digit groups, in the order they were added.
            Return Schema.Columns(7)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_Alinea1PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get 
    End Property
        
    Public Shared ReadOnly Property FaltasJustificadas1PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get 
    End Property
        
    Public Shared ReadOnly Property FaltasInjustificadas1PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativa2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_Alinea2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get 
    End Property
        
    Public Shared ReadOnly Property FaltasJustificadas2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get 
    End Property
        
    Public Shared ReadOnly Property FaltasInjustificadas2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativa3PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_Alinea3PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get 
    End Property
        
    Public Shared ReadOnly Property FaltasJustificadas3PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get 
    End Property
        
    Public Shared ReadOnly Property FaltasInjustificadas3PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get 
    End Property
        
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Indices 19–22 are CreatedOn, CreatedBy, ModifiedOn and ModifiedBy.
            Return Schema.Columns(19)
        End Get 
    End Property
        
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get 
    End Property
        
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get 
    End Property
        
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get 
    End Property
        
    Public Shared ReadOnly Property AulasPrevistas1PColumn() As TableSchema.TableColumn
        Get
            ' Indices 23–31 are the three Aulas triples with suffixes 1P, 2P and 3P.
            Return Schema.Columns(23)
        End Get 
    End Property
        
    Public Shared ReadOnly Property AulasDadas1PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get 
    End Property
        
    Public Shared ReadOnly Property AulasAssistidas1PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get 
    End Property
        
    Public Shared ReadOnly Property AulasPrevistas2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get 
    End Property
        
    Public Shared ReadOnly Property AulasDadas2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get 
    End Property
        
    Public Shared ReadOnly Property AulasAssistidas2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get 
    End Property
        
    Public Shared ReadOnly Property AulasPrevistas3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get 
    End Property
        
    Public Shared ReadOnly Property AulasDadas3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get 
    End Property
        
    Public Shared ReadOnly Property AulasAssistidas3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_Avaliacao1PeriodoIntercalarColumn() As TableSchema.TableColumn
        Get
            ' Indices 32–37 are the six Intercalar integers: three evaluation columns, then three
            ' Alinea columns.
            Return Schema.Columns(32)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_Avaliacao2PeriodoIntercalarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_Avaliacao3PeriodoIntercalarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_Alinea1PeriodoIntercalarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_Alinea2PeriodoIntercalarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_Alinea3PeriodoIntercalarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota1PColumn() As TableSchema.TableColumn
        Get
            ' Index 38 starts the Nota triples. Each triple spans three indices: string,
            ' description, Boolean.
            Return Schema.Columns(38)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota1PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota1PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota2PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(42)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota2PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(44)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota3PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(45)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota3PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(46)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota1PIntercalarColumn() As TableSchema.TableColumn
        Get
            ' Index 47 starts the Intercalar Nota triples, which run to index 55.
            Return Schema.Columns(47)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota1PIntercalarDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(48)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota1PIntercalarPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(49)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota2PIntercalarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(50)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota2PIntercalarDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(51)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota2PIntercalarPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(52)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota3PIntercalarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(53)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota3PIntercalarDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(54)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota3PIntercalarPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(55)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Fk_AvaliacaoColumn() As TableSchema.TableColumn
        Get
            ' Index 56 is the Fk_Avaliacao column with the mixed-case spelling.
            Return Schema.Columns(56)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota1PFantasiaColumn() As TableSchema.TableColumn
        Get
            ' Indices 57–59 are the three Fantasia strings.
            Return Schema.Columns(57)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota2PFantasiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(58)
        End Get 
    End Property
        
    Public Shared ReadOnly Property Nota3PFantasiaColumn() As TableSchema.TableColumn
        Get
            ' Index 59 is the last valid position. Any accessor added beyond it needs a matching
            ' column added in GetTableSchema.
            Return Schema.Columns(59)
        End Get 
    End Property
        
    ''' <summary>
    ''' Holds the database spelling of every column as shared strings. The properties pass these
    ''' strings to GetColumnValue and SetColumnValue, so each one must equal the ColumnName given in
    ''' GetTableSchema. Field names use Pk_/Fk_ while most values use PK_/FK_; for example,
    ''' Fk_Disciplina holds "FK_Disciplina".
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' The key's string is "PK_AdicaoCurriculoAluno", matching the schema's capitalisation
        ''' rather than the property name.
        ''' </summary>
        Public Shared Pk_AdicaoCurriculoAluno As String = "PK_AdicaoCurriculoAluno"
        Public Shared Fk_Disciplina As String = "FK_Disciplina"
        Public Shared Fk_Matricula As String = "FK_Matricula"
        Public Shared Ordem As String = "Ordem"
        Public Shared Fk_TipoAvaliacao As String = "FK_TipoAvaliacao"
        Public Shared Fk_SituacaoMatricula As String = "FK_SituacaoMatricula"
        ''' <summary>
        ''' Columns without a Pk_/Fk_ prefix use the same text for field name and value.
        ''' </summary>
        Public Shared DataSituacao As String = "DataSituacao"
        Public Shared Fk_AvaliacaoQuantitativaQualitativa1Periodo As String = "FK_AvaliacaoQuantitativaQualitativa1Periodo"
        Public Shared Fk_Alinea1Periodo As String = "FK_Alinea1Periodo"
        Public Shared FaltasJustificadas1Periodo As String = "FaltasJustificadas1Periodo"
        Public Shared FaltasInjustificadas1Periodo As String = "FaltasInjustificadas1Periodo"
        Public Shared Fk_AvaliacaoQuantitativaQualitativa2Periodo As String = "FK_AvaliacaoQuantitativaQualitativa2Periodo"
        Public Shared Fk_Alinea2Periodo As String = "FK_Alinea2Periodo"
        Public Shared FaltasJustificadas2Periodo As String = "FaltasJustificadas2Periodo"
        Public Shared FaltasInjustificadas2Periodo As String = "FaltasInjustificadas2Periodo"
        Public Shared Fk_AvaliacaoQuantitativaQualitativa3Periodo As String = "FK_AvaliacaoQuantitativaQualitativa3Periodo"
        Public Shared Fk_Alinea3Periodo As String = "FK_Alinea3Periodo"
        Public Shared FaltasJustificadas3Periodo As String = "FaltasJustificadas3Periodo"
        Public Shared FaltasInjustificadas3Periodo As String = "FaltasInjustificadas3Periodo"
        ''' <summary>
        ''' These four strings map the CreatedOn, CreatedBy, ModifiedOn and ModifiedBy properties to
        ''' positions 19–22.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared AulasPrevistas1P As String = "AulasPrevistas1P"
        Public Shared AulasDadas1P As String = "AulasDadas1P"
        Public Shared AulasAssistidas1P As String = "AulasAssistidas1P"
        Public Shared AulasPrevistas2P As String = "AulasPrevistas2P"
        Public Shared AulasDadas2P As String = "AulasDadas2P"
        Public Shared AulasAssistidas2P As String = "AulasAssistidas2P"
        Public Shared AulasPrevistas3P As String = "AulasPrevistas3P"
        Public Shared AulasDadas3P As String = "AulasDadas3P"
        Public Shared AulasAssistidas3P As String = "AulasAssistidas3P"
        ''' <summary>
        ''' The Intercalar FK_ strings keep the FK_ capitalisation used in the schema for positions
        ''' 32–37.
        ''' </summary>
        Public Shared Fk_Avaliacao1PeriodoIntercalar As String = "FK_Avaliacao1PeriodoIntercalar"
        Public Shared Fk_Avaliacao2PeriodoIntercalar As String = "FK_Avaliacao2PeriodoIntercalar"
        Public Shared Fk_Avaliacao3PeriodoIntercalar As String = "FK_Avaliacao3PeriodoIntercalar"
        Public Shared Fk_Alinea1PeriodoIntercalar As String = "FK_Alinea1PeriodoIntercalar"
        Public Shared Fk_Alinea2PeriodoIntercalar As String = "FK_Alinea2PeriodoIntercalar"
        Public Shared Fk_Alinea3PeriodoIntercalar As String = "FK_Alinea3PeriodoIntercalar"
        ''' <summary>
        ''' The Nota strings match their column names exactly, so each field's name and value are
        ''' the same text.
        ''' </summary>
        Public Shared Nota1P As String = "Nota1P"
        Public Shared Nota1PDescricao As String = "Nota1PDescricao"
        Public Shared Nota1PPositiva As String = "Nota1PPositiva"
        Public Shared Nota2P As String = "Nota2P"
        Public Shared Nota2PDescricao As String = "Nota2PDescricao"
        Public Shared Nota2PPositiva As String = "Nota2PPositiva"
        Public Shared Nota3P As String = "Nota3P"
        Public Shared Nota3PDescricao As String = "Nota3PDescricao"
        Public Shared Nota3PPositiva As String = "Nota3PPositiva"
        Public Shared Nota1PIntercalar As String = "Nota1PIntercalar"
        Public Shared Nota1PIntercalarDescricao As String = "Nota1PIntercalarDescricao"
        Public Shared Nota1PIntercalarPositiva As String = "Nota1PIntercalarPositiva"
        Public Shared Nota2PIntercalar As String = "Nota2PIntercalar"
        Public Shared Nota2PIntercalarDescricao As String = "Nota2PIntercalarDescricao"
        Public Shared Nota2PIntercalarPositiva As String = "Nota2PIntercalarPositiva"
        Public Shared Nota3PIntercalar As String = "Nota3PIntercalar"
        Public Shared Nota3PIntercalarDescricao As String = "Nota3PIntercalarDescricao"
        Public Shared Nota3PIntercalarPositiva As String = "Nota3PIntercalarPositiva"
        ''' <summary>
        ''' This entry keeps the Fk_Avaliacao spelling of its schema column, unlike the FK_ values
        ''' above. Renaming the column in the schema means updating this string too.
        ''' </summary>
        Public Shared Fk_Avaliacao As String = "Fk_Avaliacao"
        Public Shared Nota1PFantasia As String = "Nota1PFantasia"
        Public Shared Nota2PFantasia As String = "Nota2PFantasia"
        ''' <summary>
        ''' The last entry matches index 59, Nota3PFantasia, so the structure covers all 60 schema
        ''' columns in the same order as GetTableSchema.
        ''' </summary>
        Public Shared Nota3PFantasia As String = "Nota3PFantasia"
    End Structure
        
#End Region	

End Class
End Namespace
