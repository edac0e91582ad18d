' Represents one row of the dbo.ExportacaoMISILOG table as a SubSonic ActiveRecord, using a schema
' built once in code and registered with the SubSonicProviderInovarPessoal provider. Every
' constructor first makes sure that schema exists, and so does the Schema property, because
' queries and the position-based column accessors resolve against it. Typed properties convert
' between database nulls and .NET values. Each nullable value-type column is paired with a
' HasValue property that reads or sets its null state. The shared Insert and Update methods build
' a fresh instance from a full argument list and save it under the current web or thread user
' name.
Imports System
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' ActiveRecord class which wraps the ExportacaoMISILOG table.
	''' </summary>
	<Serializable()>
	Public Class ExportacaoMISILOG
		Inherits ActiveRecord(Of ExportacaoMISILOG)

#Region ".ctors and Default Settings"

		''' <summary>
		''' The parameterless constructor builds the schema, applies the default values and marks
		''' the instance new, so its first Save inserts a row.
		''' </summary>
		Public Sub New()

			' SetSQLProps runs first in every constructor, so the schema exists before any later
			' step uses it.
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' With useDatabaseDefaults True, ForceDefaults fills in the defaults. With False, no
		''' defaults are applied at all, because this is the one constructor that never calls
		''' InitSetDefaults. Either way the instance is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If (useDatabaseDefaults) Then
				ForceDefaults()
			End If

			MarkNew()
		End Sub

		''' <summary>
		''' A thin wrapper around the base SetDefaults, shared by the three constructors that start
		''' from default values.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Defaults are set before the load, and MarkNew is not called here, so whether the result
		''' counts as new or existing is left to LoadByKey.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' columnName must be a database column name, such as the strings in the Columns structure.
		''' Property names can differ in case, for example Pk_ExportacaoMISILOG against
		''' PK_ExportacaoMISILOG.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Called by every constructor and by the Schema property. Repeated calls cost little,
		''' because GetTableSchema returns at once after the first build.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region "Schema Accessor"

		''' <summary>
		''' Builds the schema lazily on first access. Shared callers such as CreateQuery and the
		''' Column accessors therefore work even before any instance has been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If (BaseSchema Is Nothing) Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

		''' <summary>
		''' Skips all work when IsSchemaInitialized is already True. The order of the Add calls is a
		''' contract: the Column accessors below read Schema.Columns by position, so inserting or
		''' reordering a column here shifts every index after it.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If (Not IsSchemaInitialized) Then
				'Schema declaration
				Dim schemaTable As New TableSchema.Table("ExportacaoMISILOG", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns

				Dim colvarPkExportacaoMisilog As New TableSchema.TableColumn(schemaTable)
				colvarPkExportacaoMisilog.ColumnName = "PK_ExportacaoMISILOG"
				colvarPkExportacaoMisilog.DataType = DbType.Int32
				' MaxLength 0 is used for fixed-size types such as Int32, Boolean and DateTime,
				' where a length does not apply.
				colvarPkExportacaoMisilog.MaxLength = 0
				' The database assigns the key on insert. Insert therefore takes no key argument,
				' while Update must be given the key of an existing row.
				colvarPkExportacaoMisilog.AutoIncrement = True
				colvarPkExportacaoMisilog.IsNullable = False
				colvarPkExportacaoMisilog.IsPrimaryKey = True
				colvarPkExportacaoMisilog.IsForeignKey = False
				colvarPkExportacaoMisilog.IsReadOnly = False
				schemaTable.Columns.Add(colvarPkExportacaoMisilog)

				Dim colvarFkExportacaoMisi As New TableSchema.TableColumn(schemaTable)
				colvarFkExportacaoMisi.ColumnName = "FK_ExportacaoMISI"
				colvarFkExportacaoMisi.DataType = DbType.Int32
				colvarFkExportacaoMisi.MaxLength = 0
				colvarFkExportacaoMisi.AutoIncrement = False
				colvarFkExportacaoMisi.IsNullable = True
				colvarFkExportacaoMisi.IsPrimaryKey = False
				' The column is nullable and not flagged as a foreign key, so nothing in this
				' class checks that its value refers to an existing row elsewhere.
				colvarFkExportacaoMisi.IsForeignKey = False
				colvarFkExportacaoMisi.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkExportacaoMisi)

				Dim colvarEnviouFicheiro As New TableSchema.TableColumn(schemaTable)
				colvarEnviouFicheiro.ColumnName = "EnviouFicheiro"
				colvarEnviouFicheiro.DataType = DbType.Boolean
				colvarEnviouFicheiro.MaxLength = 0
				colvarEnviouFicheiro.AutoIncrement = False
				colvarEnviouFicheiro.IsNullable = True
				colvarEnviouFicheiro.IsPrimaryKey = False
				colvarEnviouFicheiro.IsForeignKey = False
				colvarEnviouFicheiro.IsReadOnly = False
				schemaTable.Columns.Add(colvarEnviouFicheiro)

				Dim colvarEnvioComSucesso As New TableSchema.TableColumn(schemaTable)
				colvarEnvioComSucesso.ColumnName = "EnvioComSucesso"
				colvarEnvioComSucesso.DataType = DbType.Boolean
				colvarEnvioComSucesso.MaxLength = 0
				colvarEnvioComSucesso.AutoIncrement = False
				colvarEnvioComSucesso.IsNullable = True
				colvarEnvioComSucesso.IsPrimaryKey = False
				colvarEnvioComSucesso.IsForeignKey = False
				colvarEnvioComSucesso.IsReadOnly = False
				schemaTable.Columns.Add(colvarEnvioComSucesso)

				Dim colvarRelatorioEnvio As New TableSchema.TableColumn(schemaTable)
				colvarRelatorioEnvio.ColumnName = "RelatorioEnvio"
				' AnsiString maps to non-Unicode text, and 255 is the declared length limit.
				colvarRelatorioEnvio.DataType = DbType.AnsiString
				colvarRelatorioEnvio.MaxLength = 255
				colvarRelatorioEnvio.AutoIncrement = False
				colvarRelatorioEnvio.IsNullable = True
				colvarRelatorioEnvio.IsPrimaryKey = False
				colvarRelatorioEnvio.IsForeignKey = False
				colvarRelatorioEnvio.IsReadOnly = False
				schemaTable.Columns.Add(colvarRelatorioEnvio)

				Dim colvarDataEnvio As New TableSchema.TableColumn(schemaTable)
				colvarDataEnvio.ColumnName = "DataEnvio"
				colvarDataEnvio.DataType = DbType.DateTime
				colvarDataEnvio.MaxLength = 0
				colvarDataEnvio.AutoIncrement = False
				colvarDataEnvio.IsNullable = True
				colvarDataEnvio.IsPrimaryKey = False
				colvarDataEnvio.IsForeignKey = False
				colvarDataEnvio.IsReadOnly = False
				schemaTable.Columns.Add(colvarDataEnvio)

				Dim colvarVersaoSoftware As New TableSchema.TableColumn(schemaTable)
				colvarVersaoSoftware.ColumnName = "VersaoSoftware"
				colvarVersaoSoftware.DataType = DbType.AnsiString
				colvarVersaoSoftware.MaxLength = 50
				colvarVersaoSoftware.AutoIncrement = False
				colvarVersaoSoftware.IsNullable = True
				colvarVersaoSoftware.IsPrimaryKey = False
				colvarVersaoSoftware.IsForeignKey = False
				colvarVersaoSoftware.IsReadOnly = False
				schemaTable.Columns.Add(colvarVersaoSoftware)

				Dim colvarRelatorioErros As New TableSchema.TableColumn(schemaTable)
				colvarRelatorioErros.ColumnName = "RelatorioErros"
				' Binary with MaxLength 2147483647, which is Int32.MaxValue, declares an unbounded
				' byte column. The three Binary columns are exposed as Byte() properties.
				colvarRelatorioErros.DataType = DbType.Binary
				colvarRelatorioErros.MaxLength = 2147483647
				colvarRelatorioErros.AutoIncrement = False
				colvarRelatorioErros.IsNullable = True
				colvarRelatorioErros.IsPrimaryKey = False
				colvarRelatorioErros.IsForeignKey = False
				colvarRelatorioErros.IsReadOnly = False
				schemaTable.Columns.Add(colvarRelatorioErros)

				Dim colvarFicheiroXML As New TableSchema.TableColumn(schemaTable)
				colvarFicheiroXML.ColumnName = "FicheiroXML"
				colvarFicheiroXML.DataType = DbType.Binary
				colvarFicheiroXML.MaxLength = 2147483647
				colvarFicheiroXML.AutoIncrement = False
				colvarFicheiroXML.IsNullable = True
				colvarFicheiroXML.IsPrimaryKey = False
				colvarFicheiroXML.IsForeignKey = False
				colvarFicheiroXML.IsReadOnly = False
				schemaTable.Columns.Add(colvarFicheiroXML)

				Dim colvarNomeFicheiroXml As New TableSchema.TableColumn(schemaTable)
				colvarNomeFicheiroXml.ColumnName = "NomeFicheiroXML"
				colvarNomeFicheiroXml.DataType = DbType.AnsiString
				colvarNomeFicheiroXml.MaxLength = 50
				colvarNomeFicheiroXml.AutoIncrement = False
				colvarNomeFicheiroXml.IsNullable = True
				colvarNomeFicheiroXml.IsPrimaryKey = False
				colvarNomeFicheiroXml.IsForeignKey = False
				colvarNomeFicheiroXml.IsReadOnly = False
				schemaTable.Columns.Add(colvarNomeFicheiroXml)

				Dim colvarEnderecoIp As New TableSchema.TableColumn(schemaTable)
				colvarEnderecoIp.ColumnName = "EnderecoIP"
				colvarEnderecoIp.DataType = DbType.AnsiString
				colvarEnderecoIp.MaxLength = 50
				colvarEnderecoIp.AutoIncrement = False
				colvarEnderecoIp.IsNullable = True
				colvarEnderecoIp.IsPrimaryKey = False
				colvarEnderecoIp.IsForeignKey = False
				colvarEnderecoIp.IsReadOnly = False
				schemaTable.Columns.Add(colvarEnderecoIp)

				Dim colvarUtilizador As New TableSchema.TableColumn(schemaTable)
				colvarUtilizador.ColumnName = "Utilizador"
				colvarUtilizador.DataType = DbType.AnsiString
				colvarUtilizador.MaxLength = 255
				colvarUtilizador.AutoIncrement = False
				colvarUtilizador.IsNullable = True
				colvarUtilizador.IsPrimaryKey = False
				colvarUtilizador.IsForeignKey = False
				colvarUtilizador.IsReadOnly = False
				schemaTable.Columns.Add(colvarUtilizador)

				' The CreatedOn, CreatedBy, ModifiedOn and ModifiedBy columns are ordinary
				' nullable columns here. They are settable through their properties and through
				' the Insert and Update arguments.
				Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)

				Dim colvarResultadoIGEFE As New TableSchema.TableColumn(schemaTable)
				colvarResultadoIGEFE.ColumnName = "ResultadoIGEFE"
				colvarResultadoIGEFE.DataType = DbType.AnsiString
				' Unlike the 255-character RelatorioEnvio, this text column is declared with no
				' practical length limit.
				colvarResultadoIGEFE.MaxLength = 2147483647
				colvarResultadoIGEFE.AutoIncrement = False
				colvarResultadoIGEFE.IsNullable = True
				colvarResultadoIGEFE.IsPrimaryKey = False
				colvarResultadoIGEFE.IsForeignKey = False
				colvarResultadoIGEFE.IsReadOnly = False
				schemaTable.Columns.Add(colvarResultadoIGEFE)

				Dim colvarFicheiroIGEFE As New TableSchema.TableColumn(schemaTable)
				colvarFicheiroIGEFE.ColumnName = "FicheiroIGEFE"
				colvarFicheiroIGEFE.DataType = DbType.Binary
				colvarFicheiroIGEFE.MaxLength = 2147483647
				colvarFicheiroIGEFE.AutoIncrement = False
				colvarFicheiroIGEFE.IsNullable = True
				colvarFicheiroIGEFE.IsPrimaryKey = False
				colvarFicheiroIGEFE.IsForeignKey = False
				colvarFicheiroIGEFE.IsReadOnly = False
				schemaTable.Columns.Add(colvarFicheiroIGEFE)

				Dim colvarNomeFicheiroIGEFE As New TableSchema.TableColumn(schemaTable)
				colvarNomeFicheiroIGEFE.ColumnName = "NomeFicheiroIGEFE"
				colvarNomeFicheiroIGEFE.DataType = DbType.AnsiString
				' This column is declared at 100 characters, twice the 50 allowed for
				' NomeFicheiroXML.
				colvarNomeFicheiroIGEFE.MaxLength = 100
				colvarNomeFicheiroIGEFE.AutoIncrement = False
				colvarNomeFicheiroIGEFE.IsNullable = True
				colvarNomeFicheiroIGEFE.IsPrimaryKey = False
				colvarNomeFicheiroIGEFE.IsForeignKey = False
				colvarNomeFicheiroIGEFE.IsReadOnly = False
				schemaTable.Columns.Add(colvarNomeFicheiroIGEFE)

				' Once this is stored, the Schema property returns this table without rebuilding
				' it. The table name used in the registration below must stay the same as the one
				' passed to the Table constructor above.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ExportacaoMISILOG", schemaTable)
			End If
		End Sub

#End Region

#Region "Query Accessor"
		''' <summary>
		''' Returns a SubSonic Query bound to this table. Going through Schema builds the schema if
		''' no instance has been created yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

