' Maps one row of the S_Bonificacoes table onto an object whose typed properties read and write
' column values by name through the base record's GetColumnValue and SetColumnValue. The table
' description is built once, on first use. It is stored as the shared base schema and registered
' with the named provider, so every constructor, Schema and the typed column accessors go through
' SetSQLProps before any column is touched. Nullable columns are exposed as plain values with a
' placeholder standing in for null. Each is paired with a HasValue property that reads or clears
' the underlying null. Shared Insert and Update build a record from flat arguments and save it
' under the current user's name.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' Active record for the dbo.S_Bonificacoes table, reached through the SubSonicProviderGallerex
''' provider. Each school defines its own bonus types here.
''' </summary>
<Serializable()> _
Public Class Bonificaco
	Inherits ActiveRecord(Of Bonificaco)

#Region " .ctors and Default Settings "

	''' <summary>
	''' Creates an unsaved record with the values from SetDefaults applied, marked new so that its
	''' first Save inserts a row.
	''' </summary>
	Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub

	''' <summary>
	''' Unlike the parameterless constructor, SetDefaults is skipped here, and ForceDefaults is
	''' called only when useDatabaseDefaults is True; otherwise the columns stay unset until
	''' assigned.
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
	''' The schema has to exist before LoadByKey so that the key column is known; defaults are
	''' applied first and then replaced by whatever the load finds.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' Loads by any column and value pair instead of by primary key, for example Columns.Ordem with
	''' 3.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName, columnValue)
	End Sub

	''' <summary>
	''' Runs from every constructor and from Schema; after the first call it costs little, because
	''' GetTableSchema returns at once when the schema is already initialized.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub

#End Region

