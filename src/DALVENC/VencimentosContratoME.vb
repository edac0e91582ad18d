' Maps one row of the VencimentosContratoME table in the "dbo" schema to an object, using
' SubSonic's ActiveRecord base class. The table layout is built once, on first use, by
' GetTableSchema, stored in BaseSchema and registered with a named data provider. The
' constructors, Schema, CreateQuery and the typed column accessors all reach that layout through
' SetSQLProps or Schema. Typed properties read and write columns by the names held in the Columns
' structure, and each nullable numeric or date column has a paired HasValue property that tells a
' stored null apart from the default the main property returns. The shared Insert and Update
' methods fill a fresh instance from their arguments and save it under the current web or thread
' user name.
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC

	''' <summary>
	''' This is an ActiveRecord class which wraps the VencimentosContratoME table.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosContratoME
		Inherits ActiveRecord(Of VencimentosContratoME)

		#Region ".ctors and Default Settings"

		''' <summary>
		''' Creates an unsaved row. The schema is ensured first so that SetDefaults and MarkNew work
		''' against the built table layout, and MarkNew makes a later Save insert rather than
		''' update.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this one never calls InitSetDefaults. With True it
		''' applies the database defaults through ForceDefaults; with False no defaults are applied
		''' at all. In both cases the object is marked new, so Save inserts.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Lets three constructors share one call to the base class's SetDefaults; the
		''' useDatabaseDefaults constructor bypasses it on purpose.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads the row whose ID equals keyID. Defaults are set before LoadByKey runs, so any
		''' column the load fills overwrites its default.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Same flow as the key constructor, but the row is matched on columnName against
		''' columnValue; columnName should be one of the strings in the Columns structure, for
		''' example Columns.IDVencimento.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		''' <summary>
		''' Every constructor and the Schema property go through here. It can be called any number
		''' of times, because GetTableSchema skips its whole body once IsSchemaInitialized is true.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		#End Region

		#Region "Schema Accessor"

		''' <summary>
		''' Lazy accessor. BaseSchema is Nothing until GetTableSchema has run, so the first read of
		''' Schema (from CreateQuery or a typed column property, say) builds the layout and later
		''' reads return the stored table.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

		''' <summary>
		''' Builds the table description one column at a time. The order of the Columns.Add calls
		''' fixes each column's index, and the typed column properties at the end of the class read
		''' columns by that index: ID is 0, IDVencimento 1 and so on up to DeletedBy at 18.
		''' Inserting or moving a column here shifts every later index.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' When the schema is already initialized, both the build and the provider registration
			' below are skipped.
			If (Not IsSchemaInitialized)
				'Schema declaration
				Dim schema As  TableSchema.Table
				' The provider name passed to GetInstance here must match the one used in the
				' AddSchema call at the end; otherwise the table would be described against one
				' provider and registered with another.
				schema = New TableSchema.Table("VencimentosContratoME", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				' Each ColumnName is the literal database name and must equal the matching string
				' in the Columns structure, because the typed properties pass those strings to
				' GetColumnValue and SetColumnValue.
				colvarId.ColumnName = "ID"

				colvarId.DataType = DbType.Int32

				' MaxLength is 0 for every non-text column; only the three AnsiString audit
				' columns carry a length, 100.
				colvarId.MaxLength = 0

				' ID is the only auto-increment and primary-key column, so the database supplies
				' its value. Insert never assigns Id, while Update sets it to choose which row to
				' overwrite.
				colvarId.AutoIncrement = true

				colvarId.IsNullable = false

				colvarId.IsPrimaryKey = true

				colvarId.IsForeignKey = false

				colvarId.IsReadOnly = false
				schema.Columns.Add(colvarId)

				' IDVencimento is nullable and not marked as a foreign key, so this class defines
				' no join or related-object accessor for it.
				Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarIDVencimento.ColumnName = "IDVencimento"

				colvarIDVencimento.DataType = DbType.Int32

				colvarIDVencimento.MaxLength = 0

				colvarIDVencimento.AutoIncrement = false

				colvarIDVencimento.IsNullable = true

				colvarIDVencimento.IsPrimaryKey = false

				colvarIDVencimento.IsForeignKey = false

				colvarIDVencimento.IsReadOnly = false
				schema.Columns.Add(colvarIDVencimento)

				Dim colvarValorHora As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarValorHora.ColumnName = "ValorHora"

				' The amount and hour columns, from ValorHora through Seguro, are all
				' DbType.Double, which is binary floating point. A value such as 0.1 is held only
				' approximately, so sums of these values can differ from decimal arithmetic in the
				' last digits.
				colvarValorHora.DataType = DbType.Double

				colvarValorHora.MaxLength = 0

				colvarValorHora.AutoIncrement = false

				colvarValorHora.IsNullable = true

				colvarValorHora.IsPrimaryKey = false

				colvarValorHora.IsForeignKey = false

				colvarValorHora.IsReadOnly = false
				schema.Columns.Add(colvarValorHora)

				Dim colvarNumeroHoras As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarNumeroHoras.ColumnName = "NumeroHoras"

				colvarNumeroHoras.DataType = DbType.Double

				colvarNumeroHoras.MaxLength = 0

				colvarNumeroHoras.AutoIncrement = false

				colvarNumeroHoras.IsNullable = true

				colvarNumeroHoras.IsPrimaryKey = false

				colvarNumeroHoras.IsForeignKey = false

				colvarNumeroHoras.IsReadOnly = false
				schema.Columns.Add(colvarNumeroHoras)

				Dim colvarTotalIliquido As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarTotalIliquido.ColumnName = "TotalIliquido"

				colvarTotalIliquido.DataType = DbType.Double

				colvarTotalIliquido.MaxLength = 0

				colvarTotalIliquido.AutoIncrement = false

				colvarTotalIliquido.IsNullable = true

				colvarTotalIliquido.IsPrimaryKey = false

				colvarTotalIliquido.IsForeignKey = false

				colvarTotalIliquido.IsReadOnly = false
				schema.Columns.Add(colvarTotalIliquido)

				Dim colvarRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarRefeicao.ColumnName = "Refeicao"

				colvarRefeicao.DataType = DbType.Double

				colvarRefeicao.MaxLength = 0

				colvarRefeicao.AutoIncrement = false

				colvarRefeicao.IsNullable = true

				colvarRefeicao.IsPrimaryKey = false

				colvarRefeicao.IsForeignKey = false

				colvarRefeicao.IsReadOnly = false
				schema.Columns.Add(colvarRefeicao)

				Dim colvarNatal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarNatal.ColumnName = "Natal"

				colvarNatal.DataType = DbType.Double

				colvarNatal.MaxLength = 0

				colvarNatal.AutoIncrement = false

				colvarNatal.IsNullable = true

				colvarNatal.IsPrimaryKey = false

				colvarNatal.IsForeignKey = false

				colvarNatal.IsReadOnly = false
				schema.Columns.Add(colvarNatal)

				Dim colvarFerias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarFerias.ColumnName = "Ferias"

				colvarFerias.DataType = DbType.Double

				colvarFerias.MaxLength = 0

				colvarFerias.AutoIncrement = false

				colvarFerias.IsNullable = true

				colvarFerias.IsPrimaryKey = false

				colvarFerias.IsForeignKey = false

				colvarFerias.IsReadOnly = false
				schema.Columns.Add(colvarFerias)

				Dim colvarSegurancaSocial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarSegurancaSocial.ColumnName = "SegurancaSocial"

				colvarSegurancaSocial.DataType = DbType.Double

				colvarSegurancaSocial.MaxLength = 0

				colvarSegurancaSocial.AutoIncrement = false

				colvarSegurancaSocial.IsNullable = true

				colvarSegurancaSocial.IsPrimaryKey = false

				colvarSegurancaSocial.IsForeignKey = false

				colvarSegurancaSocial.IsReadOnly = false
				schema.Columns.Add(colvarSegurancaSocial)

				Dim colvarCga As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarCga.ColumnName = "CGA"

				colvarCga.DataType = DbType.Double

				colvarCga.MaxLength = 0

				colvarCga.AutoIncrement = false

				colvarCga.IsNullable = true

				colvarCga.IsPrimaryKey = false

				colvarCga.IsForeignKey = false

				colvarCga.IsReadOnly = false
				schema.Columns.Add(colvarCga)

				Dim colvarCaixaReligiosa As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarCaixaReligiosa.ColumnName = "CaixaReligiosa"

				colvarCaixaReligiosa.DataType = DbType.Double

				colvarCaixaReligiosa.MaxLength = 0

				colvarCaixaReligiosa.AutoIncrement = false

				colvarCaixaReligiosa.IsNullable = true

				colvarCaixaReligiosa.IsPrimaryKey = false

				colvarCaixaReligiosa.IsForeignKey = false

				colvarCaixaReligiosa.IsReadOnly = false
				schema.Columns.Add(colvarCaixaReligiosa)

				Dim colvarSeguro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarSeguro.ColumnName = "Seguro"

				colvarSeguro.DataType = DbType.Double

				colvarSeguro.MaxLength = 0

				colvarSeguro.AutoIncrement = false

				colvarSeguro.IsNullable = true

				colvarSeguro.IsPrimaryKey = false

				colvarSeguro.IsForeignKey = false

				colvarSeguro.IsReadOnly = false
				schema.Columns.Add(colvarSeguro)

				Dim colvarDiasSubRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarDiasSubRefeicao.ColumnName = "DiasSubRefeicao"

				' DiasSubRefeicao is the only Int32 column apart from ID and IDVencimento, so its
				' property and HasValue pair use Integer? rather than Double?.
				colvarDiasSubRefeicao.DataType = DbType.Int32

				colvarDiasSubRefeicao.MaxLength = 0

				colvarDiasSubRefeicao.AutoIncrement = false

				colvarDiasSubRefeicao.IsNullable = true

				colvarDiasSubRefeicao.IsPrimaryKey = false

				colvarDiasSubRefeicao.IsForeignKey = false

				colvarDiasSubRefeicao.IsReadOnly = false
				schema.Columns.Add(colvarDiasSubRefeicao)

				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarCreatedOn.ColumnName = "CreatedOn"

				' The audit columns follow in three pairs: creation, modification and deletion.
				' Each pair is a nullable DateTime plus a nullable AnsiString of up to 100
				' characters.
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

				' AnsiString maps to non-Unicode text, so characters outside the database's code
				' page may not be stored as written.
				colvarCreatedBy.DataType = DbType.AnsiString

				colvarCreatedBy.MaxLength = 100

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

				colvarModifiedBy.MaxLength = 100

				colvarModifiedBy.AutoIncrement = false

				colvarModifiedBy.IsNullable = true

				colvarModifiedBy.IsPrimaryKey = false

				colvarModifiedBy.IsForeignKey = false

				colvarModifiedBy.IsReadOnly = false
				schema.Columns.Add(colvarModifiedBy)

				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarDeletedOn.ColumnName = "DeletedOn"

				colvarDeletedOn.DataType = DbType.DateTime

				colvarDeletedOn.MaxLength = 0

				colvarDeletedOn.AutoIncrement = false

				colvarDeletedOn.IsNullable = true

				colvarDeletedOn.IsPrimaryKey = false

				colvarDeletedOn.IsForeignKey = false

				colvarDeletedOn.IsReadOnly = false
				schema.Columns.Add(colvarDeletedOn)

				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

				colvarDeletedBy.ColumnName = "DeletedBy"

				colvarDeletedBy.DataType = DbType.AnsiString

				colvarDeletedBy.MaxLength = 100

				colvarDeletedBy.AutoIncrement = false

				colvarDeletedBy.IsNullable = true

				colvarDeletedBy.IsPrimaryKey = false

				colvarDeletedBy.IsForeignKey = false

				colvarDeletedBy.IsReadOnly = false
				schema.Columns.Add(colvarDeletedBy)

				' BaseSchema is assigned before the provider registration, so from here on the
				' Schema property returns this table. AddSchema then makes the table known to the
				' provider under the name "VencimentosContratoME", for queries that look it up by
				' name.
				BaseSchema = schema
				' add this schema to the provider
				' so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencimentosContratoME",schema)
			End If
		End Sub
		#End Region

		#Region "Query Accessor"
		''' <summary>
		''' Reading Schema first ensures the layout exists even when no instance of the class has
		''' been constructed yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region

		#Region "Columns Struct"
		''' <summary>
		''' Holds the database name of each column in one place; every typed property reads or
		''' writes its column through these strings. The field Cga holds "CGA", whose case differs
		''' from the member name.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member. x is that
			''' member; it is not a column and is never read.
			''' </summary>
			Dim x as integer
			Public Shared Id As String = "ID"
			Public Shared IDVencimento As String = "IDVencimento"
			Public Shared ValorHora As String = "ValorHora"
			Public Shared NumeroHoras As String = "NumeroHoras"
			Public Shared TotalIliquido As String = "TotalIliquido"
			Public Shared Refeicao As String = "Refeicao"
			Public Shared Natal As String = "Natal"
			Public Shared Ferias As String = "Ferias"
			Public Shared SegurancaSocial As String = "SegurancaSocial"
			Public Shared Cga As String = "CGA"
			Public Shared CaixaReligiosa As String = "CaixaReligiosa"
			Public Shared Seguro As String = "Seguro"
			Public Shared DiasSubRefeicao As String = "DiasSubRefeicao"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
		End Structure

		#End Region

		#Region "Properties"

		''' <summary>
		''' Id returns a plain Integer without a nullable wrapper because ID is declared
		''' non-nullable in the schema.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Id)
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.Id, value)
		End Set
		End Property

		''' <summary>
		''' A null IDVencimento reads as 0, so a stored 0 and a null look the same through this
		''' property; use IDVencimentoHasValue to tell them apart. The setter always stores a value
		''' and never null.
		''' </summary>
		<XmlAttribute("IDVencimento")> _
		Public Property IDVencimento As Integer
		Get
			Return GetColumnValue(Of Integer?)(Columns.IDVencimento).GetValueOrDefault(0)
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.IDVencimento, value)
		End Set
		End Property

		''' <summary>
		''' This property and the other HasValue properties carry XmlIgnore, so only the main
		''' properties are written as XML attributes. A null column is therefore serialized as its
		''' default, 0 or the sentinel date, and comes back from deserialization as a real value.
		''' </summary>
		<XmlIgnore> _
		Public Property IDVencimentoHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Integer?)(Columns.IDVencimento).HasValue
		End Get
		Set(value As Boolean)
			' Setting False stores Nothing, which becomes a database null. Setting True acts only
			' when the column is currently null and then stores 0; an existing value is kept.
			' Example: with IDVencimento at 12, setting True leaves 12, and setting False clears
			' it so the getter reads 0.
			Dim result = GetColumnValue(Of Integer?)(Columns.IDVencimento)
			If (Not value) Then
				SetColumnValue(Columns.IDVencimento, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				' Reached only when True is assigned and the column is still null.
				SetColumnValue(Columns.IDVencimento, 0)
			End If
		End Set
		End Property

		<XmlAttribute("ValorHora")> _
		Public Property ValorHora As Double
		Get
			Return GetColumnValue(Of Double?)(Columns.ValorHora).GetValueOrDefault(0)
		End Get
		Set(value As Double)
			SetColumnValue(Columns.ValorHora, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property ValorHoraHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Double?)(Columns.ValorHora).HasValue
		End Get
		Set(value As Boolean)
			' Same pattern for a Double column. Example: with ValorHora null, assigning True
			' stores 0.0 and ValorHora then reads 0.0 with HasValue True; with ValorHora at 7.5
			' the same assignment changes nothing.
			Dim result = GetColumnValue(Of Double?)(Columns.ValorHora)
			If (Not value) Then
				SetColumnValue(Columns.ValorHora, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.ValorHora, 0)
			End If
		End Set
		End Property

		<XmlAttribute("NumeroHoras")> _
		Public Property NumeroHoras As Double
		Get
			' A null NumeroHoras reads as 0.0; any arithmetic done on the getters treats missing
			' hours as zero hours.
			Return GetColumnValue(Of Double?)(Columns.NumeroHoras).GetValueOrDefault(0)
		End Get
		Set(value As Double)
			SetColumnValue(Columns.NumeroHoras, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property NumeroHorasHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Double?)(Columns.NumeroHoras).HasValue
		End Get
		Set(value As Boolean)
			Dim result = GetColumnValue(Of Double?)(Columns.NumeroHoras)
			If (Not value) Then
				SetColumnValue(Columns.NumeroHoras, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.NumeroHoras, 0)
			End If
		End Set
		End Property

		<XmlAttribute("TotalIliquido")> _
		Public Property TotalIliquido As Double
		Get
			' Nothing in this class derives TotalIliquido from ValorHora and NumeroHoras; it is
			' stored exactly as given, so any relation between those three values is kept outside
			' this class.
			Return GetColumnValue(Of Double?)(Columns.TotalIliquido).GetValueOrDefault(0)
		End Get
		Set(value As Double)
			SetColumnValue(Columns.TotalIliquido, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property TotalIliquidoHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Double?)(Columns.TotalIliquido).HasValue
		End Get
		Set(value As Boolean)
			Dim result = GetColumnValue(Of Double?)(Columns.TotalIliquido)
			If (Not value) Then
				SetColumnValue(Columns.TotalIliquido, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.TotalIliquido, 0)
			End If
		End Set
		End Property

		<XmlAttribute("Refeicao")> _
		Public Property Refeicao As Double
		Get
			' Like the other Double getters, this hides a null behind 0.0, so a sum of Refeicao,
			' Natal, Ferias and the rest counts missing values as zero.
			Return GetColumnValue(Of Double?)(Columns.Refeicao).GetValueOrDefault(0)
		End Get
		Set(value As Double)
			SetColumnValue(Columns.Refeicao, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property RefeicaoHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Double?)(Columns.Refeicao).HasValue
		End Get
		Set(value As Boolean)
			Dim result = GetColumnValue(Of Double?)(Columns.Refeicao)
			If (Not value) Then
				SetColumnValue(Columns.Refeicao, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.Refeicao, 0)
			End If
		End Set
		End Property

		<XmlAttribute("Natal")> _
		Public Property Natal As Double
		Get
			Return GetColumnValue(Of Double?)(Columns.Natal).GetValueOrDefault(0)
		End Get
		Set(value As Double)
			SetColumnValue(Columns.Natal, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property NatalHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Double?)(Columns.Natal).HasValue
		End Get
		Set(value As Boolean)
			Dim result = GetColumnValue(Of Double?)(Columns.Natal)
			If (Not value) Then
				SetColumnValue(Columns.Natal, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.Natal, 0)
			End If
		End Set
		End Property

		<XmlAttribute("Ferias")> _
		Public Property Ferias As Double
		Get
			Return GetColumnValue(Of Double?)(Columns.Ferias).GetValueOrDefault(0)
		End Get
		Set(value As Double)
			SetColumnValue(Columns.Ferias, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property FeriasHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Double?)(Columns.Ferias).HasValue
		End Get
		Set(value As Boolean)
			Dim result = GetColumnValue(Of Double?)(Columns.Ferias)
			If (Not value) Then
				SetColumnValue(Columns.Ferias, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.Ferias, 0)
			End If
		End Set
		End Property

		<XmlAttribute("SegurancaSocial")> _
		Public Property SegurancaSocial As Double
		Get
			Return GetColumnValue(Of Double?)(Columns.SegurancaSocial).GetValueOrDefault(0)
		End Get
		Set(value As Double)
			SetColumnValue(Columns.SegurancaSocial, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property SegurancaSocialHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Double?)(Columns.SegurancaSocial).HasValue
		End Get
		Set(value As Boolean)
			Dim result = GetColumnValue(Of Double?)(Columns.SegurancaSocial)
			If (Not value) Then
				SetColumnValue(Columns.SegurancaSocial, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.SegurancaSocial, 0)
			End If
		End Set
		End Property

		<XmlAttribute("Cga")> _
		Public Property Cga As Double
		Get
			' Reads the column named "CGA" through Columns.Cga; the member name and the database
			' name differ only in case.
			Return GetColumnValue(Of Double?)(Columns.Cga).GetValueOrDefault(0)
		End Get
		Set(value As Double)
			SetColumnValue(Columns.Cga, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property CgaHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Double?)(Columns.Cga).HasValue
		End Get
		Set(value As Boolean)
			Dim result = GetColumnValue(Of Double?)(Columns.Cga)
			If (Not value) Then
				SetColumnValue(Columns.Cga, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.Cga, 0)
			End If
		End Set
		End Property

		<XmlAttribute("CaixaReligiosa")> _
		Public Property CaixaReligiosa As Double
		Get
			Return GetColumnValue(Of Double?)(Columns.CaixaReligiosa).GetValueOrDefault(0)
		End Get
		Set(value As Double)
			SetColumnValue(Columns.CaixaReligiosa, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property CaixaReligiosaHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Double?)(Columns.CaixaReligiosa).HasValue
		End Get
		Set(value As Boolean)
			Dim result = GetColumnValue(Of Double?)(Columns.CaixaReligiosa)
			If (Not value) Then
				SetColumnValue(Columns.CaixaReligiosa, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.CaixaReligiosa, 0)
			End If
		End Set
		End Property

		<XmlAttribute("Seguro")> _
		Public Property Seguro As Double
		Get
			Return GetColumnValue(Of Double?)(Columns.Seguro).GetValueOrDefault(0)
		End Get
		Set(value As Double)
			SetColumnValue(Columns.Seguro, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property SeguroHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Double?)(Columns.Seguro).HasValue
		End Get
		Set(value As Boolean)
			Dim result = GetColumnValue(Of Double?)(Columns.Seguro)
			If (Not value) Then
				SetColumnValue(Columns.Seguro, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.Seguro, 0)
			End If
		End Set
		End Property

		<XmlAttribute("DiasSubRefeicao")> _
		Public Property DiasSubRefeicao As Integer
		Get
			' A null day count reads as 0; DiasSubRefeicaoHasValue shows whether the database
			' actually holds a number.
			Return GetColumnValue(Of Integer?)(Columns.DiasSubRefeicao).GetValueOrDefault(0)
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.DiasSubRefeicao, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property DiasSubRefeicaoHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Integer?)(Columns.DiasSubRefeicao).HasValue
		End Get
		Set(value As Boolean)
			Dim result = GetColumnValue(Of Integer?)(Columns.DiasSubRefeicao)
			If (Not value) Then
				SetColumnValue(Columns.DiasSubRefeicao, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.DiasSubRefeicao, 0)
			End If
		End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As Date
		Get
			' A null CreatedOn reads as the fixed sentinel date given in this getter rather than
			' Date.MinValue, so callers comparing against MinValue to detect "unset" will never
			' match.
			Return GetColumnValue(Of Date?)(Columns.CreatedOn).GetValueOrDefault(New Date(1900, 1, 1))
		End Get
		Set(value As Date)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property CreatedOnHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue
		End Get
		Set(value As Boolean)
			' Setting True on a null CreatedOn stores that same sentinel date. CreatedOn then
			' reads the same as before, but HasValue turns True and the sentinel is written to the
			' database on the next Save.
			Dim result = GetColumnValue(Of Date?)(Columns.CreatedOn)
			If (Not value) Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
			End If
		End Set
		End Property

		''' <summary>
		''' Text columns have no HasValue partner, unlike the numeric and date columns.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As Date
		Get
			' Same sentinel default as CreatedOn. Nothing in this class fills ModifiedOn or
			' ModifiedBy automatically; they hold whatever the caller or the base class's Save
			' sets.
			Return GetColumnValue(Of Date?)(Columns.ModifiedOn).GetValueOrDefault(New Date(1900, 1, 1))
		End Get
		Set(value As Date)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property ModifiedOnHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue
		End Get
		Set(value As Boolean)
			Dim result = GetColumnValue(Of Date?)(Columns.ModifiedOn)
			If (Not value) Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				' As with CreatedOn, this persists the sentinel date rather than the current time.
				SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
			End If
		End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(value As String)
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
		End Property

		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As Date
		Get
			' Setting DeletedOn or DeletedBy only writes these columns. Nothing in this class
			' deletes the row or filters queries on them.
			Return GetColumnValue(Of Date?)(Columns.DeletedOn).GetValueOrDefault(New Date(1900, 1, 1))
		End Get
		Set(value As Date)
			SetColumnValue(Columns.DeletedOn, value)
		End Set
		End Property

		<XmlIgnore> _
		Public Property DeletedOnHasValue As Boolean
		Get
			'Check Nullable GetColumnValues that reference Foreign Tables for non-nulls in the join
			Return GetColumnValue(Of Date?)(Columns.DeletedOn).HasValue
		End Get
		Set(value As Boolean)
			Dim result = GetColumnValue(Of Date?)(Columns.DeletedOn)
			If (Not value) Then
				SetColumnValue(Columns.DeletedOn, Nothing)
			ElseIf (value And (Not result.HasValue)) Then
				SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
			End If
		End Set
		End Property

		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set(value As String)
			SetColumnValue(Columns.DeletedBy, value)
		End Set
		End Property

		#End Region

		#Region "ActiveRecord Support Methods"

		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Overloads Shared Sub Insert(varIDVencimento As Integer,varValorHora As Double,varNumeroHoras As Double,varTotalIliquido As Double,varRefeicao As Double,varNatal As Double,varFerias As Double,varSegurancaSocial As Double,varCga As Double,varCaixaReligiosa As Double,varSeguro As Double,varDiasSubRefeicao As Integer,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String,varDeletedOn As Date,varDeletedBy As String)
			' The parameterless constructor marks the item new, so Save inserts a row. Id is not
			' assigned because the database generates it. Every parameter is non-nullable, so each
			' nullable column receives a value: a caller cannot insert a null through this method.
			Dim item As VencimentosContratoME = New VencimentosContratoME()

			item.IDVencimento = varIDVencimento
			item.ValorHora = varValorHora
			item.NumeroHoras = varNumeroHoras
			item.TotalIliquido = varTotalIliquido
			item.Refeicao = varRefeicao
			item.Natal = varNatal
			item.Ferias = varFerias
			item.SegurancaSocial = varSegurancaSocial
			item.Cga = varCga
			item.CaixaReligiosa = varCaixaReligiosa
			item.Seguro = varSeguro
			item.DiasSubRefeicao = varDiasSubRefeicao
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' The name passed to Save is the current web user's name when the call runs inside an
			' HTTP request; otherwise it is the current thread principal's name.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If

		End Sub

		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Overloads Shared Sub Update(varId As Integer,varIDVencimento As Integer,varValorHora As Double,varNumeroHoras As Double,varTotalIliquido As Double,varRefeicao As Double,varNatal As Double,varFerias As Double,varSegurancaSocial As Double,varCga As Double,varCaixaReligiosa As Double,varSeguro As Double,varDiasSubRefeicao As Integer,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String,varDeletedOn As Date,varDeletedBy As String)
			' Builds a detached instance instead of loading the existing row. All 18 non-key
			' columns are overwritten with the arguments, so any column the caller does not mean
			' to change must still be passed its current value. Nullable columns cannot be reset
			' to null here.
			Dim item As VencimentosContratoME = New VencimentosContratoME()

			' Id picks the row to overwrite. An Id that matches no row leaves the table unchanged
			' rather than adding a row, because the record is saved as an update.
			item.Id = varId
			item.IDVencimento = varIDVencimento
			item.ValorHora = varValorHora
			item.NumeroHoras = varNumeroHoras
			item.TotalIliquido = varTotalIliquido
			item.Refeicao = varRefeicao
			item.Natal = varNatal
			item.Ferias = varFerias
			item.SegurancaSocial = varSegurancaSocial
			item.Cga = varCga
			item.CaixaReligiosa = varCaixaReligiosa
			item.Seguro = varSeguro
			item.DiasSubRefeicao = varDiasSubRefeicao
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' Clearing IsNew after the constructor's MarkNew makes Save issue an update for the
			' row with this ID. Without this line the same call would insert a new row.
			item.IsNew = false
			' Same choice of user name as in Insert.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If

		End Sub
		#End Region

		#Region "Typed Columns"


		''' <summary>
		''' The typed column accessors index Schema.Columns by position, and positions follow the
		''' Add order in GetTableSchema. For example, index 9 is the tenth column added, CGA.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				' Going through Schema rather than BaseSchema means the layout is built on first
				' access if needed.
				Return Schema.Columns(0)
			End Get
        End Property

        Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property ValorHoraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroHorasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property TotalIliquidoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property RefeicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property NatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property FeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property SegurancaSocialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CgaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CaixaReligiosaColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is CaixaReligiosa, the eleventh column added.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property SeguroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property DiasSubRefeicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Indexes 13 to 18 are the audit columns, in the same order as their Add calls:
                ' CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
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

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 18 is the last column added. A new column appended at the end of
                ' GetTableSchema would take index 19 and leave these accessors unchanged, whereas
                ' one inserted earlier would shift them.
                Return Schema.Columns(18)
            End Get
        End Property
#End Region

	End Class

End Namespace
