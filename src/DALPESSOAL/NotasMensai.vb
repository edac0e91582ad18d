Option Strict On
Option Explicit On

Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' ActiveRecord class which wraps the NotasMensais table.
	''' </summary>
	<Serializable()>
	Public Class NotasMensai
		Inherits ActiveRecord(Of NotasMensai)

		''' <summary>
		''' Builds the schema, applies the base class's defaults, then calls MarkNew so the record
		''' is treated as new and a later Save inserts it. The Update helper below clears that flag
		''' again to get an update instead.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. With
		''' useDatabaseDefaults False no defaults are applied at all, and with True ForceDefaults
		''' runs instead. Both paths still end in MarkNew.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Only forwards to the base class's SetDefaults. It is shared by the parameterless, key
		''' and column/value constructors, and each of them calls it after SetSQLProps.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads the row whose primary key, PK_NotasMensais (the only column marked IsPrimaryKey),
		''' equals keyID. Defaults are set first and the load runs after them. MarkNew is not
		''' called, so the instance is not flagged as new by this class.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by matching columnName against columnValue instead of the key. columnName should
		''' be one of the strings in the Columns structure, which equal the ColumnName values set in
		''' GetTableSchema. Like the key constructor, this one does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		''' <summary>
		''' Runs first in every constructor. GetTableSchema only does work while IsSchemaInitialized
		''' is False, so repeated calls from later instances do not rebuild the table.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#Region ".ctors and Default Settings"

#End Region

#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on first use when no instance has been created yet. This lets shared
		''' members such as CreateQuery and the column accessors below work before any constructor
		''' has run. Because the check is on BaseSchema being Nothing, the build is skipped once
		''' GetTableSchema has assigned it.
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
		''' The IsSchemaInitialized guard keeps the table from being built and registered with the
		''' provider more than once. Every column added below is nullable except the primary key,
		''' and none is marked as a foreign key or read-only.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("NotasMensais", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				' The provider name passed to DataService here must be the same one used for the
				' AddSchema call at the end of this method. Otherwise queries by table name would
				' look in a provider that does not hold this schema.
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns

				Dim colvarPk_NotasMensais As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Column order matters: each Add appends, and the shared *Column accessors further
				' down read columns by position. This key column is index 0, and the others follow
				' in the order they are added here, up to index 17.
				colvarPk_NotasMensais.ColumnName = "PK_NotasMensais"
				colvarPk_NotasMensais.DataType = DbType.Int32
				colvarPk_NotasMensais.MaxLength = 0
				' AutoIncrement together with IsPrimaryKey marks the key as generated by the
				' database. For that reason Insert never assigns Pk_NotasMensais, and only Update
				' sets it, to pick the row to change.
				colvarPk_NotasMensais.AutoIncrement = True
				colvarPk_NotasMensais.IsNullable = False
				colvarPk_NotasMensais.IsPrimaryKey = True
				colvarPk_NotasMensais.IsForeignKey = False
				colvarPk_NotasMensais.IsReadOnly = False

				schemaTable.Columns.Add(colvarPk_NotasMensais)

				' Integer columns such as this one are declared nullable. The matching property
				' therefore maps NULL to 0 and has a HasValue companion.
				Dim colvarAnoEconomico As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAnoEconomico.ColumnName = "AnoEconomico"
				colvarAnoEconomico.DataType = DbType.Int32
				colvarAnoEconomico.MaxLength = 0
				colvarAnoEconomico.AutoIncrement = False
				colvarAnoEconomico.IsNullable = True
				colvarAnoEconomico.IsPrimaryKey = False
				colvarAnoEconomico.IsForeignKey = False
				colvarAnoEconomico.IsReadOnly = False

				schemaTable.Columns.Add(colvarAnoEconomico)

				Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFk_Escola.ColumnName = "Fk_Escola"
				colvarFk_Escola.DataType = DbType.Int32
				colvarFk_Escola.MaxLength = 0
				colvarFk_Escola.AutoIncrement = False
				colvarFk_Escola.IsNullable = True
				colvarFk_Escola.IsPrimaryKey = False
				colvarFk_Escola.IsForeignKey = False
				colvarFk_Escola.IsReadOnly = False

				schemaTable.Columns.Add(colvarFk_Escola)

				Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFk_Pessoal.ColumnName = "Fk_Pessoal"
				colvarFk_Pessoal.DataType = DbType.Int32
				colvarFk_Pessoal.MaxLength = 0
				colvarFk_Pessoal.AutoIncrement = False
				colvarFk_Pessoal.IsNullable = True
				colvarFk_Pessoal.IsPrimaryKey = False
				colvarFk_Pessoal.IsForeignKey = False
				colvarFk_Pessoal.IsReadOnly = False

				schemaTable.Columns.Add(colvarFk_Pessoal)

				Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNome.ColumnName = "Nome"
				' DbType.AnsiString declares a non-Unicode character column. MaxLength is the
				' declared width: 255 for Nome, Local and Descricao, and 250 for the CreatedBy,
				' ModifiedBy and DeletedBy columns further down.
				colvarNome.DataType = DbType.AnsiString
				colvarNome.MaxLength = 255
				colvarNome.AutoIncrement = False
				colvarNome.IsNullable = True
				colvarNome.IsPrimaryKey = False
				colvarNome.IsForeignKey = False
				colvarNome.IsReadOnly = False

				schemaTable.Columns.Add(colvarNome)

				Dim colvarLocal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarLocal.ColumnName = "Local"
				colvarLocal.DataType = DbType.AnsiString
				colvarLocal.MaxLength = 255
				colvarLocal.AutoIncrement = False
				colvarLocal.IsNullable = True
				colvarLocal.IsPrimaryKey = False
				colvarLocal.IsForeignKey = False
				colvarLocal.IsReadOnly = False

				schemaTable.Columns.Add(colvarLocal)

				Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDescricao.ColumnName = "Descricao"
				colvarDescricao.DataType = DbType.AnsiString
				colvarDescricao.MaxLength = 255
				colvarDescricao.AutoIncrement = False
				colvarDescricao.IsNullable = True
				colvarDescricao.IsPrimaryKey = False
				colvarDescricao.IsForeignKey = False
				colvarDescricao.IsReadOnly = False

				schemaTable.Columns.Add(colvarDescricao)

				Dim colvarMontante As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarMontante.ColumnName = "Montante"
				' Montante is declared as Double, so amounts are held as binary floating point. A
				' value such as 0.1 is stored approximately, and sums of many amounts can drift in
				' the last digits.
				colvarMontante.DataType = DbType.Double
				colvarMontante.MaxLength = 0
				colvarMontante.AutoIncrement = False
				colvarMontante.IsNullable = True
				colvarMontante.IsPrimaryKey = False
				colvarMontante.IsForeignKey = False
				colvarMontante.IsReadOnly = False

				schemaTable.Columns.Add(colvarMontante)

				Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarMes.ColumnName = "Mes"
				colvarMes.DataType = DbType.Int32
				colvarMes.MaxLength = 0
				colvarMes.AutoIncrement = False
				colvarMes.IsNullable = True
				colvarMes.IsPrimaryKey = False
				colvarMes.IsForeignKey = False
				colvarMes.IsReadOnly = False

				schemaTable.Columns.Add(colvarMes)

				Dim colvarConclusao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarConclusao.ColumnName = "Conclusao"
				' DateTime columns read through their properties as 1 January 1900 when NULL. This
				' applies to Conclusao, CreatedOn, ModifiedOn and DeletedOn alike.
				colvarConclusao.DataType = DbType.DateTime
				colvarConclusao.MaxLength = 0
				colvarConclusao.AutoIncrement = False
				colvarConclusao.IsNullable = True
				colvarConclusao.IsPrimaryKey = False
				colvarConclusao.IsForeignKey = False
				colvarConclusao.IsReadOnly = False

				schemaTable.Columns.Add(colvarConclusao)

				Dim colvarTipoNota As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTipoNota.ColumnName = "TipoNota"
				colvarTipoNota.DataType = DbType.Int32
				colvarTipoNota.MaxLength = 0
				colvarTipoNota.AutoIncrement = False
				colvarTipoNota.IsNullable = True
				colvarTipoNota.IsPrimaryKey = False
				colvarTipoNota.IsForeignKey = False
				colvarTipoNota.IsReadOnly = False

				schemaTable.Columns.Add(colvarTipoNota)

				Dim colvarRegAutomatico As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarRegAutomatico.ColumnName = "RegAutomatico"
				' The only Boolean column. A NULL here reads as False through RegAutomatico.
				colvarRegAutomatico.DataType = DbType.Boolean
				colvarRegAutomatico.MaxLength = 0
				colvarRegAutomatico.AutoIncrement = False
				colvarRegAutomatico.IsNullable = True
				colvarRegAutomatico.IsPrimaryKey = False
				colvarRegAutomatico.IsForeignKey = False
				colvarRegAutomatico.IsReadOnly = False

				schemaTable.Columns.Add(colvarRegAutomatico)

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
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 250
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
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False

				schemaTable.Columns.Add(colvarModifiedBy)

				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False

				schemaTable.Columns.Add(colvarDeletedOn)

				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False

				schemaTable.Columns.Add(colvarDeletedBy)

				' Schema tests BaseSchema for Nothing, so assigning it here ends the lazy build
				' for that property and for the column accessors that go through it.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("NotasMensais", schemaTable)
			End If
		End Sub

		''' <summary>
		''' Returns a new SubSonic Query over this table. Going through Schema rather than
		''' BaseSchema means the table definition is built first if nothing else has built it yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region