#Region " Schema and Query Accessor  "

	''' <summary>
	''' Builds the schema lazily, so shared members such as CreateQuery or the typed columns work
	''' even before any instance has been constructed.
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
	''' The order of the Add calls below fixes the indexes used by the typed column accessors, so
	''' inserting or reordering a column here shifts what PercentagemColumn and the others return.
	''' </summary>
	Private Shared Sub GetTableSchema()
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim tbl As New TableSchema.Table("S_Bonificacoes", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
			tbl.Columns = New TableSchema.TableColumnCollection()
			tbl.SchemaName = "dbo"
			'columns

			Dim colvarPk_Bonificacao As New TableSchema.TableColumn(tbl)
			colvarPk_Bonificacao.ColumnName = "PK_Bonificacao"
			colvarPk_Bonificacao.DataType = DbType.Int32
			colvarPk_Bonificacao.MaxLength = 0
			' Because the key is auto-increment, Insert never assigns Pk_Bonificacao and leaves
			' the value to the database.
			colvarPk_Bonificacao.AutoIncrement = True
			colvarPk_Bonificacao.IsNullable = False
			colvarPk_Bonificacao.IsPrimaryKey = True
			colvarPk_Bonificacao.IsForeignKey = False
			colvarPk_Bonificacao.IsReadOnly = False
			tbl.Columns.Add(colvarPk_Bonificacao)

			Dim colvarFk_Escola As New TableSchema.TableColumn(tbl)
			colvarFk_Escola.ColumnName = "FK_Escola"
			colvarFk_Escola.DataType = DbType.Int32
			colvarFk_Escola.MaxLength = 0
			colvarFk_Escola.AutoIncrement = False
			colvarFk_Escola.IsNullable = True
			colvarFk_Escola.IsPrimaryKey = False
			colvarFk_Escola.IsForeignKey = False
			colvarFk_Escola.IsReadOnly = False
			tbl.Columns.Add(colvarFk_Escola)

			Dim colvarTipoBonificacao As New TableSchema.TableColumn(tbl)
			colvarTipoBonificacao.ColumnName = "TipoBonificacao"
			colvarTipoBonificacao.DataType = DbType.Int32
			colvarTipoBonificacao.MaxLength = 0
			colvarTipoBonificacao.AutoIncrement = False
			colvarTipoBonificacao.IsNullable = True
			colvarTipoBonificacao.IsPrimaryKey = False
			colvarTipoBonificacao.IsForeignKey = False
			colvarTipoBonificacao.IsReadOnly = False
			tbl.Columns.Add(colvarTipoBonificacao)

			Dim colvarPercentagem As New TableSchema.TableColumn(tbl)
			colvarPercentagem.ColumnName = "Percentagem"
			colvarPercentagem.DataType = DbType.Boolean
			colvarPercentagem.MaxLength = 0
			colvarPercentagem.AutoIncrement = False
			colvarPercentagem.IsNullable = True
			colvarPercentagem.IsPrimaryKey = False
			colvarPercentagem.IsForeignKey = False
			colvarPercentagem.IsReadOnly = False
			tbl.Columns.Add(colvarPercentagem)

			Dim colvarBonificacao As New TableSchema.TableColumn(tbl)
			colvarBonificacao.ColumnName = "Bonificacao"
			' String columns are declared with a maximum length (255 here, 50 for the user name
			' columns), unlike the numeric and date columns, which use 0.
			colvarBonificacao.DataType = DbType.AnsiString
			colvarBonificacao.MaxLength = 255
			colvarBonificacao.AutoIncrement = False
			colvarBonificacao.IsNullable = True
			colvarBonificacao.IsPrimaryKey = False
			colvarBonificacao.IsForeignKey = False
			colvarBonificacao.IsReadOnly = False
			tbl.Columns.Add(colvarBonificacao)

			Dim colvarOrdem As New TableSchema.TableColumn(tbl)
			colvarOrdem.ColumnName = "Ordem"
			colvarOrdem.DataType = DbType.Int32
			colvarOrdem.MaxLength = 0
			colvarOrdem.AutoIncrement = False
			colvarOrdem.IsNullable = True
			colvarOrdem.IsPrimaryKey = False
			colvarOrdem.IsForeignKey = False
			colvarOrdem.IsReadOnly = False
			tbl.Columns.Add(colvarOrdem)

			Dim colvarCreatedOn As New TableSchema.TableColumn(tbl)
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = False
			colvarCreatedOn.IsNullable = True
			colvarCreatedOn.IsPrimaryKey = False
			colvarCreatedOn.IsForeignKey = False
			colvarCreatedOn.IsReadOnly = False
			tbl.Columns.Add(colvarCreatedOn)

			Dim colvarCreatedBy As New TableSchema.TableColumn(tbl)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 50
			colvarCreatedBy.AutoIncrement = False
			colvarCreatedBy.IsNullable = True
			colvarCreatedBy.IsPrimaryKey = False
			colvarCreatedBy.IsForeignKey = False
			colvarCreatedBy.IsReadOnly = False
			tbl.Columns.Add(colvarCreatedBy)

			Dim colvarModifiedOn As New TableSchema.TableColumn(tbl)
			colvarModifiedOn.ColumnName = "ModifiedOn"
			colvarModifiedOn.DataType = DbType.DateTime
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = False
			colvarModifiedOn.IsNullable = True
			colvarModifiedOn.IsPrimaryKey = False
			colvarModifiedOn.IsForeignKey = False
			colvarModifiedOn.IsReadOnly = False
			tbl.Columns.Add(colvarModifiedOn)

			Dim colvarModifiedBy As New TableSchema.TableColumn(tbl)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 50
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False
			tbl.Columns.Add(colvarModifiedBy)

			' The table is assigned to BaseSchema before it is registered, so that Schema returns
			' it. Registering it under the table name makes it available through the named
			' provider.
			BaseSchema = tbl
			DataService.Providers("SubSonicProviderGallerex").AddSchema("S_Bonificacoes", tbl)
		End If
	End Sub

	''' <summary>
	''' Returns a query over this table built from the lazily created schema.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function

#End Region

#Region " Props"

	<XmlAttribute("Pk_Bonificacao")> _
	Public Property Pk_Bonificacao() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_Bonificacao)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_Bonificacao, value)
		End Set
	End Property

	''' <summary>
	''' A null FK_Escola reads back as 0, so this getter alone cannot tell 0 apart from null; use
	''' Fk_EscolaHasValue for that.
	''' </summary>
	<XmlAttribute("Fk_Escola")> _
	Public Property Fk_Escola() As Integer
		Get
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Escola, value)
		End Set
	End Property

	''' <summary>
	''' The setter writes null when given False. When given True and the column is null, it writes
	''' 0. When given True and a value is already stored, it changes nothing. For example, with
	''' FK_Escola null, setting this to True stores 0 and the getter then returns True.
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
			Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
			If Not value Then
				SetColumnValue(Columns.Fk_Escola, Nothing)
			ElseIf value And Not hasValue.HasValue Then
				SetColumnValue(Columns.Fk_Escola, 0)
			End If
		End Set
	End Property

	<XmlAttribute("TipoBonificacao")> _
	Public Property TipoBonificacao() As Integer
		Get
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoBonificacao)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.TipoBonificacao, value)
		End Set
	End Property

	''' <summary>
	''' Same rules as Fk_EscolaHasValue, applied to TipoBonificacao.
	''' </summary>
	<XmlIgnore()> _
	Public Property TipoBonificacaoHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.TipoBonificacao).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoBonificacao)
			If Not value Then
				SetColumnValue(Columns.TipoBonificacao, Nothing)
			ElseIf value And Not hasValue.HasValue Then
				SetColumnValue(Columns.TipoBonificacao, 0)
			End If
		End Set
	End Property

	''' <summary>
	''' A null Percentagem reads back as False, so use PercentagemHasValue to tell a stored False
	''' apart from null.
	''' </summary>
	<XmlAttribute("Percentagem")> _
	Public Property Percentagem() As Boolean
		Get
			Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Percentagem)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Percentagem, value)
		End Set
	End Property

	''' <summary>
	''' Given True on a null column, the setter writes False; given False, it writes null.
	''' </summary>
	<XmlIgnore()> _
	Public Property PercentagemHasValue() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.Percentagem).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim hasValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Percentagem)
			If Not value Then
				SetColumnValue(Columns.Percentagem, Nothing)
			ElseIf value And Not hasValue.HasValue Then
				SetColumnValue(Columns.Percentagem, False)
			End If
		End Set
	End Property

	''' <summary>
	''' Strings are not mapped to a placeholder, so a null column reads back as Nothing.
	''' </summary>
	<XmlAttribute("Bonificacao")> _
	Public Property Bonificacao() As String
		Get
			Return GetColumnValue(Of String)(Columns.Bonificacao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Bonificacao, value)
		End Set
	End Property

	<XmlAttribute("Ordem")> _
	Public Property Ordem() As Integer
		Get
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Ordem, value)
		End Set
	End Property

	''' <summary>
	''' Same rules as the other HasValue properties: False clears Ordem to null, and True on a null
	''' Ordem stores 0.
	''' </summary>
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
			Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
			If Not value Then
				SetColumnValue(Columns.Ordem, Nothing)
			ElseIf value And Not hasValue.HasValue Then
				SetColumnValue(Columns.Ordem, 0)
			End If
		End Set
	End Property

	''' <summary>
	''' A null CreatedOn reads back as 1 January 1900; CreatedOnHasValue tells that placeholder
	''' apart from a stored date.
	''' </summary>
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
			Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If Not result.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property

	''' <summary>
	''' Given True on a null column, the setter writes 1 January 1900, the same placeholder the
	''' getter returns for null.
	''' </summary>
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
			Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf value And Not hasValue.HasValue Then
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property

	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property

	''' <summary>
	''' Uses the same 1 January 1900 placeholder for null as CreatedOn.
	''' </summary>
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
		Get
			Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not result.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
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
			Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf value And Not hasValue.HasValue Then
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

