Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO 
''' <summary>
''' Maps one row of the M_LinhaMatriculaNotasSecundario table onto SubSonic's ActiveRecord base
''' class. Column values live in the base class and are reached by the string keys in Columns. The
''' typed column accessors reach the same columns by their position in the shared schema. That
''' schema is built once and shared by every instance. The Shared Insert and Update methods build an
''' object, fill every column from their arguments and save it under the current user's name.
''' </summary>
<Serializable()> _
Public Class LinhaMatriculaNotasSecundario
	Inherits ActiveRecord(Of LinhaMatriculaNotasSecundario)

#Region ".ctors and Default Settings"

	''' <summary>
	''' Starts an unsaved record with the defaults from SetDefaults applied, so Save on it adds a
	''' row.
	''' </summary>
	Public Sub New()		
		' The schema build happens only the first time; later constructions reach GetTableSchema,
		' find IsSchemaInitialized already True and return without rebuilding.
		SetSQLProps()
		' Defaults are applied while the object is still being built, so any value the caller
		' assigns afterwards replaces them.
		InitSetDefaults()
		MarkNew()
	End Sub
	
	''' <summary>
	''' With True, column defaults come from the database through ForceDefaults. With False, no
	''' defaults are applied at all, unlike the parameterless constructor.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		' MarkNew runs on both branches, so whichever Boolean is passed, Save on this object takes
		' the insert path rather than changing an existing row.
		MarkNew()
	End Sub

	''' <summary>
	''' A private wrapper shared by three constructors. The Boolean constructor is the only one that
	''' does not call it.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
	
	''' <summary>
	''' Loads the existing row whose primary key equals keyID. Unlike the other constructors, this
	''' one does not mark the object new.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		' The key is compared with Pk_LinhaMatriculaNotasSecundario, the auto-increment Integer
		' column, so passing the Integer 42 asks for the row whose key is 42.
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' Loads a row where columnName equals columnValue. Pass one of the names in Columns so it
	''' matches a column in the schema.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		' columnName names a table column, not a property. For the grade read by Nota_Ce_1_1 the
		' right string is Columns.Nota_Ce_1_1, which holds "Nota_CE_1_1".
		LoadByParam(columnName, columnValue)
	End Sub
	
	''' <summary>
	''' Every constructor calls this first so the schema exists before any column value is read or
	''' set.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		' Calling this again after the first build does no work, because GetTableSchema skips its
		' whole body while IsSchemaInitialized is True.
		GetTableSchema()
	End Sub

#End Region

