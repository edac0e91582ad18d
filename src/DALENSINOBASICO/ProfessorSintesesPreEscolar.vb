' Active record for the P_ProfessorSintesesPreEscolar table, which lives in the dbo schema on the
' provider named SubSonicProviderEnsinoBasico. The first constructor call or read of Schema builds
' the column schema lazily, stores it in BaseSchema and registers it with the provider, so later
' instances and queries reuse it. Each property reads and writes row values through GetColumnValue
' and SetColumnValue, keyed by the name strings in the nested Columns structure. Nullable columns
' appear as a plain value paired with a HasValue flag. The shared Insert and Update build a
' throwaway instance, copy every argument into it and save it under the current user's name, while
' the column accessors fetch schema columns by position, so the order of the Add calls in
' GetTableSchema is part of the contract.
Option Explicit On
Option Strict On

Imports System
Imports System.Collections.Generic
Imports System.Threading
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Active record for the P_ProfessorSintesesPreEscolar table.
''' </summary>
<Serializable()> _
Public Class ProfessorSintesesPreEscolar
    Inherits ActiveRecord(Of ProfessorSintesesPreEscolar)
#Region ".ctors and Default Settings"

	''' <summary>
	''' SetSQLProps must run first, because SetDefaults and every later column access need the
	''' schema. MarkNew flags the instance so that a later Save inserts a new row rather than
	''' updating one.
	''' </summary>
	Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub

	''' <summary>
	''' When useDatabaseDefaults is False, neither ForceDefaults nor SetDefaults runs, so the
	''' columns start with no defaults applied. Either way the object is marked new and will be
	''' inserted on Save.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		MarkNew()
	End Sub

	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub

	''' <summary>
	''' Unlike the parameterless constructor, this one does not call MarkNew; the new or loaded
	''' state comes from LoadByKey, which fetches by the primary key PK_ProfessorSintesePreEscolar.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' columnName should be one of the database names held in the Columns structure, for example
	''' Columns.Fk_Turma, which is "FK_Turma".
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub

	''' <summary>
	''' Every constructor calls this first. It only delegates to GetTableSchema, which does nothing
	''' after the first successful build.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub

#End Region

#Region "Schema Accessor"

	''' <summary>
	''' Builds the schema on demand if no constructor has run yet, so shared callers such as
	''' CreateQuery and the column accessors can use the table definition without creating an
	''' instance.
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
		' The guard ensures the column collection is built and added to the provider once, not
		' once per instance.
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("P_ProfessorSintesesPreEscolar", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
			schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            '                Columns
			'
			Dim colvarPkProfessorSintesePreEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' The primary key is an identity column: AutoIncrement is True and it is not nullable,
			' so inserts leave it to the database and the Insert method never sets it.
			colvarPkProfessorSintesePreEscolar.ColumnName = "PK_ProfessorSintesePreEscolar"
			colvarPkProfessorSintesePreEscolar.DataType = DbType.Int32
			colvarPkProfessorSintesePreEscolar.MaxLength = 0
			colvarPkProfessorSintesePreEscolar.AutoIncrement = True
			colvarPkProfessorSintesePreEscolar.IsNullable = False
			colvarPkProfessorSintesePreEscolar.IsPrimaryKey = True
			colvarPkProfessorSintesePreEscolar.IsForeignKey = False
			colvarPkProfessorSintesePreEscolar.IsReadOnly = False

			schema.Columns.Add(colvarPkProfessorSintesePreEscolar)

			' The FK_ columns are declared as nullable Int32 with IsForeignKey set to False, so
			' this schema itself records no link to another table.
			Dim colvarFkProfessor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkProfessor.ColumnName = "FK_Professor"
			colvarFkProfessor.DataType = DbType.Int32
			colvarFkProfessor.MaxLength = 0
			colvarFkProfessor.AutoIncrement = False
			colvarFkProfessor.IsNullable = True
			colvarFkProfessor.IsPrimaryKey = False
			colvarFkProfessor.IsForeignKey = False
			colvarFkProfessor.IsReadOnly = False

			schema.Columns.Add(colvarFkProfessor)

			Dim colvarFkMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkMatricula.ColumnName = "FK_Matricula"
			colvarFkMatricula.DataType = DbType.Int32
			colvarFkMatricula.MaxLength = 0
			colvarFkMatricula.AutoIncrement = False
			colvarFkMatricula.IsNullable = True
			colvarFkMatricula.IsPrimaryKey = False
			colvarFkMatricula.IsForeignKey = False
			colvarFkMatricula.IsReadOnly = False

			schema.Columns.Add(colvarFkMatricula)

			Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkTurma.ColumnName = "FK_Turma"
			colvarFkTurma.DataType = DbType.Int32
			colvarFkTurma.MaxLength = 0
			colvarFkTurma.AutoIncrement = False
			colvarFkTurma.IsNullable = True
			colvarFkTurma.IsPrimaryKey = False
			colvarFkTurma.IsForeignKey = False
			colvarFkTurma.IsReadOnly = False

			schema.Columns.Add(colvarFkTurma)

			Dim colvarFkDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkDisciplina.ColumnName = "FK_Disciplina"
			colvarFkDisciplina.DataType = DbType.Int32
			colvarFkDisciplina.MaxLength = 0
			colvarFkDisciplina.AutoIncrement = False
			colvarFkDisciplina.IsNullable = True
			colvarFkDisciplina.IsPrimaryKey = False
			colvarFkDisciplina.IsForeignKey = False
			colvarFkDisciplina.IsReadOnly = False

			schema.Columns.Add(colvarFkDisciplina)

			' Periodo is a nullable Int32; its property reads NULL as 0.
			Dim colvarPeriodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarPeriodo.ColumnName = "Periodo"
			colvarPeriodo.DataType = DbType.Int32
			colvarPeriodo.MaxLength = 0
			colvarPeriodo.AutoIncrement = False
			colvarPeriodo.IsNullable = True
			colvarPeriodo.IsPrimaryKey = False
			colvarPeriodo.IsForeignKey = False
			colvarPeriodo.IsReadOnly = False

			schema.Columns.Add(colvarPeriodo)

			' A MaxLength of 2147483647 (Int32.MaxValue) declares Sintese as effectively unbounded
			' non-Unicode text.
			Dim colvarSintese As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarSintese.ColumnName = "Sintese"
			colvarSintese.DataType = DbType.AnsiString
			colvarSintese.MaxLength = 2147483647
			colvarSintese.AutoIncrement = False
			colvarSintese.IsNullable = True
			colvarSintese.IsPrimaryKey = False
			colvarSintese.IsForeignKey = False
			colvarSintese.IsReadOnly = False

			schema.Columns.Add(colvarSintese)

			' The three lesson counts (AulasPrevistas, AulasDadas, AulasAssistidas) are Double,
			' while the two absence counts that follow are Int32.
			Dim colvarAulasPrevistas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAulasPrevistas.ColumnName = "AulasPrevistas"
			colvarAulasPrevistas.DataType = DbType.Double
			colvarAulasPrevistas.MaxLength = 0
			colvarAulasPrevistas.AutoIncrement = False
			colvarAulasPrevistas.IsNullable = True
			colvarAulasPrevistas.IsPrimaryKey = False
			colvarAulasPrevistas.IsForeignKey = False
			colvarAulasPrevistas.IsReadOnly = False

			schema.Columns.Add(colvarAulasPrevistas)

			Dim colvarAulasDadas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAulasDadas.ColumnName = "AulasDadas"
			colvarAulasDadas.DataType = DbType.Double
			colvarAulasDadas.MaxLength = 0
			colvarAulasDadas.AutoIncrement = False
			colvarAulasDadas.IsNullable = True
			colvarAulasDadas.IsPrimaryKey = False
			colvarAulasDadas.IsForeignKey = False
			colvarAulasDadas.IsReadOnly = False

			schema.Columns.Add(colvarAulasDadas)

			Dim colvarAulasAssistidas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAulasAssistidas.ColumnName = "AulasAssistidas"
			colvarAulasAssistidas.DataType = DbType.Double
			colvarAulasAssistidas.MaxLength = 0
			colvarAulasAssistidas.AutoIncrement = False
			colvarAulasAssistidas.IsNullable = True
			colvarAulasAssistidas.IsPrimaryKey = False
			colvarAulasAssistidas.IsForeignKey = False
			colvarAulasAssistidas.IsReadOnly = False

			schema.Columns.Add(colvarAulasAssistidas)

			Dim colvarFaltasJustificadas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFaltasJustificadas.ColumnName = "FaltasJustificadas"
			colvarFaltasJustificadas.DataType = DbType.Int32
			colvarFaltasJustificadas.MaxLength = 0
			colvarFaltasJustificadas.AutoIncrement = False
			colvarFaltasJustificadas.IsNullable = True
			colvarFaltasJustificadas.IsPrimaryKey = False
			colvarFaltasJustificadas.IsForeignKey = False
			colvarFaltasJustificadas.IsReadOnly = False

			schema.Columns.Add(colvarFaltasJustificadas)

			Dim colvarFaltasInjustificadas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFaltasInjustificadas.ColumnName = "FaltasInjustificadas"
			colvarFaltasInjustificadas.DataType = DbType.Int32
			colvarFaltasInjustificadas.MaxLength = 0
			colvarFaltasInjustificadas.AutoIncrement = False
			colvarFaltasInjustificadas.IsNullable = True
			colvarFaltasInjustificadas.IsPrimaryKey = False
			colvarFaltasInjustificadas.IsForeignKey = False
			colvarFaltasInjustificadas.IsReadOnly = False

			schema.Columns.Add(colvarFaltasInjustificadas)

			' Both audit dates are nullable DateTime columns. The properties turn NULL into 1
			' January 1900.
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = False
			colvarCreatedOn.IsNullable = True
			colvarCreatedOn.IsPrimaryKey = False
			colvarCreatedOn.IsForeignKey = False
			colvarCreatedOn.IsReadOnly = False

			schema.Columns.Add(colvarCreatedOn)

			' CreatedBy and ModifiedBy are non-Unicode strings of at most 50 characters.
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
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

			Dim colvarFkTipoAvaliacaoSintese As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkTipoAvaliacaoSintese.ColumnName = "FK_TipoAvaliacaoSintese"
			colvarFkTipoAvaliacaoSintese.DataType = DbType.Int32
			colvarFkTipoAvaliacaoSintese.MaxLength = 0
			colvarFkTipoAvaliacaoSintese.AutoIncrement = False
			colvarFkTipoAvaliacaoSintese.IsNullable = True
			colvarFkTipoAvaliacaoSintese.IsPrimaryKey = False
			colvarFkTipoAvaliacaoSintese.IsForeignKey = False
			colvarFkTipoAvaliacaoSintese.IsReadOnly = False

			schema.Columns.Add(colvarFkTipoAvaliacaoSintese)

			' Once BaseSchema is assigned, the Schema property returns this object instead of
			' rebuilding it.
			BaseSchema = schema
			' Add this schema to the provider.
			' So we can query it just by calling the table name in Query (ie: Query.SelectAllFrom("Products"))
			DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorSintesesPreEscolar",schema)
		End If
	End Sub

#End Region

#Region "Query Accessor"
	''' <summary>
	''' Passes through the Schema property, so it works even before any instance has been
	''' constructed.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region

