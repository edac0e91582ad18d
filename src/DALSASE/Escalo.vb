' Maps rows of the S_Escaloes table onto a SubSonic ActiveRecord so that one Escalo instance holds
' one row and saves it back. The shared table schema is built once, on first need, by
' GetTableSchema; it is kept in BaseSchema and registered with the SubSonicProviderGallerex
' provider so that Query objects can find it by table name. Each instance property reads and
' writes its column through GetColumnValue and SetColumnValue, keyed by the strings in the Columns
' structure. Nullable columns appear as plain values with a fallback default, and each has a
' paired HasValue property that shows or sets whether the column is null. The shared Insert and
' Update methods fill a fresh instance and save it under the current user's name. The typed column
' accessors index Schema.Columns by position, so they depend on the order in which GetTableSchema
' adds the columns.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the S_Escaloes table.
''' </summary>
<Serializable()> _
Public Class Escalo
		Inherits ActiveRecord(Of Escalo)
	#Region ".ctors and Default Settings"
		
	''' <summary>
	''' Builds a new, empty record. The schema is prepared before SetDefaults runs so that the
	''' defaults have columns to fill, and MarkNew makes a later Save insert a row rather than
	''' update one.
	''' </summary>
	Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
		End Sub
	
	''' <summary>
	''' Applies ForceDefaults only when useDatabaseDefaults is True; when it is False neither
	''' ForceDefaults nor SetDefaults runs, so the column values are left as ActiveRecord leaves
	''' them. Either way the record is marked new.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		SetSQLProps()
			if useDatabaseDefaults
				ForceDefaults()
			End if
		MarkNew()
	End Sub

	''' <summary>
	''' Runs the ActiveRecord defaults and is shared by the constructors that load a row, so
	''' defaults are set before the loaded values replace them.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
	
	''' <summary>
	''' Loads an existing row whose primary key PK_Escalao equals keyID. The defaults are applied
	''' first, so every column has a value before the load.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub
		
	''' <summary>
	''' Loads a row by matching columnName to columnValue. The name should be one of the Columns
	''' strings so that it matches a column in the schema.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub
	
	''' <summary>
	''' Every constructor calls this first, so the shared schema exists before any column value is
	''' read or written.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
	
