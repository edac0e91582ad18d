' Maps a row of the E_AnaliseFinanceiraRefeitorio table in the dbo schema to a SubSonic
' ActiveRecord object whose typed properties read and write column values by name. A shared table
' schema is built once, on first construction or first use of Schema, and registered with the
' provider so queries and the typed column accessors can resolve it. Nullable numeric and date
' columns appear as plain values, with 0 or 1 January 1900 returned for null, and companion
' HasValue properties read and control the null state. Shared Insert and Update helpers take every
' column as an argument, fill a fresh instance and save it under the current web or thread
' identity name.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports System.Data
Imports SubSonic.DataService
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
	#Region "AnaliseFinanceiraRefeitorio"
	''' <summary>
	''' This is an ActiveRecord class which wraps the E_AnaliseFinanceiraRefeitorio table.
	''' </summary>
	<Serializable()> _
	Public Class AnaliseFinanceiraRefeitorio
		Inherits ActiveRecord(Of AnaliseFinanceiraRefeitorio)
		#Region ".ctors and Default Settings"

		''' <summary>
		''' Parameterless constructor for a record that does not exist yet. The schema must be in
		''' place before SetDefaults runs, because defaults are applied per column of that schema.
		''' MarkNew then flags the object so that a later Save inserts a row instead of updating
		''' one.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Lets the caller choose how defaults are filled. With True, ForceDefaults is used in
		''' place of SetDefaults; with False, no default step runs at all and every column stays
		''' unset until assigned. Either way the object is marked new, so Save inserts.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

        ''' <summary>
        ''' Single place through which the other constructors apply column defaults.
        ''' New(useDatabaseDefaults) does not go through here, so changes made here do not reach
        ''' that constructor.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
		''' <summary>
		''' Loads an existing row by primary key. Defaults are applied first and then overwritten by
		''' whatever LoadByKey reads, so a key with no matching row leaves the object holding
		''' defaults. The object is not passed to MarkNew here, unlike the two constructors above.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads the row whose column matches the given value. Pass a name from the Columns
		''' structure, such as Columns.Fk_AnaliseFinanceira, so the spelling matches the schema.
		''' Defaults are set first, as in the key constructor.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		''' <summary>
		''' Every constructor and the Schema property call this. Only the first call does real work,
		''' because GetTableSchema returns at once when IsSchemaInitialized is already true.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		#End Region

		#Region "Schema and Query Accessor"
		''' <summary>
		''' Shared entry point to the table definition used by CreateQuery and the typed column
		''' accessors. It builds the schema on demand, so these can be used before any instance has
		''' been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' BaseSchema stays Nothing until GetTableSchema has assigned it at least once;
				' after that the getter skips the build step.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

		''' <summary>
		''' Builds the in-memory description of the table: its name, owner schema, provider and 24
		''' columns with type, length, nullability and key flags. The order of the Columns.Add calls
		''' fixes each column's index, and the Typed Columns accessors below read these by position,
		''' so reordering or inserting columns here shifts every index after the change.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' Keeps the definition from being rebuilt and registered again on later constructions.
			If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schemaTable As TableSchema.Table = New TableSchema.Table("E_AnaliseFinanceiraRefeitorio", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
			' A new, empty collection is attached before any column is added, so Columns.Add
			' starts from index 0.
			schemaTable.Columns = New TableSchema.TableColumnCollection()
			' The owner schema name is kept apart from the table name.
			schemaTable.SchemaName = "dbo"
			'columns
			Dim colvarPkAnaliseFinanceiraRefeitorio As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' Database spelling of the key; the Pk_AnaliseFinanceiraRefeitorio constant in the
			' Columns structure must hold the same text for property access to find this column.
			colvarPkAnaliseFinanceiraRefeitorio.ColumnName = "PK_AnaliseFinanceiraRefeitorio"
			colvarPkAnaliseFinanceiraRefeitorio.DataType = DbType.Int32
			colvarPkAnaliseFinanceiraRefeitorio.MaxLength = 0
			' AutoIncrement marks the key as filled by the database; Insert below therefore never
			' assigns it.
			colvarPkAnaliseFinanceiraRefeitorio.AutoIncrement = True
			' The only column declared non-nullable, which is why its property reads a plain
			' Integer with no HasValue companion.
			colvarPkAnaliseFinanceiraRefeitorio.IsNullable = False
			colvarPkAnaliseFinanceiraRefeitorio.IsPrimaryKey = True
			colvarPkAnaliseFinanceiraRefeitorio.IsForeignKey = False
			colvarPkAnaliseFinanceiraRefeitorio.IsReadOnly = False
			schemaTable.Columns.Add(colvarPkAnaliseFinanceiraRefeitorio)
			
			Dim colvarFkAnaliseFinanceira As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarFkAnaliseFinanceira.ColumnName = "FK_AnaliseFinanceira"
			colvarFkAnaliseFinanceira.DataType = DbType.Int32
			colvarFkAnaliseFinanceira.MaxLength = 0
			colvarFkAnaliseFinanceira.AutoIncrement = False
			' Nullable, so a row may have no value here; the matching property returns 0 in that
			' case and Fk_AnaliseFinanceiraHasValue tells the two apart.
			colvarFkAnaliseFinanceira.IsNullable = True
			colvarFkAnaliseFinanceira.IsPrimaryKey = False
			colvarFkAnaliseFinanceira.IsForeignKey = False
			colvarFkAnaliseFinanceira.IsReadOnly = False
			schemaTable.Columns.Add(colvarFkAnaliseFinanceira)
			
			Dim colvarDescricaoOutras As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarDescricaoOutras.ColumnName = "DescricaoOutras"
			' AnsiString, meaning non-Unicode text, and MaxLength 50: the same pair is used for
			' every text column in this table, including CreatedBy and ModifiedBy.
			colvarDescricaoOutras.DataType = DbType.AnsiString
			' The declared limit for this text column; the property setter below does not shorten
			' or check values against it.
			colvarDescricaoOutras.MaxLength = 50
			colvarDescricaoOutras.AutoIncrement = False
			colvarDescricaoOutras.IsNullable = True
			colvarDescricaoOutras.IsPrimaryKey = False
			colvarDescricaoOutras.IsForeignKey = False
			colvarDescricaoOutras.IsReadOnly = False
			schemaTable.Columns.Add(colvarDescricaoOutras)
			
			Dim colvarDescricaoOutrasGeneros As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarDescricaoOutrasGeneros.ColumnName = "DescricaoOutrasGeneros"
			colvarDescricaoOutrasGeneros.DataType = DbType.AnsiString
			colvarDescricaoOutrasGeneros.MaxLength = 50
			colvarDescricaoOutrasGeneros.AutoIncrement = False
			colvarDescricaoOutrasGeneros.IsNullable = True
			colvarDescricaoOutrasGeneros.IsPrimaryKey = False
			colvarDescricaoOutrasGeneros.IsForeignKey = False
			colvarDescricaoOutrasGeneros.IsReadOnly = False
			schemaTable.Columns.Add(colvarDescricaoOutrasGeneros)
			
			Dim colvarDescricaoOutrasRCN As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarDescricaoOutrasRCN.ColumnName = "DescricaoOutrasRCN"
			colvarDescricaoOutrasRCN.DataType = DbType.AnsiString
			colvarDescricaoOutrasRCN.MaxLength = 50
			colvarDescricaoOutrasRCN.AutoIncrement = False
			colvarDescricaoOutrasRCN.IsNullable = True
			colvarDescricaoOutrasRCN.IsPrimaryKey = False
			colvarDescricaoOutrasRCN.IsForeignKey = False
			colvarDescricaoOutrasRCN.IsReadOnly = False
			schemaTable.Columns.Add(colvarDescricaoOutrasRCN)
			
			Dim colvarVendaSenhas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarVendaSenhas.ColumnName = "VendaSenhas"
			' Amount columns from here on are DbType.Double and nullable, so each surfaces as a
			' Double property with 0 for null plus a HasValue flag.
			colvarVendaSenhas.DataType = DbType.Double
			colvarVendaSenhas.MaxLength = 0
			colvarVendaSenhas.AutoIncrement = False
			colvarVendaSenhas.IsNullable = True
			colvarVendaSenhas.IsPrimaryKey = False
			colvarVendaSenhas.IsForeignKey = False
			colvarVendaSenhas.IsReadOnly = False
			schemaTable.Columns.Add(colvarVendaSenhas)
			
			Dim colvarVendaDiversos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarVendaDiversos.ColumnName = "VendaDiversos"
			colvarVendaDiversos.DataType = DbType.Double
			colvarVendaDiversos.MaxLength = 0
			colvarVendaDiversos.AutoIncrement = False
			colvarVendaDiversos.IsNullable = True
			colvarVendaDiversos.IsPrimaryKey = False
			colvarVendaDiversos.IsForeignKey = False
			colvarVendaDiversos.IsReadOnly = False
			schemaTable.Columns.Add(colvarVendaDiversos)
			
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
			
			Dim colvarVerbasAutarquias As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarVerbasAutarquias.ColumnName = "VerbasAutarquias"
			colvarVerbasAutarquias.DataType = DbType.Double
			colvarVerbasAutarquias.MaxLength = 0
			colvarVerbasAutarquias.AutoIncrement = False
			colvarVerbasAutarquias.IsNullable = True
			colvarVerbasAutarquias.IsPrimaryKey = False
			colvarVerbasAutarquias.IsForeignKey = False
			colvarVerbasAutarquias.IsReadOnly = False
			schemaTable.Columns.Add(colvarVerbasAutarquias)
			
			Dim colvarReceitasPOPH As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarReceitasPOPH.ColumnName = "ReceitasPOPH"
			colvarReceitasPOPH.DataType = DbType.Double
			colvarReceitasPOPH.MaxLength = 0
			colvarReceitasPOPH.AutoIncrement = False
			colvarReceitasPOPH.IsNullable = True
			colvarReceitasPOPH.IsPrimaryKey = False
			colvarReceitasPOPH.IsForeignKey = False
			colvarReceitasPOPH.IsReadOnly = False
			schemaTable.Columns.Add(colvarReceitasPOPH)
			
			Dim colvarOutras As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarOutras.ColumnName = "Outras"
			colvarOutras.DataType = DbType.Double
			colvarOutras.MaxLength = 0
			colvarOutras.AutoIncrement = False
			colvarOutras.IsNullable = True
			colvarOutras.IsPrimaryKey = False
			colvarOutras.IsForeignKey = False
			colvarOutras.IsReadOnly = False
			schemaTable.Columns.Add(colvarOutras)
			
			Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' Total is an ordinary stored column, not computed from the other amounts; whatever
			' the caller assigns is what gets saved. The same applies to TotalGeneros.
			colvarTotal.ColumnName = "Total"
			colvarTotal.DataType = DbType.Double
			colvarTotal.MaxLength = 0
			colvarTotal.AutoIncrement = False
			colvarTotal.IsNullable = True
			colvarTotal.IsPrimaryKey = False
			colvarTotal.IsForeignKey = False
			colvarTotal.IsReadOnly = False
			schemaTable.Columns.Add(colvarTotal)
			
			Dim colvarGeneros As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarGeneros.ColumnName = "Generos"
			colvarGeneros.DataType = DbType.Double
			colvarGeneros.MaxLength = 0
			colvarGeneros.AutoIncrement = False
			colvarGeneros.IsNullable = True
			colvarGeneros.IsPrimaryKey = False
			colvarGeneros.IsForeignKey = False
			colvarGeneros.IsReadOnly = False
			schemaTable.Columns.Add(colvarGeneros)
			
			Dim colvarOutrasGeneros As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarOutrasGeneros.ColumnName = "OutrasGeneros"
			colvarOutrasGeneros.DataType = DbType.Double
			colvarOutrasGeneros.MaxLength = 0
			colvarOutrasGeneros.AutoIncrement = False
			colvarOutrasGeneros.IsNullable = True
			colvarOutrasGeneros.IsPrimaryKey = False
			colvarOutrasGeneros.IsForeignKey = False
			colvarOutrasGeneros.IsReadOnly = False
			schemaTable.Columns.Add(colvarOutrasGeneros)
			
			Dim colvarTotalGeneros As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarTotalGeneros.ColumnName = "TotalGeneros"
			colvarTotalGeneros.DataType = DbType.Double
			colvarTotalGeneros.MaxLength = 0
			colvarTotalGeneros.AutoIncrement = False
			colvarTotalGeneros.IsNullable = True
			colvarTotalGeneros.IsPrimaryKey = False
			colvarTotalGeneros.IsForeignKey = False
			colvarTotalGeneros.IsReadOnly = False
			schemaTable.Columns.Add(colvarTotalGeneros)
			
			Dim colvarRCNAutarquias As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarRCNAutarquias.ColumnName = "RCNAutarquias"
			colvarRCNAutarquias.DataType = DbType.Double
			colvarRCNAutarquias.MaxLength = 0
			colvarRCNAutarquias.AutoIncrement = False
			colvarRCNAutarquias.IsNullable = True
			colvarRCNAutarquias.IsPrimaryKey = False
			colvarRCNAutarquias.IsForeignKey = False
			colvarRCNAutarquias.IsReadOnly = False
			schemaTable.Columns.Add(colvarRCNAutarquias)
			
			Dim colvarRcnpoph As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' The database name is all upper case while the property and constant are Rcnpoph;
			' lookups go through the string in the Columns structure, which holds this upper-case
			' form.
			colvarRcnpoph.ColumnName = "RCNPOPH"
			colvarRcnpoph.DataType = DbType.Double
			colvarRcnpoph.MaxLength = 0
			colvarRcnpoph.AutoIncrement = False
			colvarRcnpoph.IsNullable = True
			colvarRcnpoph.IsPrimaryKey = False
			colvarRcnpoph.IsForeignKey = False
			colvarRcnpoph.IsReadOnly = False
			schemaTable.Columns.Add(colvarRcnpoph)
			
			Dim colvarOutrasRCN As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarOutrasRCN.ColumnName = "OutrasRCN"
			colvarOutrasRCN.DataType = DbType.Double
			colvarOutrasRCN.MaxLength = 0
			colvarOutrasRCN.AutoIncrement = False
			colvarOutrasRCN.IsNullable = True
			colvarOutrasRCN.IsPrimaryKey = False
			colvarOutrasRCN.IsForeignKey = False
			colvarOutrasRCN.IsReadOnly = False
			schemaTable.Columns.Add(colvarOutrasRCN)
			
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarCreatedOn.ColumnName = "CreatedOn"
			' DateTime audit column; its property returns 1 January 1900 when the stored value is
			' null.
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
			' Audit text stored like the other descriptions, AnsiString of up to 50 characters.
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
			
			Dim colvarVendaSenhasGestaoConc As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' Added after the four audit columns, so it sits at index 22 and
			' TaxasAdicionaisGestaoConc at 23, not beside the other sales and fee columns.
			colvarVendaSenhasGestaoConc.ColumnName = "VendaSenhasGestaoConc"
			colvarVendaSenhasGestaoConc.DataType = DbType.Double
			colvarVendaSenhasGestaoConc.MaxLength = 0
			colvarVendaSenhasGestaoConc.AutoIncrement = False
			colvarVendaSenhasGestaoConc.IsNullable = True
			colvarVendaSenhasGestaoConc.IsPrimaryKey = False
			colvarVendaSenhasGestaoConc.IsForeignKey = False
			colvarVendaSenhasGestaoConc.IsReadOnly = False
			schemaTable.Columns.Add(colvarVendaSenhasGestaoConc)
			
			Dim colvarTaxasAdicionaisGestaoConc As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarTaxasAdicionaisGestaoConc.ColumnName = "TaxasAdicionaisGestaoConc"
			colvarTaxasAdicionaisGestaoConc.DataType = DbType.Double
			colvarTaxasAdicionaisGestaoConc.MaxLength = 0
			colvarTaxasAdicionaisGestaoConc.AutoIncrement = False
			colvarTaxasAdicionaisGestaoConc.IsNullable = True
			colvarTaxasAdicionaisGestaoConc.IsPrimaryKey = False
			colvarTaxasAdicionaisGestaoConc.IsForeignKey = False
			colvarTaxasAdicionaisGestaoConc.IsReadOnly = False
			schemaTable.Columns.Add(colvarTaxasAdicionaisGestaoConc)
			
			' Assigning BaseSchema here is what lets the Schema property return without rebuilding
			' on later calls.
			BaseSchema = schemaTable
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderGallerex").AddSchema("E_AnaliseFinanceiraRefeitorio",schemaTable)
			End If
		End Sub
		''' <summary>
		''' Starts a Query over this table's schema; going through Schema ensures the definition
		''' exists even if no record has been created yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region

		#Region "Props"
	  
		''' <summary>
		''' Serialized as an XML attribute. Since the column is not nullable, the getter reads a
		''' plain Integer without a null check.
		''' </summary>
		<XmlAttribute("Pk_AnaliseFinanceiraRefeitorio")> _
		Public Property Pk_AnaliseFinanceiraRefeitorio() As Integer
			Get
				' Every property reads through GetColumnValue with a name from the Columns
				' structure, so property names and database names are linked only by those
				' constants.
				Return GetColumnValue(Of Integer)(Columns.Pk_AnaliseFinanceiraRefeitorio)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_AnaliseFinanceiraRefeitorio, Value)
			End Set
		End Property
		  
		''' <summary>
		''' Reads the nullable Integer column but exposes a plain Integer, so null and a stored 0
		''' look the same through this property.
		''' </summary>
		<XmlAttribute("Fk_AnaliseFinanceira")> _
		Public Property Fk_AnaliseFinanceira() As Integer
			Get
				' Example: a row with NULL here yields varValue Nothing and a return of 0; a
				' stored 12 returns 12.
				Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnaliseFinanceira)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Integer)
				' Always writes a real value; there is no way to store null through this setter.
				' Use Fk_AnaliseFinanceiraHasValue = False for that.
				SetColumnValue(Columns.Fk_AnaliseFinanceira, Value)
			End Set
		End Property
		
		''' <summary>
		''' Kept out of XML because it only describes the null state of the column above; the
		''' serializer writes the 0 placeholder for a null value instead.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_AnaliseFinanceiraHasValue() As Boolean
			Get
				' True exactly when the stored value is not null, whatever the value is; a stored
				' 0 gives True.
				If GetColumnValue(Of Integer?)(Columns.Fk_AnaliseFinanceira) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				' Read before the branch so that setting True can tell whether a value is already
				' present.
				Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnaliseFinanceira)
				' Setting False clears the column to null, even when it holds a real number.
				If value = False Then
					SetColumnValue(Columns.Fk_AnaliseFinanceira, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.Fk_AnaliseFinanceira, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Text columns have no HasValue companion; a null column reads as Nothing directly.
		''' </summary>
		<XmlAttribute("DescricaoOutras")> _
		Public Property DescricaoOutras() As String
			Get
				Return GetColumnValue(Of String)(Columns.DescricaoOutras)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DescricaoOutras, Value)
			End Set
		End Property
		  
		<XmlAttribute("DescricaoOutrasGeneros")> _
		Public Property DescricaoOutrasGeneros() As String
			Get
				Return GetColumnValue(Of String)(Columns.DescricaoOutrasGeneros)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DescricaoOutrasGeneros, Value)
			End Set
		End Property
		  
		<XmlAttribute("DescricaoOutrasRCN")> _
		Public Property DescricaoOutrasRCN() As String
			Get
				Return GetColumnValue(Of String)(Columns.DescricaoOutrasRCN)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DescricaoOutrasRCN, Value)
			End Set
		End Property
		  
		''' <summary>
		''' Same null handling as Fk_AnaliseFinanceira: null reads as 0, so callers that must
		''' distinguish a missing amount from a zero amount check VendaSenhasHasValue.
		''' </summary>
		<XmlAttribute("VendaSenhas")> _
		Public Property VendaSenhas() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.VendaSenhas)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.VendaSenhas, Value)
			End Set
		End Property
		
		''' <summary>
		''' Example: on a new record VendaSenhasHasValue is False; assigning VendaSenhas = 0 makes
		''' it True even though the getter still returns 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property VendaSenhasHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.VendaSenhas) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.VendaSenhas)
				If value = False Then
					SetColumnValue(Columns.VendaSenhas, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.VendaSenhas, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Nullable Double exposed as Double, 0 standing in for null.
		''' </summary>
		<XmlAttribute("VendaDiversos")> _
		Public Property VendaDiversos() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.VendaDiversos)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.VendaDiversos, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property VendaDiversosHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.VendaDiversos) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.VendaDiversos)
				If value = False Then
					SetColumnValue(Columns.VendaDiversos, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.VendaDiversos, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Nullable Double exposed as Double, 0 standing in for null; TaxasAdicionaisGestaoConc at
		''' the end of the class is a separate column.
		''' </summary>
		<XmlAttribute("TaxasAdicionais")> _
		Public Property TaxasAdicionais() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.TaxasAdicionais)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.TaxasAdicionais, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TaxasAdicionaisHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.TaxasAdicionais) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.TaxasAdicionais)
				If value = False Then
					SetColumnValue(Columns.TaxasAdicionais, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.TaxasAdicionais, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Nullable Double exposed as Double; pair with VerbasAutarquiasHasValue to tell null from
		''' 0.
		''' </summary>
		<XmlAttribute("VerbasAutarquias")> _
		Public Property VerbasAutarquias() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.VerbasAutarquias)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.VerbasAutarquias, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property VerbasAutarquiasHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.VerbasAutarquias) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.VerbasAutarquias)
				If value = False Then
					SetColumnValue(Columns.VerbasAutarquias, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.VerbasAutarquias, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Nullable Double exposed as Double; the column name keeps the upper-case POPH suffix as
		''' written here.
		''' </summary>
		<XmlAttribute("ReceitasPOPH")> _
		Public Property ReceitasPOPH() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.ReceitasPOPH)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.ReceitasPOPH, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ReceitasPOPHHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.ReceitasPOPH) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.ReceitasPOPH)
				If value = False Then
					SetColumnValue(Columns.ReceitasPOPH, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.ReceitasPOPH, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Numeric amount for other income; its free-text label is the separate DescricaoOutras
		''' column.
		''' </summary>
		<XmlAttribute("Outras")> _
		Public Property Outras() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Outras)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Outras, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property OutrasHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.Outras) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Outras)
				If value = False Then
					SetColumnValue(Columns.Outras, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.Outras, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Stored value only; nothing in this class adds up the other amounts into Total.
		''' </summary>
		<XmlAttribute("Total")> _
		Public Property Total() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Total)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Total, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TotalHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.Total) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Total)
				If value = False Then
					SetColumnValue(Columns.Total, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.Total, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Nullable Double exposed as Double, with 0 for null.
		''' </summary>
		<XmlAttribute("Generos")> _
		Public Property Generos() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Generos)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Generos, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property GenerosHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.Generos) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Generos)
				If value = False Then
					SetColumnValue(Columns.Generos, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.Generos, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Amount whose text label is DescricaoOutrasGeneros.
		''' </summary>
		<XmlAttribute("OutrasGeneros")> _
		Public Property OutrasGeneros() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.OutrasGeneros)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.OutrasGeneros, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property OutrasGenerosHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.OutrasGeneros) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.OutrasGeneros)
				If value = False Then
					SetColumnValue(Columns.OutrasGeneros, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.OutrasGeneros, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Stored value only, not computed from Generos and OutrasGeneros by this class.
		''' </summary>
		<XmlAttribute("TotalGeneros")> _
		Public Property TotalGeneros() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.TotalGeneros)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.TotalGeneros, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TotalGenerosHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.TotalGeneros) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.TotalGeneros)
				If value = False Then
					SetColumnValue(Columns.TotalGeneros, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.TotalGeneros, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Nullable Double exposed as Double, with 0 for null.
		''' </summary>
		<XmlAttribute("RCNAutarquias")> _
		Public Property RCNAutarquias() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.RCNAutarquias)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.RCNAutarquias, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property RCNAutarquiasHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.RCNAutarquias) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.RCNAutarquias)
				If value = False Then
					SetColumnValue(Columns.RCNAutarquias, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.RCNAutarquias, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Reads the column stored as RCNPOPH through the Rcnpoph constant.
		''' </summary>
		<XmlAttribute("Rcnpoph")> _
		Public Property Rcnpoph() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Rcnpoph)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Rcnpoph, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property RcnpophHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.Rcnpoph) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Rcnpoph)
				If value = False Then
					SetColumnValue(Columns.Rcnpoph, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.Rcnpoph, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Amount whose text label is DescricaoOutrasRCN.
		''' </summary>
		<XmlAttribute("OutrasRCN")> _
		Public Property OutrasRCN() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.OutrasRCN)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.OutrasRCN, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property OutrasRCNHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.OutrasRCN) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.OutrasRCN)
				If value = False Then
					SetColumnValue(Columns.OutrasRCN, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.OutrasRCN, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Null dates read as 1 January 1900 rather than DateTime.MinValue, so code that checks for
		''' a missing date must compare against that value or use CreatedOnHasValue.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If varValue Is Nothing Then
					' Example: a row with NULL in CreatedOn returns 1900-01-01 00:00:00 here,
					' while CreatedOnHasValue reports False.
					Return New DateTime(1900,1,1)
				Else
					Return varValue
				End If
			End Get
			Set(value As DateTime)
				' Whatever date is assigned is stored as given; this class does not stamp the
				' current time.
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					' Setting CreatedOnHasValue to True on a null column stores the 1900-01-01
					' placeholder as a real value, after which HasValue reports True and the
					' placeholder is saved to the database.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Plain text property; a null column reads as Nothing.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		  
		''' <summary>
		''' Same placeholder rule as CreatedOn: null reads as 1 January 1900.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If varValue Is Nothing Then
					Return New DateTime(1900,1,1)
				Else
					Return varValue
				End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					' Fills a null ModifiedOn with the 1900-01-01 placeholder as a stored value;
					' an existing date is kept.
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Plain text property; Update overwrites it with whatever argument is passed.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property
		  
		''' <summary>
		''' Nullable Double exposed as Double; the column sits at index 22 of the schema.
		''' </summary>
		<XmlAttribute("VendaSenhasGestaoConc")> _
		Public Property VendaSenhasGestaoConc() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.VendaSenhasGestaoConc)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.VendaSenhasGestaoConc, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property VendaSenhasGestaoConcHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.VendaSenhasGestaoConc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.VendaSenhasGestaoConc)
				If value = False Then
					SetColumnValue(Columns.VendaSenhasGestaoConc, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.VendaSenhasGestaoConc, 0)
				End If
			End Set
		End Property
	  
		''' <summary>
		''' Last column of the schema, index 23, with 0 returned for null.
		''' </summary>
		<XmlAttribute("TaxasAdicionaisGestaoConc")> _
		Public Property TaxasAdicionaisGestaoConc() As Double
			Get
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.TaxasAdicionaisGestaoConc)
				If varValue Is Nothing Then
					Return 0
				Else
					Return varValue
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.TaxasAdicionaisGestaoConc, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TaxasAdicionaisGestaoConcHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.TaxasAdicionaisGestaoConc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.TaxasAdicionaisGestaoConc)
				If value = False Then
					SetColumnValue(Columns.TaxasAdicionaisGestaoConc, Nothing)
				ElseIf value = True And varValue Is Nothing Then
					SetColumnValue(Columns.TaxasAdicionaisGestaoConc, 0)
				End If
			End Set
		End Property
	  
		 
		#End Region

		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings, used by every property and by
		''' LoadByParam callers. The strings are shared fields, not constants, so assigning to one
		''' at run time would redirect every property that reads through it.
		''' </summary>
		Public Structure Columns 
			 ''' <summary>
			 ''' A Visual Basic structure must declare at least one instance field, so this field
			 ''' lets the structure compile even though only the shared names are used.
			 ''' </summary>
			 Dim x As Integer
			 ''' <summary>
			 ''' The text must match the ColumnName given in GetTableSchema; the member name may
			 ''' differ in case, as with Rcnpoph below.
			 ''' </summary>
			 Public Shared Pk_AnaliseFinanceiraRefeitorio As String = "PK_AnaliseFinanceiraRefeitorio"
			 Public Shared Fk_AnaliseFinanceira As String = "FK_AnaliseFinanceira"
			 Public Shared DescricaoOutras As String = "DescricaoOutras"
			 Public Shared DescricaoOutrasGeneros As String = "DescricaoOutrasGeneros"
			 Public Shared DescricaoOutrasRCN As String = "DescricaoOutrasRCN"
			 Public Shared VendaSenhas As String = "VendaSenhas"
			 Public Shared VendaDiversos As String = "VendaDiversos"
			 Public Shared TaxasAdicionais As String = "TaxasAdicionais"
			 Public Shared VerbasAutarquias As String = "VerbasAutarquias"
			 Public Shared ReceitasPOPH As String = "ReceitasPOPH"
			 Public Shared Outras As String = "Outras"
			 Public Shared Total As String = "Total"
			 Public Shared Generos As String = "Generos"
			 Public Shared OutrasGeneros As String = "OutrasGeneros"
			 Public Shared TotalGeneros As String = "TotalGeneros"
			 Public Shared RCNAutarquias As String = "RCNAutarquias"
			 ''' <summary>
			 ''' Member name Rcnpoph, value "RCNPOPH": the value is the database spelling.
			 ''' </summary>
			 Public Shared Rcnpoph As String = "RCNPOPH"
			 Public Shared OutrasRCN As String = "OutrasRCN"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared VendaSenhasGestaoConc As String = "VendaSenhasGestaoConc"
			 Public Shared TaxasAdicionaisGestaoConc As String = "TaxasAdicionaisGestaoConc"

		End Structure
		#End Region

		#Region "Shared Query Methods"
		''' <summary>
		''' Creates and saves a new row in one call. Every column except the key must be supplied,
		''' and numeric and date arguments are plain values, so this method cannot store null in
		''' them: passing 0 stores 0. The key is left to the database because the column is
		''' auto-increment.
		''' </summary>
		Public Shared Sub Insert(varFk_AnaliseFinanceira As Integer,varDescricaoOutras As String,varDescricaoOutrasGeneros As String,varDescricaoOutrasRCN As String,varVendaSenhas As Double,varVendaDiversos As Double,varTaxasAdicionais As Double,varVerbasAutarquias As Double,varReceitasPOPH As Double,varOutras As Double,varTotal As Double,varGeneros As Double,varOutrasGeneros As Double,varTotalGeneros As Double,varRCNAutarquias As Double,varRcnpoph As Double,varOutrasRCN As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varVendaSenhasGestaoConc As Double,varTaxasAdicionaisGestaoConc As Double)
			' The parameterless constructor applies defaults and marks the object new, which makes
			' the Save below an insert.
			Dim item As New AnaliseFinanceiraRefeitorio()
			
			' Each assignment goes through the typed setter, so the nullable columns end up
			' holding the given value, never null.
			item.Fk_AnaliseFinanceira = varFk_AnaliseFinanceira
			
			item.DescricaoOutras = varDescricaoOutras
			
			item.DescricaoOutrasGeneros = varDescricaoOutrasGeneros
			
			item.DescricaoOutrasRCN = varDescricaoOutrasRCN
			
			item.VendaSenhas = varVendaSenhas
			
			item.VendaDiversos = varVendaDiversos
			
			item.TaxasAdicionais = varTaxasAdicionais
			
			item.VerbasAutarquias = varVerbasAutarquias
			
			item.ReceitasPOPH = varReceitasPOPH
			
			item.Outras = varOutras
			
			item.Total = varTotal
			
			item.Generos = varGeneros
			
			item.OutrasGeneros = varOutrasGeneros
			
			item.TotalGeneros = varTotalGeneros
			
			item.RCNAutarquias = varRCNAutarquias
			
			item.Rcnpoph = varRcnpoph
			
			item.OutrasRCN = varOutrasRCN
			
			' CreatedOn and ModifiedOn come from the caller; nothing here fills them with the
			' current time.
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.VendaSenhasGestaoConc = varVendaSenhasGestaoConc
			
			item.TaxasAdicionaisGestaoConc = varTaxasAdicionaisGestaoConc
			
			' Picks the identity name passed to Save: the web request's user when running inside
			' an HTTP request, else the thread's current principal, as in desktop or service code.
			If Not HttpContext.Current Is Nothing
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Overwrites an existing row identified by the key in one call. The row is not read first,
		''' so every column is replaced by the arguments; any column the caller does not mean to
		''' change must be passed its current value, and nullable columns cannot be set back to null
		''' this way.
		''' </summary>
		Public Shared Sub Update(varPk_AnaliseFinanceiraRefeitorio As Integer,varFk_AnaliseFinanceira As Integer,varDescricaoOutras As String,varDescricaoOutrasGeneros As String,varDescricaoOutrasRCN As String,varVendaSenhas As Double,varVendaDiversos As Double,varTaxasAdicionais As Double,varVerbasAutarquias As Double,varReceitasPOPH As Double,varOutras As Double,varTotal As Double,varGeneros As Double,varOutrasGeneros As Double,varTotalGeneros As Double,varRCNAutarquias As Double,varRcnpoph As Double,varOutrasRCN As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varVendaSenhasGestaoConc As Double,varTaxasAdicionaisGestaoConc As Double)
			' Starts from a fresh instance rather than loading the row; the key and IsNew below
			' are what turn the Save into an update.
			Dim item As New AnaliseFinanceiraRefeitorio()
			
				' The key chooses which row the update targets; an unmatched key means no existing
				' row is changed by this save.
				item.Pk_AnaliseFinanceiraRefeitorio = varPk_AnaliseFinanceiraRefeitorio
			
				item.Fk_AnaliseFinanceira = varFk_AnaliseFinanceira
			
				item.DescricaoOutras = varDescricaoOutras
			
				item.DescricaoOutrasGeneros = varDescricaoOutrasGeneros
			
				item.DescricaoOutrasRCN = varDescricaoOutrasRCN
			
				item.VendaSenhas = varVendaSenhas
			
				item.VendaDiversos = varVendaDiversos
			
				item.TaxasAdicionais = varTaxasAdicionais
			
				item.VerbasAutarquias = varVerbasAutarquias
			
				item.ReceitasPOPH = varReceitasPOPH
			
				item.Outras = varOutras
			
				item.Total = varTotal
			
				item.Generos = varGeneros
			
				item.OutrasGeneros = varOutrasGeneros
			
				item.TotalGeneros = varTotalGeneros
			
				item.RCNAutarquias = varRCNAutarquias
			
				item.Rcnpoph = varRcnpoph
			
				item.OutrasRCN = varOutrasRCN
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.VendaSenhasGestaoConc = varVendaSenhasGestaoConc
			
				item.TaxasAdicionaisGestaoConc = varTaxasAdicionaisGestaoConc
			
			' The constructor marked the object new; clearing IsNew here makes Save update the row
			' with the given key instead of inserting a new one.
			item.IsNew = false
			' Same identity choice as in Insert: the web request's user when an HTTP context
			' exists, else the thread principal.
			If Not HttpContext.Current Is Nothing
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region

		#Region "Typed Columns"
		''' <summary>
		''' Typed column accessors return schema entries by position, not by name. Index 0 is valid
		''' only because the primary key was the first column added in GetTableSchema; each index
		''' below relies on that same order.
		''' </summary>
		Public Shared ReadOnly Property Pk_AnaliseFinanceiraRefeitorioColumn() As TableSchema.TableColumn
			Get
				' Goes through Schema, so the definition is built on demand if no instance has
				' been created yet.
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_AnaliseFinanceiraColumn() As TableSchema.TableColumn
			Get
				' Index 1 matches the second Add call, FK_AnaliseFinanceira.
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property DescricaoOutrasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property DescricaoOutrasGenerosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property DescricaoOutrasRCNColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property VendaSenhasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property VendaDiversosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property TaxasAdicionaisColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property VerbasAutarquiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property ReceitasPOPHColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property OutrasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
			Get
				' Index 11: the twelfth column added, Total.
				Return Schema.Columns(11)
			End Get
		End Property

		Public Shared ReadOnly Property GenerosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property

		Public Shared ReadOnly Property OutrasGenerosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property

		Public Shared ReadOnly Property TotalGenerosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property

		Public Shared ReadOnly Property RCNAutarquiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property

		Public Shared ReadOnly Property RcnpophColumn() As TableSchema.TableColumn
			Get
				' Index 16 holds the column named RCNPOPH in the schema.
				Return Schema.Columns(16)
			End Get
		End Property

		Public Shared ReadOnly Property OutrasRCNColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Indexes 18 to 21 are the four audit columns, in the order CreatedOn, CreatedBy,
				' ModifiedOn, ModifiedBy.
				Return Schema.Columns(18)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property

		Public Shared ReadOnly Property VendaSenhasGestaoConcColumn() As TableSchema.TableColumn
			Get
				' Index 22, added after the audit columns.
				Return Schema.Columns(22)
			End Get
		End Property

		Public Shared ReadOnly Property TaxasAdicionaisGestaoConcColumn() As TableSchema.TableColumn
			Get
				' Index 23 is the last of the 24 columns, so any column appended to GetTableSchema
				' would take index 24.
				Return Schema.Columns(23)
			End Get
		End Property
		#End Region

		
	End Class
	#End Region

End Namespace