#Region "Props"

	''' <summary>
	''' The key column is read as a non-nullable Integer, with no HasValue companion, because the
	''' column cannot be NULL.
	''' </summary>
	<XmlAttribute("Pk_ProfessorSintesePreEscolar")> _
	Public Property Pk_ProfessorSintesePreEscolar() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorSintesePreEscolar)
		End Get
		Set
			SetColumnValue(Columns.Pk_ProfessorSintesePreEscolar, value)
		End Set
	End Property

	<XmlAttribute("Fk_Professor")> _
	Public Property Fk_Professor() As Integer
		Get
			' GetValueOrDefault turns a NULL column into 0, so a returned 0 can mean either a
			' stored zero or no value; Fk_ProfessorHasValue tells the two apart.
			Return GetColumnValue(Of Integer?)(Columns.Fk_Professor).GetValueOrDefault()
		End Get
		Set
			' Assigning any Integer, including 0, stores a real value. Only Fk_ProfessorHasValue =
			' False writes NULL.
			SetColumnValue(Columns.Fk_Professor, value)
		End Set
	End Property

	''' <summary>
	''' The getter is True when the column is not NULL. Setting False stores NULL. Setting True
	''' stores 0 only if the column is currently NULL and otherwise keeps the existing value: with 7
	''' stored, setting True keeps 7; with NULL stored, setting True yields 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_ProfessorHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Integer?)(Columns.Fk_Professor) Is Nothing
		End Get
		Set
			Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Professor)
			If not value Then
				SetColumnValue(Columns.Fk_Professor, Nothing)
			Elseif value And Not current.HasValue Then
				SetColumnValue(Columns.Fk_Professor, 0)
			End If
		End Set
	End Property

	<XmlAttribute("Fk_Matricula")> _
	Public Property Fk_Matricula() As Integer
		Get
			' Same NULL-as-0 rule as Fk_Professor; check Fk_MatriculaHasValue to tell NULL from 0.
			Return GetColumnValue(Of Integer?)(Columns.Fk_Matricula).GetValueOrDefault()
		End Get
		Set
			SetColumnValue(Columns.Fk_Matricula, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Fk_MatriculaHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Integer?)(Columns.Fk_Matricula) Is Nothing
		End Get
		Set
			' The current value is read only to decide whether True must fill in 0 or leave an
			' existing number alone.
			Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Matricula)
			If not value Then
				SetColumnValue(Columns.Fk_Matricula, Nothing)
			Elseif value And Not current.HasValue Then
				SetColumnValue(Columns.Fk_Matricula, 0)
			End If
		End Set
	End Property

	<XmlAttribute("Fk_Turma")> _
	Public Property Fk_Turma() As Integer
		Get
			' NULL reads as 0; see Fk_TurmaHasValue.
			Return GetColumnValue(Of Integer?)(Columns.Fk_Turma).GetValueOrDefault()
		End Get
		Set
			SetColumnValue(Columns.Fk_Turma, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Fk_TurmaHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Integer?)(Columns.Fk_Turma) Is Nothing
		End Get
		Set
			' Mirrors Fk_ProfessorHasValue: False writes NULL, and True writes 0 only over NULL.
			Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
			If not value Then
				SetColumnValue(Columns.Fk_Turma, Nothing)
			Elseif value And Not current.HasValue Then
				SetColumnValue(Columns.Fk_Turma, 0)
			End If
		End Set
	End Property

	<XmlAttribute("Fk_Disciplina")> _
	Public Property Fk_Disciplina() As Integer
		Get
			' NULL reads as 0; see Fk_DisciplinaHasValue.
			Return GetColumnValue(Of Integer?)(Columns.Fk_Disciplina).GetValueOrDefault()
		End Get
		Set
			SetColumnValue(Columns.Fk_Disciplina, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Fk_DisciplinaHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Integer?)(Columns.Fk_Disciplina) Is Nothing
		End Get
		Set
			' Mirrors Fk_ProfessorHasValue: False writes NULL, and True writes 0 only over NULL.
			Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Disciplina)
			If not value Then
				SetColumnValue(Columns.Fk_Disciplina, Nothing)
			Elseif value And Not current.HasValue Then
				SetColumnValue(Columns.Fk_Disciplina, 0)
			End If
		End Set
	End Property

	<XmlAttribute("Periodo")> _
	Public Property Periodo() As Integer
		Get
			' NULL reads as 0; see PeriodoHasValue.
			Return GetColumnValue(Of Integer?)(Columns.Periodo).GetValueOrDefault()
		End Get
		Set
			SetColumnValue(Columns.Periodo, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property PeriodoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Integer?)(Columns.Periodo) Is Nothing
		End Get
		Set
			' Mirrors Fk_ProfessorHasValue: False writes NULL, and True writes 0 only over NULL.
			Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Periodo)
			If not value Then
				SetColumnValue(Columns.Periodo, Nothing)
			Elseif value And Not current.HasValue Then
				SetColumnValue(Columns.Periodo, 0)
			End If
		End Set
	End Property

	<XmlAttribute("Sintese")> _
	Public Property Sintese() As String
		Get
			' Strings are returned as retrieved with no default substituted, so callers must
			' handle Nothing; there is no SinteseHasValue companion.
			Return GetColumnValue(Of String)(Columns.Sintese)
		End Get
		Set
			SetColumnValue(Columns.Sintese, value)
		End Set
	End Property

	<XmlAttribute("AulasPrevistas")> _
	Public Property AulasPrevistas() As Double
		Get
			' A NULL Double reads as 0.0; AulasPrevistasHasValue distinguishes that from a stored
			' zero.
			Return GetColumnValue(Of Double?)(Columns.AulasPrevistas).GetValueOrDefault()
		End Get
		Set
			SetColumnValue(Columns.AulasPrevistas, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property AulasPrevistasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.AulasPrevistas) Is Nothing
		End Get
		Set
			' When the flag is set to True over NULL, the value 0 is stored in this Double column.
			Dim current As Double? = GetColumnValue(Of Double?)(Columns.AulasPrevistas)
			If not value Then
				SetColumnValue(Columns.AulasPrevistas, Nothing)
			Elseif value And Not current.HasValue Then
				SetColumnValue(Columns.AulasPrevistas, 0)
			End If
		End Set
	End Property

	<XmlAttribute("AulasDadas")> _
	Public Property AulasDadas() As Double
		Get
			' A NULL Double reads as 0.0; see AulasDadasHasValue.
			Return GetColumnValue(Of Double?)(Columns.AulasDadas).GetValueOrDefault()
		End Get
		Set
			SetColumnValue(Columns.AulasDadas, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property AulasDadasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.AulasDadas) Is Nothing
		End Get
		Set
			' Mirrors the other HasValue setters: False writes NULL, and True writes 0 only over
			' NULL.
			Dim current As Double? = GetColumnValue(Of Double?)(Columns.AulasDadas)
			If not value Then
				SetColumnValue(Columns.AulasDadas, Nothing)
			Elseif value And Not current.HasValue Then
				SetColumnValue(Columns.AulasDadas, 0)
			End If
		End Set
	End Property

	<XmlAttribute("AulasAssistidas")> _
	Public Property AulasAssistidas() As Double
		Get
			' A NULL Double reads as 0.0; see AulasAssistidasHasValue.
			Return GetColumnValue(Of Double?)(Columns.AulasAssistidas).GetValueOrDefault()
		End Get
		Set
			SetColumnValue(Columns.AulasAssistidas, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property AulasAssistidasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Double?)(Columns.AulasAssistidas) Is Nothing
		End Get
		Set
			' Mirrors the other HasValue setters: False writes NULL, and True writes 0 only over
			' NULL.
			Dim current As Double? = GetColumnValue(Of Double?)(Columns.AulasAssistidas)
			If not value Then
				SetColumnValue(Columns.AulasAssistidas, Nothing)
			Elseif value And Not current.HasValue Then
				SetColumnValue(Columns.AulasAssistidas, 0)
			End If
		End Set
	End Property

	<XmlAttribute("FaltasJustificadas")> _
	Public Property FaltasJustificadas() As Integer
		Get
			' NULL reads as 0; see FaltasJustificadasHasValue.
			Return GetColumnValue(Of Integer?)(Columns.FaltasJustificadas).GetValueOrDefault()
		End Get
		Set
			SetColumnValue(Columns.FaltasJustificadas, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property FaltasJustificadasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Integer?)(Columns.FaltasJustificadas) Is Nothing
		End Get
		Set
			' Mirrors the other HasValue setters: False writes NULL, and True writes 0 only over
			' NULL.
			Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.FaltasJustificadas)
			If not value Then
				SetColumnValue(Columns.FaltasJustificadas, Nothing)
			Elseif value And Not current.HasValue Then
				SetColumnValue(Columns.FaltasJustificadas, 0)
			End If
		End Set
	End Property

	<XmlAttribute("FaltasInjustificadas")> _
	Public Property FaltasInjustificadas() As Integer
		Get
			' NULL reads as 0; see FaltasInjustificadasHasValue.
			Return GetColumnValue(Of Integer?)(Columns.FaltasInjustificadas).GetValueOrDefault()
		End Get
		Set
			SetColumnValue(Columns.FaltasInjustificadas, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property FaltasInjustificadasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Integer?)(Columns.FaltasInjustificadas) Is Nothing
		End Get
		Set
			' Mirrors the other HasValue setters: False writes NULL, and True writes 0 only over
			' NULL.
			Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.FaltasInjustificadas)
			If not value Then
				SetColumnValue(Columns.FaltasInjustificadas, Nothing)
			Elseif value And Not current.HasValue Then
				SetColumnValue(Columns.FaltasInjustificadas, 0)
			End If
		End Set
	End Property

	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
			' A NULL date reads as 1 January 1900 rather than DateTime.MinValue, so that date is
			' ambiguous with NULL unless CreatedOnHasValue is checked.
			Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900,1,1))
		End Get
		Set
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
		End Get
		Set
			Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			Elseif value And Not current.HasValue Then
				' Setting the flag to True over NULL writes the same 1900-01-01 date that the
				' getter substitutes, so reads look unchanged while the column stops being NULL.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
			End If
		End Set
	End Property

	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property

	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
		Get
			' As with CreatedOn, NULL reads as 1 January 1900.
			Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900,1,1))
		End Get
		Set
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
		End Get
		Set
			' Mirrors CreatedOnHasValue: False writes NULL, and True writes 1900-01-01 only over
			' NULL.
			Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			Elseif value And Not current.HasValue Then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
			End If
		End Set
	End Property

	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property

	<XmlAttribute("Fk_TipoAvaliacaoSintese")> _
	Public Property Fk_TipoAvaliacaoSintese() As Integer
		Get
			' NULL reads as 0; see Fk_TipoAvaliacaoSinteseHasValue.
			Return GetColumnValue(Of Integer?)(Columns.Fk_TipoAvaliacaoSintese).GetValueOrDefault()
		End Get
		Set
			SetColumnValue(Columns.Fk_TipoAvaliacaoSintese, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Fk_TipoAvaliacaoSinteseHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Integer?)(Columns.Fk_TipoAvaliacaoSintese) Is Nothing
		End Get
		Set
			' Mirrors the other HasValue setters: False writes NULL, and True writes 0 only over
			' NULL.
			Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoAvaliacaoSintese)
			If not value Then
				SetColumnValue(Columns.Fk_TipoAvaliacaoSintese, Nothing)
			Elseif value And Not current.HasValue Then
				SetColumnValue(Columns.Fk_TipoAvaliacaoSintese, 0)
			End If
		End Set
	End Property