#End Region
#Region "Schema and Query Accessors"
	''' <summary>
	''' Builds the schema lazily, so code that has not yet constructed an Escalo can still reach the
	''' column metadata, for example through CreateQuery or the typed column accessors.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
      Get
         ' BaseSchema is set only at the end of GetTableSchema, so Nothing here means the schema
         ' has not been built yet.
         If BaseSchema Is Nothing Then
            SetSQLProps()
         End If
         Return BaseSchema
      End Get
		End Property
		
		Private Shared Sub GetTableSchema() 
		' The guard keeps the schema from being built twice, so repeated constructor calls reuse
		' the one table definition and register it with the provider only once.
		If Not IsSchemaInitialized Then
		'Schema declaration
            Dim schema as TableSchema.Table = New TableSchema.Table("S_Escaloes", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
			' The columns start as an empty collection and are then added one at a time. Their
			' order here becomes each column's index, running from 0 for PK_Escalao to 16 for
			' Disponivel, and the typed column accessors rely on those indexes.
			schema.Columns = new TableSchema.TableColumnCollection()
            ' The table lives in the dbo schema.
            schema.SchemaName = "dbo"
			'columns
			Dim colvarPkEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarPkEscalao.ColumnName = "PK_Escalao"
			colvarPkEscalao.DataType = DbType.Int32
			colvarPkEscalao.MaxLength = 0
			' PK_Escalao is an auto-increment key that the database assigns on insert. This is why
			' the shared Insert method never sets Pk_Escalao.
			colvarPkEscalao.AutoIncrement = true
			' The primary key is the only column declared non-nullable. All the others accept
			' null, which is why they have HasValue companions.
			colvarPkEscalao.IsNullable = false
			colvarPkEscalao.IsPrimaryKey = true
			' No column in this schema is flagged as a foreign key, even those whose names begin
			' with FK_. Relation logic that reads IsForeignKey will therefore not treat them as
			' links.
			colvarPkEscalao.IsForeignKey = false
			colvarPkEscalao.IsReadOnly = false
			schema.Columns.Add(colvarPkEscalao)
			
			Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkEscola.ColumnName = "FK_Escola"
			colvarFkEscola.DataType = DbType.Int32
			colvarFkEscola.MaxLength = 0
			colvarFkEscola.AutoIncrement = false
			colvarFkEscola.IsNullable = true
			colvarFkEscola.IsPrimaryKey = false
			colvarFkEscola.IsForeignKey = false
			colvarFkEscola.IsReadOnly = false
			schema.Columns.Add(colvarFkEscola)
			
			Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAnoLectivo.ColumnName = "AnoLectivo"
			colvarAnoLectivo.DataType = DbType.Int32
			colvarAnoLectivo.MaxLength = 0
			colvarAnoLectivo.AutoIncrement = false
			colvarAnoLectivo.IsNullable = true
			colvarAnoLectivo.IsPrimaryKey = false
			colvarAnoLectivo.IsForeignKey = false
			colvarAnoLectivo.IsReadOnly = false
			schema.Columns.Add(colvarAnoLectivo)
			
			Dim colvarFkNivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkNivelEnsino.ColumnName = "FK_NivelEnsino"
			colvarFkNivelEnsino.DataType = DbType.Int32
			colvarFkNivelEnsino.MaxLength = 0
			colvarFkNivelEnsino.AutoIncrement = false
			colvarFkNivelEnsino.IsNullable = true
			colvarFkNivelEnsino.IsPrimaryKey = false
			colvarFkNivelEnsino.IsForeignKey = false
			colvarFkNivelEnsino.IsReadOnly = false
			schema.Columns.Add(colvarFkNivelEnsino)
			
			Dim colvarAbreviatura As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAbreviatura.ColumnName = "Abreviatura"
			' AnsiString maps to a non-Unicode character column; text beyond 50 characters does
			' not fit the declared length.
			colvarAbreviatura.DataType = DbType.AnsiString
			colvarAbreviatura.MaxLength = 50
			colvarAbreviatura.AutoIncrement = false
			colvarAbreviatura.IsNullable = true
			colvarAbreviatura.IsPrimaryKey = false
			colvarAbreviatura.IsForeignKey = false
			colvarAbreviatura.IsReadOnly = false
			schema.Columns.Add(colvarAbreviatura)
			
			Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDescricao.ColumnName = "Descricao"
			colvarDescricao.DataType = DbType.AnsiString
			' Descricao allows up to 255 characters, the largest text column in the table.
			colvarDescricao.MaxLength = 255
			colvarDescricao.AutoIncrement = false
			colvarDescricao.IsNullable = true
			colvarDescricao.IsPrimaryKey = false
			colvarDescricao.IsForeignKey = false
			colvarDescricao.IsReadOnly = false
			schema.Columns.Add(colvarDescricao)
			
			Dim colvarLimiteMinimo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarLimiteMinimo.ColumnName = "LimiteMinimo"
			' The two limits are stored as Double, so the property getters return 0 rather than
			' null when no limit is stored.
			colvarLimiteMinimo.DataType = DbType.Double
			colvarLimiteMinimo.MaxLength = 0
			colvarLimiteMinimo.AutoIncrement = false
			colvarLimiteMinimo.IsNullable = true
			colvarLimiteMinimo.IsPrimaryKey = false
			colvarLimiteMinimo.IsForeignKey = false
			colvarLimiteMinimo.IsReadOnly = false
			schema.Columns.Add(colvarLimiteMinimo)
			
			Dim colvarLimiteMaximo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarLimiteMaximo.ColumnName = "LimiteMaximo"
			colvarLimiteMaximo.DataType = DbType.Double
			colvarLimiteMaximo.MaxLength = 0
			colvarLimiteMaximo.AutoIncrement = false
			colvarLimiteMaximo.IsNullable = true
			colvarLimiteMaximo.IsPrimaryKey = false
			colvarLimiteMaximo.IsForeignKey = false
			colvarLimiteMaximo.IsReadOnly = false
			schema.Columns.Add(colvarLimiteMaximo)
			
			Dim colvarOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarOrdem.ColumnName = "Ordem"
			colvarOrdem.DataType = DbType.Int32
			colvarOrdem.MaxLength = 0
			colvarOrdem.AutoIncrement = false
			colvarOrdem.IsNullable = true
			colvarOrdem.IsPrimaryKey = false
			colvarOrdem.IsForeignKey = false
			colvarOrdem.IsReadOnly = false
			schema.Columns.Add(colvarOrdem)
			
			Dim colvarEscalaoParaDeficientes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarEscalaoParaDeficientes.ColumnName = "EscalaoParaDeficientes"
			' Boolean columns such as this one read as False when null;
			' EscalaoParaDeficientesHasValue tells a stored False apart from a missing value.
			colvarEscalaoParaDeficientes.DataType = DbType.Boolean
			colvarEscalaoParaDeficientes.MaxLength = 0
			colvarEscalaoParaDeficientes.AutoIncrement = false
			colvarEscalaoParaDeficientes.IsNullable = true
			colvarEscalaoParaDeficientes.IsPrimaryKey = false
			colvarEscalaoParaDeficientes.IsForeignKey = false
			colvarEscalaoParaDeficientes.IsReadOnly = false
			schema.Columns.Add(colvarEscalaoParaDeficientes)
			
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedOn.ColumnName = "CreatedOn"
			' For the date columns, a null value reads back as 1 January 1900 through the property
			' getters.
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = false
			colvarCreatedOn.IsNullable = true
			colvarCreatedOn.IsPrimaryKey = false
			colvarCreatedOn.IsForeignKey = false
			colvarCreatedOn.IsReadOnly = false
			schema.Columns.Add(colvarCreatedOn)
			
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 50
			colvarCreatedBy.AutoIncrement = false
			colvarCreatedBy.IsNullable = true
			colvarCreatedBy.IsPrimaryKey = false
			colvarCreatedBy.IsForeignKey = false
			colvarCreatedBy.IsReadOnly = false
			schema.Columns.Add(colvarCreatedBy)
			
			Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarModifiedOn.ColumnName = "ModifiedOn"
			colvarModifiedOn.DataType = DbType.DateTime
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = false
			colvarModifiedOn.IsNullable = true
			colvarModifiedOn.IsPrimaryKey = false
			colvarModifiedOn.IsForeignKey = false
			colvarModifiedOn.IsReadOnly = false
			schema.Columns.Add(colvarModifiedOn)
			
			Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 50
			colvarModifiedBy.AutoIncrement = false
			colvarModifiedBy.IsNullable = true
			colvarModifiedBy.IsPrimaryKey = false
			colvarModifiedBy.IsForeignKey = false
			colvarModifiedBy.IsReadOnly = false
			schema.Columns.Add(colvarModifiedBy)
			
			Dim colvarContinente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarContinente.ColumnName = "Continente"
			colvarContinente.DataType = DbType.Boolean
			colvarContinente.MaxLength = 0
			colvarContinente.AutoIncrement = false
			colvarContinente.IsNullable = true
			colvarContinente.IsPrimaryKey = false
			colvarContinente.IsForeignKey = false
			colvarContinente.IsReadOnly = false
			schema.Columns.Add(colvarContinente)
			
			Dim colvarEscalaoAbonoFamilia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarEscalaoAbonoFamilia.ColumnName = "EscalaoAbonoFamilia"
			colvarEscalaoAbonoFamilia.DataType = DbType.Int32
			colvarEscalaoAbonoFamilia.MaxLength = 0
			colvarEscalaoAbonoFamilia.AutoIncrement = false
			colvarEscalaoAbonoFamilia.IsNullable = true
			colvarEscalaoAbonoFamilia.IsPrimaryKey = false
			colvarEscalaoAbonoFamilia.IsForeignKey = false
			colvarEscalaoAbonoFamilia.IsReadOnly = false
			schema.Columns.Add(colvarEscalaoAbonoFamilia)
			
			Dim colvarDisponivel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDisponivel.ColumnName = "Disponivel"
			colvarDisponivel.DataType = DbType.Boolean
			colvarDisponivel.MaxLength = 0
			colvarDisponivel.AutoIncrement = false
			colvarDisponivel.IsNullable = true
			colvarDisponivel.IsPrimaryKey = false
			colvarDisponivel.IsForeignKey = false
			colvarDisponivel.IsReadOnly = false
			schema.Columns.Add(colvarDisponivel)
			
			' BaseSchema is assigned only after all 17 columns have been added, so the Schema
			' property never returns a half-built table.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderGallerex").AddSchema("S_Escaloes",schema)
		End If
		
		End Sub
		
		''' <summary>
		''' The query is bound to the S_Escaloes schema registered with the SubSonicProviderGallerex
		''' provider.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			' Going through the Schema property rather than BaseSchema makes sure the schema is
			' built before the Query is created.
			Return New Query(Schema)
		End Function
		
