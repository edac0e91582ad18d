' Maps rows of the dbo.RelatorioExportacaoFicheiros table to objects through SubSonic's
' ActiveRecord base, with one typed property per column. A shared table schema is built once, when
' first needed, and registered with the provider named SubSonicProviderVencimentosP. The
' constructors, Schema, CreateQuery and the positional column accessors all reach that schema
' through SetSQLProps. Property getters and setters read and write values using the name strings
' in the Columns structure, and each of those strings must match a ColumnName in the schema. The
' shared Insert and Update methods fill a fresh instance from their arguments and save it under
' the current web user name or thread user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' This is an ActiveRecord class which wraps the RelatorioExportacaoFicheiros table.
''' </summary>
<Serializable()> _
Public Class RelatorioExportacaoFicheiro
	Inherits ActiveRecord(Of RelatorioExportacaoFicheiro)

#Region " Constructors "

	''' <summary>
	''' Builds a blank record. The schema is ensured first so that column defaults can be applied,
	''' then SetDefaults fills them, and MarkNew flags the object as a new row rather than one
	''' loaded from the table.
	''' </summary>
	Public Sub New()
		Me.SetSQLProps()
		Me.InitSetDefaults()
		Me.MarkNew()
	End Sub
	''' <summary>
	''' With useDatabaseDefaults True, ForceDefaults runs instead of SetDefaults. With False,
	''' neither runs, so columns start unset and the nullable getters return their fallbacks: 0,
	''' False, or 1 January 1900. Either way the object is marked new.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		Me.SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		Me.MarkNew()
	End Sub

	''' <summary>
	''' Single point where the constructors apply SetDefaults. The loading constructors call it
	''' before LoadByKey or LoadByParam, so defaults are in place before loaded values are applied.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub

	''' <summary>
	''' Loads an existing row by the value of ID, the only column marked IsPrimaryKey. Unlike the
	''' parameterless constructor, this one does not call MarkNew.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		Me.SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' Loads the row whose column columnName equals columnValue. Pass a name from the Columns
	''' structure, such as Columns.Mes, so that it matches a ColumnName in the schema.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		Me.SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName, columnValue)
	End Sub

#End Region

#Region " Schema and Query Accessor "

	''' <summary>
	''' Shared, even though the constructors call it as Me.SetSQLProps. It only ensures the schema
	''' exists, and repeated calls do no rebuilding because GetTableSchema checks
	''' IsSchemaInitialized first.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub

	''' <summary>
	''' Lazily builds the schema on first access. CreateQuery and every Column accessor go through
	''' here, so they work even before any instance has been constructed.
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
	''' Builds the column list once. The order of the Columns.Add calls fixes the indexes 0 to 18
	''' used by IdColumn through ModifiedByColumn, so adding, removing or reordering a column here
	''' means renumbering those accessors too.
	''' </summary>
	Private Shared Sub GetTableSchema()
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("RelatorioExportacaoFicheiros", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			'columns
			Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' ID is the auto-increment primary key. Insert never assigns it, while Update sets it
			' to choose the row to change.
			colvarId.ColumnName = "ID"
			colvarId.DataType = DbType.Int32
			colvarId.MaxLength = 0
			colvarId.AutoIncrement = True
			colvarId.IsNullable = False
			colvarId.IsPrimaryKey = True
			colvarId.IsForeignKey = False
			colvarId.IsReadOnly = False

			schema.Columns.Add(colvarId)

			' The text columns are AnsiString with MaxLength values ranging from 10
			' (CodigoEscolaAgrupamento) to 500 (Observacoes). The property setters in this class
			' do no length check, so callers must keep within these limits.
			Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarTipo.ColumnName = "Tipo"
			colvarTipo.DataType = DbType.AnsiString
			colvarTipo.MaxLength = 50
			colvarTipo.AutoIncrement = False
			colvarTipo.IsNullable = True
			colvarTipo.IsPrimaryKey = False
			colvarTipo.IsForeignKey = False
			colvarTipo.IsReadOnly = False

			schema.Columns.Add(colvarTipo)

			' Ano, Mes and Sucesso are nullable, non-text columns. That is why their properties
			' come with companion HasValue properties: the plain getters cannot return null.
			Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAno.ColumnName = "Ano"
			colvarAno.DataType = DbType.Int32
			colvarAno.MaxLength = 0
			colvarAno.AutoIncrement = False
			colvarAno.IsNullable = True
			colvarAno.IsPrimaryKey = False
			colvarAno.IsForeignKey = False
			colvarAno.IsReadOnly = False

			schema.Columns.Add(colvarAno)

			Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarMes.ColumnName = "Mes"
			colvarMes.DataType = DbType.Int32
			colvarMes.MaxLength = 0
			colvarMes.AutoIncrement = False
			colvarMes.IsNullable = True
			colvarMes.IsPrimaryKey = False
			colvarMes.IsForeignKey = False
			colvarMes.IsReadOnly = False

			schema.Columns.Add(colvarMes)

			Dim colvarSucesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarSucesso.ColumnName = "Sucesso"
			colvarSucesso.DataType = DbType.Boolean
			colvarSucesso.MaxLength = 0
			colvarSucesso.AutoIncrement = False
			colvarSucesso.IsNullable = True
			colvarSucesso.IsPrimaryKey = False
			colvarSucesso.IsForeignKey = False
			colvarSucesso.IsReadOnly = False

			schema.Columns.Add(colvarSucesso)

			Dim colvarErro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarErro.ColumnName = "Erro"
			colvarErro.DataType = DbType.AnsiString
			colvarErro.MaxLength = 255
			colvarErro.AutoIncrement = False
			colvarErro.IsNullable = True
			colvarErro.IsPrimaryKey = False
			colvarErro.IsForeignKey = False
			colvarErro.IsReadOnly = False

			schema.Columns.Add(colvarErro)

			' Data and Hora are stored as text of up to 50 characters, not as date or time types.
			' Only CreatedOn and ModifiedOn use DbType.DateTime.
			Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarData.ColumnName = "Data"
			colvarData.DataType = DbType.AnsiString
			colvarData.MaxLength = 50
			colvarData.AutoIncrement = False
			colvarData.IsNullable = True
			colvarData.IsPrimaryKey = False
			colvarData.IsForeignKey = False
			colvarData.IsReadOnly = False

			schema.Columns.Add(colvarData)

			Dim colvarHora As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarHora.ColumnName = "Hora"
			colvarHora.DataType = DbType.AnsiString
			colvarHora.MaxLength = 50
			colvarHora.AutoIncrement = False
			colvarHora.IsNullable = True
			colvarHora.IsPrimaryKey = False
			colvarHora.IsForeignKey = False
			colvarHora.IsReadOnly = False

			schema.Columns.Add(colvarHora)

			Dim colvarCaminho As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCaminho.ColumnName = "Caminho"
			colvarCaminho.DataType = DbType.AnsiString
			colvarCaminho.MaxLength = 255
			colvarCaminho.AutoIncrement = False
			colvarCaminho.IsNullable = True
			colvarCaminho.IsPrimaryKey = False
			colvarCaminho.IsForeignKey = False
			colvarCaminho.IsReadOnly = False

			schema.Columns.Add(colvarCaminho)

			' CodigoEscolaAgrupamento has the tightest text limit in the table, 10 characters.
			Dim colvarCodigoEscolaAgrupamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCodigoEscolaAgrupamento.ColumnName = "CodigoEscolaAgrupamento"
			colvarCodigoEscolaAgrupamento.DataType = DbType.AnsiString
			colvarCodigoEscolaAgrupamento.MaxLength = 10
			colvarCodigoEscolaAgrupamento.AutoIncrement = False
			colvarCodigoEscolaAgrupamento.IsNullable = True
			colvarCodigoEscolaAgrupamento.IsPrimaryKey = False
			colvarCodigoEscolaAgrupamento.IsForeignKey = False
			colvarCodigoEscolaAgrupamento.IsReadOnly = False

			schema.Columns.Add(colvarCodigoEscolaAgrupamento)

			Dim colvarNomeResponsavel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNomeResponsavel.ColumnName = "NomeResponsavel"
			colvarNomeResponsavel.DataType = DbType.AnsiString
			colvarNomeResponsavel.MaxLength = 255
			colvarNomeResponsavel.AutoIncrement = False
			colvarNomeResponsavel.IsNullable = True
			colvarNomeResponsavel.IsPrimaryKey = False
			colvarNomeResponsavel.IsForeignKey = False
			colvarNomeResponsavel.IsReadOnly = False

			schema.Columns.Add(colvarNomeResponsavel)

			Dim colvarEmailResponsavel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarEmailResponsavel.ColumnName = "EmailResponsavel"
			colvarEmailResponsavel.DataType = DbType.AnsiString
			colvarEmailResponsavel.MaxLength = 255
			colvarEmailResponsavel.AutoIncrement = False
			colvarEmailResponsavel.IsNullable = True
			colvarEmailResponsavel.IsPrimaryKey = False
			colvarEmailResponsavel.IsForeignKey = False
			colvarEmailResponsavel.IsReadOnly = False

			schema.Columns.Add(colvarEmailResponsavel)

			Dim colvarTelefoneResponsavel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarTelefoneResponsavel.ColumnName = "TelefoneResponsavel"
			colvarTelefoneResponsavel.DataType = DbType.AnsiString
			colvarTelefoneResponsavel.MaxLength = 20
			colvarTelefoneResponsavel.AutoIncrement = False
			colvarTelefoneResponsavel.IsNullable = True
			colvarTelefoneResponsavel.IsPrimaryKey = False
			colvarTelefoneResponsavel.IsForeignKey = False
			colvarTelefoneResponsavel.IsReadOnly = False

			schema.Columns.Add(colvarTelefoneResponsavel)

			Dim colvarFaxResponsavel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFaxResponsavel.ColumnName = "FaxResponsavel"
			colvarFaxResponsavel.DataType = DbType.AnsiString
			colvarFaxResponsavel.MaxLength = 20
			colvarFaxResponsavel.AutoIncrement = False
			colvarFaxResponsavel.IsNullable = True
			colvarFaxResponsavel.IsPrimaryKey = False
			colvarFaxResponsavel.IsForeignKey = False
			colvarFaxResponsavel.IsReadOnly = False

			schema.Columns.Add(colvarFaxResponsavel)

			Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarObservacoes.ColumnName = "Observacoes"
			colvarObservacoes.DataType = DbType.AnsiString
			colvarObservacoes.MaxLength = 500
			colvarObservacoes.AutoIncrement = False
			colvarObservacoes.IsNullable = True
			colvarObservacoes.IsPrimaryKey = False
			colvarObservacoes.IsForeignKey = False
			colvarObservacoes.IsReadOnly = False

			schema.Columns.Add(colvarObservacoes)

			' CreatedOn and ModifiedOn are nullable DateTime columns. Their properties map null to
			' 1 January 1900 instead of exposing Nullable.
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

			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 255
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
			colvarModifiedBy.MaxLength = 255
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False

			schema.Columns.Add(colvarModifiedBy)

			' BaseSchema is set before the schema is registered with the provider. From then on,
			' Schema returns this same instance instead of rebuilding it.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderVencimentosP").AddSchema("RelatorioExportacaoFicheiros", schema)
		End If
	End Sub

	''' <summary>
	''' Returns a query over this table. Going through Schema ensures the schema has been built and
	''' registered first.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function

#End Region

#Region " Props "

	''' <summary>
	''' Id is not nullable, so it is read directly as Integer with no fallback value.
	''' </summary>
	<XmlAttribute("Id")> _
	Public Property Id() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Id)
		End Get
		Set(ByVal Value As Integer)
			SetColumnValue(Columns.Id, Value)
		End Set
	End Property

	<XmlAttribute("Tipo")> _
	Public Property Tipo() As String
		Get
			Return GetColumnValue(Of String)(Columns.Tipo)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.Tipo, Value)
		End Set
	End Property

	''' <summary>
	''' A null Ano reads as 0, so a 0 here cannot tell an empty column from a stored zero. Check
	''' AnoHasValue to tell the two apart.
	''' </summary>
	<XmlAttribute("Ano")> _
	Public Property Ano() As Integer
		Get
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal Value As Integer)
			SetColumnValue(Columns.Ano, Value)
		End Set
	End Property

	''' <summary>
	''' XmlIgnore keeps this flag out of XML output. Only the Ano attribute is written, and a null
	''' Ano is written as 0 because serialization reads the getter.
	''' </summary>
	<XmlIgnore()> _
	Public Property AnoHasValue() As Boolean
		Get
			If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Ano) Is Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal Value As Boolean)
			' Setting False clears the column to null. Setting True writes the 0 placeholder only
			' when the column is null: a null Ano becomes 0, while an existing 3 stays 3.
			Dim test = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
			If Not value Then
				SetColumnValue(Columns.Ano, Nothing)
			Else
				If value And test Is Nothing Then
					SetColumnValue(Columns.Ano, 0)
				End If
			End If
		End Set
	End Property

	''' <summary>
	''' Same null-to-0 rule as Ano. Use MesHasValue to tell an empty Mes from a stored 0.
	''' </summary>
	<XmlAttribute("Mes")> _
	Public Property Mes() As Integer
		Get
			Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal Value As Integer)
			SetColumnValue(Columns.Mes, Value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property MesHasValue() As Boolean
		Get
			If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal Value As Boolean)
			' Setting False clears Mes to null. Setting True stores 0 only if Mes was null, so an
			' existing month number is kept.
			Dim test = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
			If Not value Then
				SetColumnValue(Columns.Mes, Nothing)
			Else
				If value And test Is Nothing Then
					SetColumnValue(Columns.Mes, 0)
				End If
			End If
		End Set
	End Property

	''' <summary>
	''' A null Sucesso reads as False, exactly like a stored False. SucessoHasValue separates the
	''' two cases.
	''' </summary>
	<XmlAttribute("Sucesso")> _
	Public Property Sucesso() As Boolean
		Get
			Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Sucesso)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal Value As Boolean)
			SetColumnValue(Columns.Sucesso, Value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property SucessoHasValue() As Boolean
		Get
			If Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Sucesso) Is Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal Value As Boolean)
			' Setting True writes False only when the column is null, so an existing True or False
			' is left unchanged. Setting False clears it to null.
			Dim test = GetColumnValue(Of Nullable(Of Boolean))(Columns.Sucesso)
			If Not value Then
				SetColumnValue(Columns.Sucesso, Nothing)
			Else
				If value And test Is Nothing Then
					SetColumnValue(Columns.Sucesso, False)
				End If
			End If
		End Set
	End Property

	<XmlAttribute("Erro")> _
	Public Property Erro() As String
		Get
			Return GetColumnValue(Of String)(Columns.Erro)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.Erro, Value)
		End Set
	End Property

	''' <summary>
	''' Data is plain text of up to 50 characters. No date format is checked or applied here.
	''' </summary>
	<XmlAttribute("Data")> _
	Public Property Data() As String
		Get
			Return GetColumnValue(Of String)(Columns.Data)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.Data, Value)
		End Set
	End Property

	<XmlAttribute("Hora")> _
	Public Property Hora() As String
		Get
			Return GetColumnValue(Of String)(Columns.Hora)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.Hora, Value)
		End Set
	End Property

	<XmlAttribute("Caminho")> _
	Public Property Caminho() As String
		Get
			Return GetColumnValue(Of String)(Columns.Caminho)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.Caminho, Value)
		End Set
	End Property

	<XmlAttribute("CodigoEscolaAgrupamento")> _
	Public Property CodigoEscolaAgrupamento() As String
		Get
			Return GetColumnValue(Of String)(Columns.CodigoEscolaAgrupamento)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.CodigoEscolaAgrupamento, Value)
		End Set
	End Property

	<XmlAttribute("NomeResponsavel")> _
	Public Property NomeResponsavel() As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeResponsavel)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.NomeResponsavel, Value)
		End Set
	End Property

	<XmlAttribute("EmailResponsavel")> _
	Public Property EmailResponsavel() As String
		Get
			Return GetColumnValue(Of String)(Columns.EmailResponsavel)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.EmailResponsavel, Value)
		End Set
	End Property

	<XmlAttribute("TelefoneResponsavel")> _
	Public Property TelefoneResponsavel() As String
		Get
			Return GetColumnValue(Of String)(Columns.TelefoneResponsavel)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.TelefoneResponsavel, Value)
		End Set
	End Property

	<XmlAttribute("FaxResponsavel")> _
	Public Property FaxResponsavel() As String
		Get
			Return GetColumnValue(Of String)(Columns.FaxResponsavel)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.FaxResponsavel, Value)
		End Set
	End Property

	<XmlAttribute("Observacoes")> _
	Public Property Observacoes() As String
		Get
			Return GetColumnValue(Of String)(Columns.Observacoes)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.Observacoes, Value)
		End Set
	End Property

	''' <summary>
	''' A null CreatedOn reads as the fixed placeholder 1 January 1900. Test CreatedOnHasValue
	''' rather than comparing against a date.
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
		Set(ByVal Value As DateTime)
			SetColumnValue(Columns.CreatedOn, Value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal Value As Boolean)
			' Setting True stores 1 January 1900 only when the column is null, so an existing
			' timestamp stays as it was. Setting False clears the column to null.
			Dim test = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			Else
				If value And test Is Nothing Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End If
		End Set
	End Property

	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.CreatedBy, Value)
		End Set
	End Property

	''' <summary>
	''' Same placeholder rule as CreatedOn: null reads as 1 January 1900, and ModifiedOnHasValue
	''' reveals whether a real value is stored.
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
		Set(ByVal Value As DateTime)
			SetColumnValue(Columns.ModifiedOn, Value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal Value As Boolean)
			' Setting True fills the 1 January 1900 placeholder only if ModifiedOn is null.
			' Setting False clears it to null.
			Dim test = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			Else
				If value And test Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End If
		End Set
	End Property

	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal Value As String)
			SetColumnValue(Columns.ModifiedBy, Value)
		End Set
	End Property