#Region "Props"

		<XmlAttribute("Pk_ExportacaoMISILOG")>
		Public Property Pk_ExportacaoMISILOG() As Integer
			Get
				' The key column is not nullable, so it is read directly as Integer.
				Return GetColumnValue(Of Integer)(Columns.Pk_ExportacaoMISILOG)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_ExportacaoMISILOG, value)
			End Set
		End Property

		<XmlAttribute("Fk_ExportacaoMISI")>
		Public Property Fk_ExportacaoMISI() As Integer
			Get
				' Read as Integer? so that a database null comes back as an empty value rather
				' than failing the conversion.
				Dim _tmp = GetColumnValue(Of Integer?)(Columns.Fk_ExportacaoMISI)
				If Not _tmp.HasValue Then
					' Return Nothing from an Integer property yields 0, so a null column reads as
					' 0. Only Fk_ExportacaoMISIHasValue can tell it apart from a stored 0.
					Return Nothing
				Else
					Return _tmp.Value
				End If
			End Get
			Set(value As Integer)
				' Assigning through this setter always stores a value. Making the column null
				' again has to go through the HasValue setter.
				SetColumnValue(Columns.Fk_ExportacaoMISI, value)
			End Set
		End Property

		''' <summary>
		''' The getter reports whether the column is non-null. Setting False makes it null. Setting
		''' True fills in 0 only when the column is null and leaves an existing value alone, so a
		''' stored 42 stays 42.
		''' </summary>
		<XmlIgnore()>
		Public Property Fk_ExportacaoMISIHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_ExportacaoMISI).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim _hasval = GetColumnValue(Of Integer?)(Columns.Fk_ExportacaoMISI)
				If Not value Then
					SetColumnValue(Columns.Fk_ExportacaoMISI, Nothing)
				ElseIf value And Not _hasval.HasValue Then
					SetColumnValue(Columns.Fk_ExportacaoMISI, 0)
				End If
			End Set
		End Property

		<XmlAttribute("EnviouFicheiro")>
		Public Property EnviouFicheiro() As Boolean
			Get
				' As with Fk_ExportacaoMISI, a null column reads as False and looks the same as a
				' stored False unless EnviouFicheiroHasValue is checked.
				Dim _tmp = GetColumnValue(Of Boolean?)(Columns.EnviouFicheiro)
				If Not _tmp.HasValue Then
					Return Nothing
				Else
					Return _tmp.Value
				End If
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.EnviouFicheiro, value)
			End Set
		End Property

		''' <summary>
		''' Setting True on a null column stores False. That makes the column non-null without
		''' changing what the EnviouFicheiro getter returns.
		''' </summary>
		<XmlIgnore()>
		Public Property EnviouFicheiroHasValue() As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.EnviouFicheiro).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim _hasval = GetColumnValue(Of Boolean?)(Columns.EnviouFicheiro)
				If Not value Then
					SetColumnValue(Columns.EnviouFicheiro, Nothing)
				ElseIf value And Not _hasval.HasValue Then
					SetColumnValue(Columns.EnviouFicheiro, False)
				End If
			End Set
		End Property

		<XmlAttribute("EnvioComSucesso")>
		Public Property EnvioComSucesso() As Boolean
			Get
				' A null column reads as False here too. Check EnvioComSucessoHasValue before
				' treating False as a stored value.
				Dim _tmp = GetColumnValue(Of Boolean?)(Columns.EnvioComSucesso)
				If Not _tmp.HasValue Then
					Return Nothing
				Else
					Return _tmp.Value
				End If
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.EnvioComSucesso, value)
			End Set
		End Property

		''' <summary>
		''' Follows the same rules as EnviouFicheiroHasValue: False makes the column null, and True
		''' stores False only if the column is currently null.
		''' </summary>
		<XmlIgnore()>
		Public Property EnvioComSucessoHasValue() As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.EnvioComSucesso).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim _hasval = GetColumnValue(Of Boolean?)(Columns.EnvioComSucesso)
				If Not value Then
					SetColumnValue(Columns.EnvioComSucesso, Nothing)
				ElseIf value And Not _hasval.HasValue Then
					SetColumnValue(Columns.EnvioComSucesso, False)
				End If
			End Set
		End Property

		<XmlAttribute("RelatorioEnvio")>
		Public Property RelatorioEnvio() As String
			Get
				' String columns pass null through as Nothing, so they need no HasValue companion.
				Return GetColumnValue(Of String)(Columns.RelatorioEnvio)
			End Get
			Set(value As String)
				SetColumnValue(Columns.RelatorioEnvio, value)
			End Set
		End Property

		<XmlAttribute("DataEnvio")>
		Public Property DataEnvio() As Date
			Get
				' A null DataEnvio reads as 1 January 1900, not Date.MinValue. Without
				' DataEnvioHasValue, that reading looks the same as a stored 1900-01-01.
				Dim _tmp = GetColumnValue(Of Date?)(Columns.DataEnvio)
				If Not _tmp.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return _tmp.Value
				End If
			End Get
			Set(value As Date)
				' Any Date assigned here, including 1900-01-01, is stored as a real value rather
				' than a null.
				SetColumnValue(Columns.DataEnvio, value)
			End Set
		End Property

		''' <summary>
		''' Setting True on a null column stores 1900-01-01, the same value the getter already
		''' returns for null. DataEnvio therefore reads the same before and after, while
		''' DataEnvioHasValue changes from False to True.
		''' </summary>
		<XmlIgnore()>
		Public Property DataEnvioHasValue() As Boolean
			Get
				If GetColumnValue(Of Date?)(Columns.DataEnvio).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim _hasval = GetColumnValue(Of Date?)(Columns.DataEnvio)
				If Not value Then
					SetColumnValue(Columns.DataEnvio, Nothing)
				ElseIf value And Not _hasval.HasValue Then
					SetColumnValue(Columns.DataEnvio, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("VersaoSoftware")>
		Public Property VersaoSoftware() As String
			Get
				Return GetColumnValue(Of String)(Columns.VersaoSoftware)
			End Get
			Set(value As String)
				SetColumnValue(Columns.VersaoSoftware, value)
			End Set
		End Property

		<XmlAttribute("RelatorioErros")>
		Public Property RelatorioErros() As Byte()
			Get
				' A Byte() column returns Nothing when it is null; whatever array is set is
				' written as the column value.
				Return GetColumnValue(Of Byte())(Columns.RelatorioErros)
			End Get
			Set(value As Byte())
				SetColumnValue(Columns.RelatorioErros, value)
			End Set
		End Property

		<XmlAttribute("FicheiroXML")>
		Public Property FicheiroXML() As Byte()
			Get
				Return GetColumnValue(Of Byte())(Columns.FicheiroXML)
			End Get
			Set(value As Byte())
				SetColumnValue(Columns.FicheiroXML, value)
			End Set
		End Property

		<XmlAttribute("NomeFicheiroXML")>
		Public Property NomeFicheiroXML() As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeFicheiroXML)
			End Get
			Set(value As String)
				SetColumnValue(Columns.NomeFicheiroXML, value)
			End Set
		End Property

		<XmlAttribute("EnderecoIP")>
		Public Property EnderecoIP() As String
			Get
				' EnderecoIP and Utilizador have schema limits of 50 and 255 characters. This
				' class does not shorten longer values before saving.
				Return GetColumnValue(Of String)(Columns.EnderecoIP)
			End Get
			Set(value As String)
				SetColumnValue(Columns.EnderecoIP, value)
			End Set
		End Property

		<XmlAttribute("Utilizador")>
		Public Property Utilizador() As String
			Get
				Return GetColumnValue(Of String)(Columns.Utilizador)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Utilizador, value)
			End Set
		End Property

		<XmlAttribute("CreatedOn")>
		Public Property CreatedOn() As Date
			Get
				' Uses the same 1900-01-01 convention for null as DataEnvio.
				Dim _tmp = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If Not _tmp.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return _tmp.Value
				End If
			End Get
			Set(value As Date)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		''' <summary>
		''' Setting True on a null column stores 1900-01-01, and setting False makes it null again.
		''' </summary>
		<XmlIgnore()>
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim _hasval = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not _hasval.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")>
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")>
		Public Property ModifiedOn() As Date
			Get
				' Here, too, a null column reads as 1900-01-01.
				Dim _tmp = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If Not _tmp.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return _tmp.Value
				End If
			End Get
			Set(value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		''' <summary>
		''' Uses the same null rules as CreatedOnHasValue, applied to ModifiedOn.
		''' </summary>
		<XmlIgnore()>
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim _hasval = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not _hasval.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")>
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

		<XmlAttribute("ResultadoIGEFE")>
		Public Property ResultadoIGEFE() As String
			Get
				Return GetColumnValue(Of String)(Columns.ResultadoIGEFE)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ResultadoIGEFE, value)
			End Set
		End Property

		<XmlAttribute("FicheiroIGEFE")>
		Public Property FicheiroIGEFE() As Byte()
			Get
				Return GetColumnValue(Of Byte())(Columns.FicheiroIGEFE)
			End Get
			Set(value As Byte())
				SetColumnValue(Columns.FicheiroIGEFE, value)
			End Set
		End Property

		<XmlAttribute("NomeFicheiroIGEFE")>
		Public Property NomeFicheiroIGEFE() As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeFicheiroIGEFE)
			End Get
			Set(value As String)
				SetColumnValue(Columns.NomeFicheiroIGEFE, value)
			End Set
		End Property