#End Region
#Region "Props"
	<XmlAttribute("Pk_Escalao")> _
	Public Property Pk_Escalao As Integer 
		Get
			' The key is read as a plain Integer because the column is non-nullable; a new,
			' unsaved record has no key assigned by the database yet.
			Return GetColumnValue(Of Integer)(Columns.Pk_Escalao)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_Escalao,Value)
		End Set
	End Property
	
	<XmlAttribute("Fk_Escola")> _
	Public Property Fk_Escola As Integer 
		Get
			' A null FK_Escola reads as 0, so the getter alone cannot tell a stored 0 from a
			' missing value; use Fk_EscolaHasValue for that.
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
			if result.HasValue Then
				Return result.Value
			Else
				Return 0
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Escola,Value)
		End Set
	End Property
	''' <summary>
	''' Excluded from XML serialization so that only the real column values appear as attributes.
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
		Set(ByVal value As Boolean)
			' The setter reads the current value first so that setting True keeps any existing
			' value. With the column null, True stores 0. With the column at 7, True leaves 7.
			' False always stores null.
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
			if Not value Then
				SetColumnValue(Columns.Fk_Escola,Nothing)
			Elseif value And Not result.HasValue Then
				SetColumnValue(Columns.Fk_Escola,0)
			End If
		End Set
	End Property
	
	<XmlAttribute("AnoLectivo")> _
	Public Property AnoLectivo As Integer 
		Get
			' Same null-to-0 rule as Fk_Escola: a missing AnoLectivo and a year of 0 look the same
			' through this getter.
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
			if result.HasValue Then
				Return result.Value
			Else
				Return 0
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AnoLectivo,Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property AnoLectivoHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo).HasValue Then
				Return True
			Else
				Return False	
			End If
		End Get
		Set(ByVal value As Boolean)
			' Same pattern: False clears AnoLectivo to null, and True fills in 0 only when no
			' value is present.
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
			if Not value Then
				SetColumnValue(Columns.AnoLectivo,Nothing)
			Elseif value And Not result.HasValue Then
				SetColumnValue(Columns.AnoLectivo,0)
			End If
		End Set
	End Property
	
	<XmlAttribute("Fk_NivelEnsino")> _
	Public Property Fk_NivelEnsino As Integer 
		Get
			' FK_NivelEnsino also reads as 0 when null.
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
			if result.HasValue Then
				Return result.Value
			Else
				Return 0
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_NivelEnsino,Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property Fk_NivelEnsinoHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino).HasValue Then
				Return True
			Else
				Return False	
			End If
		End Get
		Set(ByVal value As Boolean)
			' Setting True on a null FK_NivelEnsino stores 0, which then reads as present though
			' no real level is set.
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
			if Not value Then
				SetColumnValue(Columns.Fk_NivelEnsino,Nothing)
			Elseif value And Not result.HasValue Then
				SetColumnValue(Columns.Fk_NivelEnsino,0)
			End If
		End Set
	End Property
	
	<XmlAttribute("Abreviatura")> _
	Public Property Abreviatura As String 
		Get
			' The two text properties have no fallback and no HasValue companion; the getter
			' returns whatever GetColumnValue gives for the column.
			Return GetColumnValue(Of String)(Columns.Abreviatura)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Abreviatura,Value)
		End Set
	End Property
	
	<XmlAttribute("Descricao")> _
	Public Property Descricao As String 
		Get
			Return GetColumnValue(Of String)(Columns.Descricao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Descricao,Value)
		End Set
	End Property
	
	<XmlAttribute("LimiteMinimo")> _
	Public Property LimiteMinimo As Double 
		Get
			' A null lower limit reads as 0.0, so a missing minimum cannot be told apart from a
			' minimum of zero without LimiteMinimoHasValue.
			Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.LimiteMinimo)
			if result.HasValue Then
				Return result.Value
			Else
				Return 0
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.LimiteMinimo,Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property LimiteMinimoHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Double))(Columns.LimiteMinimo).HasValue Then
				Return True
			Else
				Return False	
			End If
		End Get
		Set(ByVal value As Boolean)
			' True stores 0.0 only when LimiteMinimo is null, and False clears it.
			Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.LimiteMinimo)
			if Not value Then
				SetColumnValue(Columns.LimiteMinimo,Nothing)
			Elseif value And Not result.HasValue Then
				SetColumnValue(Columns.LimiteMinimo,0)
			End If
		End Set
	End Property
	
	<XmlAttribute("LimiteMaximo")> _
	Public Property LimiteMaximo As Double 
		Get
			' A null upper limit also reads as 0.0. A row with both limits null therefore reads as
			' the range from 0 to 0.
			Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.LimiteMaximo)
			if result.HasValue Then
				Return result.Value
			Else
				Return 0
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.LimiteMaximo,Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property LimiteMaximoHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Double))(Columns.LimiteMaximo).HasValue Then
				Return True
			Else
				Return False	
			End If
		End Get
		Set(ByVal value As Boolean)
			' Same HasValue pattern for LimiteMaximo: False stores null, and True stores 0.0 only
			' if the column is empty.
			Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.LimiteMaximo)
			if Not value Then
				SetColumnValue(Columns.LimiteMaximo,Nothing)
			Elseif value And Not result.HasValue Then
				SetColumnValue(Columns.LimiteMaximo,0)
			End If
		End Set
	End Property
	
	<XmlAttribute("Ordem")> _
	Public Property Ordem As Integer 
		Get
			' A null Ordem reads as 0, so in an ordering built from this getter, rows with no
			' Ordem rank the same as rows stored with 0.
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
			if result.HasValue Then
				Return result.Value
			Else
				Return 0
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Ordem,Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property OrdemHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem).HasValue Then
				Return True
			Else
				Return False	
			End If
		End Get
		Set(ByVal value As Boolean)
			' False clears Ordem, and True stores 0 when it is empty.
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
			if Not value Then
				SetColumnValue(Columns.Ordem,Nothing)
			Elseif value And Not result.HasValue Then
				SetColumnValue(Columns.Ordem,0)
			End If
		End Set
	End Property
	
	<XmlAttribute("EscalaoParaDeficientes")> _
	Public Property EscalaoParaDeficientes As Boolean 
		Get
			' A null flag reads as False.
			Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoParaDeficientes)
			if result.HasValue Then
				Return result.Value
			Else
				Return false
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.EscalaoParaDeficientes,Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property EscalaoParaDeficientesHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoParaDeficientes).HasValue Then
				Return True
			Else
				Return False	
			End If
		End Get
		Set(ByVal value As Boolean)
			' Enabling a null EscalaoParaDeficientes stores False, so HasValue becomes True while
			' the getter still returns False.
			Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoParaDeficientes)
			if Not value Then
				SetColumnValue(Columns.EscalaoParaDeficientes,Nothing)
			Elseif value And Not result.HasValue Then
				SetColumnValue(Columns.EscalaoParaDeficientes,false)
			End If
		End Set
	End Property
	
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn As DateTime 
		Get
			' Returns 1 January 1900 when CreatedOn is null, rather than DateTime.MinValue.
			Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			if result.HasValue Then
				Return result.Value
			Else
				Return new DateTime(1900,01,01)
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn,Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
				Return True
			Else
				Return False	
			End If
		End Get
		Set(ByVal value As Boolean)
			' True on a null CreatedOn stores the same 1 January 1900 date the getter uses as its
			' fallback, so the value read back does not change; only CreatedOnHasValue goes from
			' False to True.
			Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			if Not value Then
				SetColumnValue(Columns.CreatedOn,Nothing)
			Elseif value And Not result.HasValue Then
				SetColumnValue(Columns.CreatedOn,new DateTime(1900,01,01))
			End If
		End Set
	End Property
	
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy As String 
		Get
			' CreatedBy is an ordinary text column here; this property sets it only when a caller
			' assigns it.
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy,Value)
		End Set
	End Property
	
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn As DateTime 
		Get
			' Same 1 January 1900 fallback as CreatedOn.
			Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			if result.HasValue Then
				Return result.Value
			Else
				Return new DateTime(1900,01,01)
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn,Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
				Return True
			Else
				Return False	
			End If
		End Get
		Set(ByVal value As Boolean)
			' True on a null ModifiedOn stores 1 January 1900, and False clears the column.
			Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			if Not value Then
				SetColumnValue(Columns.ModifiedOn,Nothing)
			Elseif value And Not result.HasValue Then
				SetColumnValue(Columns.ModifiedOn,new DateTime(1900,01,01))
			End If
		End Set
	End Property
	
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy As String 
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy,Value)
		End Set
	End Property
	
	<XmlAttribute("Continente")> _
	Public Property Continente As Boolean 
		Get
			' A null Continente reads as False.
			Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Continente)
			if result.HasValue Then
				Return result.Value
			Else
				Return false
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Continente,Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property ContinenteHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.Continente).HasValue Then
				Return True
			Else
				Return False	
			End If
		End Get
		Set(ByVal value As Boolean)
			' True on a null Continente stores False; False clears the column to null.
			Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Continente)
			if Not value Then
				SetColumnValue(Columns.Continente,Nothing)
			Elseif value And Not result.HasValue Then
				SetColumnValue(Columns.Continente,false)
			End If
		End Set
	End Property
	
	<XmlAttribute("EscalaoAbonoFamilia")> _
	Public Property EscalaoAbonoFamilia As Integer 
		Get
			' A null EscalaoAbonoFamilia reads as 0.
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.EscalaoAbonoFamilia)
			if result.HasValue Then
				Return result.Value
			Else
				Return 0
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.EscalaoAbonoFamilia,Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property EscalaoAbonoFamiliaHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.EscalaoAbonoFamilia).HasValue Then
				Return True
			Else
				Return False	
			End If
		End Get
		Set(ByVal value As Boolean)
			' True stores 0 when EscalaoAbonoFamilia is null, and False clears it.
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.EscalaoAbonoFamilia)
			if Not value Then
				SetColumnValue(Columns.EscalaoAbonoFamilia,Nothing)
			Elseif value And Not result.HasValue Then
				SetColumnValue(Columns.EscalaoAbonoFamilia,0)
			End If
		End Set
	End Property
	
	<XmlAttribute("Disponivel")> _
	Public Property Disponivel As Boolean 
		Get
			' A null Disponivel reads as False, so a row with no value set looks unavailable to
			' callers that read only this getter.
			Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Disponivel)
			if result.HasValue Then
				Return result.Value
			Else
				Return false
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Disponivel,Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property DisponivelHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.Disponivel).HasValue Then
				Return True
			Else
				Return False	
			End If
		End Get
		Set(ByVal value As Boolean)
			' True on a null Disponivel stores False, and False clears the column to null.
			Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Disponivel)
			if Not value Then
				SetColumnValue(Columns.Disponivel,Nothing)
			Elseif value And Not result.HasValue Then
				SetColumnValue(Columns.Disponivel,false)
			End If
		End Set
	End Property
	