#Region "Schema and Query Accessor"
	''' <summary>
	''' Builds the schema on first use, so shared members such as CreateQuery and the typed column
	''' accessors work before any instance has been constructed.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
			If BaseSchema Is Nothing Then
				SetSQLProps
			End If
			' CreateQuery and every typed column accessor read through this getter, so they all
			' work on the same shared table object.
			Return BaseSchema
		End Get
	End Property

	''' <summary>
	''' Builds the column list only while IsSchemaInitialized is False. It then registers the schema
	''' with the SubSonicProviderEnsinoBasico provider under the table name, so queries can find it
	''' by name. The order of the Columns.Add calls fixes the indexes used by the typed column
	''' accessors.
	''' </summary>
	Private Shared Sub GetTableSchema()
		' When IsSchemaInitialized is True the existing schema is kept as it is and nothing below
		' runs.
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("M_LinhaMatriculaNotasSecundario", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
			' Starts empty, so after the Add calls it holds exactly the 22 columns declared here,
			' indexed 0 to 21.
			schema.Columns = New TableSchema.TableColumnCollection()
			' Queries built from this schema address the table under the dbo schema.
			schema.SchemaName = "dbo"
			'columns

			Dim colvarPk_LinhaMatriculaNotasSecundario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' The only column with IsPrimaryKey set. LoadByKey finds a row through it, and Update
			' fills it in to pick the row to change.
			colvarPk_LinhaMatriculaNotasSecundario.ColumnName = "Pk_LinhaMatriculaNotasSecundario"
			colvarPk_LinhaMatriculaNotasSecundario.DataType = DbType.Int32
			' MaxLength stays 0 on every non-string column. Only the four AnsiString columns carry
			' a length: 50 for the two text grades and 250 for CreatedBy and ModifiedBy.
			colvarPk_LinhaMatriculaNotasSecundario.MaxLength = 0
			' The database supplies this value when a row is inserted, which is why Insert takes
			' no key parameter.
			colvarPk_LinhaMatriculaNotasSecundario.AutoIncrement = True
			' The one column declared not nullable. This matches its getter, which reads a plain
			' Integer and has no HasValue partner.
			colvarPk_LinhaMatriculaNotasSecundario.IsNullable = False
			colvarPk_LinhaMatriculaNotasSecundario.IsPrimaryKey = True
			colvarPk_LinhaMatriculaNotasSecundario.IsForeignKey = False
			colvarPk_LinhaMatriculaNotasSecundario.IsReadOnly = False
			
			' The first Add call, so this column sits at index 0 for
			' Pk_LinhaMatriculaNotasSecundarioColumn.
			schema.Columns.Add(colvarPk_LinhaMatriculaNotasSecundario)

			Dim colvarFk_LinhaMatriculaNotas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_LinhaMatriculaNotas.ColumnName = "Fk_LinhaMatriculaNotas"
			colvarFk_LinhaMatriculaNotas.DataType = DbType.Int32
			colvarFk_LinhaMatriculaNotas.MaxLength = 0
			colvarFk_LinhaMatriculaNotas.AutoIncrement = False
			' Every column except the primary key is nullable. This is why each non-string value
			' property below is paired with a HasValue property.
			colvarFk_LinhaMatriculaNotas.IsNullable = True
			colvarFk_LinhaMatriculaNotas.IsPrimaryKey = False
			' Flagged as not a foreign key, so this class treats the value as a plain integer and
			' offers no lookup of the related record.
			colvarFk_LinhaMatriculaNotas.IsForeignKey = False
			colvarFk_LinhaMatriculaNotas.IsReadOnly = False
			
			' Second Add call, index 1.
			schema.Columns.Add(colvarFk_LinhaMatriculaNotas)

			Dim colvarNotaCF As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNotaCF.ColumnName = "NotaCF"
			' A non-Unicode string of at most 50 characters, unlike the integer grade columns.
			' Values here are text, not numbers.
			colvarNotaCF.DataType = DbType.AnsiString
			' 50 is the same limit declared for Nota_CFD.
			colvarNotaCF.MaxLength = 50
			colvarNotaCF.AutoIncrement = False
			colvarNotaCF.IsNullable = True
			colvarNotaCF.IsPrimaryKey = False
			colvarNotaCF.IsForeignKey = False
			colvarNotaCF.IsReadOnly = False
			
			schema.Columns.Add(colvarNotaCF)

			Dim colvarNota_Ce_1_1 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota_Ce_1_1.ColumnName = "Nota_CE_1_1"
			colvarNota_Ce_1_1.DataType = DbType.Int32
			colvarNota_Ce_1_1.MaxLength = 0
			colvarNota_Ce_1_1.AutoIncrement = False
			colvarNota_Ce_1_1.IsNullable = True
			colvarNota_Ce_1_1.IsPrimaryKey = False
			colvarNota_Ce_1_1.IsForeignKey = False
			colvarNota_Ce_1_1.IsReadOnly = False
			
			' Index 3. The spelling with CE in capitals set as ColumnName here is the string that
			' Columns.Nota_Ce_1_1 must carry.
			schema.Columns.Add(colvarNota_Ce_1_1)

			Dim colvarNota_Ce_1_2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota_Ce_1_2.ColumnName = "Nota_CE_1_2"
			colvarNota_Ce_1_2.DataType = DbType.Int32
			colvarNota_Ce_1_2.MaxLength = 0
			colvarNota_Ce_1_2.AutoIncrement = False
			colvarNota_Ce_1_2.IsNullable = True
			colvarNota_Ce_1_2.IsPrimaryKey = False
			colvarNota_Ce_1_2.IsForeignKey = False
			colvarNota_Ce_1_2.IsReadOnly = False
			
			schema.Columns.Add(colvarNota_Ce_1_2)

			Dim colvarNota_Ce_2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota_Ce_2.ColumnName = "Nota_CE_2"
			colvarNota_Ce_2.DataType = DbType.Int32
			colvarNota_Ce_2.MaxLength = 0
			colvarNota_Ce_2.AutoIncrement = False
			colvarNota_Ce_2.IsNullable = True
			colvarNota_Ce_2.IsPrimaryKey = False
			colvarNota_Ce_2.IsForeignKey = False
			colvarNota_Ce_2.IsReadOnly = False
			
			schema.Columns.Add(colvarNota_Ce_2)

			' Nota_CIF is an integer column like the CE grades, set between the two text grade
			' columns in the Add order.
			Dim colvarNota_Cif As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota_Cif.ColumnName = "Nota_CIF"
			colvarNota_Cif.DataType = DbType.Int32
			colvarNota_Cif.MaxLength = 0
			colvarNota_Cif.AutoIncrement = False
			colvarNota_Cif.IsNullable = True
			colvarNota_Cif.IsPrimaryKey = False
			colvarNota_Cif.IsForeignKey = False
			colvarNota_Cif.IsReadOnly = False
			
			schema.Columns.Add(colvarNota_Cif)

			Dim colvarNota_Cfd As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota_Cfd.ColumnName = "Nota_CFD"
			' Like NotaCF, a non-Unicode string of at most 50 characters rather than an integer.
			colvarNota_Cfd.DataType = DbType.AnsiString
			colvarNota_Cfd.MaxLength = 50
			colvarNota_Cfd.AutoIncrement = False
			colvarNota_Cfd.IsNullable = True
			colvarNota_Cfd.IsPrimaryKey = False
			colvarNota_Cfd.IsForeignKey = False
			colvarNota_Cfd.IsReadOnly = False
			
			' Index 7, the second text grade column.
			schema.Columns.Add(colvarNota_Cfd)

			Dim colvarFk_Avaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_Avaliacao.ColumnName = "FK_Avaliacao"
			colvarFk_Avaliacao.DataType = DbType.Int32
			colvarFk_Avaliacao.MaxLength = 0
			colvarFk_Avaliacao.AutoIncrement = False
			colvarFk_Avaliacao.IsNullable = True
			colvarFk_Avaliacao.IsPrimaryKey = False
			' Also not flagged as a foreign key; the value is a plain integer with no lookup of
			' the related record.
			colvarFk_Avaliacao.IsForeignKey = False
			colvarFk_Avaliacao.IsReadOnly = False
			
			' Index 8, the last column before the six Pontos and Externo integer columns.
			schema.Columns.Add(colvarFk_Avaliacao)

			' This column and the next five share the same settings: nullable Int32, no length,
			' not a key. They run CE1 then CE2 for Pontos, then for PontosExterno, then for
			' Externo.
			Dim colvarNota_CE1_Pontos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota_CE1_Pontos.ColumnName = "Nota_CE1_Pontos"
			colvarNota_CE1_Pontos.DataType = DbType.Int32
			colvarNota_CE1_Pontos.MaxLength = 0
			colvarNota_CE1_Pontos.AutoIncrement = False
			colvarNota_CE1_Pontos.IsNullable = True
			colvarNota_CE1_Pontos.IsPrimaryKey = False
			colvarNota_CE1_Pontos.IsForeignKey = False
			colvarNota_CE1_Pontos.IsReadOnly = False
			
			schema.Columns.Add(colvarNota_CE1_Pontos)

			Dim colvarNota_CE2_Pontos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota_CE2_Pontos.ColumnName = "Nota_CE2_Pontos"
			colvarNota_CE2_Pontos.DataType = DbType.Int32
			colvarNota_CE2_Pontos.MaxLength = 0
			colvarNota_CE2_Pontos.AutoIncrement = False
			colvarNota_CE2_Pontos.IsNullable = True
			colvarNota_CE2_Pontos.IsPrimaryKey = False
			colvarNota_CE2_Pontos.IsForeignKey = False
			colvarNota_CE2_Pontos.IsReadOnly = False
			
			schema.Columns.Add(colvarNota_CE2_Pontos)

			Dim colvarNota_CE1_PontosExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota_CE1_PontosExterno.ColumnName = "Nota_CE1_PontosExterno"
			colvarNota_CE1_PontosExterno.DataType = DbType.Int32
			colvarNota_CE1_PontosExterno.MaxLength = 0
			colvarNota_CE1_PontosExterno.AutoIncrement = False
			colvarNota_CE1_PontosExterno.IsNullable = True
			colvarNota_CE1_PontosExterno.IsPrimaryKey = False
			colvarNota_CE1_PontosExterno.IsForeignKey = False
			colvarNota_CE1_PontosExterno.IsReadOnly = False
			
			schema.Columns.Add(colvarNota_CE1_PontosExterno)

			Dim colvarNota_CE2_PontosExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota_CE2_PontosExterno.ColumnName = "Nota_CE2_PontosExterno"
			colvarNota_CE2_PontosExterno.DataType = DbType.Int32
			colvarNota_CE2_PontosExterno.MaxLength = 0
			colvarNota_CE2_PontosExterno.AutoIncrement = False
			colvarNota_CE2_PontosExterno.IsNullable = True
			colvarNota_CE2_PontosExterno.IsPrimaryKey = False
			colvarNota_CE2_PontosExterno.IsForeignKey = False
			colvarNota_CE2_PontosExterno.IsReadOnly = False
			
			schema.Columns.Add(colvarNota_CE2_PontosExterno)

			Dim colvarNota_CE1_Externo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota_CE1_Externo.ColumnName = "Nota_CE1_Externo"
			colvarNota_CE1_Externo.DataType = DbType.Int32
			colvarNota_CE1_Externo.MaxLength = 0
			colvarNota_CE1_Externo.AutoIncrement = False
			colvarNota_CE1_Externo.IsNullable = True
			colvarNota_CE1_Externo.IsPrimaryKey = False
			colvarNota_CE1_Externo.IsForeignKey = False
			colvarNota_CE1_Externo.IsReadOnly = False
			
			schema.Columns.Add(colvarNota_CE1_Externo)

			Dim colvarNota_CE2_Externo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota_CE2_Externo.ColumnName = "Nota_CE2_Externo"
			colvarNota_CE2_Externo.DataType = DbType.Int32
			colvarNota_CE2_Externo.MaxLength = 0
			colvarNota_CE2_Externo.AutoIncrement = False
			colvarNota_CE2_Externo.IsNullable = True
			colvarNota_CE2_Externo.IsPrimaryKey = False
			colvarNota_CE2_Externo.IsForeignKey = False
			colvarNota_CE2_Externo.IsReadOnly = False
			
			schema.Columns.Add(colvarNota_CE2_Externo)

			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			' Non-Unicode text of at most 250 characters, the same limit as ModifiedBy.
			colvarCreatedBy.MaxLength = 250
			colvarCreatedBy.AutoIncrement = False
			colvarCreatedBy.IsNullable = True
			colvarCreatedBy.IsPrimaryKey = False
			colvarCreatedBy.IsForeignKey = False
			colvarCreatedBy.IsReadOnly = False
			
			schema.Columns.Add(colvarCreatedBy)

			' One of only two DateTime columns, the other being ModifiedOn. Both have getters that
			' report 1 January 1900 when the column is NULL.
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

			Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 250
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False
			
			schema.Columns.Add(colvarModifiedBy)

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

			Dim colvarFaltou1Fase As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFaltou1Fase.ColumnName = "Faltou1Fase"
			' The first of the three Boolean columns, which are the last three added, at indexes
			' 19 to 21.
			colvarFaltou1Fase.DataType = DbType.Boolean
			colvarFaltou1Fase.MaxLength = 0
			colvarFaltou1Fase.AutoIncrement = False
			colvarFaltou1Fase.IsNullable = True
			colvarFaltou1Fase.IsPrimaryKey = False
			colvarFaltou1Fase.IsForeignKey = False
			colvarFaltou1Fase.IsReadOnly = False
			
			schema.Columns.Add(colvarFaltou1Fase)

			Dim colvarFaltou2Fase As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFaltou2Fase.ColumnName = "Faltou2Fase"
			colvarFaltou2Fase.DataType = DbType.Boolean
			colvarFaltou2Fase.MaxLength = 0
			colvarFaltou2Fase.AutoIncrement = False
			colvarFaltou2Fase.IsNullable = True
			colvarFaltou2Fase.IsPrimaryKey = False
			colvarFaltou2Fase.IsForeignKey = False
			colvarFaltou2Fase.IsReadOnly = False
			
			schema.Columns.Add(colvarFaltou2Fase)

			Dim colvarTemRegistoExame As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarTemRegistoExame.ColumnName = "TemRegistoExame"
			colvarTemRegistoExame.DataType = DbType.Boolean
			colvarTemRegistoExame.MaxLength = 0
			colvarTemRegistoExame.AutoIncrement = False
			colvarTemRegistoExame.IsNullable = True
			colvarTemRegistoExame.IsPrimaryKey = False
			colvarTemRegistoExame.IsForeignKey = False
			colvarTemRegistoExame.IsReadOnly = False
			
			schema.Columns.Add(colvarTemRegistoExame)

			' BaseSchema is assigned only after all 22 columns have been added, so the table that
			' Schema hands out from this method is already complete.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_LinhaMatriculaNotasSecundario",schema)
		End If
	End Sub
	
	''' <summary>
	''' Returns a query over this table. Reading Schema builds the schema first if needed.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		' Each call returns a new Query object built on the shared schema. Reading Schema here is
		' what triggers the first build if no instance exists yet.
		Return New Query(Schema)
	End Function
#End Region

#Region "Props"
	  ''' <summary>
	  ''' Only the value properties carry XmlAttribute, and the HasValue properties are XmlIgnore.
	  ''' An XML round trip therefore turns a NULL integer, Boolean or date into its default, such
	  ''' as 0, False or 1 January 1900.
	  ''' </summary>
	  <XmlAttribute("Pk_LinhaMatriculaNotasSecundario")> _
	Public Property Pk_LinhaMatriculaNotasSecundario() As Integer
		Get
			' Read as a plain Integer with no Nullable step, because this column is declared not
			' nullable.
			Return GetColumnValue(Of Integer)(Columns.Pk_LinhaMatriculaNotasSecundario)
		End Get
		Set
			' Within this class, only Update assigns this property, to select the row it changes.
			' A new record gets its value from the database on insert.
			SetColumnValue(Columns.Pk_LinhaMatriculaNotasSecundario, value)
		End Set
	End Property
	
	  <XmlAttribute("Fk_LinhaMatriculaNotas")> _
	Public Property Fk_LinhaMatriculaNotas() As Integer
		Get
			' Getters of nullable columns hide NULL behind a default: 0 for integers, False for
			' Booleans and 1 January 1900 for dates. Use the matching HasValue property to tell a
			' stored 0 from a NULL.
			Dim varFk_LinhaMatriculaNotas As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LinhaMatriculaNotas)
			If Not varFk_LinhaMatriculaNotas.HasValue Then Return 0
			Return varFk_LinhaMatriculaNotas.Value
		End Get
		Set
			' The setter takes a plain Integer, so it always stores a value. Within this class,
			' only Fk_LinhaMatriculaNotasHasValue set to False writes NULL to this column.
			SetColumnValue(Columns.Fk_LinhaMatriculaNotas, value)
		End Set
	End Property

	''' <summary>
	''' Setting False writes NULL to the column. Setting True keeps an existing value and writes 0
	''' only when the column is NULL, so it never overwrites a real value.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_LinhaMatriculaNotasHasValue() As Boolean
		Get
			' Example: with the column NULL, Fk_LinhaMatriculaNotas reads 0 and this reads False.
			' With 0 stored, Fk_LinhaMatriculaNotas still reads 0 but this reads True.
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LinhaMatriculaNotas).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Fk_LinhaMatriculaNotas, Nothing)			
			Else
				Dim varFk_LinhaMatriculaNotas As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LinhaMatriculaNotas)
				' Example: with the column NULL, setting True stores 0. With 7 already stored,
				' setting True leaves the 7 in place.
				If Not varFk_LinhaMatriculaNotas.HasValue Then SetColumnValue(Columns.Fk_LinhaMatriculaNotas, 0)
			End If
		End Set
	End Property
	  <XmlAttribute("NotaCF")> _
	Public Property NotaCF() As String
		Get
			' String columns get no HasValue partner. The getter passes the stored value through
			' without putting any default in its place.
			Return GetColumnValue(Of String)(Columns.NotaCF)
		End Get
		Set
			SetColumnValue(Columns.NotaCF, value)
		End Set
	End Property
	
	  ''' <summary>
	  ''' The XML attribute name follows the property spelling Nota_Ce_1_1, not the column name
	  ''' Nota_CE_1_1.
	  ''' </summary>
	  <XmlAttribute("Nota_Ce_1_1")> _
	Public Property Nota_Ce_1_1() As Integer
		Get
			Dim varNota_Ce_1_1 As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_Ce_1_1)
			If Not varNota_Ce_1_1.HasValue Then Return 0
			Return varNota_Ce_1_1.Value
		End Get
		Set
			' Assigning 0 stores a real 0, after which Nota_Ce_1_1HasValue reads True even though
			' the value property reads the same as for NULL.
			SetColumnValue(Columns.Nota_Ce_1_1, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Nota_Ce_1_1HasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_Ce_1_1).HasValue
		End Get
		Set
			If Not value Then
				' Passing Nothing as the value writes NULL. The value getter then falls back to 0
				' and this property reads False.
				SetColumnValue(Columns.Nota_Ce_1_1, Nothing)			
			Else
				Dim varNota_Ce_1_1 As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_Ce_1_1)
				If Not varNota_Ce_1_1.HasValue Then SetColumnValue(Columns.Nota_Ce_1_1, 0)
			End If
		End Set
	End Property
	  <XmlAttribute("Nota_Ce_1_2")> _
	Public Property Nota_Ce_1_2() As Integer
		Get
			Dim varNota_Ce_1_2 As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_Ce_1_2)
			If Not varNota_Ce_1_2.HasValue Then Return 0
			Return varNota_Ce_1_2.Value
		End Get
		Set
			' Like every integer setter in this class, this cannot clear the column. Set
			' Nota_Ce_1_2HasValue to False for that.
			SetColumnValue(Columns.Nota_Ce_1_2, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Nota_Ce_1_2HasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_Ce_1_2).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Nota_Ce_1_2, Nothing)			
			Else
				Dim varNota_Ce_1_2 As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_Ce_1_2)
				If Not varNota_Ce_1_2.HasValue Then SetColumnValue(Columns.Nota_Ce_1_2, 0)
			End If
		End Set
	End Property
	  <XmlAttribute("Nota_Ce_2")> _
	Public Property Nota_Ce_2() As Integer
		Get
			' Reads the column named Nota_CE_2 through its Columns key. The property name's casing
			' plays no part in the lookup.
			Dim varNota_Ce_2 As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_Ce_2)
			If Not varNota_Ce_2.HasValue Then Return 0
			Return varNota_Ce_2.Value
		End Get
		Set
			SetColumnValue(Columns.Nota_Ce_2, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Nota_Ce_2HasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_Ce_2).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Nota_Ce_2, Nothing)			
			Else
				Dim varNota_Ce_2 As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_Ce_2)
				If Not varNota_Ce_2.HasValue Then SetColumnValue(Columns.Nota_Ce_2, 0)
			End If
		End Set
	End Property
	  <XmlAttribute("Nota_Cif")> _
	Public Property Nota_Cif() As Integer
		Get
			' Reads the Nota_CIF column. The key in Columns carries the column's spelling, not the
			' property's.
			Dim varNota_Cif As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_Cif)
			If Not varNota_Cif.HasValue Then Return 0
			Return varNota_Cif.Value
		End Get
		Set
			SetColumnValue(Columns.Nota_Cif, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Nota_CifHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_Cif).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Nota_Cif, Nothing)			
			Else
				Dim varNota_Cif As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_Cif)
				If Not varNota_Cif.HasValue Then SetColumnValue(Columns.Nota_Cif, 0)
			End If
		End Set
	End Property
	  <XmlAttribute("Nota_Cfd")> _
	Public Property Nota_Cfd() As String
		Get
			' Text like NotaCF, so there is no HasValue property and the getter adds no default.
			Return GetColumnValue(Of String)(Columns.Nota_Cfd)
		End Get
		Set
			SetColumnValue(Columns.Nota_Cfd, value)
		End Set
	End Property
	
	  <XmlAttribute("Fk_Avaliacao")> _
	Public Property Fk_Avaliacao() As Integer
		Get
			Dim varFk_Avaliacao As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Avaliacao)
			If Not varFk_Avaliacao.HasValue Then Return 0
			Return varFk_Avaliacao.Value
		End Get
		Set
			' Setting 0 here stores 0 rather than NULL, so Fk_AvaliacaoHasValue reads True
			' afterwards.
			SetColumnValue(Columns.Fk_Avaliacao, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Fk_AvaliacaoHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Avaliacao).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Fk_Avaliacao, Nothing)			
			Else
				Dim varFk_Avaliacao As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Avaliacao)
				If Not varFk_Avaliacao.HasValue Then SetColumnValue(Columns.Fk_Avaliacao, 0)
			End If
		End Set
	End Property
	  <XmlAttribute("Nota_CE1_Pontos")> _
	Public Property Nota_CE1_Pontos() As Integer
		Get
			Dim varNota_CE1_Pontos As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE1_Pontos)
			If Not varNota_CE1_Pontos.HasValue Then Return 0
			Return varNota_CE1_Pontos.Value
		End Get
		Set
			SetColumnValue(Columns.Nota_CE1_Pontos, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Nota_CE1_PontosHasValue() As Boolean
		Get
			' Each of the six Pontos and Externo columns has its own HasValue pair, so clearing
			' one of them leaves the other five unchanged.
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE1_Pontos).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Nota_CE1_Pontos, Nothing)			
			Else
				Dim varNota_CE1_Pontos As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE1_Pontos)
				If Not varNota_CE1_Pontos.HasValue Then SetColumnValue(Columns.Nota_CE1_Pontos, 0)
			End If
		End Set
	End Property
	  <XmlAttribute("Nota_CE2_Pontos")> _
	Public Property Nota_CE2_Pontos() As Integer
		Get
			Dim varNota_CE2_Pontos As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE2_Pontos)
			If Not varNota_CE2_Pontos.HasValue Then Return 0
			Return varNota_CE2_Pontos.Value
		End Get
		Set
			SetColumnValue(Columns.Nota_CE2_Pontos, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Nota_CE2_PontosHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE2_Pontos).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Nota_CE2_Pontos, Nothing)			
			Else
				Dim varNota_CE2_Pontos As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE2_Pontos)
				If Not varNota_CE2_Pontos.HasValue Then SetColumnValue(Columns.Nota_CE2_Pontos, 0)
			End If
		End Set
	End Property
	  <XmlAttribute("Nota_CE1_PontosExterno")> _
	Public Property Nota_CE1_PontosExterno() As Integer
		Get
			Dim varNota_CE1_PontosExterno As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE1_PontosExterno)
			If Not varNota_CE1_PontosExterno.HasValue Then Return 0
			Return varNota_CE1_PontosExterno.Value
		End Get
		Set
			' As with the other integer columns, this setter cannot write NULL. Only the matching
			' HasValue setter does.
			SetColumnValue(Columns.Nota_CE1_PontosExterno, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Nota_CE1_PontosExternoHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE1_PontosExterno).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Nota_CE1_PontosExterno, Nothing)			
			Else
				Dim varNota_CE1_PontosExterno As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE1_PontosExterno)
				If Not varNota_CE1_PontosExterno.HasValue Then SetColumnValue(Columns.Nota_CE1_PontosExterno, 0)
			End If
		End Set
	End Property
	  <XmlAttribute("Nota_CE2_PontosExterno")> _
	Public Property Nota_CE2_PontosExterno() As Integer
		Get
			Dim varNota_CE2_PontosExterno As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE2_PontosExterno)
			If Not varNota_CE2_PontosExterno.HasValue Then Return 0
			Return varNota_CE2_PontosExterno.Value
		End Get
		Set
			SetColumnValue(Columns.Nota_CE2_PontosExterno, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Nota_CE2_PontosExternoHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE2_PontosExterno).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Nota_CE2_PontosExterno, Nothing)			
			Else
				Dim varNota_CE2_PontosExterno As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE2_PontosExterno)
				If Not varNota_CE2_PontosExterno.HasValue Then SetColumnValue(Columns.Nota_CE2_PontosExterno, 0)
			End If
		End Set
	End Property
	  <XmlAttribute("Nota_CE1_Externo")> _
	Public Property Nota_CE1_Externo() As Integer
		Get
			Dim varNota_CE1_Externo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE1_Externo)
			If Not varNota_CE1_Externo.HasValue Then Return 0
			Return varNota_CE1_Externo.Value
		End Get
		Set
			' Stores whatever Integer is passed. A caller that read 0 from a NULL column and
			' passes it back turns the NULL into a stored 0.
			SetColumnValue(Columns.Nota_CE1_Externo, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Nota_CE1_ExternoHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE1_Externo).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Nota_CE1_Externo, Nothing)			
			Else
				Dim varNota_CE1_Externo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE1_Externo)
				If Not varNota_CE1_Externo.HasValue Then SetColumnValue(Columns.Nota_CE1_Externo, 0)
			End If
		End Set
	End Property
	  <XmlAttribute("Nota_CE2_Externo")> _
	Public Property Nota_CE2_Externo() As Integer
		Get
			Dim varNota_CE2_Externo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE2_Externo)
			If Not varNota_CE2_Externo.HasValue Then Return 0
			Return varNota_CE2_Externo.Value
		End Get
		Set
			SetColumnValue(Columns.Nota_CE2_Externo, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Nota_CE2_ExternoHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE2_Externo).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Nota_CE2_Externo, Nothing)			
			Else
				Dim varNota_CE2_Externo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota_CE2_Externo)
				If Not varNota_CE2_Externo.HasValue Then SetColumnValue(Columns.Nota_CE2_Externo, 0)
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
	
	  <XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As datetime
		Get
			Dim varCreatedOn As Nullable(Of datetime) = GetColumnValue(Of Nullable(Of datetime))(Columns.CreatedOn)
			' A NULL date reads as 1 January 1900. Assigning that value back through this
			' property, for example by passing it to Update, stores that date instead of NULL.
			If Not varCreatedOn.HasValue Then Return New DateTime(1900,1,1)
			Return varCreatedOn.Value
		End Get
		Set
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			' False only while the column is NULL. A CreatedOn of 1 January 1900 that is actually
			' stored reads True here.
			Return GetColumnValue(Of Nullable(Of datetime))(Columns.CreatedOn).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)			
			Else
				Dim varCreatedOn As Nullable(Of datetime) = GetColumnValue(Of Nullable(Of datetime))(Columns.CreatedOn)
				' Writes the same 1 January 1900 that the getter already reports for NULL.
				' CreatedOn therefore reads the same before and after, and only CreatedOnHasValue
				' changes to True.
				If Not varCreatedOn.HasValue Then SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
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
	
	  <XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As datetime
		Get
			Dim varModifiedOn As Nullable(Of datetime) = GetColumnValue(Of Nullable(Of datetime))(Columns.ModifiedOn)
			' Uses the same 1 January 1900 default as CreatedOn when the column is NULL.
			If Not varModifiedOn.HasValue Then Return New DateTime(1900,1,1)
			Return varModifiedOn.Value
		End Get
		Set
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of datetime))(Columns.ModifiedOn).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)			
			Else
				Dim varModifiedOn As Nullable(Of datetime) = GetColumnValue(Of Nullable(Of datetime))(Columns.ModifiedOn)
				' As with CreatedOn, setting True on a NULL column stores 1 January 1900, so
				' ModifiedOn's reported value does not change.
				If Not varModifiedOn.HasValue Then SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
			End If
		End Set
	End Property
	  <XmlAttribute("Faltou1Fase")> _
	Public Property Faltou1Fase() As Boolean
		Get
			Dim varFaltou1Fase As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Faltou1Fase)
			' A NULL here reads as False, the same as a stored False. Faltou1FaseHasValue is the
			' way to tell the two apart.
			If Not varFaltou1Fase.HasValue Then Return False
			Return varFaltou1Fase.Value
		End Get
		Set
			SetColumnValue(Columns.Faltou1Fase, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Faltou1FaseHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.Faltou1Fase).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Faltou1Fase, Nothing)			
			Else
				Dim varFaltou1Fase As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Faltou1Fase)
				' Setting True on a NULL column stores False, the value the getter was already
				' returning.
				If Not varFaltou1Fase.HasValue Then SetColumnValue(Columns.Faltou1Fase, False)
			End If
		End Set
	End Property
	  <XmlAttribute("Faltou2Fase")> _
	Public Property Faltou2Fase() As Boolean
		Get
			Dim varFaltou2Fase As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Faltou2Fase)
			If Not varFaltou2Fase.HasValue Then Return False
			Return varFaltou2Fase.Value
		End Get
		Set
			SetColumnValue(Columns.Faltou2Fase, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property Faltou2FaseHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.Faltou2Fase).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.Faltou2Fase, Nothing)			
			Else
				Dim varFaltou2Fase As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Faltou2Fase)
				' Same rule as Faltou1Fase: a NULL becomes a stored False, and the getter's answer
				' is unchanged.
				If Not varFaltou2Fase.HasValue Then SetColumnValue(Columns.Faltou2Fase, False)
			End If
		End Set
	End Property
	  <XmlAttribute("TemRegistoExame")> _
	Public Property TemRegistoExame() As Boolean
		Get
			' Follows the same NULL-to-False rule as the two Faltou columns.
			Dim varTemRegistoExame As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TemRegistoExame)
			If Not varTemRegistoExame.HasValue Then Return False
			Return varTemRegistoExame.Value
		End Get
		Set
			SetColumnValue(Columns.TemRegistoExame, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property TemRegistoExameHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.TemRegistoExame).HasValue
		End Get
		Set
			If Not value Then
				SetColumnValue(Columns.TemRegistoExame, Nothing)			
			Else
				Dim varTemRegistoExame As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TemRegistoExame)
				' After this, TemRegistoExameHasValue reads True, while TemRegistoExame still
				' reads False until a True is stored.
				If Not varTemRegistoExame.HasValue Then SetColumnValue(Columns.TemRegistoExame, False)
			End If
		End Set
	End Property
#End Region

	'no foreign key tables defined (0)
	
	'no ManyToMany tables defined (0)
	
#Region "ObjectDataSource support"

	''' <summary>
	''' Creates and saves a new row. The primary key is left unset because it is an auto-increment
	''' column filled by the database. The integer and Boolean parameters are not nullable, so this
	''' method cannot store NULL in those columns. A missing grade is written as 0 and afterwards
	''' reads back with its HasValue property True.
	''' </summary>
	Public Shared Sub Insert(varFk_LinhaMatriculaNotas As Integer,varNotaCF As String,varNota_Ce_1_1 As Integer,varNota_Ce_1_2 As Integer,varNota_Ce_2 As Integer,varNota_Cif As Integer,varNota_Cfd As String,varFk_Avaliacao As Integer,varNota_CE1_Pontos As Integer,varNota_CE2_Pontos As Integer,varNota_CE1_PontosExterno As Integer,varNota_CE2_PontosExterno As Integer,varNota_CE1_Externo As Integer,varNota_CE2_Externo As Integer,varCreatedBy As String,varCreatedOn As datetime,varModifiedBy As String,varModifiedOn As datetime,varFaltou1Fase As Boolean,varFaltou2Fase As Boolean,varTemRegistoExame As Boolean)
		' The parameterless constructor applies SetDefaults and marks the item new, so the Save
		' below adds a row. Every column except the primary key is then overwritten by the
		' arguments, so none of those defaults reaches the row.
		Dim item As New LinhaMatriculaNotasSecundario()
		
		item.Fk_LinhaMatriculaNotas = varFk_LinhaMatriculaNotas
		
		item.NotaCF = varNotaCF
		
		item.Nota_Ce_1_1 = varNota_Ce_1_1
		
		item.Nota_Ce_1_2 = varNota_Ce_1_2
		
		item.Nota_Ce_2 = varNota_Ce_2
		
		item.Nota_Cif = varNota_Cif
		
		' Text values pass straight to the column with nothing changed. NotaCF and Nota_Cfd are
		' the only grade arguments that are not integers.
		item.Nota_Cfd = varNota_Cfd
		
		item.Fk_Avaliacao = varFk_Avaliacao
		
		item.Nota_CE1_Pontos = varNota_CE1_Pontos
		
		item.Nota_CE2_Pontos = varNota_CE2_Pontos
		
		item.Nota_CE1_PontosExterno = varNota_CE1_PontosExterno
		
		item.Nota_CE2_PontosExterno = varNota_CE2_PontosExterno
		
		item.Nota_CE1_Externo = varNota_CE1_Externo
		
		item.Nota_CE2_Externo = varNota_CE2_Externo
		
		item.CreatedBy = varCreatedBy
		
		item.CreatedOn = varCreatedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.ModifiedOn = varModifiedOn
		
		' The Booleans are not nullable either. Passing False stores False rather than NULL, so
		' Faltou1FaseHasValue reads True after the insert.
		item.Faltou1Fase = varFaltou1Fase
		
		item.Faltou2Fase = varFaltou2Fase
		
		item.TemRegistoExame = varTemRegistoExame
		
		' The user name handed to Save comes from the web request's user when running inside a
		' request, and otherwise from the current thread's principal.
		If System.Web.HttpContext.Current IsNot Nothing Then
			' Both Save branches pass only a user name. Which row is written depends on the item
			' being marked new by its constructor.
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)          
		End If
	End Sub
	
	''' <summary>
	''' Builds a fresh object instead of loading the row, then marks it as existing so Save writes
	''' to the row keyed by varPk_LinhaMatriculaNotasSecundario. Every column is assigned from the
	''' arguments. The caller must therefore pass the current value of any field it does not mean to
	''' change, including CreatedBy and CreatedOn.
	''' </summary>
	Public Shared Sub Update(varPk_LinhaMatriculaNotasSecundario As Integer,varFk_LinhaMatriculaNotas As Integer,varNotaCF As String,varNota_Ce_1_1 As Integer,varNota_Ce_1_2 As Integer,varNota_Ce_2 As Integer,varNota_Cif As Integer,varNota_Cfd As String,varFk_Avaliacao As Integer,varNota_CE1_Pontos As Integer,varNota_CE2_Pontos As Integer,varNota_CE1_PontosExterno As Integer,varNota_CE2_PontosExterno As Integer,varNota_CE1_Externo As Integer,varNota_CE2_Externo As Integer,varCreatedBy As String,varCreatedOn As datetime,varModifiedBy As String,varModifiedOn As datetime,varFaltou1Fase As Boolean,varFaltou2Fase As Boolean,varTemRegistoExame As Boolean)
		Dim item As New LinhaMatriculaNotasSecundario()
		
			' The key is the value Save uses to find the row to change. Every other assignment
			' below only supplies the new column contents.
			item.Pk_LinhaMatriculaNotasSecundario = varPk_LinhaMatriculaNotasSecundario
		
			item.Fk_LinhaMatriculaNotas = varFk_LinhaMatriculaNotas
		
			item.NotaCF = varNotaCF
		
			item.Nota_Ce_1_1 = varNota_Ce_1_1
		
			item.Nota_Ce_1_2 = varNota_Ce_1_2
		
			item.Nota_Ce_2 = varNota_Ce_2
		
			item.Nota_Cif = varNota_Cif
		
			item.Nota_Cfd = varNota_Cfd
		
			item.Fk_Avaliacao = varFk_Avaliacao
		
			item.Nota_CE1_Pontos = varNota_CE1_Pontos
		
			item.Nota_CE2_Pontos = varNota_CE2_Pontos
		
			item.Nota_CE1_PontosExterno = varNota_CE1_PontosExterno
		
			item.Nota_CE2_PontosExterno = varNota_CE2_PontosExterno
		
			item.Nota_CE1_Externo = varNota_CE1_Externo
		
			item.Nota_CE2_Externo = varNota_CE2_Externo
		
			' CreatedBy and CreatedOn are written like any other column. Whatever the caller
			' passes replaces what the row held, including a Nothing or a 1 January 1900 read from
			' a NULL.
			item.CreatedBy = varCreatedBy
		
			item.CreatedOn = varCreatedOn
		
			item.ModifiedBy = varModifiedBy
		
			item.ModifiedOn = varModifiedOn
		
			item.Faltou1Fase = varFaltou1Fase
		
			item.Faltou2Fase = varFaltou2Fase
		
			item.TemRegistoExame = varTemRegistoExame
		
		' The parameterless constructor marked the object new. Without this line Save would add a
		' new row instead of changing the one with this key.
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
	''' Each typed column accessor reads by position, so these indexes must match the order in which
	''' GetTableSchema adds the columns: Pk_LinhaMatriculaNotasSecundario at 0 through
	''' TemRegistoExame at 21. Inserting or reordering a column there shifts every later index. The
	''' accessors would then return the wrong column without raising an error.
	''' </summary>
	Public Shared ReadOnly Property Pk_LinhaMatriculaNotasSecundarioColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_LinhaMatriculaNotasColumn() As TableSchema.TableColumn
		Get
			' Index 1, the second column added: Fk_LinhaMatriculaNotas.
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property NotaCFColumn() As TableSchema.TableColumn
		Get
			' Index 2 holds NotaCF, the first AnsiString column in the list.
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property Nota_Ce_1_1Column() As TableSchema.TableColumn
		Get
			' Index 3 is the column named Nota_CE_1_1, the first of the integer grade columns.
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property Nota_Ce_1_2Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property Nota_Ce_2Column() As TableSchema.TableColumn
		Get
			' Index 5 is Nota_CE_2, which comes after Nota_CE_1_1 and Nota_CE_1_2.
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property Nota_CifColumn() As TableSchema.TableColumn
		Get
			' Index 6 is the integer column Nota_CIF.
			Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property Nota_CfdColumn() As TableSchema.TableColumn
		Get
			' Index 7 is Nota_CFD, the second 50-character text column.
			Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_AvaliacaoColumn() As TableSchema.TableColumn
		Get
			' Index 8 is FK_Avaliacao, set between the text grade Nota_CFD and the six Pontos and
			' Externo columns.
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property Nota_CE1_PontosColumn() As TableSchema.TableColumn
		Get
			' Indexes 9 to 14 follow the Add order of the Pontos, PontosExterno and Externo
			' columns, with CE1 before CE2 in each pair.
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property Nota_CE2_PontosColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	
	Public Shared ReadOnly Property Nota_CE1_PontosExternoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	
	Public Shared ReadOnly Property Nota_CE2_PontosExternoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(12)
		End Get
	End Property
	
	Public Shared ReadOnly Property Nota_CE1_ExternoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(13)
		End Get
	End Property
	
	Public Shared ReadOnly Property Nota_CE2_ExternoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(14)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			' Index 15 starts the CreatedBy, CreatedOn, ModifiedBy, ModifiedOn group, which ends
			' at index 18.
			Return Schema.Columns(15)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(16)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(17)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(18)
		End Get
	End Property
	
	Public Shared ReadOnly Property Faltou1FaseColumn() As TableSchema.TableColumn
		Get
			' Indexes 19 to 21 are the three Boolean columns, in the order Faltou1Fase,
			' Faltou2Fase, TemRegistoExame.
			Return Schema.Columns(19)
		End Get
	End Property
	
	Public Shared ReadOnly Property Faltou2FaseColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(20)
		End Get
	End Property
	
	Public Shared ReadOnly Property TemRegistoExameColumn() As TableSchema.TableColumn
		Get
			' Index 21 is the last column added. An index of 22 or more has no column behind it in
			' this schema.
			Return Schema.Columns(21)
		End Get
	End Property
	