#End Region


#Region "Shared Insert"	      
	''' <summary>
	''' Inserts a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Insert(ByVal varFk_Professor As Integer, _
							ByVal varFk_Matricula As Integer, _
							ByVal varFk_Turma As Integer, _
							ByVal varFk_Disciplina As Integer, _
							ByVal varPeriodo As Integer, _
							ByVal varSintese As String, _
							ByVal varAulasPrevistas As Double, _
							ByVal varAulasDadas As Double, _
							ByVal varAulasAssistidas As Double, _
							ByVal varFaltasJustificadas As Integer, _
							ByVal varFaltasInjustificadas As Integer, _
							ByVal varCreatedOn As DateTime, _
							ByVal varCreatedBy As String, _
							ByVal varModifiedOn As DateTime, _
							ByVal varModifiedBy As String, _
							ByVal varFk_TipoAvaliacaoSintese As Integer)
		' The default constructor applies defaults and calls MarkNew, so the Save below inserts.
		' Because every numeric and date argument is non-nullable, this method cannot leave those
		' columns NULL; only the three string arguments can carry Nothing.
		Dim item As ProfessorSintesesPreEscolar = New ProfessorSintesesPreEscolar()

		' The primary key is not assigned, because the identity column gets its value from the
		' database.
		item.Fk_Professor = varFk_Professor
		item.Fk_Matricula = varFk_Matricula
		item.Fk_Turma = varFk_Turma
		item.Fk_Disciplina = varFk_Disciplina
		item.Periodo = varPeriodo
		item.Sintese = varSintese
		item.AulasPrevistas = varAulasPrevistas
		item.AulasDadas = varAulasDadas
		item.AulasAssistidas = varAulasAssistidas
		item.FaltasJustificadas = varFaltasJustificadas
		item.FaltasInjustificadas = varFaltasInjustificadas
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.Fk_TipoAvaliacaoSintese = varFk_TipoAvaliacaoSintese
	
		' The user name passed to Save comes from the web request when one is active, otherwise
		' from the thread's principal, so the method works both inside and outside a request.
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
#End Region