#End Region

#Region " ObjectDataSource support"

	''' <summary>
	''' Each nullable column is set to a concrete value here, so a row inserted this way has no
	''' nulls in those columns; the primary key is left to the database.
	''' </summary>
	Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varTipoBonificacao As Integer, ByVal varPercentagem As Boolean, ByVal varBonificacao As String, ByVal varOrdem As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		Dim item As Bonificaco = New Bonificaco()
		item.Fk_Escola = varFk_Escola
		item.TipoBonificacao = varTipoBonificacao
		item.Percentagem = varPercentagem
		item.Bonificacao = varBonificacao
		item.Ordem = varOrdem
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		' Under a web request, the save is attributed to the request user's name; outside one, it
		' falls back to the thread principal's name.
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

	''' <summary>
	''' Builds a fresh record instead of loading the existing row, so every column is overwritten
	''' with the arguments, including CreatedOn and CreatedBy.
	''' </summary>
	Public Shared Sub Update(ByVal varPk_Bonificacao As Integer, ByVal varFk_Escola As Integer, ByVal varTipoBonificacao As Integer, ByVal varPercentagem As Boolean, ByVal varBonificacao As String, ByVal varOrdem As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		Dim item As Bonificaco = New Bonificaco()
		item.Pk_Bonificacao = varPk_Bonificacao
		item.Fk_Escola = varFk_Escola
		item.TipoBonificacao = varTipoBonificacao
		item.Percentagem = varPercentagem
		item.Bonificacao = varBonificacao
		item.Ordem = varOrdem
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		' Marks the record as existing, so Save writes to the row with the given Pk_Bonificacao
		' instead of inserting another row.
		item.IsNew = False
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

#End Region

#Region " Typed Columns"

	''' <summary>
	''' Indexes 0 to 9 follow the order in which GetTableSchema adds the columns, starting with the
	''' primary key at 0.
	''' </summary>
	Public Shared ReadOnly Property Pk_BonificacaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property

	Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property

	Public Shared ReadOnly Property TipoBonificacaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property

	Public Shared ReadOnly Property PercentagemColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property

	Public Shared ReadOnly Property BonificacaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property

	Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property

	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property

	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property

	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property

	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property

#End Region

#Region " Columns Struct"
	''' <summary>
	''' Holds the column names exactly as the table stores them. The property getters and setters
	''' pass these strings to GetColumnValue and SetColumnValue, so each must match a ColumnName in
	''' the schema, for example "PK_Bonificacao" with a capital K.
	''' </summary>
	Public Structure Columns
		Dim x As Integer
		Public Shared Pk_Bonificacao As String = "PK_Bonificacao"
		Public Shared Fk_Escola As String = "FK_Escola"
		Public Shared TipoBonificacao As String = "TipoBonificacao"
		Public Shared Percentagem As String = "Percentagem"
		Public Shared Bonificacao As String = "Bonificacao"
		Public Shared Ordem As String = "Ordem"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
	End Structure

#End Region

End Class
End Namespace