#End Region


#Region "Create Methods"

		''' <summary>
		''' Every column except the key is assigned. Because the value-type parameters are
		''' non-nullable, none of those columns can be left null through this method: passing 0 for
		''' varFk_ExportacaoMISI stores 0, and passing 1900-01-01 for varDataEnvio stores that date.
		''' </summary>
		Public Shared Sub Insert(varFk_ExportacaoMISI As Integer, varEnviouFicheiro As Boolean, varEnvioComSucesso As Boolean, varRelatorioEnvio As String, varDataEnvio As Date, varVersaoSoftware As String, varRelatorioErros As Byte(), varFicheiroXML As Byte(), varNomeFicheiroXML As String, varEnderecoIP As String, varUtilizador As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varResultadoIGEFE As String, varFicheiroIGEFE As Byte(), varNomeFicheiroIGEFE As String)
			' The parameterless constructor marks the item new, so the Save below performs an
			' insert.
			Dim item As New ExportacaoMISILOG()

			item.Fk_ExportacaoMISI = varFk_ExportacaoMISI

			item.EnviouFicheiro = varEnviouFicheiro

			item.EnvioComSucesso = varEnvioComSucesso

			item.RelatorioEnvio = varRelatorioEnvio

			item.DataEnvio = varDataEnvio

			item.VersaoSoftware = varVersaoSoftware

			item.RelatorioErros = varRelatorioErros

			item.FicheiroXML = varFicheiroXML

			item.NomeFicheiroXML = varNomeFicheiroXML

			item.EnderecoIP = varEnderecoIP

			item.Utilizador = varUtilizador

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.ResultadoIGEFE = varResultadoIGEFE

			item.FicheiroIGEFE = varFicheiroIGEFE

			item.NomeFicheiroIGEFE = varNomeFicheiroIGEFE

			' Under ASP.NET this takes the request user's name; otherwise it takes the thread
			' principal's name. The same call can therefore run from pages and from code without
			' an HTTP context.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If

		End Sub

#End Region

#Region "Update Methods"

		''' <summary>
		''' Overwrites every column of the row identified by varPk_ExportacaoMISILOG without reading
		''' that row first. Columns the caller does not mean to change must still be passed their
		''' current values, and the same no-null limit as Insert applies.
		''' </summary>
		Public Shared Sub Update(varPk_ExportacaoMISILOG As Integer, varFk_ExportacaoMISI As Integer, varEnviouFicheiro As Boolean, varEnvioComSucesso As Boolean, varRelatorioEnvio As String, varDataEnvio As Date, varVersaoSoftware As String, varRelatorioErros As Byte(), varFicheiroXML As Byte(), varNomeFicheiroXML As String, varEnderecoIP As String, varUtilizador As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varResultadoIGEFE As String, varFicheiroIGEFE As Byte(), varNomeFicheiroIGEFE As String)
			' This is a fresh instance, not a loaded one, so its values come only from the
			' arguments below.
			Dim item As New ExportacaoMISILOG()

			item.Pk_ExportacaoMISILOG = varPk_ExportacaoMISILOG

			item.Fk_ExportacaoMISI = varFk_ExportacaoMISI

			item.EnviouFicheiro = varEnviouFicheiro

			item.EnvioComSucesso = varEnvioComSucesso

			item.RelatorioEnvio = varRelatorioEnvio

			item.DataEnvio = varDataEnvio

			item.VersaoSoftware = varVersaoSoftware

			item.RelatorioErros = varRelatorioErros

			item.FicheiroXML = varFicheiroXML

			item.NomeFicheiroXML = varNomeFicheiroXML

			item.EnderecoIP = varEnderecoIP

			item.Utilizador = varUtilizador

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.ResultadoIGEFE = varResultadoIGEFE

			item.FicheiroIGEFE = varFicheiroIGEFE

			item.NomeFicheiroIGEFE = varNomeFicheiroIGEFE

			' Clearing IsNew makes Save write an update keyed on the primary key. Without it, Save
			' would treat the item as new.
			item.IsNew = False

			' The user name comes from the same source as in Insert.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If

		End Sub