#Region "Shared Update"
	''' <summary>
	''' Overwrites every column of the row whose key is varPk_ProfessorSintesePreEscolar with the
	''' arguments, including CreatedOn and CreatedBy, without first reading the stored row.
	''' </summary>
	Public Shared Sub Update(ByVal varPk_ProfessorSintesePreEscolar As Integer, _
							ByVal varFk_Professor As Integer, _
							ByVal varFk_Matricula As Integer, _
							ByVal varFk_Turma As Integer, _
							ByVal varFk_Disciplina As Integer, _
							ByVal varPeriodo As Integer, _
							ByVal varSintese As String, _
							ByVal varAulasPrevistas As Double, _
							ByVal varAulasDadas As Double, _
							ByVal varAulasAssistidas As Double, _
							ByVal varFaltasJustificadas As Integer, _
							ByVal varFaltasInjustificadas As Integer, _
							ByVal varCreatedOn As DateTime, _
							ByVal varCreatedBy As String, _
							ByVal varModifiedOn As DateTime, _
							ByVal varModifiedBy As String, _
							ByVal varFk_TipoAvaliacaoSintese As Integer)
		' The instance is built new and never loaded; it serves only as a carrier for the values
		' to write.
		Dim item As ProfessorSintesesPreEscolar = New ProfessorSintesesPreEscolar()

		item.Pk_ProfessorSintesePreEscolar = varPk_ProfessorSintesePreEscolar
		item.Fk_Professor = varFk_Professor
		item.Fk_Matricula = varFk_Matricula
		item.Fk_Turma = varFk_Turma
		item.Fk_Disciplina = varFk_Disciplina
		item.Periodo = varPeriodo
		item.Sintese = varSintese
		item.AulasPrevistas = varAulasPrevistas
		item.AulasDadas = varAulasDadas
		item.AulasAssistidas = varAulasAssistidas
		item.FaltasJustificadas = varFaltasJustificadas
		item.FaltasInjustificadas = varFaltasInjustificadas
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.Fk_TipoAvaliacaoSintese = varFk_TipoAvaliacaoSintese
	
		' This must follow the property assignments and precede Save. Without it, the MarkNew from
		' the constructor would make Save insert a duplicate row instead of updating by key.
		item.IsNew = False

		If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