#End Region
#Region "Methods"
	
		''' <summary>
		''' Creates and saves a new row in one call. The parameterless constructor marks the item
		''' new, so Save inserts it, and the database assigns PK_Escalao. Every nullable column is
		''' written with a plain value, so an inserted row is never null in these columns: passing 0
		''' for varFk_Escola stores 0, not null.
		''' </summary>
		Public  Shared Sub Insert(varFk_Escola As Integer,varAnoLectivo As Integer,varFk_NivelEnsino As Integer,varAbreviatura As String,varDescricao As String,varLimiteMinimo As Double,varLimiteMaximo As Double,varOrdem As Integer,varEscalaoParaDeficientes As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varContinente As Boolean,varEscalaoAbonoFamilia As Integer,varDisponivel As Boolean)
		Dim item As New Escalo()
		
		item.Fk_Escola = varFk_Escola
		item.AnoLectivo = varAnoLectivo
		item.Fk_NivelEnsino = varFk_NivelEnsino
		item.Abreviatura = varAbreviatura
		item.Descricao = varDescricao
		item.LimiteMinimo = varLimiteMinimo
		item.LimiteMaximo = varLimiteMaximo
		item.Ordem = varOrdem
		item.EscalaoParaDeficientes = varEscalaoParaDeficientes
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.Continente = varContinente
		item.EscalaoAbonoFamilia = varEscalaoAbonoFamilia
		item.Disponivel = varDisponivel
	
			' The save is stamped with the web request's user name when a request is active, and
			' with the current thread's principal otherwise, for example in a batch job with no
			' HttpContext.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
	
		End Sub
	
		''' <summary>
		''' Writes a row by key without loading it first. A fresh instance is filled entirely from
		''' the arguments, so no value already stored in the row is read or kept; each of the 16
		''' non-key columns takes the value passed in.
		''' </summary>
		Public  Shared Sub Update(varPk_Escalao As Integer,varFk_Escola As Integer,varAnoLectivo As Integer,varFk_NivelEnsino As Integer,varAbreviatura As String,varDescricao As String,varLimiteMinimo As Double,varLimiteMaximo As Double,varOrdem As Integer,varEscalaoParaDeficientes As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varContinente As Boolean,varEscalaoAbonoFamilia As Integer,varDisponivel As Boolean)
		Dim item As New Escalo()
		' The key chooses which row the update targets; a key that matches no row finds nothing to
		' update.
		item.Pk_Escalao = varPk_Escalao
		item.Fk_Escola = varFk_Escola
		item.AnoLectivo = varAnoLectivo
		item.Fk_NivelEnsino = varFk_NivelEnsino
		item.Abreviatura = varAbreviatura
		item.Descricao = varDescricao
		item.LimiteMinimo = varLimiteMinimo
		item.LimiteMaximo = varLimiteMaximo
		item.Ordem = varOrdem
		item.EscalaoParaDeficientes = varEscalaoParaDeficientes
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.Continente = varContinente
		item.EscalaoAbonoFamilia = varEscalaoAbonoFamilia
		item.Disponivel = varDisponivel
		' The parameterless constructor called MarkNew. Without this reset, Save would try to
		' insert a second row with an explicit key instead of updating the existing one.
		item.IsNew = false
		
			' Uses the same user-name choice as Insert: the request user if there is a web
			' request, otherwise the thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
	
		End Sub
	
#End Region
	
#Region "Typed Columns"
	
	''' <summary>
	''' Each typed accessor returns a column by its position in Schema.Columns. The index must match
	''' the order in GetTableSchema: PK_Escalao was added first, so it is 0. Reordering or inserting
	''' an Add call shifts every later index.
	''' </summary>
	Public Shared ReadOnly Property Pk_EscalaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
		Get
			' Index 1 is FK_Escola, the second column added.
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
		Get
			' Index 2 is AnoLectivo.
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
		Get
			' Index 3 is FK_NivelEnsino.
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
		Get
			' Index 4 is Abreviatura.
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
		Get
			' Index 5 is Descricao.
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property LimiteMinimoColumn() As TableSchema.TableColumn
		Get
			' Index 6 is LimiteMinimo.
			Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property LimiteMaximoColumn() As TableSchema.TableColumn
		Get
			' Index 7 is LimiteMaximo.
			Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
		Get
			' Index 8 is Ordem.
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property EscalaoParaDeficientesColumn() As TableSchema.TableColumn
		Get
			' Index 9 is EscalaoParaDeficientes, the tenth column added.
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			' Index 10 is CreatedOn.
			Return Schema.Columns(10)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			' Index 11 is CreatedBy.
			Return Schema.Columns(11)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			' Index 12 is ModifiedOn.
			Return Schema.Columns(12)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			' Index 13 is ModifiedBy.
			Return Schema.Columns(13)
		End Get
	End Property
	
	Public Shared ReadOnly Property ContinenteColumn() As TableSchema.TableColumn
		Get
			' Index 14 is Continente.
			Return Schema.Columns(14)
		End Get
	End Property
	
	Public Shared ReadOnly Property EscalaoAbonoFamiliaColumn() As TableSchema.TableColumn
		Get
			' Index 15 is EscalaoAbonoFamilia.
			Return Schema.Columns(15)
		End Get
	End Property
	
	Public Shared ReadOnly Property DisponivelColumn() As TableSchema.TableColumn
		Get
			' Index 16 is Disponivel, the last of the 17 columns.
			Return Schema.Columns(16)
		End Get
	End Property
	
