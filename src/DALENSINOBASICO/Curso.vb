' Maps the dbo.C_Curso table onto an active-record class whose instances hold one row, reading and
' writing each column by the name strings kept in the nested Columns structure. The table schema
' is built once, cached in BaseSchema and registered with the SubSonicProviderEnsinoBasico
' provider; every constructor builds it before it applies defaults or loads data, and the Schema
' property builds it on first use. Nullable integer, date and boolean columns are exposed as plain
' values that read as a fallback when the column is null, each paired with a HasValue property
' that can test or clear the null. The shared Insert and Update methods fill a fresh instance from
' arguments and save it under the current user's name. The typed column accessors return schema
' columns by position, so they depend on the order in which GetTableSchema adds the columns.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Active record class for the C_Curso table.
	''' </summary>
	<Serializable()>
	Public Class Curso
		Inherits ActiveRecord(Of Curso)
		
		#Region "Default Settings"
		''' <summary>
		''' Creates an empty record for a new row. The schema must exist before SetDefaults runs,
		''' because the defaults are applied per schema column; MarkNew then flags the record so
		''' that a later Save inserts instead of updating.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Creates a new record, choosing between defaults. With True, ForceDefaults applies the
		''' database-side DefaultSetting values declared in the schema (for example "((0))" on
		''' FK_CEFAreaFormacao and Codigo_Interno). With False, no defaults are applied at all,
		''' unlike the parameterless constructor, which always calls SetDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			' The record is marked new in both branches, so Save on this instance performs an
			' insert whether or not defaults were forced.
			MarkNew()
		End Sub
		
		''' <summary>
		''' Wrapper kept private so that the constructors share one path into the base class's
		''' SetDefaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary key value (PK_Curso). Defaults are set first and the
		''' loaded values then replace them, so the columns the load fills end up with row values,
		''' not defaults.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads an existing row by matching one column, named by a string such as Columns.Nome,
		''' against the given value. The column name must be one declared in GetTableSchema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		#End Region
		
		''' <summary>
		''' Shared entry point used by every constructor and by the Schema property; it only
		''' delegates to GetTableSchema, which does nothing once the schema is initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' Lazily built table description shared by all instances. The typed column accessors and
		''' CreateQuery go through it, so they work even before any Curso object has been
		''' constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' BaseSchema stays Nothing until GetTableSchema has run once; after that this
				' check skips the rebuild and the cached schema is returned.
				If BaseSchema Is Nothing Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get
		End Property
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Starts a SubSonic Query bound to this table's schema, so filters and ordering added by
		''' the caller target C_Curso on the EnsinoBasico provider.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		''' <summary>
		''' Builds the in-memory description of C_Curso column by column. The order of the
		''' Columns.Add calls fixes each column's index, and those indexes are what the typed column
		''' accessors below return (PK_Curso at 0 through CursoComUC at 20), so inserting or moving
		''' a column here shifts every later index.
		''' </summary>
		Private Shared Sub GetTableSchema() 
			' Guard so that repeated constructor calls reuse the existing schema instead of
			' rebuilding and re-registering it.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim newSchema As TableSchema.Table = New TableSchema.Table("C_Curso", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				newSchema.Columns = New TableSchema.TableColumnCollection()
				' Queries built from this schema address the table under the dbo schema name.
				newSchema.SchemaName = "dbo"
				' Primary key column, index 0. It is an Int32 that is not nullable, and it is the
				' only column marked as primary key, which is what LoadByKey and updates use to
				' identify the row.
				Dim colvarPk_Curso As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarPk_Curso.ColumnName = "PK_Curso"
				colvarPk_Curso.DataType = DbType.Int32
				colvarPk_Curso.MaxLength = 0
				' The database assigns the key value, which is why Insert never sets Pk_Curso and
				' Update has to supply it.
				colvarPk_Curso.AutoIncrement = True
				colvarPk_Curso.IsNullable = False
				colvarPk_Curso.IsPrimaryKey = True
				colvarPk_Curso.IsForeignKey = False
				colvarPk_Curso.IsReadOnly = False
				
				newSchema.Columns.Add(colvarPk_Curso)
				
				Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarNome.ColumnName = "Nome"
				colvarNome.DataType = DbType.AnsiString
				' MaxLength for AnsiString columns is the character limit (255 here); numeric,
				' boolean and date columns use 0 because no length applies.
				colvarNome.MaxLength = 255
				colvarNome.AutoIncrement = False
				colvarNome.IsNullable = True
				colvarNome.IsPrimaryKey = False
				colvarNome.IsForeignKey = False
				colvarNome.IsReadOnly = False
				
				newSchema.Columns.Add(colvarNome)
				
				Dim colvarAbreviatura As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarAbreviatura.ColumnName = "Abreviatura"
				colvarAbreviatura.DataType = DbType.AnsiString
				colvarAbreviatura.MaxLength = 50
				colvarAbreviatura.AutoIncrement = False
				colvarAbreviatura.IsNullable = True
				colvarAbreviatura.IsPrimaryKey = False
				colvarAbreviatura.IsForeignKey = False
				colvarAbreviatura.IsReadOnly = False
				
				newSchema.Columns.Add(colvarAbreviatura)
				
				' FK_Escola is a nullable Int32. Like the other FK_ columns, it is declared with
				' IsForeignKey False, so this schema records no relation to another table.
				Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarFk_Escola.ColumnName = "FK_Escola"
				colvarFk_Escola.DataType = DbType.Int32
				colvarFk_Escola.MaxLength = 0
				colvarFk_Escola.AutoIncrement = False
				colvarFk_Escola.IsNullable = True
				colvarFk_Escola.IsPrimaryKey = False
				colvarFk_Escola.IsForeignKey = False
				colvarFk_Escola.IsReadOnly = False
				
				newSchema.Columns.Add(colvarFk_Escola)
				
				' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are ordinary nullable columns in
				' this schema; the date ones read as 1900-01-01 through their properties when
				' null.
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
				newSchema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
				newSchema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				
				newSchema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				newSchema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDecretoLei As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarDecretoLei.ColumnName = "DecretoLei"
				colvarDecretoLei.DataType = DbType.AnsiString
				colvarDecretoLei.MaxLength = 255
				colvarDecretoLei.AutoIncrement = False
				colvarDecretoLei.IsNullable = True
				colvarDecretoLei.IsPrimaryKey = False
				colvarDecretoLei.IsForeignKey = False
				colvarDecretoLei.IsReadOnly = False
				
				newSchema.Columns.Add(colvarDecretoLei)
				
				Dim colvarFk_NivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarFk_NivelEnsino.ColumnName = "FK_NivelEnsino"
				colvarFk_NivelEnsino.DataType = DbType.Int32
				colvarFk_NivelEnsino.MaxLength = 0
				colvarFk_NivelEnsino.AutoIncrement = False
				colvarFk_NivelEnsino.IsNullable = True
				colvarFk_NivelEnsino.IsPrimaryKey = False
				colvarFk_NivelEnsino.IsForeignKey = False
				colvarFk_NivelEnsino.IsReadOnly = False
				
				newSchema.Columns.Add(colvarFk_NivelEnsino)
				
				Dim colvarCursoOficial As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarCursoOficial.ColumnName = "CursoOficial"
				' Boolean columns here are all nullable, so each one gets a HasValue companion
				' property and reads as False when null.
				colvarCursoOficial.DataType = DbType.Boolean
				colvarCursoOficial.MaxLength = 0
				colvarCursoOficial.AutoIncrement = False
				colvarCursoOficial.IsNullable = True
				colvarCursoOficial.IsPrimaryKey = False
				colvarCursoOficial.IsForeignKey = False
				colvarCursoOficial.IsReadOnly = False
				
				newSchema.Columns.Add(colvarCursoOficial)
				
				Dim colvarFk_TipoAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarFk_TipoAvaliacao.ColumnName = "FK_TipoAvaliacao"
				colvarFk_TipoAvaliacao.DataType = DbType.Int32
				colvarFk_TipoAvaliacao.MaxLength = 0
				colvarFk_TipoAvaliacao.AutoIncrement = False
				colvarFk_TipoAvaliacao.IsNullable = True
				colvarFk_TipoAvaliacao.IsPrimaryKey = False
				colvarFk_TipoAvaliacao.IsForeignKey = False
				colvarFk_TipoAvaliacao.IsReadOnly = False
				
				newSchema.Columns.Add(colvarFk_TipoAvaliacao)
				
				Dim colvarFk_CEFAreaFormacao As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarFk_CEFAreaFormacao.ColumnName = "FK_CEFAreaFormacao"
				colvarFk_CEFAreaFormacao.DataType = DbType.Int32
				colvarFk_CEFAreaFormacao.MaxLength = 0
				colvarFk_CEFAreaFormacao.AutoIncrement = False
				colvarFk_CEFAreaFormacao.IsNullable = True
				colvarFk_CEFAreaFormacao.IsPrimaryKey = False
				colvarFk_CEFAreaFormacao.IsForeignKey = False
				colvarFk_CEFAreaFormacao.IsReadOnly = False
				' DefaultSetting is the database default expression; the useDatabaseDefaults
				' constructor path relies on it, while the parameterless constructor does not.
				colvarFk_CEFAreaFormacao.DefaultSetting = "((0))"
				
				newSchema.Columns.Add(colvarFk_CEFAreaFormacao)
				
				Dim colvarCodigo_Interno As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarCodigo_Interno.ColumnName = "Codigo_Interno"
				colvarCodigo_Interno.DataType = DbType.Int32
				colvarCodigo_Interno.MaxLength = 0
				colvarCodigo_Interno.AutoIncrement = False
				colvarCodigo_Interno.IsNullable = True
				colvarCodigo_Interno.IsPrimaryKey = False
				colvarCodigo_Interno.IsForeignKey = False
				colvarCodigo_Interno.IsReadOnly = False
				' Same database default as FK_CEFAreaFormacao; these two integer columns declare a
				' DefaultSetting here, and among the remaining columns only SaidaProfissional
				' does.
				colvarCodigo_Interno.DefaultSetting = "((0))"
				
				newSchema.Columns.Add(colvarCodigo_Interno)
				
				Dim colvarSaidaProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarSaidaProfissional.ColumnName = "SaidaProfissional"
				colvarSaidaProfissional.DataType = DbType.AnsiString
				colvarSaidaProfissional.MaxLength = 250
				colvarSaidaProfissional.AutoIncrement = False
				colvarSaidaProfissional.IsNullable = True
				colvarSaidaProfissional.IsPrimaryKey = False
				colvarSaidaProfissional.IsForeignKey = False
				colvarSaidaProfissional.IsReadOnly = False
				colvarSaidaProfissional.DefaultSetting = "('')"
				
				newSchema.Columns.Add(colvarSaidaProfissional)
				
				Dim colvarCurriculoAcores As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarCurriculoAcores.ColumnName = "CurriculoAcores"
				colvarCurriculoAcores.DataType = DbType.Boolean
				colvarCurriculoAcores.MaxLength = 0
				colvarCurriculoAcores.AutoIncrement = False
				colvarCurriculoAcores.IsNullable = True
				colvarCurriculoAcores.IsPrimaryKey = False
				colvarCurriculoAcores.IsForeignKey = False
				colvarCurriculoAcores.IsReadOnly = False
				
				newSchema.Columns.Add(colvarCurriculoAcores)
				
				Dim colvarAnoLectivoInicio As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarAnoLectivoInicio.ColumnName = "AnoLectivoInicio"
				colvarAnoLectivoInicio.DataType = DbType.Int32
				colvarAnoLectivoInicio.MaxLength = 0
				colvarAnoLectivoInicio.AutoIncrement = False
				colvarAnoLectivoInicio.IsNullable = True
				colvarAnoLectivoInicio.IsPrimaryKey = False
				colvarAnoLectivoInicio.IsForeignKey = False
				colvarAnoLectivoInicio.IsReadOnly = False
				
				newSchema.Columns.Add(colvarAnoLectivoInicio)
				
				Dim colvarAnoLectivoFim As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarAnoLectivoFim.ColumnName = "AnoLectivoFim"
				colvarAnoLectivoFim.DataType = DbType.Int32
				colvarAnoLectivoFim.MaxLength = 0
				colvarAnoLectivoFim.AutoIncrement = False
				colvarAnoLectivoFim.IsNullable = True
				colvarAnoLectivoFim.IsPrimaryKey = False
				colvarAnoLectivoFim.IsForeignKey = False
				colvarAnoLectivoFim.IsReadOnly = False
				
				newSchema.Columns.Add(colvarAnoLectivoFim)
				
				Dim colvarFk_ProfessorDirectorCurso As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarFk_ProfessorDirectorCurso.ColumnName = "FK_ProfessorDirectorCurso"
				colvarFk_ProfessorDirectorCurso.DataType = DbType.Int32
				colvarFk_ProfessorDirectorCurso.MaxLength = 0
				colvarFk_ProfessorDirectorCurso.AutoIncrement = False
				colvarFk_ProfessorDirectorCurso.IsNullable = True
				colvarFk_ProfessorDirectorCurso.IsPrimaryKey = False
				colvarFk_ProfessorDirectorCurso.IsForeignKey = False
				colvarFk_ProfessorDirectorCurso.IsReadOnly = False
				
				newSchema.Columns.Add(colvarFk_ProfessorDirectorCurso)
				
				Dim colvarDiretorDeCursoPodeEditarCurso As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarDiretorDeCursoPodeEditarCurso.ColumnName = "DiretorDeCursoPodeEditarCurso"
				colvarDiretorDeCursoPodeEditarCurso.DataType = DbType.Boolean
				colvarDiretorDeCursoPodeEditarCurso.MaxLength = 0
				colvarDiretorDeCursoPodeEditarCurso.AutoIncrement = False
				colvarDiretorDeCursoPodeEditarCurso.IsNullable = True
				colvarDiretorDeCursoPodeEditarCurso.IsPrimaryKey = False
				colvarDiretorDeCursoPodeEditarCurso.IsForeignKey = False
				colvarDiretorDeCursoPodeEditarCurso.IsReadOnly = False
				
				newSchema.Columns.Add(colvarDiretorDeCursoPodeEditarCurso)
				
				' Last column added, so it sits at index 20, the value CursoComUCColumn returns.
				Dim colvarCursoComUC As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
				colvarCursoComUC.ColumnName = "CursoComUC"
				colvarCursoComUC.DataType = DbType.Boolean
				colvarCursoComUC.MaxLength = 0
				colvarCursoComUC.AutoIncrement = False
				colvarCursoComUC.IsNullable = True
				colvarCursoComUC.IsPrimaryKey = False
				colvarCursoComUC.IsForeignKey = False
				colvarCursoComUC.IsReadOnly = False
				
				newSchema.Columns.Add(colvarCursoComUC)
				
				' BaseSchema is assigned before the schema is registered with the provider, so the
				' registered schema and the one returned by the Schema property are the same
				' object. The provider name used for registration must match the one passed to
				' DataService.GetInstance above, or later queries will not find the table.
				BaseSchema = newSchema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_Curso",newSchema)
			End If
		End Sub
		#End Region
		
		#Region "Props"
		''' <summary>
		''' Key property read as a non-nullable Integer. For a new record that has not yet been
		''' saved, it holds whatever the defaults or the caller put there, not a database-assigned
		''' value.
		''' </summary>
		<XmlAttribute("Pk_Curso")> _
		Public Property Pk_Curso As Integer
			Get
			    ' Column values are looked up by the name string in Columns, which has to equal
			    ' the ColumnName declared in GetTableSchema ("PK_Curso" here, not the property's
			    ' spelling).
			    Return GetColumnValue(Of Integer)(Columns.Pk_Curso)
			End Get
			Set
			    SetColumnValue(Columns.Pk_Curso, Value)
			End Set
		End Property
		
		''' <summary>
		''' String columns are passed through without a fallback, so a null Nome is not turned into
		''' an empty string by this property.
		''' </summary>
		<XmlAttribute("Nome")> _
		Public Property Nome As String
			Get
			    Return GetColumnValue(Of String)(Columns.Nome)
			End Get
			Set
			    SetColumnValue(Columns.Nome, Value)
			End Set
		End Property
		
		<XmlAttribute("Abreviatura")> _
		Public Property Abreviatura As String
			Get
			    Return GetColumnValue(Of String)(Columns.Abreviatura)
			End Get
			Set
			    SetColumnValue(Columns.Abreviatura, Value)
			End Set
		End Property
		
		''' <summary>
		''' Reads a nullable integer column as a plain Integer. When the stored value is null, the
		''' getter returns 0, so a record with no school and one with FK_Escola = 0 look identical
		''' here; Fk_EscolaHasValue tells them apart. The setter always stores the integer, so
		''' assigning 0 writes 0, not null.
		''' </summary>
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola As Integer
			Get
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.Fk_Escola, Value)
			End Set
		End Property
		
		''' <summary>
		''' Tests or changes whether FK_Escola is null. It is excluded from XML, so a serialized
		''' record carries only the Fk_Escola attribute, and a null value is written as 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola).HasValue
			End Get
			Set
				' The current value is read before any change so that setting True can keep an
				' existing number.
				Dim hasAValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
				' Setting False clears the column to null, whatever it held.
				If Not value Then
					SetColumnValue(Columns.Fk_Escola, Nothing)
				ElseIf Not hasAValue.HasValue
					SetColumnValue(Columns.Fk_Escola, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable date read as a plain DateTime. Null comes back as 1 January 1900 instead of
		''' DateTime.MinValue, so callers checking for "no date" must compare against that value or
		''' use CreatedOnHasValue.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not result.HasValue Then
					Return new DateTime(1900,1,1)
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf Not hasAValue.HasValue
					' Turning HasValue on for a null date stores the same 1900-01-01 fallback the
					' getter reports, so the visible value does not change, only the null.
					SetColumnValue(Columns.CreatedOn, new DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
			    Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
			    SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		
		''' <summary>
		''' Same nullable-date pattern as CreatedOn: null reads as 1900-01-01, and assigning any
		''' DateTime stores it as given.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not result.HasValue Then
					Return new DateTime(1900,1,1)
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf Not hasAValue.HasValue
					SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
			    Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
			    SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property
		
		<XmlAttribute("DecretoLei")> _
		Public Property DecretoLei As String
			Get
			    Return GetColumnValue(Of String)(Columns.DecretoLei)
			End Get
			Set
			    SetColumnValue(Columns.DecretoLei, Value)
			End Set
		End Property
		
		''' <summary>
		''' Same pattern as Fk_Escola: null reads as 0, and the companion HasValue property
		''' distinguishes a real 0 from null.
		''' </summary>
		<XmlAttribute("Fk_NivelEnsino")> _
		Public Property Fk_NivelEnsino As Integer
			Get
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.Fk_NivelEnsino, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_NivelEnsinoHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
				If Not value Then
					SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
				ElseIf Not hasAValue.HasValue
					SetColumnValue(Columns.Fk_NivelEnsino, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable boolean read as a plain Boolean. Null and False both read as False, and only
		''' CursoOficialHasValue separates them.
		''' </summary>
		<XmlAttribute("CursoOficial")> _
		Public Property CursoOficial As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.CursoOficial)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.CursoOficial, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CursoOficialHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of Boolean))(Columns.CursoOficial).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.CursoOficial)
				If Not value Then
					SetColumnValue(Columns.CursoOficial, Nothing)
				ElseIf Not hasAValue.HasValue
					' Setting HasValue True on a null boolean stores False, so the flag becomes
					' explicitly False instead of null.
					SetColumnValue(Columns.CursoOficial, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_TipoAvaliacao")> _
		Public Property Fk_TipoAvaliacao As Integer
			Get
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoAvaliacao)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.Fk_TipoAvaliacao, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_TipoAvaliacaoHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoAvaliacao).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoAvaliacao)
				If Not value Then
					SetColumnValue(Columns.Fk_TipoAvaliacao, Nothing)
				ElseIf Not hasAValue.HasValue
					SetColumnValue(Columns.Fk_TipoAvaliacao, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Reads 0 when null. A record created with useDatabaseDefaults can receive the column's
		''' declared database default, which is also 0, so the value alone does not show whether it
		''' was set deliberately.
		''' </summary>
		<XmlAttribute("Fk_CEFAreaFormacao")> _
		Public Property Fk_CEFAreaFormacao As Integer
			Get
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CEFAreaFormacao)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.Fk_CEFAreaFormacao, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_CEFAreaFormacaoHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CEFAreaFormacao).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CEFAreaFormacao)
				If Not value Then
					SetColumnValue(Columns.Fk_CEFAreaFormacao, Nothing)
				ElseIf Not hasAValue.HasValue
					SetColumnValue(Columns.Fk_CEFAreaFormacao, 0)
				End If
			End Set
		End Property
		'''<summary>
		''' Codigo INternoo de Gestao
		'''</summary>
		<XmlAttribute("Codigo_Interno")> _
		Public Property Codigo_Interno As Integer
			Get
				' Nullable integer read as 0 when null; the same column carries a "((0))" database
				' default in the schema.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Codigo_Interno)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.Codigo_Interno, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Codigo_InternoHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of Integer))(Columns.Codigo_Interno).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Codigo_Interno)
				If Not value Then
					SetColumnValue(Columns.Codigo_Interno, Nothing)
				ElseIf Not hasAValue.HasValue
					SetColumnValue(Columns.Codigo_Interno, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Passed through like the other string columns, with no fallback applied in the getter.
		''' </summary>
		<XmlAttribute("SaidaProfissional")> _
		Public Property SaidaProfissional As String
			Get
			    Return GetColumnValue(Of String)(Columns.SaidaProfissional)
			End Get
			Set
			    SetColumnValue(Columns.SaidaProfissional, Value)
			End Set
		End Property
		
		''' <summary>
		''' Nullable boolean with the same False-when-null reading as CursoOficial.
		''' </summary>
		<XmlAttribute("CurriculoAcores")> _
		Public Property CurriculoAcores As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.CurriculoAcores)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.CurriculoAcores, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CurriculoAcoresHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of Boolean))(Columns.CurriculoAcores).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.CurriculoAcores)
				If Not value Then
					SetColumnValue(Columns.CurriculoAcores, Nothing)
				ElseIf Not hasAValue.HasValue
					SetColumnValue(Columns.CurriculoAcores, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable year-range integers. AnoLectivoInicio and AnoLectivoFim are stored
		''' independently, and each reads 0 when null; nothing here checks one against the other.
		''' </summary>
		<XmlAttribute("AnoLectivoInicio")> _
		Public Property AnoLectivoInicio As Integer
			Get
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoInicio)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.AnoLectivoInicio, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoLectivoInicioHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoInicio).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoInicio)
				If Not value Then
					SetColumnValue(Columns.AnoLectivoInicio, Nothing)
				ElseIf Not hasAValue.HasValue
					SetColumnValue(Columns.AnoLectivoInicio, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("AnoLectivoFim")> _
		Public Property AnoLectivoFim As Integer
			Get
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoFim)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.AnoLectivoFim, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoLectivoFimHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoFim).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoFim)
				If Not value Then
					SetColumnValue(Columns.AnoLectivoFim, Nothing)
				ElseIf Not hasAValue.HasValue
					SetColumnValue(Columns.AnoLectivoFim, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable integer read as 0 when null, with Fk_ProfessorDirectorCursoHasValue to detect
		''' the null.
		''' </summary>
		<XmlAttribute("Fk_ProfessorDirectorCurso")> _
		Public Property Fk_ProfessorDirectorCurso As Integer
			Get
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorDirectorCurso)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.Fk_ProfessorDirectorCurso, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ProfessorDirectorCursoHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorDirectorCurso).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorDirectorCurso)
				If Not value Then
					SetColumnValue(Columns.Fk_ProfessorDirectorCurso, Nothing)
				ElseIf Not hasAValue.HasValue
					SetColumnValue(Columns.Fk_ProfessorDirectorCurso, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable boolean read as False when null, so an unset permission flag behaves like an
		''' explicit False to callers that do not check HasValue.
		''' </summary>
		<XmlAttribute("DiretorDeCursoPodeEditarCurso")> _
		Public Property DiretorDeCursoPodeEditarCurso As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.DiretorDeCursoPodeEditarCurso)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.DiretorDeCursoPodeEditarCurso, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DiretorDeCursoPodeEditarCursoHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of Boolean))(Columns.DiretorDeCursoPodeEditarCurso).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.DiretorDeCursoPodeEditarCurso)
				If Not value Then
					SetColumnValue(Columns.DiretorDeCursoPodeEditarCurso, Nothing)
				ElseIf Not hasAValue.HasValue
					SetColumnValue(Columns.DiretorDeCursoPodeEditarCurso, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable boolean added last in the schema (index 20); it reads as False when null.
		''' </summary>
		<XmlAttribute("CursoComUC")> _
		Public Property CursoComUC As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.CursoComUC)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set
			    SetColumnValue(Columns.CursoComUC, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CursoComUCHasValue As Boolean
			Get
				return GetColumnValue(Of Nullable(Of Boolean))(Columns.CursoComUC).HasValue
			End Get
			Set
				Dim hasAValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.CursoComUC)
				If Not value Then
					SetColumnValue(Columns.CursoComUC, Nothing)
				ElseIf Not hasAValue.HasValue
					SetColumnValue(Columns.CursoComUC, False)
				End If
			End Set
		End Property
		
		#End Region
		
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' Shared helper for data-bound inserts. It takes one argument per column except the
		''' auto-increment key and CursoComUC. Because the integer, boolean and date parameters are
		''' not nullable, every one of those columns is written with a concrete value; a null cannot
		''' be passed through this path.
		''' </summary>
		Public Shared Sub Insert(ByVal varNome As String, ByVal varAbreviatura As String, ByVal varFk_Escola As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDecretoLei As String, ByVal varFk_NivelEnsino As Integer, ByVal varCursoOficial As Boolean, ByVal varFk_TipoAvaliacao As Integer, ByVal varFk_CEFAreaFormacao As Integer, ByVal varCodigo_Interno As Integer, ByVal varSaidaProfissional As String, ByVal varCurriculoAcores As Boolean, ByVal varAnoLectivoInicio As Integer, ByVal varAnoLectivoFim As Integer, ByVal varFk_ProfessorDirectorCurso As Integer, ByVal varDiretorDeCursoPodeEditarCurso As Boolean)
			' The parameterless constructor applies defaults and marks the record new, so the Save
			' below inserts a row instead of updating one.
			Dim item As Curso = New Curso()
			item.Nome = varNome
			item.Abreviatura = varAbreviatura
			item.Fk_Escola = varFk_Escola
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DecretoLei = varDecretoLei
			item.Fk_NivelEnsino = varFk_NivelEnsino
			item.CursoOficial = varCursoOficial
			item.Fk_TipoAvaliacao = varFk_TipoAvaliacao
			item.Fk_CEFAreaFormacao = varFk_CEFAreaFormacao
			item.Codigo_Interno = varCodigo_Interno
			item.SaidaProfissional = varSaidaProfissional
			item.CurriculoAcores = varCurriculoAcores
			item.AnoLectivoInicio = varAnoLectivoInicio
			item.AnoLectivoFim = varAnoLectivoFim
			item.Fk_ProfessorDirectorCurso = varFk_ProfessorDirectorCurso
			item.DiretorDeCursoPodeEditarCurso = varDiretorDeCursoPodeEditarCurso
			' The user name handed to Save comes from the current web request when code runs under
			' ASP.NET. Otherwise it comes from the thread's principal, so this helper also works
			' outside a web request.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Shared helper for data-bound updates. Instead of loading the row, it builds a fresh
		''' record and overwrites every listed column with the arguments, including CreatedOn and
		''' CreatedBy, so callers must pass the values they want kept for those columns as well.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_Curso As Integer, ByVal varNome As String, ByVal varAbreviatura As String, ByVal varFk_Escola As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDecretoLei As String, ByVal varFk_NivelEnsino As Integer, ByVal varCursoOficial As Boolean, ByVal varFk_TipoAvaliacao As Integer, ByVal varFk_CEFAreaFormacao As Integer, ByVal varCodigo_Interno As Integer, ByVal varSaidaProfissional As String, ByVal varCurriculoAcores As Boolean, ByVal varAnoLectivoInicio As Integer, ByVal varAnoLectivoFim As Integer, ByVal varFk_ProfessorDirectorCurso As Integer, ByVal varDiretorDeCursoPodeEditarCurso As Boolean)
			' A new instance is used only as a carrier for values; it starts out marked new, which
			' the IsNew assignment below reverses.
			Dim item As Curso = New Curso()
			' The key identifies which row the save changes; a key that matches no row leaves no
			' row changed.
			item.Pk_Curso = varPk_Curso
			item.Nome = varNome
			item.Abreviatura = varAbreviatura
			item.Fk_Escola = varFk_Escola
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DecretoLei = varDecretoLei
			item.Fk_NivelEnsino = varFk_NivelEnsino
			item.CursoOficial = varCursoOficial
			item.Fk_TipoAvaliacao = varFk_TipoAvaliacao
			item.Fk_CEFAreaFormacao = varFk_CEFAreaFormacao
			item.Codigo_Interno = varCodigo_Interno
			item.SaidaProfissional = varSaidaProfissional
			item.CurriculoAcores = varCurriculoAcores
			item.AnoLectivoInicio = varAnoLectivoInicio
			item.AnoLectivoFim = varAnoLectivoFim
			item.Fk_ProfessorDirectorCurso = varFk_ProfessorDirectorCurso
			item.DiretorDeCursoPodeEditarCurso = varDiretorDeCursoPodeEditarCurso
			' Clearing IsNew makes Save issue an update keyed on Pk_Curso instead of an insert;
			' without it, this method would try to add a duplicate row.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Typed column accessors return schema columns by position, not by name. Each index must
		''' match the order of Columns.Add calls in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_CursoColumn() As TableSchema.TableColumn
			Get
				' Index 0 is PK_Curso because it is the first column added.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property DecretoLeiColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property CursoOficialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_TipoAvaliacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_CEFAreaFormacaoColumn() As TableSchema.TableColumn
			Get
				' Index 12 resolves to FK_CEFAreaFormacao because it is the thirteenth column
				' added (PK_Curso is 0, Nome 1, and so on through Codigo_Interno at 13).
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Codigo_InternoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property SaidaProfissionalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property CurriculoAcoresColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLectivoInicioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLectivoFimColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ProfessorDirectorCursoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property DiretorDeCursoPodeEditarCursoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property CursoComUCColumn() As TableSchema.TableColumn
			Get
				' Index 20 is the highest valid index, since 21 columns are added to the schema.
				Return Schema.Columns(20)
			End Get
		End Property
		
		#End Region
		
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column name strings used by the property getters and setters and by
		''' LoadByParam callers. Each value must equal a ColumnName declared in GetTableSchema,
		''' including its capitalization, such as "FK_Escola" for the Fk_Escola property.
		''' </summary>
		Public Structure Columns
			
			Dim x As Integer
			''' <summary>
			''' Shared strings reached as Columns.Pk_Curso without an instance of the structure; the
			''' value uses the database spelling "PK_Curso".
			''' </summary>
			Public Shared Pk_Curso As String = "PK_Curso"
			Public Shared Nome As String = "Nome"
			Public Shared Abreviatura As String = "Abreviatura"
			''' <summary>
			''' Property names use Fk_ while the stored column names use FK_; code that builds
			''' column names by hand must use these values rather than the property names.
			''' </summary>
			Public Shared Fk_Escola As String = "FK_Escola"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DecretoLei As String = "DecretoLei"
			Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"
			Public Shared CursoOficial As String = "CursoOficial"
			Public Shared Fk_TipoAvaliacao As String = "FK_TipoAvaliacao"
			Public Shared Fk_CEFAreaFormacao As String = "FK_CEFAreaFormacao"
			Public Shared Codigo_Interno As String = "Codigo_Interno"
			Public Shared SaidaProfissional As String = "SaidaProfissional"
			Public Shared CurriculoAcores As String = "CurriculoAcores"
			Public Shared AnoLectivoInicio As String = "AnoLectivoInicio"
			Public Shared AnoLectivoFim As String = "AnoLectivoFim"
			Public Shared Fk_ProfessorDirectorCurso As String = "FK_ProfessorDirectorCurso"
			Public Shared DiretorDeCursoPodeEditarCurso As String = "DiretorDeCursoPodeEditarCurso"
			''' <summary>
			''' The last entry, matching the final column added to the schema.
			''' </summary>
			Public Shared CursoComUC As String = "CursoComUC"
		End Structure
		#End Region
		
		#Region "Update PK Collections"
		#End Region
		
		#Region "Shared Join Methods"
		#End Region
		
	End Class
End Namespace