#End Region

#Region " ObjectDataSource support "


	''' <summary>
	''' Inserts a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Insert(ByVal varTipo As String, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varSucesso As Boolean, ByVal varErro As String, ByVal varData As String, ByVal varHora As String, ByVal varCaminho As String, ByVal varCodigoEscolaAgrupamento As String, ByVal varNomeResponsavel As String, ByVal varEmailResponsavel As String, ByVal varTelefoneResponsavel As String, ByVal varFaxResponsavel As String, ByVal varObservacoes As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		' The parameterless constructor applies SetDefaults and marks the item new. Id is never
		' assigned because the column is auto-increment.
		Dim item As New RelatorioExportacaoFicheiro()

		item.Tipo = varTipo

		' Ano, Mes and Sucesso are taken as plain Integer and Boolean, so this method always
		' stores a value in them and cannot leave them null.
		item.Ano = varAno

		item.Mes = varMes

		item.Sucesso = varSucesso

		item.Erro = varErro

		item.Data = varData

		item.Hora = varHora

		item.Caminho = varCaminho

		item.CodigoEscolaAgrupamento = varCodigoEscolaAgrupamento

		item.NomeResponsavel = varNomeResponsavel

		item.EmailResponsavel = varEmailResponsavel

		item.TelefoneResponsavel = varTelefoneResponsavel

		item.FaxResponsavel = varFaxResponsavel

		item.Observacoes = varObservacoes

		' CreatedOn and ModifiedOn are stored exactly as passed. That includes the 1 January 1900
		' placeholder if a caller passes a value read from a null column.
		item.CreatedOn = varCreatedOn

		item.CreatedBy = varCreatedBy

		item.ModifiedOn = varModifiedOn

		item.ModifiedBy = varModifiedBy

		' The name given to Save comes from the web request's user when an HTTP context exists,
		' and from the current thread's principal otherwise.
		If Not System.Web.HttpContext.Current Is Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

	''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Update(ByVal varId As Integer, ByVal varTipo As String, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varSucesso As Boolean, ByVal varErro As String, ByVal varData As String, ByVal varHora As String, ByVal varCaminho As String, ByVal varCodigoEscolaAgrupamento As String, ByVal varNomeResponsavel As String, ByVal varEmailResponsavel As String, ByVal varTelefoneResponsavel As String, ByVal varFaxResponsavel As String, ByVal varObservacoes As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		' The row is not read from the table first; the object is filled only from the arguments.
		' Callers should pass the current values of any fields that are meant to stay unchanged.
		Dim item As New RelatorioExportacaoFicheiro()

		' Id selects the row to change, so it must be the ID of an existing row.
		item.Id = varId

		item.Tipo = varTipo

		item.Ano = varAno

		item.Mes = varMes

		item.Sucesso = varSucesso

		item.Erro = varErro

		item.Data = varData

		item.Hora = varHora

		item.Caminho = varCaminho

		item.CodigoEscolaAgrupamento = varCodigoEscolaAgrupamento

		item.NomeResponsavel = varNomeResponsavel

		item.EmailResponsavel = varEmailResponsavel

		item.TelefoneResponsavel = varTelefoneResponsavel

		item.FaxResponsavel = varFaxResponsavel

		item.Observacoes = varObservacoes

		item.CreatedOn = varCreatedOn

		item.CreatedBy = varCreatedBy

		item.ModifiedOn = varModifiedOn

		item.ModifiedBy = varModifiedBy

		' IsNew is cleared after the properties are set and before Save. Without it, the item
		' would keep the new-row mark from the parameterless constructor and the save would not
		' target the row with this Id.
		item.IsNew = False
		' Same user-name choice as Insert: the HTTP context user when present, otherwise the
		' thread principal.
		If Not System.Web.HttpContext.Current Is Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

#End Region


#Region " Columns Struct "

	''' <summary>
	''' Positional accessors: each index must match the order in which GetTableSchema adds columns.
	''' For example, index 0 is ID because it is the first column added.
	''' </summary>
	Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
		Get
			' Index 2 is Ano because Ano is the third column added, after ID and Tipo.
			Return Schema.Columns(2)
		End Get
	End Property
	Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	Public Shared ReadOnly Property SucessoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	Public Shared ReadOnly Property ErroColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
		Get
			' Index 6 is Data, the seventh column added.
			Return Schema.Columns(6)
		End Get
	End Property
	Public Shared ReadOnly Property HoraColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	Public Shared ReadOnly Property CaminhoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	Public Shared ReadOnly Property CodigoEscolaAgrupamentoColumn() As TableSchema.TableColumn
		Get
			' Index 9 is CodigoEscolaAgrupamento, added after Caminho.
			Return Schema.Columns(9)
		End Get
	End Property
	Public Shared ReadOnly Property NomeResponsavelColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	Public Shared ReadOnly Property EmailResponsavelColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	Public Shared ReadOnly Property TelefoneResponsavelColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(12)
		End Get
	End Property
	Public Shared ReadOnly Property FaxResponsavelColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(13)
		End Get
	End Property
	Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
		Get
			' Index 14 is Observacoes, the last of the descriptive columns before the four audit
			' columns.
			Return Schema.Columns(14)
		End Get
	End Property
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
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			' Index 18 is ModifiedBy, the last of the 19 columns added in GetTableSchema.
			Return Schema.Columns(18)
		End Get
	End Property

	''' <summary>
	''' Holds the column names used as keys by every property getter and setter, and available to
	''' the constructor that loads by column. Each string must equal a ColumnName set in
	''' GetTableSchema.
	''' </summary>
	Public Structure Columns
		''' <summary>
		''' A Visual Basic Structure must declare at least one instance member, and this field
		''' provides it. None of the code reads or writes it.
		''' </summary>
		Dim x As Integer
		''' <summary>
		''' The column is named ID in upper case here and in the schema, unlike the Id property that
		''' reads it.
		''' </summary>
		Public Shared Id As String = "ID"
		Public Shared Tipo As String = "Tipo"
		Public Shared Ano As String = "Ano"
		Public Shared Mes As String = "Mes"
		Public Shared Sucesso As String = "Sucesso"
		Public Shared Erro As String = "Erro"
		Public Shared Data As String = "Data"
		Public Shared Hora As String = "Hora"
		Public Shared Caminho As String = "Caminho"
		Public Shared CodigoEscolaAgrupamento As String = "CodigoEscolaAgrupamento"
		Public Shared NomeResponsavel As String = "NomeResponsavel"
		Public Shared EmailResponsavel As String = "EmailResponsavel"
		Public Shared TelefoneResponsavel As String = "TelefoneResponsavel"
		Public Shared FaxResponsavel As String = "FaxResponsavel"
		Public Shared Observacoes As String = "Observacoes"
		''' <summary>
		''' CreatedOn through ModifiedBy are filled by Insert and Update directly from their
		''' arguments.
		''' </summary>
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
	End Structure

#End Region

End Class
End Namespace
