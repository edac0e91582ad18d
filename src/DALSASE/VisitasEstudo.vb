' Maps one row of the S_VisitasEstudo table to an object through SubSonic's ActiveRecord base
' class, so rows can be created, loaded, edited and saved as typed properties. Every constructor
' first builds the shared table schema once, in GetTableSchema. Every property reads and writes
' values in the base class's column store by the names held in the Columns structure. Nullable
' numeric and date columns come in pairs: a typed property that returns a fixed value in place of
' null, and a HasValue flag that reads or clears the null. The shared Insert and Update methods
' build a whole record from parameters and save it under the current user's name, and the typed
' Column accessors expose schema columns by position.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
	''' <summary>
	''' This is an ActiveRecord class which wraps the S_VisitasEstudo table.
	''' </summary>
	<Serializable()> _
	Public Class VisitasEstudo
		Inherits ActiveRecord(Of VisitasEstudo)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds an empty record ready for insertion. The schema must be built before SetDefaults
		''' runs, so SetSQLProps comes first, and MarkNew makes the next Save an insert.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Builds a new record that skips SetDefaults. When useDatabaseDefaults is True,
		''' ForceDefaults applies the defaults instead; when it is False, no defaults are applied at
		''' all.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Gives the constructors that start from defaults one shared call; it only delegates to
		''' the base class's SetDefaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key value, here PK_VisitaEstudo. Defaults are set
		''' first and then overwritten by whatever the load finds; the record is not marked new.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
	
		''' <summary>
		''' Loads a row by one column and value. columnName is expected to be a column name, such as
		''' one of the Columns strings, so that it matches the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Makes sure the shared schema exists before any instance touches column values. It is
		''' called at the start of every constructor and from Schema.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Reads the schema lazily: the first access builds it through SetSQLProps, and later
		''' accesses return the same shared BaseSchema. CreateQuery and every typed Column accessor
		''' go through here.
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
		''' Describes the table's 21 columns in a fixed order, registers the result and guards the
		''' work with IsSchemaInitialized so it runs only once per type. The order of the
		''' Columns.Add calls sets the indexes used by the typed Column accessors further down, so
		''' adding, removing or reordering a column here shifts all the later indexes.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("S_VisitasEstudo", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				schema.Columns = New TableSchema.TableColumnCollection
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkVisitaEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' This is the only column marked as primary key and as auto-increment. The
				' database assigns its value on insert, and LoadByKey matches on it.
				colvarPkVisitaEstudo.ColumnName = "PK_VisitaEstudo"
				colvarPkVisitaEstudo.DataType = DbType.Int32
				colvarPkVisitaEstudo.MaxLength = 0
				colvarPkVisitaEstudo.AutoIncrement = True
				colvarPkVisitaEstudo.IsNullable = False
				colvarPkVisitaEstudo.IsPrimaryKey = True
				colvarPkVisitaEstudo.IsForeignKey = False
				colvarPkVisitaEstudo.IsReadOnly = False
				
				schema.Columns.Add(colvarPkVisitaEstudo)
				
				Dim colvarLocal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Local is the widest text column, up to 8000 ANSI characters. Numeric and date
				' columns in this schema use MaxLength 0, because a length only applies to
				' strings.
				colvarLocal.ColumnName = "Local"
				colvarLocal.DataType = DbType.AnsiString
				colvarLocal.MaxLength = 8000
				colvarLocal.AutoIncrement = False
				colvarLocal.IsNullable = True
				colvarLocal.IsPrimaryKey = False
				colvarLocal.IsForeignKey = False
				colvarLocal.IsReadOnly = False
				
				schema.Columns.Add(colvarLocal)
				
				Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Data is a nullable DateTime; the Data property below turns a null here into a
				' fixed fallback date.
				colvarData.ColumnName = "Data"
				colvarData.DataType = DbType.DateTime
				colvarData.MaxLength = 0
				colvarData.AutoIncrement = False
				colvarData.IsNullable = True
				colvarData.IsPrimaryKey = False
				colvarData.IsForeignKey = False
				colvarData.IsReadOnly = False
				
				schema.Columns.Add(colvarData)
				
				Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Ano is held as ANSI text of up to 255 characters, not as a number, while
				' AnoLectivo below is an Int32.
				colvarAno.ColumnName = "Ano"
				colvarAno.DataType = DbType.AnsiString
				colvarAno.MaxLength = 255
				colvarAno.AutoIncrement = False
				colvarAno.IsNullable = True
				colvarAno.IsPrimaryKey = False
				colvarAno.IsForeignKey = False
				colvarAno.IsReadOnly = False
				
				schema.Columns.Add(colvarAno)
				
				Dim colvarTotalEscA As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The three Int32 count columns that start here are all nullable. Their properties
				' return 0 for null, and the HasValue companions tell 0 and null apart.
				colvarTotalEscA.ColumnName = "TotalEscA"
				colvarTotalEscA.DataType = DbType.Int32
				colvarTotalEscA.MaxLength = 0
				colvarTotalEscA.AutoIncrement = False
				colvarTotalEscA.IsNullable = True
				colvarTotalEscA.IsPrimaryKey = False
				colvarTotalEscA.IsForeignKey = False
				colvarTotalEscA.IsReadOnly = False
				
				schema.Columns.Add(colvarTotalEscA)
				
				Dim colvarTotalEscB As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTotalEscB.ColumnName = "TotalEscB"
				colvarTotalEscB.DataType = DbType.Int32
				colvarTotalEscB.MaxLength = 0
				colvarTotalEscB.AutoIncrement = False
				colvarTotalEscB.IsNullable = True
				colvarTotalEscB.IsPrimaryKey = False
				colvarTotalEscB.IsForeignKey = False
				colvarTotalEscB.IsReadOnly = False
				
				schema.Columns.Add(colvarTotalEscB)
				
				Dim colvarTotalAlunosSubsidiados As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTotalAlunosSubsidiados.ColumnName = "TotalAlunosSubsidiados"
				colvarTotalAlunosSubsidiados.DataType = DbType.Int32
				colvarTotalAlunosSubsidiados.MaxLength = 0
				colvarTotalAlunosSubsidiados.AutoIncrement = False
				colvarTotalAlunosSubsidiados.IsNullable = True
				colvarTotalAlunosSubsidiados.IsPrimaryKey = False
				colvarTotalAlunosSubsidiados.IsForeignKey = False
				colvarTotalAlunosSubsidiados.IsReadOnly = False
				
				schema.Columns.Add(colvarTotalAlunosSubsidiados)
				
				Dim colvarDespesaAlunoEscA As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The five Double amount columns, ending with TotalDespesa, are all nullable;
				' their properties return 0 for null.
				colvarDespesaAlunoEscA.ColumnName = "DespesaAlunoEscA"
				colvarDespesaAlunoEscA.DataType = DbType.Double
				colvarDespesaAlunoEscA.MaxLength = 0
				colvarDespesaAlunoEscA.AutoIncrement = False
				colvarDespesaAlunoEscA.IsNullable = True
				colvarDespesaAlunoEscA.IsPrimaryKey = False
				colvarDespesaAlunoEscA.IsForeignKey = False
				colvarDespesaAlunoEscA.IsReadOnly = False
				
				schema.Columns.Add(colvarDespesaAlunoEscA)
				
				Dim colvarDespesaALunoEscB As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The capital L in "DespesaALunoEscB" is the column's name as written here. The
				' property, the Columns structure and the XmlAttribute all use the same spelling,
				' and all must match.
				colvarDespesaALunoEscB.ColumnName = "DespesaALunoEscB"
				colvarDespesaALunoEscB.DataType = DbType.Double
				colvarDespesaALunoEscB.MaxLength = 0
				colvarDespesaALunoEscB.AutoIncrement = False
				colvarDespesaALunoEscB.IsNullable = True
				colvarDespesaALunoEscB.IsPrimaryKey = False
				colvarDespesaALunoEscB.IsForeignKey = False
				colvarDespesaALunoEscB.IsReadOnly = False
				
				schema.Columns.Add(colvarDespesaALunoEscB)
				
				Dim colvarDespesaPrevistaEscA As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDespesaPrevistaEscA.ColumnName = "DespesaPrevistaEscA"
				colvarDespesaPrevistaEscA.DataType = DbType.Double
				colvarDespesaPrevistaEscA.MaxLength = 0
				colvarDespesaPrevistaEscA.AutoIncrement = False
				colvarDespesaPrevistaEscA.IsNullable = True
				colvarDespesaPrevistaEscA.IsPrimaryKey = False
				colvarDespesaPrevistaEscA.IsForeignKey = False
				colvarDespesaPrevistaEscA.IsReadOnly = False
				
				schema.Columns.Add(colvarDespesaPrevistaEscA)
				
				Dim colvarDespesaPrevistaEscB As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDespesaPrevistaEscB.ColumnName = "DespesaPrevistaEscB"
				colvarDespesaPrevistaEscB.DataType = DbType.Double
				colvarDespesaPrevistaEscB.MaxLength = 0
				colvarDespesaPrevistaEscB.AutoIncrement = False
				colvarDespesaPrevistaEscB.IsNullable = True
				colvarDespesaPrevistaEscB.IsPrimaryKey = False
				colvarDespesaPrevistaEscB.IsForeignKey = False
				colvarDespesaPrevistaEscB.IsReadOnly = False
				
				schema.Columns.Add(colvarDespesaPrevistaEscB)
				
				Dim colvarTotalDespesa As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTotalDespesa.ColumnName = "TotalDespesa"
				colvarTotalDespesa.DataType = DbType.Double
				colvarTotalDespesa.MaxLength = 0
				colvarTotalDespesa.AutoIncrement = False
				colvarTotalDespesa.IsNullable = True
				colvarTotalDespesa.IsPrimaryKey = False
				colvarTotalDespesa.IsForeignKey = False
				colvarTotalDespesa.IsReadOnly = False
				
				schema.Columns.Add(colvarTotalDespesa)
				
				Dim colvarTipoDespesa As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTipoDespesa.ColumnName = "TipoDespesa"
				colvarTipoDespesa.DataType = DbType.AnsiString
				colvarTipoDespesa.MaxLength = 255
				colvarTipoDespesa.AutoIncrement = False
				colvarTipoDespesa.IsNullable = True
				colvarTipoDespesa.IsPrimaryKey = False
				colvarTipoDespesa.IsForeignKey = False
				colvarTipoDespesa.IsReadOnly = False
				
				schema.Columns.Add(colvarTipoDespesa)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are ordinary nullable columns in
				' this schema. Insert and Update set all four from their parameters.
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
				
				Dim colvarFkEscolaAgrupamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Although the names begin with FK_, neither this column nor FK_Trimestre is
				' marked as a foreign key. No column in this schema is, so the schema carries no
				' relation to another table.
				colvarFkEscolaAgrupamento.ColumnName = "FK_EscolaAgrupamento"
				colvarFkEscolaAgrupamento.DataType = DbType.Int32
				colvarFkEscolaAgrupamento.MaxLength = 0
				colvarFkEscolaAgrupamento.AutoIncrement = False
				colvarFkEscolaAgrupamento.IsNullable = True
				colvarFkEscolaAgrupamento.IsPrimaryKey = False
				colvarFkEscolaAgrupamento.IsForeignKey = False
				colvarFkEscolaAgrupamento.IsReadOnly = False
				
				schema.Columns.Add(colvarFkEscolaAgrupamento)
				
				Dim colvarFkTrimestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkTrimestre.ColumnName = "FK_Trimestre"
				colvarFkTrimestre.DataType = DbType.Int32
				colvarFkTrimestre.MaxLength = 0
				colvarFkTrimestre.AutoIncrement = False
				colvarFkTrimestre.IsNullable = True
				colvarFkTrimestre.IsPrimaryKey = False
				colvarFkTrimestre.IsForeignKey = False
				colvarFkTrimestre.IsReadOnly = False
				
				schema.Columns.Add(colvarFkTrimestre)
				
				Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				colvarAnoLectivo.DataType = DbType.Int32
				colvarAnoLectivo.MaxLength = 0
				colvarAnoLectivo.AutoIncrement = False
				colvarAnoLectivo.IsNullable = True
				colvarAnoLectivo.IsPrimaryKey = False
				colvarAnoLectivo.IsForeignKey = False
				colvarAnoLectivo.IsReadOnly = False
				
				schema.Columns.Add(colvarAnoLectivo)
				
				Dim colvarTurmas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Turmas is the last column added, so it sits at index 20, the highest index that
				' TurmasColumn uses.
				colvarTurmas.ColumnName = "Turmas"
				colvarTurmas.DataType = DbType.AnsiString
				colvarTurmas.MaxLength = 100
				colvarTurmas.AutoIncrement = False
				colvarTurmas.IsNullable = True
				colvarTurmas.IsPrimaryKey = False
				colvarTurmas.IsForeignKey = False
				colvarTurmas.IsReadOnly = False
				
				schema.Columns.Add(colvarTurmas)
				
				' BaseSchema is assigned before the schema is registered with the provider. The
				' schema is registered under the provider name "SubSonicProviderGallerex", the same
				' name used above to create it, so queries naming "S_VisitasEstudo" resolve
				' through that provider. If the provider name is changed, both places must change
				' together.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("S_VisitasEstudo",schema)
			End If
		End Sub
		
		''' <summary>
		''' Starts a SubSonic Query against this table; reading Schema builds the schema first if
		''' nothing has built it yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		  
		''' <summary>
		''' The XML attribute name uses "Pk_" while the database column is "PK_VisitaEstudo"; the
		''' getter and setter go through Columns.Pk_VisitaEstudo, which holds the database spelling.
		''' </summary>
		<XmlAttribute("Pk_VisitaEstudo")> _
		Public Property Pk_VisitaEstudo As Integer 
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_VisitaEstudo)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VisitaEstudo, value)
			End Set
		End Property
		  
		<XmlAttribute("Local")> _
		Public Property Local As String 
			Get
				Return GetColumnValue(Of String)(Columns.Local)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Local, value)
			End Set
		End Property
		  
		<XmlAttribute("Data")> _
		Public Property Data As DateTime 
			Get
				Dim xData As DateTime?=GetColumnValue(Of DateTime?)(Columns.Data)
				If not xData.HasValue Then
					Return new DateTime(1900, 1, 1)
				Else
					Return xData.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.Data, value)
			End Set
		End Property
			
		''' <summary>
		''' Exposes whether Data is null, and is left out of XML serialization. Setting it to False
		''' writes Nothing to the column; setting it to True fills an empty column with the same
		''' 1900-01-01 fallback.
		''' </summary>
		<XmlIgnore()>  _
		Public Property DataHasValue As Boolean
			Get
				Dim xData As DateTime?=GetColumnValue(Of DateTime?)(Columns.Data)
				Return If(xData.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xData As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data)
				' The True branch only writes when the column is currently null, so an existing
				' date is kept. For example, with Data at 2 March, setting True leaves 2 March;
				' with Data null, it stores 1900-01-01.
				If value = False Then
					SetColumnValue(Columns.Data, Nothing)
				Else If (value = True) And (Not xData.HasValue) Then
					SetColumnValue(Columns.Data, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("Ano")> _
		Public Property Ano As String 
			Get
				Return GetColumnValue(Of String)(Columns.Ano)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Ano, value)
			End Set
		End Property
		  
		<XmlAttribute("TotalEscA")> _
		Public Property TotalEscA As Integer 
			Get
				Dim xTotalEscA As Integer?=GetColumnValue(Of Integer?)(Columns.TotalEscA)
				If not xTotalEscA.HasValue Then
					Return 0
				Else
					Return xTotalEscA.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.TotalEscA, value)
			End Set
		End Property
			
		''' <summary>
		''' Worked case: if the column is null, TotalEscA reads 0 and this flag reads False. Setting
		''' it to True stores 0, so the flag reads True and TotalEscA still reads 0. Setting it to
		''' False sets the column back to Nothing.
		''' </summary>
		<XmlIgnore()>  _
		Public Property TotalEscAHasValue As Boolean
			Get
				Dim xTotalEscA As Integer?=GetColumnValue(Of Integer?)(Columns.TotalEscA)
				Return If(xTotalEscA.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xTotalEscA As Integer? = GetColumnValue(Of Integer?)(Columns.TotalEscA)
				If value = False Then
					SetColumnValue(Columns.TotalEscA, Nothing)
				Else If (value = True) And (Not xTotalEscA.HasValue) Then
					SetColumnValue(Columns.TotalEscA, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("TotalEscB")> _
		Public Property TotalEscB As Integer 
			Get
				Dim xTotalEscB As Integer?=GetColumnValue(Of Integer?)(Columns.TotalEscB)
				If not xTotalEscB.HasValue Then
					Return 0
				Else
					Return xTotalEscB.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.TotalEscB, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property TotalEscBHasValue As Boolean
			Get
				Dim xTotalEscB As Integer?=GetColumnValue(Of Integer?)(Columns.TotalEscB)
				Return If(xTotalEscB.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xTotalEscB As Integer? = GetColumnValue(Of Integer?)(Columns.TotalEscB)
				If value = False Then
					SetColumnValue(Columns.TotalEscB, Nothing)
				Else If (value = True) And (Not xTotalEscB.HasValue) Then
					SetColumnValue(Columns.TotalEscB, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("TotalAlunosSubsidiados")> _
		Public Property TotalAlunosSubsidiados As Integer 
			Get
				Dim xTotalAlunosSubsidiados As Integer?=GetColumnValue(Of Integer?)(Columns.TotalAlunosSubsidiados)
				If not xTotalAlunosSubsidiados.HasValue Then
					Return 0
				Else
					Return xTotalAlunosSubsidiados.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.TotalAlunosSubsidiados, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property TotalAlunosSubsidiadosHasValue As Boolean
			Get
				Dim xTotalAlunosSubsidiados As Integer?=GetColumnValue(Of Integer?)(Columns.TotalAlunosSubsidiados)
				Return If(xTotalAlunosSubsidiados.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xTotalAlunosSubsidiados As Integer? = GetColumnValue(Of Integer?)(Columns.TotalAlunosSubsidiados)
				If value = False Then
					SetColumnValue(Columns.TotalAlunosSubsidiados, Nothing)
				Else If (value = True) And (Not xTotalAlunosSubsidiados.HasValue) Then
					SetColumnValue(Columns.TotalAlunosSubsidiados, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("DespesaAlunoEscA")> _
		Public Property DespesaAlunoEscA As Double 
			Get
				Dim xDespesaAlunoEscA As Double?=GetColumnValue(Of Double?)(Columns.DespesaAlunoEscA)
				If not xDespesaAlunoEscA.HasValue Then
					Return 0
				Else
					Return xDespesaAlunoEscA.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.DespesaAlunoEscA, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property DespesaAlunoEscAHasValue As Boolean
			Get
				Dim xDespesaAlunoEscA As Double?=GetColumnValue(Of Double?)(Columns.DespesaAlunoEscA)
				Return If(xDespesaAlunoEscA.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xDespesaAlunoEscA As Double? = GetColumnValue(Of Double?)(Columns.DespesaAlunoEscA)
				If value = False Then
					SetColumnValue(Columns.DespesaAlunoEscA, Nothing)
				Else If (value = True) And (Not xDespesaAlunoEscA.HasValue) Then
					SetColumnValue(Columns.DespesaAlunoEscA, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("DespesaALunoEscB")> _
		Public Property DespesaALunoEscB As Double 
			Get
				Dim xDespesaALunoEscB As Double?=GetColumnValue(Of Double?)(Columns.DespesaALunoEscB)
				If not xDespesaALunoEscB.HasValue Then
					Return 0
				Else
					Return xDespesaALunoEscB.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.DespesaALunoEscB, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property DespesaALunoEscBHasValue As Boolean
			Get
				Dim xDespesaALunoEscB As Double?=GetColumnValue(Of Double?)(Columns.DespesaALunoEscB)
				Return If(xDespesaALunoEscB.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xDespesaALunoEscB As Double? = GetColumnValue(Of Double?)(Columns.DespesaALunoEscB)
				If value = False Then
					SetColumnValue(Columns.DespesaALunoEscB, Nothing)
				Else If (value = True) And (Not xDespesaALunoEscB.HasValue) Then
					SetColumnValue(Columns.DespesaALunoEscB, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("DespesaPrevistaEscA")> _
		Public Property DespesaPrevistaEscA As Double 
			Get
				Dim xDespesaPrevistaEscA As Double?=GetColumnValue(Of Double?)(Columns.DespesaPrevistaEscA)
				If not xDespesaPrevistaEscA.HasValue Then
					Return 0
				Else
					Return xDespesaPrevistaEscA.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.DespesaPrevistaEscA, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property DespesaPrevistaEscAHasValue As Boolean
			Get
				Dim xDespesaPrevistaEscA As Double?=GetColumnValue(Of Double?)(Columns.DespesaPrevistaEscA)
				Return If(xDespesaPrevistaEscA.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xDespesaPrevistaEscA As Double? = GetColumnValue(Of Double?)(Columns.DespesaPrevistaEscA)
				If value = False Then
					SetColumnValue(Columns.DespesaPrevistaEscA, Nothing)
				Else If (value = True) And (Not xDespesaPrevistaEscA.HasValue) Then
					SetColumnValue(Columns.DespesaPrevistaEscA, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("DespesaPrevistaEscB")> _
		Public Property DespesaPrevistaEscB As Double 
			Get
				Dim xDespesaPrevistaEscB As Double?=GetColumnValue(Of Double?)(Columns.DespesaPrevistaEscB)
				If not xDespesaPrevistaEscB.HasValue Then
					Return 0
				Else
					Return xDespesaPrevistaEscB.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.DespesaPrevistaEscB, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property DespesaPrevistaEscBHasValue As Boolean
			Get
				Dim xDespesaPrevistaEscB As Double?=GetColumnValue(Of Double?)(Columns.DespesaPrevistaEscB)
				Return If(xDespesaPrevistaEscB.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xDespesaPrevistaEscB As Double? = GetColumnValue(Of Double?)(Columns.DespesaPrevistaEscB)
				If value = False Then
					SetColumnValue(Columns.DespesaPrevistaEscB, Nothing)
				Else If (value = True) And (Not xDespesaPrevistaEscB.HasValue) Then
					SetColumnValue(Columns.DespesaPrevistaEscB, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("TotalDespesa")> _
		Public Property TotalDespesa As Double 
			Get
				Dim xTotalDespesa As Double?=GetColumnValue(Of Double?)(Columns.TotalDespesa)
				If not xTotalDespesa.HasValue Then
					Return 0
				Else
					Return xTotalDespesa.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.TotalDespesa, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property TotalDespesaHasValue As Boolean
			Get
				Dim xTotalDespesa As Double?=GetColumnValue(Of Double?)(Columns.TotalDespesa)
				Return If(xTotalDespesa.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xTotalDespesa As Double? = GetColumnValue(Of Double?)(Columns.TotalDespesa)
				If value = False Then
					SetColumnValue(Columns.TotalDespesa, Nothing)
				Else If (value = True) And (Not xTotalDespesa.HasValue) Then
					SetColumnValue(Columns.TotalDespesa, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("TipoDespesa")> _
		Public Property TipoDespesa As String 
			Get
				Return GetColumnValue(Of String)(Columns.TipoDespesa)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.TipoDespesa, value)
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime 
			Get
				Dim xCreatedOn As DateTime?=GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If not xCreatedOn.HasValue Then
					Return new DateTime(1900, 1, 1)
				Else
					Return xCreatedOn.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
			
		''' <summary>
		''' Switching this to True over a null stores 1900-01-01; switching it to False clears the
		''' column.
		''' </summary>
		<XmlIgnore()>  _
		Public Property CreatedOnHasValue As Boolean
			Get
				Dim xCreatedOn As DateTime?=GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				Return If(xCreatedOn.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				Else If (value = True) And (Not xCreatedOn.HasValue) Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String 
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime 
			Get
				Dim xModifiedOn As DateTime?=GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If not xModifiedOn.HasValue Then
					Return new DateTime(1900, 1, 1)
				Else
					Return xModifiedOn.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Dim xModifiedOn As DateTime?=GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				Return If(xModifiedOn.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				Else If (value = True) And (Not xModifiedOn.HasValue) Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String 
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_EscolaAgrupamento")> _
		Public Property Fk_EscolaAgrupamento As Integer 
			Get
				Dim xFk_EscolaAgrupamento As Integer?=GetColumnValue(Of Integer?)(Columns.Fk_EscolaAgrupamento)
				If not xFk_EscolaAgrupamento.HasValue Then
					Return 0
				Else
					Return xFk_EscolaAgrupamento.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_EscolaAgrupamento, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property Fk_EscolaAgrupamentoHasValue As Boolean
			Get
				Dim xFk_EscolaAgrupamento As Integer?=GetColumnValue(Of Integer?)(Columns.Fk_EscolaAgrupamento)
				Return If(xFk_EscolaAgrupamento.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xFk_EscolaAgrupamento As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_EscolaAgrupamento)
				If value = False Then
					SetColumnValue(Columns.Fk_EscolaAgrupamento, Nothing)
				Else If (value = True) And (Not xFk_EscolaAgrupamento.HasValue) Then
					SetColumnValue(Columns.Fk_EscolaAgrupamento, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Fk_Trimestre")> _
		Public Property Fk_Trimestre As Integer 
			Get
				Dim xFk_Trimestre As Integer?=GetColumnValue(Of Integer?)(Columns.Fk_Trimestre)
				If not xFk_Trimestre.HasValue Then
					Return 0
				Else
					Return xFk_Trimestre.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Trimestre, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property Fk_TrimestreHasValue As Boolean
			Get
				Dim xFk_Trimestre As Integer?=GetColumnValue(Of Integer?)(Columns.Fk_Trimestre)
				Return If(xFk_Trimestre.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xFk_Trimestre As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Trimestre)
				If value = False Then
					SetColumnValue(Columns.Fk_Trimestre, Nothing)
				Else If (value = True) And (Not xFk_Trimestre.HasValue) Then
					SetColumnValue(Columns.Fk_Trimestre, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo As Integer 
			Get
				Dim xAnoLectivo As Integer?=GetColumnValue(Of Integer?)(Columns.AnoLectivo)
				If not xAnoLectivo.HasValue Then
					Return 0
				Else
					Return xAnoLectivo.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.AnoLectivo, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property AnoLectivoHasValue As Boolean
			Get
				Dim xAnoLectivo As Integer?=GetColumnValue(Of Integer?)(Columns.AnoLectivo)
				Return If(xAnoLectivo.HasValue,True,False)
			End Get
			Set (value As Boolean)
				Dim xAnoLectivo As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
				If value = False Then
					SetColumnValue(Columns.AnoLectivo, Nothing)
				Else If (value = True) And (Not xAnoLectivo.HasValue) Then
					SetColumnValue(Columns.AnoLectivo, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Turmas")> _
		Public Property Turmas As String 
			Get
				Return GetColumnValue(Of String)(Columns.Turmas)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Turmas, value)
			End Set
		End Property
		
		#End Region
		
		
		
		#Region "Inserts and Updates"
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varLocal As String,varData As DateTime,varAno As String,varTotalEscA As Integer,varTotalEscB As Integer,varTotalAlunosSubsidiados As Integer,varDespesaAlunoEscA As Double,varDespesaALunoEscB As Double,varDespesaPrevistaEscA As Double,varDespesaPrevistaEscB As Double,varTotalDespesa As Double,varTipoDespesa As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varFk_EscolaAgrupamento As Integer,varFk_Trimestre As Integer,varAnoLectivo As Integer,varTurmas As String)
			' Builds a fresh record through the parameterless constructor, so it is marked new and
			' Save inserts it. Because every property is assigned, each nullable numeric and date
			' column is written with a value. A caller cannot pass null through here; passing 0 or
			' a date stores that value.
			Dim item As New VisitasEstudo()
			
			item.Local = varLocal
			
			item.Data = varData
			
			item.Ano = varAno
			
			item.TotalEscA = varTotalEscA
			
			item.TotalEscB = varTotalEscB
			
			item.TotalAlunosSubsidiados = varTotalAlunosSubsidiados
			
			item.DespesaAlunoEscA = varDespesaAlunoEscA
			
			item.DespesaALunoEscB = varDespesaALunoEscB
			
			item.DespesaPrevistaEscA = varDespesaPrevistaEscA
			
			item.DespesaPrevistaEscB = varDespesaPrevistaEscB
			
			item.TotalDespesa = varTotalDespesa
			
			item.TipoDespesa = varTipoDespesa
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
			
			item.Fk_Trimestre = varFk_Trimestre
			
			item.AnoLectivo = varAnoLectivo
			
			item.Turmas = varTurmas
			
		  ' The user name passed to Save comes from the web request's user when a request is
		  ' running, and otherwise from the thread's current principal, so this works outside web
		  ' requests too.
		  If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)			
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varPk_VisitaEstudo As Integer,varLocal As String,varData As DateTime,varAno As String,varTotalEscA As Integer,varTotalEscB As Integer,varTotalAlunosSubsidiados As Integer,varDespesaAlunoEscA As Double,varDespesaALunoEscB As Double,varDespesaPrevistaEscA As Double,varDespesaPrevistaEscB As Double,varTotalDespesa As Double,varTipoDespesa As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varFk_EscolaAgrupamento As Integer,varFk_Trimestre As Integer,varAnoLectivo As Integer,varTurmas As String)
			' Builds a new object rather than loading the row, then assigns every column,
			' including the key. All 21 columns are written from the parameters, so any column the
			' caller passes a default for is overwritten with that default.
			Dim item As New VisitasEstudo()
				
				item.Pk_VisitaEstudo = varPk_VisitaEstudo
				
				item.Local = varLocal
				
				item.Data = varData
				
				item.Ano = varAno
				
				item.TotalEscA = varTotalEscA
				
				item.TotalEscB = varTotalEscB
				
				item.TotalAlunosSubsidiados = varTotalAlunosSubsidiados
				
				item.DespesaAlunoEscA = varDespesaAlunoEscA
				
				item.DespesaALunoEscB = varDespesaALunoEscB
				
				item.DespesaPrevistaEscA = varDespesaPrevistaEscA
				
				item.DespesaPrevistaEscB = varDespesaPrevistaEscB
				
				item.TotalDespesa = varTotalDespesa
				
				item.TipoDespesa = varTipoDespesa
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
				
				item.Fk_Trimestre = varFk_Trimestre
				
				item.AnoLectivo = varAnoLectivo
				
				item.Turmas = varTurmas
				
			' Clearing IsNew after MarkNew makes Save run an update keyed on varPk_VisitaEstudo
			' instead of an insert.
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
		''' Each typed accessor returns a schema column by its position in GetTableSchema, not by
		''' name. PK_VisitaEstudo was added first, so it is index 0.
		''' </summary>
		Public Shared ReadOnly Property Pk_VisitaEstudoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property LocalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property TotalEscAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property TotalEscBColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property TotalAlunosSubsidiadosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property DespesaAlunoEscAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property DespesaALunoEscBColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property DespesaPrevistaEscAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property DespesaPrevistaEscBColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property TotalDespesaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoDespesaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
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
		
		Public Shared ReadOnly Property Fk_EscolaAgrupamentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_TrimestreColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property TurmasColumn() As TableSchema.TableColumn
			Get
				' Index 20 is the twenty-first and last column added; a column appended later
				' would take index 21.
				Return Schema.Columns(20)
			End Get
		End Property
		
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names that every property passes to GetColumnValue and
		''' SetColumnValue. Each string must match a ColumnName set in GetTableSchema.
		''' </summary>
		Public Structure Columns
			Dim x As Integer
			 ''' <summary>
			 ''' The field is spelled "Pk_" but its value keeps the database spelling
			 ''' "PK_VisitaEstudo". The two FK_ fields below follow the same pattern.
			 ''' </summary>
			 Public Shared Pk_VisitaEstudo As String = "PK_VisitaEstudo"
			 Public Shared Local As String = "Local"
			 Public Shared Data As String = "Data"
			 Public Shared Ano As String = "Ano"
			 Public Shared TotalEscA As String = "TotalEscA"
			 Public Shared TotalEscB As String = "TotalEscB"
			 Public Shared TotalAlunosSubsidiados As String = "TotalAlunosSubsidiados"
			 Public Shared DespesaAlunoEscA As String = "DespesaAlunoEscA"
			 Public Shared DespesaALunoEscB As String = "DespesaALunoEscB"
			 Public Shared DespesaPrevistaEscA As String = "DespesaPrevistaEscA"
			 Public Shared DespesaPrevistaEscB As String = "DespesaPrevistaEscB"
			 Public Shared TotalDespesa As String = "TotalDespesa"
			 Public Shared TipoDespesa As String = "TipoDespesa"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 ''' <summary>
			 ''' Maps the Fk_ spelling used by the property and XML name to the database column
			 ''' "FK_EscolaAgrupamento".
			 ''' </summary>
			 Public Shared Fk_EscolaAgrupamento As String = "FK_EscolaAgrupamento"
			 Public Shared Fk_Trimestre As String = "FK_Trimestre"
			 Public Shared AnoLectivo As String = "AnoLectivo"
			 Public Shared Turmas As String = "Turmas"
		End Structure
		
		#End Region
		
	End Class
End Namespace