#End Region	
#Region "Columns Struct"
	''' <summary>
	''' These strings are the keys passed to GetColumnValue and SetColumnValue. They must equal the
	''' ColumnName values in GetTableSchema exactly. Several differ in case from the property names:
	''' Nota_Ce_1_1 maps to "Nota_CE_1_1", Nota_Cif to "Nota_CIF" and Fk_Avaliacao to
	''' "FK_Avaliacao".
	''' </summary>
	Public Structure Columns
		
		 ''' <summary>
		 ''' A Visual Basic structure must declare at least one instance member. This field exists
		 ''' only to meet that rule and holds no data.
		 ''' </summary>
		 Public x As Integer
		 ''' <summary>
		 ''' Shared fields read by the matching property on every get and set, so each property
		 ''' looks up its column by this exact string.
		 ''' </summary>
		 Public Shared Pk_LinhaMatriculaNotasSecundario As String = "Pk_LinhaMatriculaNotasSecundario"
		 Public Shared Fk_LinhaMatriculaNotas As String = "Fk_LinhaMatriculaNotas"
		 Public Shared NotaCF As String = "NotaCF"
		 Public Shared Nota_Ce_1_1 As String = "Nota_CE_1_1"
		 ''' <summary>
		 ''' Nota_Ce_1_2 and Nota_Ce_2 likewise map to column names with CE in capitals,
		 ''' "Nota_CE_1_2" and "Nota_CE_2".
		 ''' </summary>
		 Public Shared Nota_Ce_1_2 As String = "Nota_CE_1_2"
		 Public Shared Nota_Ce_2 As String = "Nota_CE_2"
		 Public Shared Nota_Cif As String = "Nota_CIF"
		 ''' <summary>
		 ''' Nota_Cfd maps to "Nota_CFD", another case difference between the property and its
		 ''' column.
		 ''' </summary>
		 Public Shared Nota_Cfd As String = "Nota_CFD"
		 Public Shared Fk_Avaliacao As String = "FK_Avaliacao"
		 ''' <summary>
		 ''' From here to the end, each key's string is the same as its field name.
		 ''' </summary>
		 Public Shared Nota_CE1_Pontos As String = "Nota_CE1_Pontos"
		 Public Shared Nota_CE2_Pontos As String = "Nota_CE2_Pontos"
		 Public Shared Nota_CE1_PontosExterno As String = "Nota_CE1_PontosExterno"
		 Public Shared Nota_CE2_PontosExterno As String = "Nota_CE2_PontosExterno"
		 Public Shared Nota_CE1_Externo As String = "Nota_CE1_Externo"
		 Public Shared Nota_CE2_Externo As String = "Nota_CE2_Externo"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared Faltou1Fase As String = "Faltou1Fase"
		 Public Shared Faltou2Fase As String = "Faltou2Fase"
		 ''' <summary>
		 ''' The last key. Its column is the one at index 21, returned by TemRegistoExameColumn.
		 ''' </summary>
		 Public Shared TemRegistoExame As String = "TemRegistoExame"
		
	End Structure
#End Region	
		
End Class
End Namespace