#End Region

#Region "Columns Struct"
	''' <summary>
	''' Each accessor returns a column by position, so the indices track the order of the Add calls
	''' in GetTableSchema: 0 is PK_ProfessorSintesePreEscolar, 12 is CreatedOn and 16 is
	''' FK_TipoAvaliacaoSintese. Reordering those calls silently changes what these accessors
	''' return.
	''' </summary>
	Public Shared ReadOnly Property Pk_ProfessorSintesePreEscolarColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property

    Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_Professor, the second column added.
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

    Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property SinteseColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is Sintese, added after the five Int32 columns.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property AulasPrevistasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property AulasDadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property AulasAssistidasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property FaltasJustificadasColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is FaltasJustificadas, which follows the three Double lesson columns at 7,
            ' 8 and 9.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property FaltasInjustificadasColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 15 is ModifiedBy, the last of the four audit columns at 12 through 15.
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoAvaliacaoSinteseColumn() As TableSchema.TableColumn
        Get
            ' Index 16 is the final column, FK_TipoAvaliacaoSintese, so Schema.Columns holds 17
            ' entries.
            Return Schema.Columns(16)
        End Get
    End Property

#End Region

#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names used as keys by every property and by LoadByParam. Each
	''' string must match the ColumnName given in GetTableSchema exactly, for example
	''' "PK_ProfessorSintesePreEscolar" with the upper-case prefix, even though the member name is
	''' written Pk_.
	''' </summary>
	Public Structure Columns
		''' <summary>
		''' Visual Basic requires a Structure to declare at least one non-shared member, and this
		''' field meets that requirement while every name below is Shared.
		''' </summary>
		Dim x as Integer
		Public Shared Pk_ProfessorSintesePreEscolar As String = "PK_ProfessorSintesePreEscolar"
		Public Shared Fk_Professor As String = "FK_Professor"
		Public Shared Fk_Matricula As String = "FK_Matricula"
		Public Shared Fk_Turma As String = "FK_Turma"
		Public Shared Fk_Disciplina As String = "FK_Disciplina"
		Public Shared Periodo As String = "Periodo"
		Public Shared Sintese As String = "Sintese"
		Public Shared AulasPrevistas As String = "AulasPrevistas"
		Public Shared AulasDadas As String = "AulasDadas"
		Public Shared AulasAssistidas As String = "AulasAssistidas"
		Public Shared FaltasJustificadas As String = "FaltasJustificadas"
		Public Shared FaltasInjustificadas As String = "FaltasInjustificadas"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared Fk_TipoAvaliacaoSintese As String = "FK_TipoAvaliacaoSintese"
	End Structure
#End Region

End Class
End Namespace