#End Region
	
#Region "Columns Struct"
	''' <summary>
	''' Holds the column name strings that every instance property passes to GetColumnValue and
	''' SetColumnValue. Properties find their columns through these names, not through the
	''' positional indexes used by the typed column accessors.
	''' </summary>
	Public Structure Columns
		Dim x As Integer
		
		''' <summary>
		''' Each value must equal the ColumnName given in GetTableSchema, not the property name.
		''' Here the property is Pk_Escalao but the column is PK_Escalao, and the same holds for
		''' FK_Escola and FK_NivelEnsino.
		''' </summary>
		Public Shared Pk_Escalao As String ="PK_Escalao"
		Public Shared Fk_Escola As String ="FK_Escola"
		Public Shared AnoLectivo As String ="AnoLectivo"
		Public Shared Fk_NivelEnsino As String ="FK_NivelEnsino"
		Public Shared Abreviatura As String ="Abreviatura"
		Public Shared Descricao As String ="Descricao"
		Public Shared LimiteMinimo As String ="LimiteMinimo"
		Public Shared LimiteMaximo As String ="LimiteMaximo"
		Public Shared Ordem As String ="Ordem"
		Public Shared EscalaoParaDeficientes As String ="EscalaoParaDeficientes"
		Public Shared CreatedOn As String ="CreatedOn"
		Public Shared CreatedBy As String ="CreatedBy"
		Public Shared ModifiedOn As String ="ModifiedOn"
		Public Shared ModifiedBy As String ="ModifiedBy"
		Public Shared Continente As String ="Continente"
		Public Shared EscalaoAbonoFamilia As String ="EscalaoAbonoFamilia"
		''' <summary>
		''' These fields are Shared and not ReadOnly, so assigning a new value to one at run time
		''' would change which column every Escalo instance reads and writes for it.
		''' </summary>
		Public Shared Disponivel As String ="Disponivel"
		
	End Structure
	
#End Region
	
End Class
End Namespace