#Region "Props"
		''' <summary>
		''' Read as a plain Integer with no NULL handling, matching the only non-nullable column in
		''' the schema. The property name is spelled Pk_, while the column string it passes keeps
		''' the schema's PK_ spelling.
		''' </summary>
		<XmlAttribute("Pk_NotasMensais")> _
		Public Property Pk_NotasMensais As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_NotasMensais)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_NotasMensais, value)
			End Set
		End Property

		''' <summary>
		''' A NULL column reads as 0, so a stored 0 and a missing value look the same here;
		''' AnoEconomicoHasValue tells them apart. Example: a row with NULL AnoEconomico gives
		''' AnoEconomico = 0 and AnoEconomicoHasValue = False, while a row storing 0 gives 0 and
		''' True.
		''' </summary>
		<XmlAttribute("AnoEconomico")> _
		Public Property AnoEconomico As Integer
			Get
				Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoEconomico)
				If Not colValue.HasValue Then
					Return 0
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.AnoEconomico, value)
			End Set
		End Property

		''' <summary>
		''' Setting False writes NULL. Setting True writes 0 only when the column is currently NULL,
		''' and leaves an existing value alone. Example: with AnoEconomico = 5, setting True keeps
		''' 5. With NULL, setting True stores 0, which then reads back as 0 with HasValue True.
		''' </summary>
		<XmlIgnore()> _
		Public Property AnoEconomicoHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoEconomico) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get

			Set(ByVal value As Boolean)
				Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoEconomico)
				If value = False Then
					SetColumnValue(Columns.AnoEconomico, Nothing)
				ElseIf value And colValue Is Nothing Then
					SetColumnValue(Columns.AnoEconomico, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Same NULL-to-0 rule as AnoEconomico. The schema has IsForeignKey False for this column,
		''' and this class has no member that loads a related row from it.
		''' </summary>
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola As Integer
			Get
				Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
				If Not colValue.HasValue Then
					Return 0
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property

		''' <summary>
		''' Follows the AnoEconomicoHasValue rules: False clears the column to NULL, and True fills
		''' in 0 only if it was NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get

			Set(ByVal value As Boolean)
				Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
				If value = False Then
					SetColumnValue(Columns.Fk_Escola, Nothing)
				ElseIf value And colValue Is Nothing Then
					SetColumnValue(Columns.Fk_Escola, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Same NULL-to-0 rule as AnoEconomico. Like Fk_Escola, nothing in this class follows this
		''' value to another table.
		''' </summary>
		<XmlAttribute("Fk_Pessoal")> _
		Public Property Fk_Pessoal As Integer
			Get
				Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
				If Not colValue.HasValue Then
					Return 0
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Pessoal, value)
			End Set
		End Property

		''' <summary>
		''' Follows the AnoEconomicoHasValue rules for the Fk_Pessoal column.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_PessoalHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get

			Set(ByVal value As Boolean)
				Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
				If value = False Then
					SetColumnValue(Columns.Fk_Pessoal, Nothing)
				ElseIf value And colValue Is Nothing Then
					SetColumnValue(Columns.Fk_Pessoal, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' String properties do no NULL-to-default mapping, so whatever the base class returns for
		''' a NULL column is passed on unchanged. For the same reason none of the string columns has
		''' a HasValue companion.
		''' </summary>
		<XmlAttribute("Nome")> _
		Public Property Nome As String
			Get
				Return GetColumnValue(Of String)(Columns.Nome)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Nome, value)
			End Set
		End Property

		''' <summary>
		''' Same pass-through behaviour as Nome.
		''' </summary>
		<XmlAttribute("Local")> _
		Public Property Local As String
			Get
				Return GetColumnValue(Of String)(Columns.Local)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Local, value)
			End Set
		End Property

		''' <summary>
		''' Same pass-through behaviour as Nome. The schema declares this column at 255 characters.
		''' </summary>
		<XmlAttribute("Descricao")> _
		Public Property Descricao As String
			Get
				Return GetColumnValue(Of String)(Columns.Descricao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Descricao, value)
			End Set
		End Property

		''' <summary>
		''' NULL reads as 0.0. Use MontanteHasValue to tell a missing amount from a stored zero.
		''' </summary>
		<XmlAttribute("Montante")> _
		Public Property Montante As Double
			Get
				Dim colValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Montante)
				If Not colValue.HasValue Then
					Return 0.0
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Montante, value)
			End Set
		End Property

		''' <summary>
		''' Follows the same rules as AnoEconomicoHasValue. Switching it on from NULL makes Montante
		''' read 0 with HasValue True.
		''' </summary>
		<XmlIgnore()> _
		Public Property MontanteHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Montante) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get

			Set(ByVal value As Boolean)
				Dim colValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Montante)
				If value = False Then
					SetColumnValue(Columns.Montante, Nothing)
				ElseIf value And colValue Is Nothing Then
					SetColumnValue(Columns.Montante, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' NULL reads as 0. This class applies no range check, so any Integer set here is passed to
		''' SetColumnValue as given.
		''' </summary>
		<XmlAttribute("Mes")> _
		Public Property Mes As Integer
			Get
				Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
				If Not colValue.HasValue Then
					Return 0
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Mes, value)
			End Set
		End Property

		''' <summary>
		''' Follows the AnoEconomicoHasValue rules for the Mes column.
		''' </summary>
		<XmlIgnore()> _
		Public Property MesHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get

			Set(ByVal value As Boolean)
				Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
				If value = False Then
					SetColumnValue(Columns.Mes, Nothing)
				ElseIf value And colValue Is Nothing Then
					SetColumnValue(Columns.Mes, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' A NULL date reads as 1 January 1900, not Date.MinValue. A date actually stored as 1
		''' January 1900 reads the same, so checks for "no date" should use ConclusaoHasValue.
		''' </summary>
		<XmlAttribute("Conclusao")> _
		Public Property Conclusao As Date
			Get
				Dim result As Date
				Dim colValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.Conclusao)
				If Not colValue.HasValue Then
					result = New Date(1900, 1, 1)
				Else
					result = colValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.Conclusao, value)
			End Set
		End Property

		''' <summary>
		''' Switching on from NULL stores 1 January 1900, the same value the getter already reports
		''' for NULL. Conclusao therefore reads the same before and after, and only
		''' ConclusaoHasValue flips to True.
		''' </summary>
		<XmlIgnore()> _
		Public Property ConclusaoHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Date))(Columns.Conclusao) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get

			Set(ByVal value As Boolean)
				Dim colValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.Conclusao)
				If value = False Then
					SetColumnValue(Columns.Conclusao, Nothing)
				ElseIf value And colValue Is Nothing Then
					SetColumnValue(Columns.Conclusao, New Date(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' NULL reads as 0. Use TipoNotaHasValue to tell it from a stored 0.
		''' </summary>
		<XmlAttribute("TipoNota")> _
		Public Property TipoNota As Integer
			Get
				Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.TipoNota)
				If Not colValue.HasValue Then
					Return 0
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.TipoNota, value)
			End Set
		End Property

		''' <summary>
		''' Follows the AnoEconomicoHasValue rules for the TipoNota column.
		''' </summary>
		<XmlIgnore()> _
		Public Property TipoNotaHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.TipoNota) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get

			Set(ByVal value As Boolean)
				Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.TipoNota)
				If value = False Then
					SetColumnValue(Columns.TipoNota, Nothing)
				ElseIf value And colValue Is Nothing Then
					SetColumnValue(Columns.TipoNota, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' NULL reads as False, so RegAutomatico alone cannot tell NULL from a stored False;
		''' RegAutomaticoHasValue can.
		''' </summary>
		<XmlAttribute("RegAutomatico")> _
		Public Property RegAutomatico As Boolean
			Get
				Dim colValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegAutomatico)
				If Not colValue.HasValue Then
					Return False
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.RegAutomatico, value)
			End Set
		End Property

		''' <summary>
		''' Switching on from NULL stores False. RegAutomatico reads False before and after, and
		''' only this property changes to True.
		''' </summary>
		<XmlIgnore()> _
		Public Property RegAutomaticoHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegAutomatico) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get

			Set(ByVal value As Boolean)
				Dim colValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegAutomatico)
				If value = False Then
					SetColumnValue(Columns.RegAutomatico, Nothing)
				ElseIf value And colValue Is Nothing Then
					SetColumnValue(Columns.RegAutomatico, False)
				End If
			End Set
		End Property

		''' <summary>
		''' Same 1 January 1900 reading for NULL as Conclusao. CreatedOnHasValue tells the two
		''' apart.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As Date
			Get
				Dim result As Date
				Dim colValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
				If Not colValue.HasValue Then
					result = New Date(1900, 1, 1)
				Else
					result = colValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		''' <summary>
		''' Follows the ConclusaoHasValue rules: True on a NULL column stores 1 January 1900.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get

			Set(ByVal value As Boolean)
				Dim colValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
				If value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And colValue Is Nothing Then
					SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Same pass-through behaviour as Nome. The schema declares this column at 250 characters.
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
		''' Same 1 January 1900 reading for NULL as Conclusao.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As Date
			Get
				Dim result As Date
				Dim colValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
				If Not colValue.HasValue Then
					result = New Date(1900, 1, 1)
				Else
					result = colValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		''' <summary>
		''' Follows the ConclusaoHasValue rules for the ModifiedOn column.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get

			Set(ByVal value As Boolean)
				Dim colValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
				If value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And colValue Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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

		''' <summary>
		''' Same 1 January 1900 reading for NULL as Conclusao. This class never reads DeletedOn to
		''' filter or hide rows.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As Date
			Get
				Dim result As Date
				Dim colValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn)
				If Not colValue.HasValue Then
					result = New Date(1900, 1, 1)
				Else
					result = colValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property

		''' <summary>
		''' Follows the ConclusaoHasValue rules for the DeletedOn column.
		''' </summary>
		<XmlIgnore()> _
		Public Property DeletedOnHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get

			Set(ByVal value As Boolean)
				Dim colValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn)
				If value = False Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And colValue Is Nothing Then
					SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Same pass-through behaviour as Nome, with a declared width of 250.
		''' </summary>
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property


