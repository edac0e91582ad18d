' Maps one row of the R_CustoRefeicaoDiaria table, in the dbo schema, to a SubSonic ActiveRecord
' object on a single named data provider. Every constructor first makes sure the shared table
' schema exists. That schema is built once and registered with the provider. Each property reads
' and writes its column through the base class's GetColumnValue and SetColumnValue, keyed by the
' names in the Columns structure. Nullable columns get a pair of properties: a value getter that
' turns NULL into a fallback, and a HasValue flag that exposes or sets the real NULL state. The
' shared Insert and Update helpers fill a fresh object from arguments and save it under the
' current user's name. The static *Column accessors pick columns by position, so they depend on
' the order in which GetTableSchema adds columns.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE

  ''' <summary>
  ''' Marked serializable, and each value property carries an XmlAttribute, so XML serialization
  ''' writes column values as attributes. The HasValue flags are XmlIgnore and stay out of the
  ''' output, so a NULL column serializes as its fallback value (0 or 1900-01-01).
  ''' </summary>
  <Serializable()> _
  Public Class CustoRefeicaoDiarium
  	Inherits ActiveRecord(Of CustoRefeicaoDiarium)


#Region " .ctors and Default Settings "
    
		''' <summary>
		''' The order matters: the schema must exist before SetDefaults and MarkNew touch column
		''' state. MarkNew makes a later Save insert a row instead of updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, the base class's ForceDefaults runs instead of
		''' SetDefaults. When it is False, neither runs, so columns start unset. In both cases the
		''' object is marked new, so Save inserts.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Thin wrapper so the constructors share one call site for the base class's SetDefaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary-key value through the base LoadByKey. Defaults are
		''' applied first, and the loaded values replace them. Unlike the parameterless constructor,
		''' this one does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by matching one column to a value. Pass a name from the Columns structure, because
		''' those strings are the ColumnName values registered in the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
#End Region

    
#Region " Schema and Query Accessor  "
    ''' <summary>
    ''' Called at the top of every constructor, so instance column access always finds BaseSchema
    ''' populated.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
			GetTableSchema()
    End Sub
    
    ''' <summary>
    ''' Lazy accessor: if BaseSchema is still Nothing it builds the schema. This lets the static
    ''' *Column properties and CreateQuery work before any instance has been constructed.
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
	''' Guarded by IsSchemaInitialized, so the table definition is built and registered only once.
	''' Columns are added in a fixed order: index 0 is PK_CustoRefeicaoDiaria, up to index 18, which
	''' is ModifiedBy. The positional *Column accessors below rely on that order.
	''' </summary>
	Private Shared Sub GetTableSchema()
			
			If Not IsSchemaInitialized Then
				'Build the Schema
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("R_CustoRefeicaoDiaria", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkCustoRefeicaoDiaria As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPkCustoRefeicaoDiaria.ColumnName = "PK_CustoRefeicaoDiaria"
				colvarPkCustoRefeicaoDiaria.DataType = DbType.Int32
				colvarPkCustoRefeicaoDiaria.MaxLength = 0
				colvarPkCustoRefeicaoDiaria.AutoIncrement = True
				colvarPkCustoRefeicaoDiaria.IsNullable = False
				colvarPkCustoRefeicaoDiaria.IsPrimaryKey = True
				colvarPkCustoRefeicaoDiaria.IsForeignKey = False
				colvarPkCustoRefeicaoDiaria.IsReadOnly = False
				schemaTable.Columns.Add(colvarPkCustoRefeicaoDiaria)
				
				' Nullable Int32. IsForeignKey is False, so this schema records no relation for
				' the column; the link is just an integer value.
				Dim colvarFkCustoRefeicaoMensal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkCustoRefeicaoMensal.ColumnName = "FK_CustoRefeicaoMensal"
				colvarFkCustoRefeicaoMensal.DataType = DbType.Int32
				colvarFkCustoRefeicaoMensal.MaxLength = 0
				colvarFkCustoRefeicaoMensal.AutoIncrement = False
				colvarFkCustoRefeicaoMensal.IsNullable = True
				colvarFkCustoRefeicaoMensal.IsPrimaryKey = False
				colvarFkCustoRefeicaoMensal.IsForeignKey = False
				colvarFkCustoRefeicaoMensal.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkCustoRefeicaoMensal)
				
				' Nullable Int32 that backs the Dia property and its DiaHasValue flag.
				Dim colvarDia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDia.ColumnName = "Dia"
				colvarDia.DataType = DbType.Int32
				colvarDia.MaxLength = 0
				colvarDia.AutoIncrement = False
				colvarDia.IsNullable = True
				colvarDia.IsPrimaryKey = False
				colvarDia.IsForeignKey = False
				colvarDia.IsReadOnly = False
				schemaTable.Columns.Add(colvarDia)
				
				' First of the ten Double columns, running from EscalaoA through TaxasAdicionais.
				' All of them are nullable, with MaxLength 0 because length does not apply to
				' numeric types.
				Dim colvarEscalaoA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarEscalaoA.ColumnName = "EscalaoA"
				colvarEscalaoA.DataType = DbType.Double
				colvarEscalaoA.MaxLength = 0
				colvarEscalaoA.AutoIncrement = False
				colvarEscalaoA.IsNullable = True
				colvarEscalaoA.IsPrimaryKey = False
				colvarEscalaoA.IsForeignKey = False
				colvarEscalaoA.IsReadOnly = False
				schemaTable.Columns.Add(colvarEscalaoA)
				
				Dim colvarEscalaoB As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarEscalaoB.ColumnName = "EscalaoB"
				colvarEscalaoB.DataType = DbType.Double
				colvarEscalaoB.MaxLength = 0
				colvarEscalaoB.AutoIncrement = False
				colvarEscalaoB.IsNullable = True
				colvarEscalaoB.IsPrimaryKey = False
				colvarEscalaoB.IsForeignKey = False
				colvarEscalaoB.IsReadOnly = False
				schemaTable.Columns.Add(colvarEscalaoB)
				
				Dim colvarPopha As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' The database column name is upper case (POPHA), while the property is named
				' Popha. The Columns structure carries the upper-case string, so lookups match
				' this definition.
				colvarPopha.ColumnName = "POPHA"
				colvarPopha.DataType = DbType.Double
				colvarPopha.MaxLength = 0
				colvarPopha.AutoIncrement = False
				colvarPopha.IsNullable = True
				colvarPopha.IsPrimaryKey = False
				colvarPopha.IsForeignKey = False
				colvarPopha.IsReadOnly = False
				schemaTable.Columns.Add(colvarPopha)
				
				Dim colvarPophb As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPophb.ColumnName = "POPHB"
				colvarPophb.DataType = DbType.Double
				colvarPophb.MaxLength = 0
				colvarPophb.AutoIncrement = False
				colvarPophb.IsNullable = True
				colvarPophb.IsPrimaryKey = False
				colvarPophb.IsForeignKey = False
				colvarPophb.IsReadOnly = False
				schemaTable.Columns.Add(colvarPophb)
				
				Dim colvarPophs As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPophs.ColumnName = "POPHS"
				colvarPophs.DataType = DbType.Double
				colvarPophs.MaxLength = 0
				colvarPophs.AutoIncrement = False
				colvarPophs.IsNullable = True
				colvarPophs.IsPrimaryKey = False
				colvarPophs.IsForeignKey = False
				colvarPophs.IsReadOnly = False
				schemaTable.Columns.Add(colvarPophs)
				
				Dim colvarOutros As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarOutros.ColumnName = "Outros"
				colvarOutros.DataType = DbType.Double
				colvarOutros.MaxLength = 0
				colvarOutros.AutoIncrement = False
				colvarOutros.IsNullable = True
				colvarOutros.IsPrimaryKey = False
				colvarOutros.IsForeignKey = False
				colvarOutros.IsReadOnly = False
				schemaTable.Columns.Add(colvarOutros)
				
				Dim colvarPreEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPreEscolar.ColumnName = "PreEscolar"
				colvarPreEscolar.DataType = DbType.Double
				colvarPreEscolar.MaxLength = 0
				colvarPreEscolar.AutoIncrement = False
				colvarPreEscolar.IsNullable = True
				colvarPreEscolar.IsPrimaryKey = False
				colvarPreEscolar.IsForeignKey = False
				colvarPreEscolar.IsReadOnly = False
				schemaTable.Columns.Add(colvarPreEscolar)
				
				Dim colvarPrimeiroCiclo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPrimeiroCiclo.ColumnName = "PrimeiroCiclo"
				colvarPrimeiroCiclo.DataType = DbType.Double
				colvarPrimeiroCiclo.MaxLength = 0
				colvarPrimeiroCiclo.AutoIncrement = False
				colvarPrimeiroCiclo.IsNullable = True
				colvarPrimeiroCiclo.IsPrimaryKey = False
				colvarPrimeiroCiclo.IsForeignKey = False
				colvarPrimeiroCiclo.IsReadOnly = False
				schemaTable.Columns.Add(colvarPrimeiroCiclo)
				
				Dim colvarProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarProfissional.ColumnName = "Profissional"
				colvarProfissional.DataType = DbType.Double
				colvarProfissional.MaxLength = 0
				colvarProfissional.AutoIncrement = False
				colvarProfissional.IsNullable = True
				colvarProfissional.IsPrimaryKey = False
				colvarProfissional.IsForeignKey = False
				colvarProfissional.IsReadOnly = False
				schemaTable.Columns.Add(colvarProfissional)
				
				Dim colvarProfessorFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarProfessorFuncionario.ColumnName = "ProfessorFuncionario"
				colvarProfessorFuncionario.DataType = DbType.Double
				colvarProfessorFuncionario.MaxLength = 0
				colvarProfessorFuncionario.AutoIncrement = False
				colvarProfessorFuncionario.IsNullable = True
				colvarProfessorFuncionario.IsPrimaryKey = False
				colvarProfessorFuncionario.IsForeignKey = False
				colvarProfessorFuncionario.IsReadOnly = False
				schemaTable.Columns.Add(colvarProfessorFuncionario)
				
				Dim colvarTotalDiario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTotalDiario.ColumnName = "TotalDiario"
				colvarTotalDiario.DataType = DbType.Double
				colvarTotalDiario.MaxLength = 0
				colvarTotalDiario.AutoIncrement = False
				colvarTotalDiario.IsNullable = True
				colvarTotalDiario.IsPrimaryKey = False
				colvarTotalDiario.IsForeignKey = False
				colvarTotalDiario.IsReadOnly = False
				schemaTable.Columns.Add(colvarTotalDiario)
				
				Dim colvarTaxasAdicionais As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTaxasAdicionais.ColumnName = "TaxasAdicionais"
				colvarTaxasAdicionais.DataType = DbType.Double
				colvarTaxasAdicionais.MaxLength = 0
				colvarTaxasAdicionais.AutoIncrement = False
				colvarTaxasAdicionais.IsNullable = True
				colvarTaxasAdicionais.IsPrimaryKey = False
				colvarTaxasAdicionais.IsForeignKey = False
				colvarTaxasAdicionais.IsReadOnly = False
				schemaTable.Columns.Add(colvarTaxasAdicionais)
				
				' The audit columns come last: two nullable DateTimes and two AnsiStrings. The
				' value properties for the DateTimes map NULL to 1900-01-01.
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				' AnsiString with MaxLength 50, so CreatedBy values are limited to 50 non-Unicode
				' characters by this schema.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)
				
				' Stores the finished definition as the class-wide schema first. It is then
				' registered with the provider under the table name, so provider-level queries can
				' resolve it.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("R_CustoRefeicaoDiaria",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Returns a new SubSonic Query bound to this table. Going through Schema makes sure the
		''' definition is built first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region	
		
	#Region " Props "
	  
		''' <summary>
		''' The key is read as a non-nullable Integer, because the schema marks it non-nullable.
		''' </summary>
		<XmlAttribute("Pk_CustoRefeicaoDiaria")> _
		Public Property Pk_CustoRefeicaoDiaria As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_CustoRefeicaoDiaria)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_CustoRefeicaoDiaria, value)
			End Set
		End Property

		''' <summary>
		''' XmlAttribute name for the foreign-key column; the value getter and the HasValue flag
		''' below share the same column.
		''' </summary>
		<XmlAttribute("Fk_CustoRefeicaoMensal")> _
		Public Property Fk_CustoRefeicaoMensal As Integer
			Get
				' The column is read as Integer? and NULL becomes 0, so a NULL column and a stored
				' 0 look the same here. Use Fk_CustoRefeicaoMensalHasValue to tell them apart.
				Dim varValue = GetColumnValue(Of Integer?)(Columns.Fk_CustoRefeicaoMensal)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Integer)
				' Setting any Integer, including 0, stores a value and never NULL. Only the
				' HasValue setter can write NULL.
				SetColumnValue(Columns.Fk_CustoRefeicaoMensal, value)
			End Set
		End Property
		''' <summary>
		''' The getter is True when the column is non-NULL. Setting False writes NULL. Setting True
		''' writes 0 only if the column is currently NULL and leaves an existing value alone. For
		''' example, a NULL column set to True becomes 0, while a column holding 7 set to True stays
		''' 7.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_CustoRefeicaoMensalHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Fk_CustoRefeicaoMensal) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Integer?)(Columns.Fk_CustoRefeicaoMensal)
				If (Not value) Then
					SetColumnValue(Columns.Fk_CustoRefeicaoMensal, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.Fk_CustoRefeicaoMensal, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Same NULL-to-0 pattern as the foreign key: a missing day reads as 0.
		''' </summary>
		<XmlAttribute("Dia")> _
		Public Property Dia As Integer
			Get
				Dim varValue = GetColumnValue(Of Integer?)(Columns.Dia)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Dia, value)
			End Set
		End Property
		''' <summary>
		''' Same rules as the other HasValue flags: False clears Dia to NULL, and True fills 0 only
		''' when Dia is NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property DiaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Dia) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Integer?)(Columns.Dia)
				If (Not value) Then
					SetColumnValue(Columns.Dia, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.Dia, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' For Double columns the fallback is 0 (0.0), so a NULL amount reads as zero. Check
		''' EscalaoAHasValue to tell the difference.
		''' </summary>
		<XmlAttribute("EscalaoA")> _
		Public Property EscalaoA As Double
			Get
				Dim varValue = GetColumnValue(Of Double?)(Columns.EscalaoA)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.EscalaoA, value)
			End Set
		End Property
		''' <summary>
		''' False clears EscalaoA to NULL. True sets it to 0 only if it is NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property EscalaoAHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.EscalaoA) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Double?)(Columns.EscalaoA)
				If (Not value) Then
					SetColumnValue(Columns.EscalaoA, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.EscalaoA, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Same nullable Double pattern as EscalaoA: NULL reads as 0.
		''' </summary>
		<XmlAttribute("EscalaoB")> _
		Public Property EscalaoB As Double
			Get
				Dim varValue = GetColumnValue(Of Double?)(Columns.EscalaoB)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.EscalaoB, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property EscalaoBHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.EscalaoB) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Double?)(Columns.EscalaoB)
				If (Not value) Then
					SetColumnValue(Columns.EscalaoB, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.EscalaoB, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Uses Columns.Popha, whose string is "POPHA", so the lookup matches the upper-case schema
		''' column name.
		''' </summary>
		<XmlAttribute("Popha")> _
		Public Property Popha As Double
			Get
				Dim varValue = GetColumnValue(Of Double?)(Columns.Popha)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Popha, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property PophaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Popha) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Double?)(Columns.Popha)
				If (Not value) Then
					SetColumnValue(Columns.Popha, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.Popha, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Backed by the upper-case column "POPHB" via Columns.Pophb, with the same NULL-to-0
		''' getter.
		''' </summary>
		<XmlAttribute("Pophb")> _
		Public Property Pophb As Double
			Get
				Dim varValue = GetColumnValue(Of Double?)(Columns.Pophb)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Pophb, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property PophbHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Pophb) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Double?)(Columns.Pophb)
				If (Not value) Then
					SetColumnValue(Columns.Pophb, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.Pophb, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Backed by the upper-case column "POPHS" via Columns.Pophs, with the same NULL-to-0
		''' getter.
		''' </summary>
		<XmlAttribute("Pophs")> _
		Public Property Pophs As Double
			Get
				Dim varValue = GetColumnValue(Of Double?)(Columns.Pophs)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Pophs, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property PophsHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Pophs) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Double?)(Columns.Pophs)
				If (Not value) Then
					SetColumnValue(Columns.Pophs, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.Pophs, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double at schema index 8: NULL reads as 0.
		''' </summary>
		<XmlAttribute("Outros")> _
		Public Property Outros As Double
			Get
				Dim varValue = GetColumnValue(Of Double?)(Columns.Outros)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Outros, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property OutrosHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Outros) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Double?)(Columns.Outros)
				If (Not value) Then
					SetColumnValue(Columns.Outros, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.Outros, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double at schema index 9: NULL reads as 0.
		''' </summary>
		<XmlAttribute("PreEscolar")> _
		Public Property PreEscolar As Double
			Get
				Dim varValue = GetColumnValue(Of Double?)(Columns.PreEscolar)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.PreEscolar, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property PreEscolarHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.PreEscolar) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Double?)(Columns.PreEscolar)
				If (Not value) Then
					SetColumnValue(Columns.PreEscolar, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.PreEscolar, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double at schema index 10: NULL reads as 0.
		''' </summary>
		<XmlAttribute("PrimeiroCiclo")> _
		Public Property PrimeiroCiclo As Double
			Get
				Dim varValue = GetColumnValue(Of Double?)(Columns.PrimeiroCiclo)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.PrimeiroCiclo, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property PrimeiroCicloHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.PrimeiroCiclo) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Double?)(Columns.PrimeiroCiclo)
				If (Not value) Then
					SetColumnValue(Columns.PrimeiroCiclo, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.PrimeiroCiclo, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double at schema index 11: NULL reads as 0.
		''' </summary>
		<XmlAttribute("Profissional")> _
		Public Property Profissional As Double
			Get
				Dim varValue = GetColumnValue(Of Double?)(Columns.Profissional)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Profissional, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ProfissionalHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.Profissional) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Double?)(Columns.Profissional)
				If (Not value) Then
					SetColumnValue(Columns.Profissional, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.Profissional, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double at schema index 12: NULL reads as 0.
		''' </summary>
		<XmlAttribute("ProfessorFuncionario")> _
		Public Property ProfessorFuncionario As Double
			Get
				Dim varValue = GetColumnValue(Of Double?)(Columns.ProfessorFuncionario)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ProfessorFuncionario, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ProfessorFuncionarioHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.ProfessorFuncionario) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Double?)(Columns.ProfessorFuncionario)
				If (Not value) Then
					SetColumnValue(Columns.ProfessorFuncionario, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.ProfessorFuncionario, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Only stores what the caller assigns; nothing here computes it from the other amount
		''' columns. NULL reads as 0.
		''' </summary>
		<XmlAttribute("TotalDiario")> _
		Public Property TotalDiario As Double
			Get
				Dim varValue = GetColumnValue(Of Double?)(Columns.TotalDiario)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.TotalDiario, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property TotalDiarioHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.TotalDiario) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Double?)(Columns.TotalDiario)
				If (Not value) Then
					SetColumnValue(Columns.TotalDiario, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.TotalDiario, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double at schema index 14, the last of the amount columns: NULL reads as 0.
		''' </summary>
		<XmlAttribute("TaxasAdicionais")> _
		Public Property TaxasAdicionais As Double
			Get
				Dim varValue = GetColumnValue(Of Double?)(Columns.TaxasAdicionais)
					If varValue is Nothing
						Return  0
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.TaxasAdicionais, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property TaxasAdicionaisHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.TaxasAdicionais) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of Double?)(Columns.TaxasAdicionais)
				If (Not value) Then
					SetColumnValue(Columns.TaxasAdicionais, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					SetColumnValue(Columns.TaxasAdicionais, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' For dates the fallback is 1 January 1900, not DateTime.MinValue, so a NULL CreatedOn
		''' reads as 1900-01-01.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim varValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
					If varValue is Nothing
						Return  New DateTime(1900,1,1)
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If (Not value) Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					' Setting CreatedOnHasValue to True on a NULL column writes 1900-01-01, the
					' same value the getter returns for NULL. Reading back therefore gives the
					' same date before and after, but the database now holds a real value.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property

		''' <summary>
		''' The string column has no HasValue pair. It is read as String, so a NULL column comes
		''' back as Nothing and assigning Nothing passes straight to SetColumnValue.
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
		''' Same date pattern as CreatedOn: NULL reads as 1900-01-01.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim varValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
					If varValue is Nothing
						Return  New DateTime(1900,1,1)
					Else
						Return varValue
					End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
			End Get		
			Set(ByVal value As Boolean)
				Dim varValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If (Not value) Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				Elseif((value) AND (varValue Is Nothing)) Then
					' Writes the same 1900-01-01 placeholder as CreatedOnHasValue when switching a
					' NULL ModifiedOn to having a value.
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property

		''' <summary>
		''' Like CreatedBy, this passes the string through unchanged, including Nothing, with no
		''' fallback.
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

	
	
    ''' <summary>
    ''' Creates and saves a new row in one call. The key is left out because the database generates
    ''' it. Every other column goes through its setter, so none stays NULL unless a string argument
    ''' is Nothing; numeric zeros and dates are stored as given.
    ''' </summary>
    Public Overloads Shared Sub Insert( _
		ByVal varFk_CustoRefeicaoMensal As Integer, _
		ByVal varDia As Integer, _
		ByVal varEscalaoA As Double, _
		ByVal varEscalaoB As Double, _
		ByVal varPopha As Double, _
		ByVal varPophb As Double, _
		ByVal varPophs As Double, _
		ByVal varOutros As Double, _
		ByVal varPreEscolar As Double, _
		ByVal varPrimeiroCiclo As Double, _
		ByVal varProfissional As Double, _
		ByVal varProfessorFuncionario As Double, _
		ByVal varTotalDiario As Double, _
		ByVal varTaxasAdicionais As Double, _
		ByVal varCreatedOn As DateTime, _
		ByVal varCreatedBy As String, _
		ByVal varModifiedOn As DateTime, _
		ByVal varModifiedBy As String)
		' The parameterless constructor applies defaults and calls MarkNew, so the Save below
		' performs an insert.
		Dim item As New CustoRefeicaoDiarium()
		
		item.Fk_CustoRefeicaoMensal = varFk_CustoRefeicaoMensal
		
		item.Dia = varDia
		
		item.EscalaoA = varEscalaoA
		
		item.EscalaoB = varEscalaoB
		
		item.Popha = varPopha
		
		item.Pophb = varPophb
		
		item.Pophs = varPophs
		
		item.Outros = varOutros
		
		item.PreEscolar = varPreEscolar
		
		item.PrimeiroCiclo = varPrimeiroCiclo
		
		item.Profissional = varProfissional
		
		item.ProfessorFuncionario = varProfessorFuncionario
		
		item.TotalDiario = varTotalDiario
		
		item.TaxasAdicionais = varTaxasAdicionais
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
	
		' The user name passed to Save comes from the web request's user when an HttpContext
		' exists. Otherwise it comes from the current thread's principal, so the helper also runs
		' outside a web request.
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If

    End Sub
	
	
    ''' <summary>
    ''' Overwrites an existing row without loading it first. Every column, including CreatedOn and
    ''' CreatedBy, is set from the arguments. A caller who wants to keep the original creation data
    ''' must pass the stored values back in.
    ''' </summary>
    Public Overloads Shared Sub Update( _
		ByVal varPk_CustoRefeicaoDiaria As Integer, _
		ByVal varFk_CustoRefeicaoMensal As Integer, _
		ByVal varDia As Integer, _
		ByVal varEscalaoA As Double, _
		ByVal varEscalaoB As Double, _
		ByVal varPopha As Double, _
		ByVal varPophb As Double, _
		ByVal varPophs As Double, _
		ByVal varOutros As Double, _
		ByVal varPreEscolar As Double, _
		ByVal varPrimeiroCiclo As Double, _
		ByVal varProfissional As Double, _
		ByVal varProfessorFuncionario As Double, _
		ByVal varTotalDiario As Double, _
		ByVal varTaxasAdicionais As Double, _
		ByVal varCreatedOn As DateTime, _
		ByVal varCreatedBy As String, _
		ByVal varModifiedOn As DateTime, _
		ByVal varModifiedBy As String)
		' A fresh object starts marked new, and only the key and column setters below identify
		' which row it stands for.
		Dim item As New CustoRefeicaoDiarium()
		
		' The key argument selects the row to update. If it matches no row, how Save handles that
		' depends on the base class.
		item.Pk_CustoRefeicaoDiaria = varPk_CustoRefeicaoDiaria
		
		item.Fk_CustoRefeicaoMensal = varFk_CustoRefeicaoMensal
		
		item.Dia = varDia
		
		item.EscalaoA = varEscalaoA
		
		item.EscalaoB = varEscalaoB
		
		item.Popha = varPopha
		
		item.Pophb = varPophb
		
		item.Pophs = varPophs
		
		item.Outros = varOutros
		
		item.PreEscolar = varPreEscolar
		
		item.PrimeiroCiclo = varPrimeiroCiclo
		
		item.Profissional = varProfissional
		
		item.ProfessorFuncionario = varProfessorFuncionario
		
		item.TotalDiario = varTotalDiario
		
		item.TaxasAdicionais = varTaxasAdicionais
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
	    ' Must come before Save. Without it, the object keeps the new state from its constructor,
	    ' and Save would try an insert instead of an update.
	    item.IsNew = false
        ' Same user-name choice as in Insert: the HTTP request's user when present, otherwise the
        ' thread principal.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
	
	
	
	#Region " Columns "
	
		
        ''' <summary>
        ''' Each accessor returns a column by its position in Schema.Columns, not by name. The
        ''' indexes follow the Add order in GetTableSchema, so inserting or reordering a column
        ''' there shifts every accessor after it. For example, index 5 is POPHA only because it is
        ''' the sixth column added.
        ''' </summary>
        Public Shared ReadOnly Property Pk_CustoRefeicaoDiariaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_CustoRefeicaoMensalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        ''' <summary>
        ''' Index 2 is Dia, the third column added, after the key and the foreign key.
        ''' </summary>
        Public Shared ReadOnly Property DiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property EscalaoAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property EscalaoBColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        ''' <summary>
        ''' Index 5 returns the column named "POPHA", even though the accessor is PophaColumn.
        ''' </summary>
        Public Shared ReadOnly Property PophaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property PophbColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property PophsColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property OutrosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        Public Shared ReadOnly Property PreEscolarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        Public Shared ReadOnly Property PrimeiroCicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProfissionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProfessorFuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        ''' <summary>
        ''' Index 13 is TotalDiario, the fourteenth column added.
        ''' </summary>
        Public Shared ReadOnly Property TotalDiarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        Public Shared ReadOnly Property TaxasAdicionaisColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes 15 to 18 are the four audit columns, in the order CreatedOn, CreatedBy,
        ''' ModifiedOn, ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property
        
        ''' <summary>
        ''' Index 18 is the last column, so Schema.Columns holds 19 entries.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property
        
	#End Region	

#Region "Columns Struct"
	''' <summary>
	''' Holds the exact database column names used as keys by every GetColumnValue and
	''' SetColumnValue call and by LoadByParam callers. Each string must equal the ColumnName set in
	''' GetTableSchema, including case (PK_, FK_ and the upper-case POPH columns).
	''' </summary>
	Public Structure Columns
	
		 ''' <summary>
		 ''' A Visual Basic Structure must declare at least one instance member, so this field
		 ''' exists only to let the structure compile; nothing reads it.
		 ''' </summary>
		 Dim x As Integer
		
		 ''' <summary>
		 ''' The field is named Pk_ but holds "PK_CustoRefeicaoDiaria", matching the schema's
		 ''' ColumnName rather than the property name.
		 ''' </summary>
		 Public Shared Pk_CustoRefeicaoDiaria As String = "PK_CustoRefeicaoDiaria"
		 
		 Public Shared Fk_CustoRefeicaoMensal As String = "FK_CustoRefeicaoMensal"
		 
		 Public Shared Dia As String = "Dia"
		 
		 Public Shared EscalaoA As String = "EscalaoA"
		 
		 Public Shared EscalaoB As String = "EscalaoB"
		 
		 ''' <summary>
		 ''' The field is named Popha but holds "POPHA". The property getters pass this string, so
		 ''' it must match the upper-case ColumnName in the schema.
		 ''' </summary>
		 Public Shared Popha As String = "POPHA"
		 
		 Public Shared Pophb As String = "POPHB"
		 
		 Public Shared Pophs As String = "POPHS"
		 
		 Public Shared Outros As String = "Outros"
		 
		 Public Shared PreEscolar As String = "PreEscolar"
		 
		 Public Shared PrimeiroCiclo As String = "PrimeiroCiclo"
		 
		 Public Shared Profissional As String = "Profissional"
		 
		 Public Shared ProfessorFuncionario As String = "ProfessorFuncionario"
		 
		 Public Shared TotalDiario As String = "TotalDiario"
		 
		 Public Shared TaxasAdicionais As String = "TaxasAdicionais"
		 
		 ''' <summary>
		 ''' The four audit names close the list, in the same order as the last four schema columns.
		 ''' </summary>
		 Public Shared CreatedOn As String = "CreatedOn"
		 
		 Public Shared CreatedBy As String = "CreatedBy"
		 
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 
		 Public Shared ModifiedBy As String = "ModifiedBy"
		 
	End Structure
#End Region	
End Class
End Namespace
