' Maps one row of the dbo.Descontos table onto a SubSonic ActiveRecord object, reached through the
' data provider named SubSonicProviderInovarPessoal. A shared table schema is built on first need
' by GetTableSchema and registered with that provider. The constructors, the Schema property,
' CreateQuery and the index-based *Column properties all go through it, so the column order fixed
' there is a contract they rely on. Typed properties read and write through the base class using
' the column-name strings in the Columns structure. Nullable numeric and date columns are
' flattened to 0 or a fixed fallback date, with a paired HasValue flag to tell NULL apart. The
' shared Insert and Update helpers fill a fresh instance from their arguments and save it under
' the current web or thread user name.
Option Strict Off
Imports System
Imports SubSonic
Imports System.Xml.Serialization
Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Serializable, together with the XmlAttribute marks on the model properties, lets an instance
	''' be written out by runtime serialization or XmlSerializer. The HasValue flags are XmlIgnore,
	''' so in XML a NULL number appears as 0 and a NULL date as the fallback date, the same as real
	''' stored values.
	''' </summary>
	<Serializable()> _
	Public Class Desconto
		Inherits ActiveRecord(Of Desconto)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a new, unsaved row. The schema is ensured first so the base class knows the
		''' columns before SetDefaults runs. MarkNew then flags the record so a later Save inserts
		''' rather than updates.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, SetDefaults is never called here. True runs
		''' ForceDefaults instead, and False applies no defaults step at all before the record is
		''' marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults
			End If
			MarkNew
		End Sub
		
		''' <summary>
		''' Wraps the base SetDefaults so that three constructors share one call.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary-key value. MarkNew is not called here, so the new or
		''' loaded state is left to the load step instead of being forced.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			' Defaults are applied before loading, so any column value filled by the load replaces
			' the default.
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' columnName must be a database column name, as held in Columns (for example Columns.Nc,
		''' which is "NC"), not the property name.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Cheap to call repeatedly: GetTableSchema does nothing once IsSchemaInitialized is true,
		''' which is why every constructor can start with it.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region ".Props"
		
		''' <summary>
		''' Builds the shared schema lazily the first time it is read. CreateQuery and every *Column
		''' property go through here, so they work even before any instance has been constructed.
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
		''' The body runs only while IsSchemaInitialized is false. The Add calls below fix the
		''' column order that the *Column properties index into: 22 columns, with PK_Desconto at 0
		''' and Bic_Swift at 21. Inserting or reordering a column here shifts those indexes.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If (Not IsSchemaInitialized) Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("Descontos", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_Desconto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_Desconto.ColumnName = "PK_Desconto"
				colvarPk_Desconto.DataType = DbType.Int32
				colvarPk_Desconto.MaxLength = 0
				' AutoIncrement marks the key as assigned by the database, which is why Insert
				' never sets Pk_Desconto. It is also the only column declared non-nullable.
				colvarPk_Desconto.AutoIncrement = true
				colvarPk_Desconto.IsNullable = false
				colvarPk_Desconto.IsPrimaryKey = true
				colvarPk_Desconto.IsForeignKey = false
				colvarPk_Desconto.IsReadOnly = false
				schema.Columns.Add(colvarPk_Desconto)
				
				Dim colvarDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' This column is named Desconto, like the class, but its property is DescontoX.
				' Columns.DescontoX maps back to the string "Desconto".
				colvarDesconto.ColumnName = "Desconto"
				' AnsiString is non-Unicode text. MaxLength gives the limit per column: 255 for
				' descriptive text, 50 for code-like fields such as NConta, NC and Bic_Swift, and
				' 100 for the CreatedBy and ModifiedBy user names.
				colvarDesconto.DataType = DbType.AnsiString
				colvarDesconto.MaxLength = 255
				colvarDesconto.AutoIncrement = false
				colvarDesconto.IsNullable = true
				colvarDesconto.IsPrimaryKey = false
				colvarDesconto.IsForeignKey = false
				colvarDesconto.IsReadOnly = false
				schema.Columns.Add(colvarDesconto)
				
				Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescricao.ColumnName = "Descricao"
				colvarDescricao.DataType = DbType.AnsiString
				colvarDescricao.MaxLength = 255
				colvarDescricao.AutoIncrement = false
				colvarDescricao.IsNullable = true
				colvarDescricao.IsPrimaryKey = false
				colvarDescricao.IsForeignKey = false
				colvarDescricao.IsReadOnly = false
				schema.Columns.Add(colvarDescricao)
				
				Dim colvarNConta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNConta.ColumnName = "NConta"
				colvarNConta.DataType = DbType.AnsiString
				colvarNConta.MaxLength = 50
				colvarNConta.AutoIncrement = false
				colvarNConta.IsNullable = true
				colvarNConta.IsPrimaryKey = false
				colvarNConta.IsForeignKey = false
				colvarNConta.IsReadOnly = false
				schema.Columns.Add(colvarNConta)
				
				Dim colvarMorada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarMorada.ColumnName = "Morada"
				colvarMorada.DataType = DbType.AnsiString
				colvarMorada.MaxLength = 255
				colvarMorada.AutoIncrement = false
				colvarMorada.IsNullable = true
				colvarMorada.IsPrimaryKey = false
				colvarMorada.IsForeignKey = false
				colvarMorada.IsReadOnly = false
				schema.Columns.Add(colvarMorada)
				
				Dim colvarMorada2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarMorada2.ColumnName = "Morada2"
				colvarMorada2.DataType = DbType.AnsiString
				colvarMorada2.MaxLength = 255
				colvarMorada2.AutoIncrement = false
				colvarMorada2.IsNullable = true
				colvarMorada2.IsPrimaryKey = false
				colvarMorada2.IsForeignKey = false
				colvarMorada2.IsReadOnly = false
				schema.Columns.Add(colvarMorada2)
				
				Dim colvarIDCodigoPostal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDCodigoPostal.ColumnName = "IDCodigoPostal"
				' IDCodigoPostal, TipoDesconto, Ordem and Arredondamento are nullable Int32
				' columns. Each is exposed below as an Integer property plus a HasValue flag.
				colvarIDCodigoPostal.DataType = DbType.Int32
				colvarIDCodigoPostal.MaxLength = 0
				colvarIDCodigoPostal.AutoIncrement = false
				colvarIDCodigoPostal.IsNullable = true
				colvarIDCodigoPostal.IsPrimaryKey = false
				' Declared with IsForeignKey false, so the schema records no relation for this
				' column and the ForeignKey Properties region has nothing to expose.
				colvarIDCodigoPostal.IsForeignKey = false
				colvarIDCodigoPostal.IsReadOnly = false
				schema.Columns.Add(colvarIDCodigoPostal)
				
				Dim colvarTipoDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTipoDesconto.ColumnName = "TipoDesconto"
				colvarTipoDesconto.DataType = DbType.Int32
				colvarTipoDesconto.MaxLength = 0
				colvarTipoDesconto.AutoIncrement = false
				colvarTipoDesconto.IsNullable = true
				colvarTipoDesconto.IsPrimaryKey = false
				colvarTipoDesconto.IsForeignKey = false
				colvarTipoDesconto.IsReadOnly = false
				schema.Columns.Add(colvarTipoDesconto)
				
				Dim colvarNc As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNc.ColumnName = "NC"
				colvarNc.DataType = DbType.AnsiString
				colvarNc.MaxLength = 50
				colvarNc.AutoIncrement = false
				colvarNc.IsNullable = true
				colvarNc.IsPrimaryKey = false
				colvarNc.IsForeignKey = false
				colvarNc.IsReadOnly = false
				schema.Columns.Add(colvarNc)
				
				Dim colvarNomeGeral As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNomeGeral.ColumnName = "NomeGeral"
				colvarNomeGeral.DataType = DbType.AnsiString
				colvarNomeGeral.MaxLength = 255
				colvarNomeGeral.AutoIncrement = false
				colvarNomeGeral.IsNullable = true
				colvarNomeGeral.IsPrimaryKey = false
				colvarNomeGeral.IsForeignKey = false
				colvarNomeGeral.IsReadOnly = false
				schema.Columns.Add(colvarNomeGeral)
				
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
				
				Dim colvarEmail As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarEmail.ColumnName = "Email"
				colvarEmail.DataType = DbType.AnsiString
				colvarEmail.MaxLength = 255
				colvarEmail.AutoIncrement = false
				colvarEmail.IsNullable = true
				colvarEmail.IsPrimaryKey = false
				colvarEmail.IsForeignKey = false
				colvarEmail.IsReadOnly = false
				schema.Columns.Add(colvarEmail)
				
				Dim colvarDescontaValorPercent As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescontaValorPercent.ColumnName = "DescontaValorPercent"
				' Stored as text of up to 50 characters rather than as a number. The
				' DescontaValorPercent property reads and writes it as a String without parsing.
				colvarDescontaValorPercent.DataType = DbType.AnsiString
				colvarDescontaValorPercent.MaxLength = 50
				colvarDescontaValorPercent.AutoIncrement = false
				colvarDescontaValorPercent.IsNullable = true
				colvarDescontaValorPercent.IsPrimaryKey = false
				colvarDescontaValorPercent.IsForeignKey = false
				colvarDescontaValorPercent.IsReadOnly = false
				schema.Columns.Add(colvarDescontaValorPercent)
				
				Dim colvarValorDescontar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarValorDescontar.ColumnName = "ValorDescontar"
				' The only Double column. Its property reports a NULL as 0.0.
				colvarValorDescontar.DataType = DbType.Double
				colvarValorDescontar.MaxLength = 0
				colvarValorDescontar.AutoIncrement = false
				colvarValorDescontar.IsNullable = true
				colvarValorDescontar.IsPrimaryKey = false
				colvarValorDescontar.IsForeignKey = false
				colvarValorDescontar.IsReadOnly = false
				schema.Columns.Add(colvarValorDescontar)
				
				Dim colvarArredondamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarArredondamento.ColumnName = "Arredondamento"
				colvarArredondamento.DataType = DbType.Int32
				colvarArredondamento.MaxLength = 0
				colvarArredondamento.AutoIncrement = false
				colvarArredondamento.IsNullable = true
				colvarArredondamento.IsPrimaryKey = false
				colvarArredondamento.IsForeignKey = false
				colvarArredondamento.IsReadOnly = false
				schema.Columns.Add(colvarArredondamento)
				
				Dim colvarClassificacao_Poc_D As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarClassificacao_Poc_D.ColumnName = "Classificacao_POC_D"
				colvarClassificacao_Poc_D.DataType = DbType.AnsiString
				colvarClassificacao_Poc_D.MaxLength = 50
				colvarClassificacao_Poc_D.AutoIncrement = false
				colvarClassificacao_Poc_D.IsNullable = true
				colvarClassificacao_Poc_D.IsPrimaryKey = false
				colvarClassificacao_Poc_D.IsForeignKey = false
				colvarClassificacao_Poc_D.IsReadOnly = false
				schema.Columns.Add(colvarClassificacao_Poc_D)
				
				Dim colvarClassificacao_Poc_Nd As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarClassificacao_Poc_Nd.ColumnName = "Classificacao_POC_ND"
				colvarClassificacao_Poc_Nd.DataType = DbType.AnsiString
				colvarClassificacao_Poc_Nd.MaxLength = 50
				colvarClassificacao_Poc_Nd.AutoIncrement = false
				colvarClassificacao_Poc_Nd.IsNullable = true
				colvarClassificacao_Poc_Nd.IsPrimaryKey = false
				colvarClassificacao_Poc_Nd.IsForeignKey = false
				colvarClassificacao_Poc_Nd.IsReadOnly = false
				schema.Columns.Add(colvarClassificacao_Poc_Nd)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' The CreatedOn, CreatedBy, ModifiedOn and ModifiedBy columns are declared as
				' plain nullable columns like the others.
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
				
				Dim colvarBic_Swift As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarBic_Swift.ColumnName = "Bic_Swift"
				colvarBic_Swift.DataType = DbType.AnsiString
				colvarBic_Swift.MaxLength = 50
				colvarBic_Swift.AutoIncrement = false
				colvarBic_Swift.IsNullable = true
				colvarBic_Swift.IsPrimaryKey = false
				colvarBic_Swift.IsForeignKey = false
				colvarBic_Swift.IsReadOnly = false
				schema.Columns.Add(colvarBic_Swift)
				
				' BaseSchema is set before the provider registration. From here on the Schema
				' property returns this table instead of rebuilding it.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("Descontos",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Querying"
		
		''' <summary>
		''' Passes through the Schema property rather than BaseSchema, so the schema is built before
		''' the Query is created.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Custom Methods"
		
		#End Region
		
		#Region "Model Properties"
		
		''' <summary>
		''' Read with GetColumnValue(Of Integer) directly, with no NULL fallback, because the schema
		''' declares the key non-nullable.
		''' </summary>
		<XmlAttribute("Pk_Desconto")> _
		Public Property Pk_Desconto() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Desconto)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_Desconto, value)
			End Set
		End Property
		
		''' <summary>
		''' The property and its XML attribute are both "DescontoX", but the column is "Desconto".
		''' Code passing a column name to LoadByParam or a query should use Columns.DescontoX, not
		''' the property name.
		''' </summary>
		<XmlAttribute("DescontoX")> _
		Public Property DescontoX() As String
			Get
				Return GetColumnValue(Of String)(Columns.DescontoX)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DescontoX, value)
			End Set
		End Property
		
		''' <summary>
		''' The String properties pass values straight through, with no trimming and no check
		''' against the schema's MaxLength.
		''' </summary>
		<XmlAttribute("Descricao")> _
		Public Property Descricao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Descricao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Descricao, value)
			End Set
		End Property
		
		<XmlAttribute("NConta")> _
		Public Property NConta() As String
			Get
				Return GetColumnValue(Of String)(Columns.NConta)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NConta, value)
			End Set
		End Property
		
		<XmlAttribute("Morada")> _
		Public Property Morada() As String
			Get
				Return GetColumnValue(Of String)(Columns.Morada)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Morada, value)
			End Set
		End Property
		
		<XmlAttribute("Morada2")> _
		Public Property Morada2() As String
			Get
				Return GetColumnValue(Of String)(Columns.Morada2)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Morada2, value)
			End Set
		End Property
		
		''' <summary>
		''' A NULL column reads as 0, so this property alone cannot tell NULL from a stored 0.
		''' IDCodigoPostalHasValue makes that distinction.
		''' </summary>
		<XmlAttribute("IDCodigoPostal")> _
		Public Property IDCodigoPostal() As Integer
			Get
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDCodigoPostal)
				If Not temp.HasValue Then
					Return 0
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Any Integer written here, including 0, is stored as a non-null value. The only
				' way to store NULL is to set IDCodigoPostalHasValue to False.
				SetColumnValue(Columns.IDCodigoPostal, value)
			End Set
		End Property
		
		''' <summary>
		''' Setter cases: False stores Nothing (NULL), whatever the column held. True while NULL
		''' stores 0. True while the column already holds, say, 42 leaves 42 unchanged. The local
		''' temp is read only to pick between the last two cases.
		''' </summary>
		<XmlIgnore()> _
		Public Property IDCodigoPostalHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.IDCodigoPostal).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDCodigoPostal)
				If Not value Then
					SetColumnValue(Columns.IDCodigoPostal, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.IDCodigoPostal, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Same pattern as IDCodigoPostal: a NULL reads as 0, and the paired flag below tells NULL
		''' apart.
		''' </summary>
		<XmlAttribute("TipoDesconto")> _
		Public Property TipoDesconto() As Integer
			Get
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoDesconto)
				If Not temp.HasValue Then
					Return 0
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.TipoDesconto, value)
			End Set
		End Property
		
		''' <summary>
		''' False clears TipoDesconto to NULL. True only fills 0 when the column is currently NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property TipoDescontoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.TipoDesconto).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoDesconto)
				If Not value Then
					SetColumnValue(Columns.TipoDesconto, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.TipoDesconto, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Maps to the column "NC"; the property and Columns member are spelled Nc.
		''' </summary>
		<XmlAttribute("Nc")> _
		Public Property Nc() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nc)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Nc, value)
			End Set
		End Property
		
		<XmlAttribute("NomeGeral")> _
		Public Property NomeGeral() As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeGeral)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NomeGeral, value)
			End Set
		End Property
		
		''' <summary>
		''' A NULL Ordem reads as 0, so a NULL and an explicit 0 look the same here. OrdemHasValue
		''' distinguishes them.
		''' </summary>
		<XmlAttribute("Ordem")> _
		Public Property Ordem() As Integer
			Get
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
				If Not temp.HasValue Then
					Return 0
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Ordem, value)
			End Set
		End Property
		
		''' <summary>
		''' Same three setter cases as IDCodigoPostalHasValue, applied to Ordem.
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
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
				If Not value Then
					SetColumnValue(Columns.Ordem, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.Ordem, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Email")> _
		Public Property Email() As String
			Get
				Return GetColumnValue(Of String)(Columns.Email)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Email, value)
			End Set
		End Property
		
		<XmlAttribute("DescontaValorPercent")> _
		Public Property DescontaValorPercent() As String
			Get
				Return GetColumnValue(Of String)(Columns.DescontaValorPercent)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DescontaValorPercent, value)
			End Set
		End Property
		
		''' <summary>
		''' The getter falls back to 0 on NULL. The setter always stores a non-null Double, so 0.0
		''' written here is kept as a value, not as NULL.
		''' </summary>
		<XmlAttribute("ValorDescontar")> _
		Public Property ValorDescontar() As Double
			Get
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontar)
				If Not temp.HasValue Then
					Return 0
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorDescontar, value)
			End Set
		End Property
		
		''' <summary>
		''' True on a NULL ValorDescontar stores 0. False stores NULL even if an amount was set.
		''' </summary>
		<XmlIgnore()> _
		Public Property ValorDescontarHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontar).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontar)
				If Not value Then
					SetColumnValue(Columns.ValorDescontar, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.ValorDescontar, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Arredondamento follows the nullable-integer pattern: NULL reads as 0.
		''' </summary>
		<XmlAttribute("Arredondamento")> _
		Public Property Arredondamento() As Integer
			Get
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Arredondamento)
				If Not temp.HasValue Then
					Return 0
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Arredondamento, value)
			End Set
		End Property
		
		''' <summary>
		''' False clears Arredondamento to NULL. True fills 0 only when it is NULL and otherwise
		''' leaves the stored value.
		''' </summary>
		<XmlIgnore()> _
		Public Property ArredondamentoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Arredondamento).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Arredondamento)
				If Not value Then
					SetColumnValue(Columns.Arredondamento, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.Arredondamento, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Maps to the upper-case column name "Classificacao_POC_D"; Columns.Classificacao_Poc_D
		''' holds that exact string.
		''' </summary>
		<XmlAttribute("Classificacao_Poc_D")> _
		Public Property Classificacao_Poc_D() As String
			Get
				Return GetColumnValue(Of String)(Columns.Classificacao_Poc_D)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Classificacao_Poc_D, value)
			End Set
		End Property
		
		<XmlAttribute("Classificacao_Poc_Nd")> _
		Public Property Classificacao_Poc_Nd() As String
			Get
				Return GetColumnValue(Of String)(Columns.Classificacao_Poc_Nd)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Classificacao_Poc_Nd, value)
			End Set
		End Property
		
		''' <summary>
		''' A NULL CreatedOn reads as the fallback New Date(1900, 1, 1), not Date.MinValue. A
		''' genuinely stored value equal to that date is indistinguishable here, so use
		''' CreatedOnHasValue.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
			Get
				Dim temp As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
				If Not temp.HasValue Then
					Return New Date(1900, 1, 1)
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' True while NULL stores the same fallback date the getter already reports. Reading
		''' CreatedOn gives the same value before and after; only the stored NULL becomes a real
		''' value.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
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
		''' A NULL ModifiedOn reads as the same fallback date as CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As Date
			Get
				Dim temp As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
				If Not temp.HasValue Then
					Return New Date(1900, 1, 1)
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' Mirrors CreatedOnHasValue: False stores NULL, and True on NULL stores the fallback date.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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
		
		''' <summary>
		''' Bic_Swift is the last column added to the schema, at index 21.
		''' </summary>
		<XmlAttribute("Bic_Swift")> _
		Public Property Bic_Swift() As String
			Get
				Return GetColumnValue(Of String)(Columns.Bic_Swift)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Bic_Swift, value)
			End Set
		End Property
		
		#End Region
		
		#Region "ForeignKey Properties"
		
		
		#End Region
		
		#Region "Deep Save"
		
		#End Region
		
		#Region "Create Insert Update"
		
		''' <summary>
		''' Creates the row through the parameterless constructor, so defaults are applied and the
		''' record is marked new, then copies every argument except the auto-increment key. Every
		''' numeric and date parameter is a non-nullable type, so each nullable numeric or date
		''' column is written with a value. For example, passing varOrdem = 0 stores 0, not NULL.
		''' </summary>
		Public Shared Sub Insert(ByVal varDescontoX As String,ByVal varDescricao As String,ByVal varNConta As String,ByVal varMorada As String,ByVal varMorada2 As String,ByVal varIDCodigoPostal As Integer,ByVal varTipoDesconto As Integer,ByVal varNc As String,ByVal varNomeGeral As String,ByVal varOrdem As Integer,ByVal varEmail As String,ByVal varDescontaValorPercent As String,ByVal varValorDescontar As Double,ByVal varArredondamento As Integer,ByVal varClassificacao_Poc_D As String,ByVal varClassificacao_Poc_Nd As String,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String,ByVal varBic_Swift As String)
			Dim item As Desconto = New Desconto()
			
			item.DescontoX = varDescontoX
			
			item.Descricao = varDescricao
			
			item.NConta = varNConta
			
			item.Morada = varMorada
			
			item.Morada2 = varMorada2
			
			item.IDCodigoPostal = varIDCodigoPostal
			
			item.TipoDesconto = varTipoDesconto
			
			item.Nc = varNc
			
			item.NomeGeral = varNomeGeral
			
			item.Ordem = varOrdem
			
			item.Email = varEmail
			
			item.DescontaValorPercent = varDescontaValorPercent
			
			item.ValorDescontar = varValorDescontar
			
			item.Arredondamento = varArredondamento
			
			item.Classificacao_Poc_D = varClassificacao_Poc_D
			
			item.Classificacao_Poc_Nd = varClassificacao_Poc_Nd
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.Bic_Swift = varBic_Swift
			
		' HttpContext.Current is non-Nothing only inside an ASP.NET request, in which case the
		' request user's name is passed to Save. Outside a request, the name comes from the
		' thread's CurrentPrincipal.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub
		
		''' <summary>
		''' Writes by key without reading the row first. A fresh instance receives the key and every
		''' column from the arguments, so callers must pass the current value of each column they do
		''' not mean to change, including CreatedOn and CreatedBy.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_Desconto As Integer,ByVal varDescontoX As String,ByVal varDescricao As String,ByVal varNConta As String,ByVal varMorada As String,ByVal varMorada2 As String,ByVal varIDCodigoPostal As Integer,ByVal varTipoDesconto As Integer,ByVal varNc As String,ByVal varNomeGeral As String,ByVal varOrdem As Integer,ByVal varEmail As String,ByVal varDescontaValorPercent As String,ByVal varValorDescontar As Double,ByVal varArredondamento As Integer,ByVal varClassificacao_Poc_D As String,ByVal varClassificacao_Poc_Nd As String,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String,ByVal varBic_Swift As String)
			Dim item As Desconto = New Desconto()
			
				' The key is set through the property only to identify which row the update
				' targets.
				item.Pk_Desconto = varPk_Desconto
			
				item.DescontoX = varDescontoX
			
				item.Descricao = varDescricao
			
				item.NConta = varNConta
			
				item.Morada = varMorada
			
				item.Morada2 = varMorada2
			
				item.IDCodigoPostal = varIDCodigoPostal
			
				item.TipoDesconto = varTipoDesconto
			
				item.Nc = varNc
			
				item.NomeGeral = varNomeGeral
			
				item.Ordem = varOrdem
			
				item.Email = varEmail
			
				item.DescontaValorPercent = varDescontaValorPercent
			
				item.ValorDescontar = varValorDescontar
			
				item.Arredondamento = varArredondamento
			
				item.Classificacao_Poc_D = varClassificacao_Poc_D
			
				item.Classificacao_Poc_Nd = varClassificacao_Poc_Nd
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.Bic_Swift = varBic_Swift
			
			' The parameterless constructor called MarkNew, so clearing IsNew is what makes Save
			' update the row whose key is varPk_Desconto. Without it, Save would insert a new row
			' with a database-assigned key.
			item.IsNew = false
			
		' Uses the same user-name choice as Insert: the web request user if there is one,
		' otherwise the thread principal.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub
		
		#End Region
		
		#Region "Table Query Properties"
		
		''' <summary>
		''' Index-based lookup: Schema.Columns(0) is PK_Desconto only because it is the first column
		''' added in GetTableSchema. The same holds for every accessor in this region.
		''' </summary>
		Public Shared ReadOnly Property Pk_DescontoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescontoXColumn() As TableSchema.TableColumn
			Get
				' Index 1 is the column named "Desconto", exposed as DescontoX.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property NContaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property Morada2Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDCodigoPostalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoDescontoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		''' <summary>
		''' Index 8 is the column "NC".
		''' </summary>
		Public Shared ReadOnly Property NcColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeGeralColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescontaValorPercentColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		''' <summary>
		''' Index 13, counted from the Add order: Ordem 10, Email 11, DescontaValorPercent 12,
		''' ValorDescontar 13.
		''' </summary>
		Public Shared ReadOnly Property ValorDescontarColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property ArredondamentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property Classificacao_Poc_DColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property Classificacao_Poc_NdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		''' <summary>
		''' Index 17: the four audit columns occupy 17 to 20, between Classificacao_POC_ND at 16 and
		''' Bic_Swift at 21.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Bic_SwiftColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used by the properties, by LoadByParam callers and by
		''' queries. Each string must match a ColumnName in GetTableSchema exactly. Several differ
		''' from their member names: DescontoX is "Desconto", Nc is "NC", and the two Classificacao
		''' entries use upper-case "POC".
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance field; x is that field,
			''' and no code here reads it.
			''' </summary>
			Dim x As Integer
			Public Shared Pk_Desconto As String = "PK_Desconto"
			Public Shared DescontoX As String = "Desconto"
			Public Shared Descricao As String = "Descricao"
			Public Shared NConta As String = "NConta"
			Public Shared Morada As String = "Morada"
			Public Shared Morada2 As String = "Morada2"
			Public Shared IDCodigoPostal As String = "IDCodigoPostal"
			Public Shared TipoDesconto As String = "TipoDesconto"
			Public Shared Nc As String = "NC"
			Public Shared NomeGeral As String = "NomeGeral"
			Public Shared Ordem As String = "Ordem"
			Public Shared Email As String = "Email"
			Public Shared DescontaValorPercent As String = "DescontaValorPercent"
			Public Shared ValorDescontar As String = "ValorDescontar"
			Public Shared Arredondamento As String = "Arredondamento"
			Public Shared Classificacao_Poc_D As String = "Classificacao_POC_D"
			Public Shared Classificacao_Poc_Nd As String = "Classificacao_POC_ND"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared Bic_Swift As String = "Bic_Swift"
		End Structure
		#End Region
		
	End Class
End Namespace