#End Region


		'no foreign key tables defined (0)

		'no ManyToMany tables defined (0)

#Region "Shared Insert Update and Delete methods"
		''' <summary>
		''' Inserts a record, can be used as an alternative to the instance based method.
		''' </summary>
		Public Shared Sub Insert(ByVal varAnoEconomico As Integer,varFk_Escola As Integer,varFk_Pessoal As Integer,varNome As String,varLocal As String,varDescricao As String,varMontante As Double,varMes As Integer,varConclusao As Date,varTipoNota As Integer,varRegAutomatico As Boolean,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String,varDeletedOn As Date,varDeletedBy As String)
			' The parameters are not nullable, so every nullable column gets a concrete value: a
			' 0, False or Date passed in is stored as that value, not NULL. After this the
			' HasValue properties read True for every column set through these parameters.
			' Pk_NotasMensais is left unset for the database to generate.
			Dim item as New NotasMensai()
			item.AnoEconomico = varAnoEconomico
			item.Fk_Escola = varFk_Escola
			item.Fk_Pessoal = varFk_Pessoal
			item.Nome = varNome
			item.Local = varLocal
			item.Descricao = varDescricao
			item.Montante = varMontante
			item.Mes = varMes
			item.Conclusao = varConclusao
			item.TipoNota = varTipoNota
			item.RegAutomatico = varRegAutomatico
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' Inside a web request the save is attributed to the request user's name; otherwise
			' the current thread principal's name is used. On the web path,
			' HttpContext.Current.User must be set, because its Identity is read without a check.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
	
		''' <summary>
		''' Updates a record, can be used as an alternative to the instance based method.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_NotasMensais As Integer,varAnoEconomico As Integer,varFk_Escola As Integer,varFk_Pessoal As Integer,varNome As String,varLocal As String,varDescricao As String,varMontante As Double,varMes As Integer,varConclusao As Date,varTipoNota As Integer,varRegAutomatico As Boolean,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String,varDeletedOn As Date,varDeletedBy As String)
			' A fresh instance is filled instead of loading the row first, so no read happens
			' before the save. Every column is assigned, so callers must pass the current values
			' for any columns they do not mean to change.
			Dim item as New NotasMensai()
			item.Pk_NotasMensais = varPk_NotasMensais
			item.AnoEconomico = varAnoEconomico
			item.Fk_Escola = varFk_Escola
			item.Fk_Pessoal = varFk_Pessoal
			item.Nome = varNome
			item.Local = varLocal
			item.Descricao = varDescricao
			item.Montante = varMontante
			item.Mes = varMes
			item.Conclusao = varConclusao
			item.TipoNota = varTipoNota
			item.RegAutomatico = varRegAutomatico
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' Clearing IsNew after the constructor's MarkNew makes Save update the row whose
			' PK_NotasMensais equals varPk_NotasMensais, instead of inserting a new row.
			item.IsNew = False
			' Same user attribution as in Insert: the web request user's name when there is an
			' HttpContext, otherwise the thread principal's name.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
	
#End Region
	
#Region "Columns Struct"
		''' <summary>
		''' These accessors read columns by position, so they stay right only while GetTableSchema
		''' adds columns in this same order. Example: a new column added right after Nome would make
		''' LocalColumn, at index 5, return the new column instead of Local.
		''' </summary>
		Public Shared ReadOnly Property Pk_NotasMensaisColumn As TableSchema.TableColumn
			Get
				' Going through Schema means these accessors build the table on first use, the
				' same as CreateQuery.
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property AnoEconomicoColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_EscolaColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_PessoalColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property NomeColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property LocalColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property DescricaoColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		''' <summary>
		''' Index 7 is the eighth column added, Montante, counting from the key at 0.
		''' </summary>
		Public Shared ReadOnly Property MontanteColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property MesColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property ConclusaoColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property TipoNotaColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property RegAutomaticoColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedOnColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedByColumn As TableSchema.TableColumn
			Get
				' DeletedBy is the last of the 18 columns added, hence index 17, the highest valid
				' position.
				Return Schema.Columns(17)
			End Get
		End Property

		''' <summary>
		''' Holds the column-name strings that the properties pass to GetColumnValue and
		''' SetColumnValue. Each string must equal a ColumnName set in GetTableSchema, or the
		''' property would address a column the schema does not define.
		''' </summary>
		Public Structure Columns
			Public x As Integer
			''' <summary>
			''' The key's string keeps the schema spelling "PK_NotasMensais", not the property's Pk_
			''' spelling. These are Shared fields rather than constants, and every property reads
			''' their current value on each call.
			''' </summary>
			Public Shared Pk_NotasMensais As String = "PK_NotasMensais"
			Public Shared AnoEconomico As String = "AnoEconomico"
			Public Shared Fk_Escola As String = "Fk_Escola"
			Public Shared Fk_Pessoal As String = "Fk_Pessoal"
			Public Shared Nome As String = "Nome"
			Public Shared Local As String = "Local"
			Public Shared Descricao As String = "Descricao"
			Public Shared Montante As String = "Montante"
			Public Shared Mes As String = "Mes"
			Public Shared Conclusao As String = "Conclusao"
			Public Shared TipoNota As String = "TipoNota"
			Public Shared RegAutomatico As String = "RegAutomatico"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
		End Structure
#End Region

	End Class
End Namespace