#End Region

#Region "Columns Struct"
		''' <summary>
		''' Each accessor returns the schema column at a fixed position that matches the Add order
		''' in GetTableSchema: index 0 is PK_ExportacaoMISILOG, 7 is RelatorioErros and 18 is
		''' NomeFicheiroIGEFE.
		''' </summary>
		Public Shared ReadOnly Property Pk_ExportacaoMISILOGColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_ExportacaoMISIColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property EnviouFicheiroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property EnvioComSucessoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property RelatorioEnvioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property DataEnvioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property VersaoSoftwareColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		''' <summary>
		''' Index 7 holds only because RelatorioErros is the eighth column added in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property RelatorioErrosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property FicheiroXMLColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property NomeFicheiroXMLColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property EnderecoIPColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property

		Public Shared ReadOnly Property ResultadoIGEFEColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property

		Public Shared ReadOnly Property FicheiroIGEFEColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property

		''' <summary>
		''' This is the last of the 19 columns, at index 18. A column added to the schema after it
		''' would sit at index 19 and need an accessor of its own.
		''' </summary>
		Public Shared ReadOnly Property NomeFicheiroIGEFEColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property

		''' <summary>
		''' Holds the database column names used with GetColumnValue, SetColumnValue and
		''' LoadByParam. Some differ from the property names only in case, for example the property
		''' Fk_ExportacaoMISI maps to FK_ExportacaoMISI.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A VB Structure must declare at least one instance member. This field meets that
			''' rule; the useful members are all Shared.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' Each string must match its ColumnName in GetTableSchema exactly, or reads and writes
			''' through the properties will not find the column.
			''' </summary>
			Public Shared Pk_ExportacaoMISILOG As String = "PK_ExportacaoMISILOG"
			Public Shared Fk_ExportacaoMISI As String = "FK_ExportacaoMISI"
			Public Shared EnviouFicheiro As String = "EnviouFicheiro"
			Public Shared EnvioComSucesso As String = "EnvioComSucesso"
			Public Shared RelatorioEnvio As String = "RelatorioEnvio"
			Public Shared DataEnvio As String = "DataEnvio"
			Public Shared VersaoSoftware As String = "VersaoSoftware"
			Public Shared RelatorioErros As String = "RelatorioErros"
			Public Shared FicheiroXML As String = "FicheiroXML"
			Public Shared NomeFicheiroXML As String = "NomeFicheiroXML"
			Public Shared EnderecoIP As String = "EnderecoIP"
			Public Shared Utilizador As String = "Utilizador"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared ResultadoIGEFE As String = "ResultadoIGEFE"
			Public Shared FicheiroIGEFE As String = "FicheiroIGEFE"
			Public Shared NomeFicheiroIGEFE As String = "NomeFicheiroIGEFE"
		End Structure

#End Region
	End Class
End Namespace
