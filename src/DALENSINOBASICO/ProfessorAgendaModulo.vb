' Maps one row of the P_ProfessorAgendaModulo table onto a SubSonic ActiveRecord, with one
' property per column, typed column accessors and shared insert and update helpers. The table
' schema is built once by GetTableSchema, stored in BaseSchema and registered with the
' SubSonicProviderEnsinoBasico provider. Every constructor calls SetSQLProps first, so the schema
' exists before defaults are applied or a row is loaded. Column properties read and write through
' GetColumnValue and SetColumnValue, keyed by the names in the Columns structure, which must match
' the ColumnName strings in the schema. The typed column properties find columns by position, so
' they depend on the order in which GetTableSchema adds them.
Option Strict Off
Option Explicit On

Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' This is an ActiveRecord class which wraps the P_ProfessorAgendaModulo table.
	''' </summary>
	<Serializable()> _
	Public Class ProfessorAgendaModulo
		Inherits ActiveRecord(Of ProfessorAgendaModulo)
		
		''' <summary>
		''' Creates an empty record for insertion. The schema is ensured first, then the base class
		''' defaults are applied, then the record is flagged as new so that a later Save inserts a
		''' row instead of updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, the database defaults are forced onto the record. When
		''' it is False, no defaults are applied at all, unlike the parameterless constructor, which
		''' always calls SetDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Gives the parameterless constructor and both loading constructors the same
		''' default-setting step before they mark or load the record.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key value. The schema and defaults are set up
		''' first, and then the load fills the columns.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
				
		''' <summary>
		''' Loads the row matching a single column and value pair. The column is named by its
		''' database name, for example Columns.Fk_Turma, which holds "FK_Turma".
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared entry point that every constructor and the Schema property use to make sure the
		''' table schema has been built.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		
		''' <summary>
		''' Builds the schema on first access while BaseSchema is still Nothing. This lets static
		''' callers such as CreateQuery and the typed column properties work before any instance has
		''' been created.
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
		''' The body runs only while IsSchemaInitialized is false, so repeated calls reuse one
		''' schema. Each column added below takes the next index in schema.Columns, and the typed
		''' column properties rely on those indexes.
		''' </summary>
		Private Shared Sub GetTableSchema() 
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("P_ProfessorAgendaModulo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				' The table is placed in the dbo schema and bound to the
				' SubSonicProviderEnsinoBasico provider, so queries built from this schema run
				' through that provider.
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				' Index 0 is the identity key. It auto-increments, so the database assigns its
				' value on insert and callers leave it unset for new records.
				Dim colvarPkProfessorAgendaModulo As New TableSchema.TableColumn(schema)
				colvarPkProfessorAgendaModulo.ColumnName = "PK_ProfessorAgendaModulo"
				colvarPkProfessorAgendaModulo.DataType = DbType.Int32
				colvarPkProfessorAgendaModulo.MaxLength = 0
				colvarPkProfessorAgendaModulo.AutoIncrement = True
				colvarPkProfessorAgendaModulo.IsNullable = False
				colvarPkProfessorAgendaModulo.IsPrimaryKey = True
				colvarPkProfessorAgendaModulo.IsForeignKey = False
				colvarPkProfessorAgendaModulo.IsReadOnly = False
				schema.Columns.Add(colvarPkProfessorAgendaModulo)
				
				' Index 1. This column and the other FK_ integer columns are nullable, and their
				' properties below report a database null as 0.
				Dim colvarFkTurma As New TableSchema.TableColumn(schema)
				colvarFkTurma.ColumnName = "FK_Turma"
				colvarFkTurma.DataType = DbType.Int32
				colvarFkTurma.MaxLength = 0
				colvarFkTurma.AutoIncrement = False
				colvarFkTurma.IsNullable = True
				colvarFkTurma.IsPrimaryKey = False
				colvarFkTurma.IsForeignKey = False
				colvarFkTurma.IsReadOnly = False
				schema.Columns.Add(colvarFkTurma)
				
				Dim colvarFkProfessor As New TableSchema.TableColumn(schema)
				colvarFkProfessor.ColumnName = "FK_Professor"
				colvarFkProfessor.DataType = DbType.Int32
				colvarFkProfessor.MaxLength = 0
				colvarFkProfessor.AutoIncrement = False
				colvarFkProfessor.IsNullable = True
				colvarFkProfessor.IsPrimaryKey = False
				colvarFkProfessor.IsForeignKey = False
				colvarFkProfessor.IsReadOnly = False
				schema.Columns.Add(colvarFkProfessor)
				
				Dim colvarFkModulo As New TableSchema.TableColumn(schema)
				colvarFkModulo.ColumnName = "FK_Modulo"
				colvarFkModulo.DataType = DbType.Int32
				colvarFkModulo.MaxLength = 0
				colvarFkModulo.AutoIncrement = False
				colvarFkModulo.IsNullable = True
				colvarFkModulo.IsPrimaryKey = False
				colvarFkModulo.IsForeignKey = False
				colvarFkModulo.IsReadOnly = False
				schema.Columns.Add(colvarFkModulo)
				
				' Index 4 holds ANSI text of at most 255 characters.
				Dim colvarDescricao As New TableSchema.TableColumn(schema)
				colvarDescricao.ColumnName = "Descricao"
				colvarDescricao.DataType = DbType.AnsiString
				colvarDescricao.MaxLength = 255
				colvarDescricao.AutoIncrement = False
				colvarDescricao.IsNullable = True
				colvarDescricao.IsPrimaryKey = False
				colvarDescricao.IsForeignKey = False
				colvarDescricao.IsReadOnly = False
				schema.Columns.Add(colvarDescricao)
				
				' Index 5 is another nullable integer that reads as 0 when null.
				Dim colvarFkTempoLectivoTurma As New TableSchema.TableColumn(schema)
				colvarFkTempoLectivoTurma.ColumnName = "FK_TempoLectivoTurma"
				colvarFkTempoLectivoTurma.DataType = DbType.Int32
				colvarFkTempoLectivoTurma.MaxLength = 0
				colvarFkTempoLectivoTurma.AutoIncrement = False
				colvarFkTempoLectivoTurma.IsNullable = True
				colvarFkTempoLectivoTurma.IsPrimaryKey = False
				colvarFkTempoLectivoTurma.IsForeignKey = False
				colvarFkTempoLectivoTurma.IsReadOnly = False
				schema.Columns.Add(colvarFkTempoLectivoTurma)
				
				' Index 6 is a nullable date-time, and its property reports a null as 1 January
				' 1900.
				Dim colvarData As New TableSchema.TableColumn(schema)
				colvarData.ColumnName = "Data"
				colvarData.DataType = DbType.DateTime
				colvarData.MaxLength = 0
				colvarData.AutoIncrement = False
				colvarData.IsNullable = True
				colvarData.IsPrimaryKey = False
				colvarData.IsForeignKey = False
				colvarData.IsReadOnly = False
				schema.Columns.Add(colvarData)
				
				' Index 7 is a nullable flag that reads as False when null.
				Dim colvarBloqueiaDia As New TableSchema.TableColumn(schema)
				colvarBloqueiaDia.ColumnName = "BloqueiaDia"
				colvarBloqueiaDia.DataType = DbType.Boolean
				colvarBloqueiaDia.MaxLength = 0
				colvarBloqueiaDia.AutoIncrement = False
				colvarBloqueiaDia.IsNullable = True
				colvarBloqueiaDia.IsPrimaryKey = False
				colvarBloqueiaDia.IsForeignKey = False
				colvarBloqueiaDia.IsReadOnly = False
				schema.Columns.Add(colvarBloqueiaDia)
				
				' Indexes 8 to 11 hold the creation and modification stamps. The two By columns
				' are ANSI text of at most 50 characters.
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
				
				' Indexes 12 and 13 store the start and end times as ANSI text of up to 50
				' characters rather than as date-time values, so the schema enforces no time
				' format.
				Dim colvarHoraInicio As New TableSchema.TableColumn(schema)
				colvarHoraInicio.ColumnName = "HoraInicio"
				colvarHoraInicio.DataType = DbType.AnsiString
				colvarHoraInicio.MaxLength = 50
				colvarHoraInicio.AutoIncrement = False
				colvarHoraInicio.IsNullable = True
				colvarHoraInicio.IsPrimaryKey = False
				colvarHoraInicio.IsForeignKey = False
				colvarHoraInicio.IsReadOnly = False
				schema.Columns.Add(colvarHoraInicio)
				
				Dim colvarHoraTermo As New TableSchema.TableColumn(schema)
				colvarHoraTermo.ColumnName = "HoraTermo"
				colvarHoraTermo.DataType = DbType.AnsiString
				colvarHoraTermo.MaxLength = 50
				colvarHoraTermo.AutoIncrement = False
				colvarHoraTermo.IsNullable = True
				colvarHoraTermo.IsPrimaryKey = False
				colvarHoraTermo.IsForeignKey = False
				colvarHoraTermo.IsReadOnly = False
				schema.Columns.Add(colvarHoraTermo)
				
				' Setting BaseSchema here stops the Schema property from rebuilding. Registering
				' the schema under the table name lets provider-level queries resolve this table's
				' columns.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorAgendaModulo",schema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a new SubSonic Query over this table. Going through Schema forces the schema to
		''' be built first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#Region "Table Columns"
		
		  ''' <summary>
		  ''' The primary key is read as a plain Integer with no null handling, because the column
		  ''' is declared non-nullable.
		  ''' </summary>
		  <XmlAttribute("Pk_ProfessorAgendaModulo")> _
		  Public Property Pk_ProfessorAgendaModulo() As Integer
		    Get
		      Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorAgendaModulo)
		    End Get
		    Set(ByVal value As Integer)
		      SetColumnValue(Columns.Pk_ProfessorAgendaModulo, value)
		    End Set
		  End Property
		  
		
		  <XmlAttribute("Fk_Turma")> _
		  Public Property Fk_Turma() As Integer
		    Get
		      ' Returning Nothing from an Integer property yields 0 in Visual Basic, so a null
		      ' FK_Turma and a stored 0 look the same here. Use Fk_TurmaHasValue to tell them
		      ' apart.
		      Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
		      If ret Is Nothing Then
		        Return Nothing
		      Else
		        Return ret.Value
		      End If
		    End Get
		    Set(ByVal value As Integer)
		      SetColumnValue(Columns.Fk_Turma, value)
		    End Set
		  End Property
		  ''' <summary>
		  ''' Setting False writes a database null. Setting True fills in 0 only when the column is
		  ''' currently null, so an existing value is kept. For example, null then True gives 0, 7
		  ''' then True stays 7, and 7 then False gives null.
		  ''' </summary>
		  <XmlIgnore()> _
		  Public Property Fk_TurmaHasValue() As Boolean
		    Get
		      return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma).HasValue
		    End Get
		    Set(ByVal value As Boolean)
		      Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
		      If (value = false) Then
		        SetColumnValue(Columns.Fk_Turma, Nothing)
		      Else If(value And Not ret.HasValue) Then
            SetColumnValue(Columns.Fk_Turma, 0)
		      End If
		    End Set
		  End Property
		
		  <XmlAttribute("Fk_Professor")> _
		  Public Property Fk_Professor() As Integer
		    Get
		      ' Uses the same null-to-0 mapping as Fk_Turma.
		      Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor)
		      If ret Is Nothing Then
		        Return Nothing
		      Else
		        Return ret.Value
		      End If
		    End Get
		    Set(ByVal value As Integer)
		      SetColumnValue(Columns.Fk_Professor, value)
		    End Set
		  End Property
		  ''' <summary>
		  ''' Uses the same clear-or-fill rule as Fk_TurmaHasValue. True on a null value stores 0.
		  ''' </summary>
		  <XmlIgnore()> _
		  Public Property Fk_ProfessorHasValue() As Boolean
		    Get
		      return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor).HasValue
		    End Get
		    Set(ByVal value As Boolean)
		      Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor)
		      If (value = false) Then
		        SetColumnValue(Columns.Fk_Professor, Nothing)
		      Else If(value And Not ret.HasValue) Then
            SetColumnValue(Columns.Fk_Professor, 0)
		      End If
		    End Set
		  End Property
		
		  <XmlAttribute("Fk_Modulo")> _
		  Public Property Fk_Modulo() As Integer
		    Get
		      ' Uses the same null-to-0 mapping as Fk_Turma.
		      Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Modulo)
		      If ret Is Nothing Then
		        Return Nothing
		      Else
		        Return ret.Value
		      End If
		    End Get
		    Set(ByVal value As Integer)
		      SetColumnValue(Columns.Fk_Modulo, value)
		    End Set
		  End Property
		  ''' <summary>
		  ''' Uses the same clear-or-fill rule as Fk_TurmaHasValue.
		  ''' </summary>
		  <XmlIgnore()> _
		  Public Property Fk_ModuloHasValue() As Boolean
		    Get
		      return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Modulo).HasValue
		    End Get
		    Set(ByVal value As Boolean)
		      Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Modulo)
		      If (value = false) Then
		        SetColumnValue(Columns.Fk_Modulo, Nothing)
		      Else If(value And Not ret.HasValue) Then
            SetColumnValue(Columns.Fk_Modulo, 0)
		      End If
		    End Set
		  End Property
		
		  <XmlAttribute("Descricao")> _
		  Public Property Descricao() As String
		    Get
		      ' Returns Nothing when the column is null, which is why string columns need no
		      ' HasValue companion.
		      Return GetColumnValue(Of String)(Columns.Descricao)
		    End Get
		    Set(ByVal value As String)
		      SetColumnValue(Columns.Descricao, value)
		    End Set
		  End Property
		  
		
		  <XmlAttribute("Fk_TempoLectivoTurma")> _
		  Public Property Fk_TempoLectivoTurma() As Integer
		    Get
		      ' Uses the same null-to-0 mapping as Fk_Turma.
		      Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TempoLectivoTurma)
		      If ret Is Nothing Then
		        Return Nothing
		      Else
		        Return ret.Value
		      End If
		    End Get
		    Set(ByVal value As Integer)
		      SetColumnValue(Columns.Fk_TempoLectivoTurma, value)
		    End Set
		  End Property
		  ''' <summary>
		  ''' Uses the same clear-or-fill rule as Fk_TurmaHasValue.
		  ''' </summary>
		  <XmlIgnore()> _
		  Public Property Fk_TempoLectivoTurmaHasValue() As Boolean
		    Get
		      return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TempoLectivoTurma).HasValue
		    End Get
		    Set(ByVal value As Boolean)
		      Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TempoLectivoTurma)
		      If (value = false) Then
		        SetColumnValue(Columns.Fk_TempoLectivoTurma, Nothing)
		      Else If(value And Not ret.HasValue) Then
            SetColumnValue(Columns.Fk_TempoLectivoTurma, 0)
		      End If
		    End Set
		  End Property
		
		  <XmlAttribute("Data")> _
		  Public Property Data() As DateTime
		    Get
		      ' A null date reads as 1 January 1900 instead of raising an error, so DataHasValue
		      ' is the way to detect a missing date.
		      Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data)
		      If ret Is Nothing Then
		        Return New DateTime(1900, 1, 1)
		      Else
		        Return ret.Value
		      End If
		    End Get
		    Set(ByVal value As DateTime)
		      SetColumnValue(Columns.Data, value)
		    End Set
		  End Property
		  ''' <summary>
		  ''' Setting True on a null date stores 1 January 1900, the value the getter already
		  ''' reports for null. The read value stays the same, but the column stops being null.
		  ''' </summary>
		  <XmlIgnore()> _
		  Public Property DataHasValue() As Boolean
		    Get
		      return GetColumnValue(Of Nullable(Of DateTime))(Columns.Data).HasValue
		    End Get
		    Set(ByVal value As Boolean)
		      Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data)
		      If (value = false) Then
		        SetColumnValue(Columns.Data, Nothing)
		      Else If(value And Not ret.HasValue) Then
            SetColumnValue(Columns.Data, New DateTime(1900, 1, 1))
		      End If
		    End Set
		  End Property
		
		  <XmlAttribute("BloqueiaDia")> _
		  Public Property BloqueiaDia() As Boolean
		    Get
		      ' Returning Nothing from a Boolean property yields False in Visual Basic, so a null
		      ' flag and a stored False look the same here.
		      Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.BloqueiaDia)
		      If ret Is Nothing Then
		        Return Nothing
		      Else
		        Return ret.Value
		      End If
		    End Get
		    Set(ByVal value As Boolean)
		      SetColumnValue(Columns.BloqueiaDia, value)
		    End Set
		  End Property
		  ''' <summary>
		  ''' Setting False writes a null. Setting True on a null flag stores False and leaves an
		  ''' existing True or False unchanged.
		  ''' </summary>
		  <XmlIgnore()> _
		  Public Property BloqueiaDiaHasValue() As Boolean
		    Get
		      return GetColumnValue(Of Nullable(Of Boolean))(Columns.BloqueiaDia).HasValue
		    End Get
		    Set(ByVal value As Boolean)
		      Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.BloqueiaDia)
		      If (value = false) Then
		        SetColumnValue(Columns.BloqueiaDia, Nothing)
		      Else If(value And Not ret.HasValue) Then
            SetColumnValue(Columns.BloqueiaDia, False)
		      End If
		    End Set
		  End Property
		
		  <XmlAttribute("CreatedOn")> _
		  Public Property CreatedOn() As DateTime
		    Get
		      ' A null creation date reads as 1 January 1900, as Data does.
		      Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
		      If ret Is Nothing Then
		        Return New DateTime(1900, 1, 1)
		      Else
		        Return ret.Value
		      End If
		    End Get
		    Set(ByVal value As DateTime)
		      SetColumnValue(Columns.CreatedOn, value)
		    End Set
		  End Property
		  ''' <summary>
		  ''' Follows the same clear-or-fill rule as DataHasValue, with 1 January 1900 as the fill
		  ''' value.
		  ''' </summary>
		  <XmlIgnore()> _
		  Public Property CreatedOnHasValue() As Boolean
		    Get
		      return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
		    End Get
		    Set(ByVal value As Boolean)
		      Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
		      If (value = false) Then
		        SetColumnValue(Columns.CreatedOn, Nothing)
		      Else If(value And Not ret.HasValue) Then
            SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
		      End If
		    End Set
		  End Property
		
		  <XmlAttribute("CreatedBy")> _
		  Public Property CreatedBy() As String
		    Get
		      ' Returns Nothing when null, with no length check here; the schema limits this
		      ' column to 50 characters.
		      Return GetColumnValue(Of String)(Columns.CreatedBy)
		    End Get
		    Set(ByVal value As String)
		      SetColumnValue(Columns.CreatedBy, value)
		    End Set
		  End Property
		  
		
		  <XmlAttribute("ModifiedOn")> _
		  Public Property ModifiedOn() As DateTime
		    Get
		      ' A null modification date reads as 1 January 1900.
		      Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
		      If ret Is Nothing Then
		        Return New DateTime(1900, 1, 1)
		      Else
		        Return ret.Value
		      End If
		    End Get
		    Set(ByVal value As DateTime)
		      SetColumnValue(Columns.ModifiedOn, value)
		    End Set
		  End Property
		  ''' <summary>
		  ''' Follows the same clear-or-fill rule as DataHasValue.
		  ''' </summary>
		  <XmlIgnore()> _
		  Public Property ModifiedOnHasValue() As Boolean
		    Get
		      return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
		    End Get
		    Set(ByVal value As Boolean)
		      Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
		      If (value = false) Then
		        SetColumnValue(Columns.ModifiedOn, Nothing)
		      Else If(value And Not ret.HasValue) Then
            SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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
		  
		
		  <XmlAttribute("HoraInicio")> _
		  Public Property HoraInicio() As String
		    Get
		      ' The value is stored as free text, so nothing here checks that it holds a valid
		      ' time.
		      Return GetColumnValue(Of String)(Columns.HoraInicio)
		    End Get
		    Set(ByVal value As String)
		      SetColumnValue(Columns.HoraInicio, value)
		    End Set
		  End Property
		  
		
		  <XmlAttribute("HoraTermo")> _
		  Public Property HoraTermo() As String
		    Get
		      ' Free text as well, and nothing compares it with HoraInicio.
		      Return GetColumnValue(Of String)(Columns.HoraTermo)
		    End Get
		    Set(ByVal value As String)
		      SetColumnValue(Columns.HoraTermo, value)
		    End Set
		  End Property
		  
		#End Region
		
		
		#Region "ActiveRecord Support Methods"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(
          ByVal varFk_Turma As  Integer,
          ByVal varFk_Professor As  Integer,
          ByVal varFk_Modulo As  Integer,
          ByVal varDescricao As  String,
          ByVal varFk_TempoLectivoTurma As  Integer,
          ByVal varData As  DateTime,
          ByVal varBloqueiaDia As  Boolean,
          ByVal varCreatedOn As  DateTime,
          ByVal varCreatedBy As  String,
          ByVal varModifiedOn As  DateTime,
          ByVal varModifiedBy As  String,
          ByVal varHoraInicio As  String,
          ByVal varHoraTermo As  String)
		
		    ' The parameterless constructor marks the object as new, so the Save below performs an
		    ' insert.
		    Dim item As New ProfessorAgendaModulo()
		    
		        ' Every column is assigned from a non-nullable argument, so this helper always
		        ' writes a value (0, False or a date) and cannot store null in any nullable
		        ' column.
		        item.Fk_Turma = varFk_Turma
    
		        item.Fk_Professor = varFk_Professor
    
		        item.Fk_Modulo = varFk_Modulo
    
		        item.Descricao = varDescricao
    
		        item.Fk_TempoLectivoTurma = varFk_TempoLectivoTurma
    
		        item.Data = varData
    
		        item.BloqueiaDia = varBloqueiaDia
    
		        item.CreatedOn = varCreatedOn
    
		        item.CreatedBy = varCreatedBy
    
		        item.ModifiedOn = varModifiedOn
    
		        item.ModifiedBy = varModifiedBy
    
		        item.HoraInicio = varHoraInicio
    
		        item.HoraTermo = varHoraTermo
    
	      ' Outside a web request the user name comes from the current thread's principal; inside
	      ' one it comes from the request's user. Save receives that name as the acting user.
	      If System.Web.HttpContext.Current Is Nothing Then
	         item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	      Else
	         item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	      End If

		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(
          ByVal varPk_ProfessorAgendaModulo As  Integer,
          ByVal varFk_Turma As  Integer,
          ByVal varFk_Professor As  Integer,
          ByVal varFk_Modulo As  Integer,
          ByVal varDescricao As  String,
          ByVal varFk_TempoLectivoTurma As  Integer,
          ByVal varData As  DateTime,
          ByVal varBloqueiaDia As  Boolean,
          ByVal varCreatedOn As  DateTime,
          ByVal varCreatedBy As  String,
          ByVal varModifiedOn As  DateTime,
          ByVal varModifiedBy As  String,
          ByVal varHoraInicio As  String,
          ByVal varHoraTermo As  String)
		    ' A fresh object is built rather than loaded, so every column is overwritten with the
		    ' arguments passed in, including CreatedOn and CreatedBy.
		    Dim item As New ProfessorAgendaModulo()
		    
			    item.Pk_ProfessorAgendaModulo = varPk_ProfessorAgendaModulo
    
			    item.Fk_Turma = varFk_Turma
    
			    item.Fk_Professor = varFk_Professor
    
			    item.Fk_Modulo = varFk_Modulo
    
			    item.Descricao = varDescricao
    
			    item.Fk_TempoLectivoTurma = varFk_TempoLectivoTurma
    
			    item.Data = varData
    
			    item.BloqueiaDia = varBloqueiaDia
    
			    item.CreatedOn = varCreatedOn
    
			    item.CreatedBy = varCreatedBy
    
			    item.ModifiedOn = varModifiedOn
    
			    item.ModifiedBy = varModifiedBy
    
			    item.HoraInicio = varHoraInicio
    
			    item.HoraTermo = varHoraTermo
    
			' Clearing IsNew after the key is set makes Save update the row with that key. Without
			' this step, Save would treat the object as new and insert it.
			item.IsNew = False

      ' The user name is chosen the same way as in Insert: from the thread principal outside a web
      ' request, otherwise from the request's user.
      If System.Web.HttpContext.Current Is Nothing Then
         item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      Else
         item.Save(System.Web.HttpContext.Current.User.Identity.Name)
      End If

		End Sub

		#End Region
		
		
		
		#Region "Typed Columns"
		
		
        ''' <summary>
        ''' Looks the column up by position. Index 0 matches the first column added in
        ''' GetTableSchema, so reordering the Add calls there would make these properties return the
        ''' wrong columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ProfessorAgendaModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                ' Index 1 corresponds to FK_Turma only as long as it remains the second column
                ' added.
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_ModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                ' Index 4 corresponds to Descricao.
                Return Schema.Columns(4)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_TempoLectivoTurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                ' Index 6 corresponds to Data.
                Return Schema.Columns(6)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property BloqueiaDiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Indexes 8 to 11 follow the order in which the audit columns are added.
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
        
        
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
            Get
                ' Index 13 is the last column added, so Schema.Columns must hold fourteen entries
                ' for this lookup to succeed.
                Return Schema.Columns(13)
            End Get
        End Property
        
        
		#End Region	
    #Region "Columns Struct"
    ''' <summary>
    ''' Holds the column-name strings that the properties pass to GetColumnValue and SetColumnValue.
    ''' Each string must equal the ColumnName given in GetTableSchema, so the strings keep the
    ''' database spelling PK_ and FK_ even where the property names use Pk_ and Fk_.
    ''' </summary>
    Public Structure Columns
        
        Public x As Integer
        Public Shared Pk_ProfessorAgendaModulo As String = "PK_ProfessorAgendaModulo"
        Public Shared Fk_Turma As String = "FK_Turma"
        Public Shared Fk_Professor As String = "FK_Professor"
        Public Shared Fk_Modulo As String = "FK_Modulo"
        Public Shared Descricao As String = "Descricao"
        Public Shared Fk_TempoLectivoTurma As String = "FK_TempoLectivoTurma"
        Public Shared Data As String = "Data"
        Public Shared BloqueiaDia As String = "BloqueiaDia"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraTermo As String = "HoraTermo"

        
    End Structure
    #End Region
    End Class
End Namespace
