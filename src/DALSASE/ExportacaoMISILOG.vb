Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization


Namespace LorroTix.DALSASE
	''' <summary>
	''' Active record for one row of dbo.D_ExportacaoMISILOG, read and written through the
	''' "SubSonicProviderGallerex" provider.
	''' </summary>
	<Serializable> _
	Public Class ExportacaoMISILOG
		Inherits ActiveRecord(Of ExportacaoMISILOG)
		
		''' <summary>
		''' New row: SetDefaults fills column defaults, and MarkNew makes the next Save insert
		''' rather than update.
		''' </summary>
		Public Sub New()
			' SetSQLProps comes first in every constructor, so the shared BaseSchema is built
			' before any later step in the constructor runs.
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so every
		''' column starts unset.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			' With True, this constructor calls ForceDefaults. New() instead reaches SetDefaults
			' through InitSetDefaults. Passing True therefore runs a different base-class routine
			' than the parameterless constructor does.
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			' MarkNew runs whether or not defaults were forced, so this instance is always treated
			' as a new row.
			MarkNew()
		End Sub
		
		''' <summary>
		''' This is a private wrapper, so the three constructors that apply defaults share one call
		''' to SetDefaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Defaults are applied first, then overwritten by the row whose primary key equals keyID.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			' keyID is matched against PK_ExportacaoMISILOG, which is the only column in the
			' schema with IsPrimaryKey set to True.
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by equality on the given column name, which must match a ColumnName in the schema.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			' Pass the database spelling of the column, for example Columns.Pk_ExportacaoMISILOG,
			' which holds "PK_ExportacaoMISILOG". The property name spelled Pk_ is a different
			' string.
			LoadByParam(columnName, columnValue)
		End Sub
		
		''' <summary>
		''' Constructors call this on every instance. The IsSchemaInitialized guard in
		''' GetTableSchema keeps calls after the first one cheap.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' Built lazily, so any static member that reads Schema triggers the one-time schema setup.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' Nothing here means GetTableSchema has not yet assigned BaseSchema in this
				' process.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Runs its body only once per process; later calls reuse BaseSchema.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' BaseSchema is assigned only at the end of this block, after all sixteen columns have
			' been added.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As New TableSchema.Table("D_ExportacaoMISILOG", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				' The schema name "dbo" combined with "D_ExportacaoMISILOG" identifies the table
				' the provider reads and writes.
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkExportacaoMISILOG As New TableSchema.TableColumn(schemaTable)
				colvarPkExportacaoMISILOG.ColumnName = "PK_ExportacaoMISILOG"
				colvarPkExportacaoMISILOG.DataType = DbType.Int32
				' MaxLength is 0 for fixed-size types such as Int32, Boolean and DateTime. Only
				' the string and binary columns set a length.
				colvarPkExportacaoMISILOG.MaxLength = 0
				' The database generates this key, so Insert never assigns it.
				colvarPkExportacaoMISILOG.AutoIncrement = True
				' This is the only column declared non-nullable. That is why Pk_ExportacaoMISILOG
				' has no HasValue companion, while every other value-type property has one.
				colvarPkExportacaoMISILOG.IsNullable = False
				colvarPkExportacaoMISILOG.IsPrimaryKey = True
				colvarPkExportacaoMISILOG.IsForeignKey = False
				colvarPkExportacaoMISILOG.IsReadOnly = False
				
				' Add order fixes each column's index. This first Add becomes index 0, which
				' Pk_ExportacaoMISILOGColumn reads.
				schemaTable.Columns.Add(colvarPkExportacaoMISILOG)
				
				Dim colvarFkExportacaoMISI As New TableSchema.TableColumn(schemaTable)
				colvarFkExportacaoMISI.ColumnName = "FK_ExportacaoMISI"
				colvarFkExportacaoMISI.DataType = DbType.Int32
				colvarFkExportacaoMISI.MaxLength = 0
				colvarFkExportacaoMISI.AutoIncrement = False
				' Because this Int32 column is nullable, the Fk_ExportacaoMISI property maps NULL
				' to 0 and Fk_ExportacaoMISIHasValue exposes the difference.
				colvarFkExportacaoMISI.IsNullable = True
				colvarFkExportacaoMISI.IsPrimaryKey = False
				' Despite its name, FK_ExportacaoMISI is not flagged as a foreign key in this
				' schema.
				colvarFkExportacaoMISI.IsForeignKey = False
				colvarFkExportacaoMISI.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarFkExportacaoMISI)
				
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
				' AnsiString with MaxLength 255 declares a non-Unicode text column of up to 255
				' characters.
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
				' This is the first of three nullable DateTime columns. Their properties all
				' substitute 1900-01-01 for NULL.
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
				colvarRelatorioErros.DataType = DbType.Binary
				' 2147483647 is Int32.MaxValue, used for binary columns that have no fixed length.
				' FicheiroXML is declared the same way.
				colvarRelatorioErros.MaxLength = 2147483647
				colvarRelatorioErros.AutoIncrement = False
				colvarRelatorioErros.IsNullable = True
				colvarRelatorioErros.IsPrimaryKey = False
				colvarRelatorioErros.IsForeignKey = False
				colvarRelatorioErros.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarRelatorioErros)
				
				' The XML content is stored as a binary blob rather than text. Its file name is
				' held separately in NomeFicheiroXML, which is limited to 50 characters.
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
				
				Dim colvarNomeFicheiroXML As New TableSchema.TableColumn(schemaTable)
				colvarNomeFicheiroXML.ColumnName = "NomeFicheiroXML"
				colvarNomeFicheiroXML.DataType = DbType.AnsiString
				colvarNomeFicheiroXML.MaxLength = 50
				colvarNomeFicheiroXML.AutoIncrement = False
				colvarNomeFicheiroXML.IsNullable = True
				colvarNomeFicheiroXML.IsPrimaryKey = False
				colvarNomeFicheiroXML.IsForeignKey = False
				colvarNomeFicheiroXML.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarNomeFicheiroXML)
				
				Dim colvarEnderecoIP As New TableSchema.TableColumn(schemaTable)
				colvarEnderecoIP.ColumnName = "EnderecoIP"
				colvarEnderecoIP.DataType = DbType.AnsiString
				colvarEnderecoIP.MaxLength = 50
				colvarEnderecoIP.AutoIncrement = False
				colvarEnderecoIP.IsNullable = True
				colvarEnderecoIP.IsPrimaryKey = False
				colvarEnderecoIP.IsForeignKey = False
				colvarEnderecoIP.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarEnderecoIP)
				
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
				
				' The four audit columns that start here are writable like the rest of the schema.
				' Insert and Update assign all four from their arguments.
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
				
				' Registering with the provider lets queries that name D_ExportacaoMISILOG resolve
				' to this schema.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("D_ExportacaoMISILOG", schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Because this goes through the Schema getter, calling CreateQuery builds the schema on
		''' first use even if no instance has been constructed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
#Region "Props"
		
		''' <summary>
		''' The XML attribute name uses the property spelling Pk_, while the database column is PK_,
		''' so serialized XML and SQL names differ in case.
		''' </summary>
		<XmlAttribute("Pk_ExportacaoMISILOG")> _
		Public Property Pk_ExportacaoMISILOG() As Integer
			Get
				' This reads a plain Integer rather than a Nullable, which matches the column
				' being declared non-nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_ExportacaoMISILOG)
			End Get
			Set (value As Integer)
				' Update relies on this setter to say which row it targets.
				SetColumnValue(Columns.Pk_ExportacaoMISILOG, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_ExportacaoMISI")> _
		Public Property Fk_ExportacaoMISI() As Integer
			Get
				' A NULL column reads as 0, the same as a stored 0. Use Fk_ExportacaoMISIHasValue
				' to tell them apart.
				Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ExportacaoMISI)
				' For example, a NULL column returns 0 here, and a stored 7 returns 7.
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set (value As Integer)
				' This setter always stores a concrete integer. Only assigning False to
				' Fk_ExportacaoMISIHasValue writes NULL.
				SetColumnValue(Columns.Fk_ExportacaoMISI, value)
			End Set
		End Property
		''' <summary>
		''' XmlIgnore keeps the HasValue flag out of XML. A NULL foreign key therefore serializes as
		''' 0, and reading that XML back sets 0 rather than NULL.
		''' </summary>
		<XmlIgnore> _
		Public Property Fk_ExportacaoMISIHasValue() As Boolean
			Get
				' This reads the Nullable form directly, bypassing the 0 substitution done by
				' Fk_ExportacaoMISI.
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ExportacaoMISI).HasValue
			End Get
			Set (value As Boolean)
				' False stores NULL. True only puts 0 in when the column is NULL, so an existing
				' value is kept.
				Dim v = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ExportacaoMISI)
				If Not value Then
					SetColumnValue(Columns.Fk_ExportacaoMISI, Nothing)
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.Fk_ExportacaoMISI, 0)
				End If
			End Set
		End Property
			
		<XmlAttribute("EnviouFicheiro")> _
		Public Property EnviouFicheiro() As Boolean
			Get
				' NULL reads as False, the same as a stored False. EnviouFicheiroHasValue tells
				' them apart.
				Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EnviouFicheiro)
				If Not c.HasValue Then
					Return False
				Else
					Return c.Value
				End If
			End Get
			Set (value As Boolean)
				' Assigning False stores False, not NULL. NULL is only written through
				' EnviouFicheiroHasValue.
				SetColumnValue(Columns.EnviouFicheiro, value)
			End Set
		End Property
		<XmlIgnore> _
		Public Property EnviouFicheiroHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EnviouFicheiro).HasValue
			End Get
			Set (value As Boolean)
				Dim v = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EnviouFicheiro)
				' The rule matches Fk_ExportacaoMISIHasValue. For example, a stored True stays
				' True when this is set to True, and becomes NULL when it is set to False.
				If Not value Then
					SetColumnValue(Columns.EnviouFicheiro, Nothing)
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.EnviouFicheiro, False)
				End If
			End Set
		End Property
			
		<XmlAttribute("EnvioComSucesso")> _
		Public Property EnvioComSucesso() As Boolean
			Get
				' NULL and a stored False both read as False. EnvioComSucessoHasValue tells them
				' apart.
				Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EnvioComSucesso)
				If Not c.HasValue Then
					Return False
				Else
					Return c.Value
				End If
			End Get
			Set (value As Boolean)
				SetColumnValue(Columns.EnvioComSucesso, value)
			End Set
		End Property
		<XmlIgnore> _
		Public Property EnvioComSucessoHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EnvioComSucesso).HasValue
			End Get
			Set (value As Boolean)
				Dim v = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EnvioComSucesso)
				' False clears the column to NULL. True writes False only when the column is
				' currently NULL.
				If Not value Then
					SetColumnValue(Columns.EnvioComSucesso, Nothing)
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.EnvioComSucesso, False)
				End If
			End Set
		End Property
			
		<XmlAttribute("RelatorioEnvio")> _
		Public Property RelatorioEnvio() As String
			Get
				' Unlike the value-type getters, string getters add no substitution, so callers
				' receive whatever GetColumnValue returns for a NULL column.
				Return GetColumnValue(Of String)(Columns.RelatorioEnvio)
			End Get
			Set (value As String)
				SetColumnValue(Columns.RelatorioEnvio, value)
			End Set
		End Property
		
		''' <summary>
		''' Because DataEnvioHasValue is XmlIgnore, a NULL DataEnvio serializes as 1900-01-01 and
		''' comes back from XML as that stored date.
		''' </summary>
		<XmlAttribute("DataEnvio")> _
		Public Property DataEnvio() As DateTime
			Get
				Dim d As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEnvio)
				If Not d.HasValue Then
					' A NULL date reads as 1900-01-01 00:00:00, so that value cannot be told from
					' a real one without DataEnvioHasValue.
					Return New DateTime(1900, 1, 1, 0, 0, 0)
				Else
					Return d.Value
				End If
			End Get
			Set (value As DateTime)
				' This setter always stores a date. Assigning 1900-01-01 stores that date, which
				' then reads the same as NULL unless DataEnvioHasValue is checked.
				SetColumnValue(Columns.DataEnvio, value)
			End Set
		End Property
		<XmlIgnore> _
		Public Property DataEnvioHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEnvio).HasValue
			End Get
			Set (value As Boolean)
				' False stores NULL. True only fills in the 1900-01-01 placeholder when the column
				' is NULL, so an existing date is kept.
				Dim v = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEnvio)
				If Not value Then
					SetColumnValue(Columns.DataEnvio, Nothing)
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.DataEnvio, New DateTime(1900, 1, 1, 0, 0, 0))
				End If
			End Set
		End Property
			
		<XmlAttribute("VersaoSoftware")> _
		Public Property VersaoSoftware() As String
			Get
				Return GetColumnValue(Of String)(Columns.VersaoSoftware)
			End Get
			Set (value As String)
				SetColumnValue(Columns.VersaoSoftware, value)
			End Set
		End Property
		
		''' <summary>
		''' XmlSerializer writes a byte array attribute as base64 text, so large blobs make the
		''' serialized XML large.
		''' </summary>
		<XmlAttribute("RelatorioErros")> _
		Public Property RelatorioErros() As Byte()
			Get
				' Binary columns have no HasValue companion. The getter adds no substitution for
				' NULL.
				Return GetColumnValue(Of Byte())(Columns.RelatorioErros)
			End Get
			Set (value As Byte())
				SetColumnValue(Columns.RelatorioErros, value)
			End Set
		End Property
		
		<XmlAttribute("FicheiroXML")> _
		Public Property FicheiroXML() As Byte()
			Get
				' FicheiroXML follows the same base64 attribute rule as RelatorioErros, so its
				' whole blob is written into the XML attribute.
				Return GetColumnValue(Of Byte())(Columns.FicheiroXML)
			End Get
			Set (value As Byte())
				SetColumnValue(Columns.FicheiroXML, value)
			End Set
		End Property
		
		<XmlAttribute("NomeFicheiroXML")> _
		Public Property NomeFicheiroXML() As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeFicheiroXML)
			End Get
			Set (value As String)
				SetColumnValue(Columns.NomeFicheiroXML, value)
			End Set
		End Property
		
		<XmlAttribute("EnderecoIP")> _
		Public Property EnderecoIP() As String
			Get
				' EnderecoIP is stored as text of up to 50 characters. No format is checked here.
				Return GetColumnValue(Of String)(Columns.EnderecoIP)
			End Get
			Set (value As String)
				SetColumnValue(Columns.EnderecoIP, value)
			End Set
		End Property
		
		<XmlAttribute("Utilizador")> _
		Public Property Utilizador() As String
			Get
				Return GetColumnValue(Of String)(Columns.Utilizador)
			End Get
			Set (value As String)
				SetColumnValue(Columns.Utilizador, value)
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim d As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				' CreatedOn and ModifiedOn follow the same NULL-to-1900-01-01 rule as DataEnvio.
				If Not d.HasValue Then
					Return New DateTime(1900, 1, 1, 0, 0, 0)
				Else
					Return d.Value
				End If
			End Get
			Set (value As DateTime)
				' As with DataEnvio, NULL can only be written through CreatedOnHasValue.
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue
			End Get
			Set (value As Boolean)
				Dim v = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				' False writes NULL. True fills in 1900-01-01 only if the column is NULL.
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1, 0, 0, 0))
				End If
			End Set
		End Property
			
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set (value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim d As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not d.HasValue Then
					Return New DateTime(1900, 1, 1, 0, 0, 0)
				Else
					Return d.Value
				End If
			End Get
			Set (value As DateTime)
				' Assigning a date here always stores a concrete value. Use ModifiedOnHasValue to
				' store NULL.
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
			End Get
			Set (value As Boolean)
				Dim v = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				' This keeps the same NULL and placeholder rule used by DataEnvioHasValue and
				' CreatedOnHasValue.
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1, 0, 0, 0))
				End If
			End Set
		End Property
			
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set (value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
#End Region
		
		
		'no ManyToMany tables defined (0)

		
		Public Shared Sub Insert(varFk_ExportacaoMISI As Integer,varEnviouFicheiro As Boolean,varEnvioComSucesso As Boolean,varRelatorioEnvio As String,varDataEnvio As DateTime,varVersaoSoftware As String,varRelatorioErros() As Byte,varFicheiroXML() As Byte,varNomeFicheiroXML As String,varEnderecoIP As String,varUtilizador As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' Every nullable value column gets a concrete value here, so Insert can never store
			' NULL in them. For example, passing 0 for varFk_ExportacaoMISI stores 0, not NULL.
			Dim item As New ExportacaoMISILOG()
			
			' New() has already applied SetDefaults. Each of the fifteen non-key columns is then
			' overwritten from an argument, so no default survives in them and the key is left for
			' the database to assign.
			item.Fk_ExportacaoMISI = varFk_ExportacaoMISI
			
			item.EnviouFicheiro = varEnviouFicheiro
			
			item.EnvioComSucesso = varEnvioComSucesso
			
			item.RelatorioEnvio = varRelatorioEnvio
			
			item.DataEnvio = varDataEnvio
			
			item.VersaoSoftware = varVersaoSoftware
			
			' Binary and string arguments go to SetColumnValue as given, Nothing included. Only
			' the value-type arguments are forced to concrete values.
			item.RelatorioErros = varRelatorioErros
			
			item.FicheiroXML = varFicheiroXML
			
			item.NomeFicheiroXML = varNomeFicheiroXML
			
			item.EnderecoIP = varEnderecoIP
			
			item.Utilizador = varUtilizador
			
			' CreatedOn and ModifiedOn come from the caller. Insert never reads the clock itself.
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
		' The audit user is the web request's user when running inside a request, otherwise the
		' current thread's principal.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			' In a process with no web request, such as a service or console run,
			' HttpContext.Current is Nothing and this branch is taken.
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub
		
		''' <summary>
		''' The parameters are Insert's fifteen with the key prepended, in the same order. Callers
		''' must supply every column, including ones they do not mean to change.
		''' </summary>
		Public Shared Sub Update(varPk_ExportacaoMISILOG As Integer,varFk_ExportacaoMISI As Integer,varEnviouFicheiro As Boolean,varEnvioComSucesso As Boolean,varRelatorioEnvio As String,varDataEnvio As DateTime,varVersaoSoftware As String,varRelatorioErros() As Byte,varFicheiroXML() As Byte,varNomeFicheiroXML As String,varEnderecoIP As String,varUtilizador As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' The item is built from the arguments, not loaded, so every column is written from
			' them. Pass the current CreatedOn and CreatedBy to keep those values.
			Dim item As New ExportacaoMISILOG()
			
			' This key value identifies the target row. The remaining arguments supply the column
			' data.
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
			
			' With IsNew False, Save updates the row whose key is varPk_ExportacaoMISILOG instead
			' of inserting a new one.
			item.IsNew = False
			
		' The audit user name is chosen the same way as in Insert.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub
		
		
#Region "Typed Columns"
		
		''' <summary>
		''' Each index must equal the position of its Columns.Add call in GetTableSchema, for
		''' example 0 is PK_ExportacaoMISILOG and 15 is ModifiedBy.
		''' </summary>
		Public Shared ReadOnly Property Pk_ExportacaoMISILOGColumn() As TableSchema.TableColumn
			Get
				' Reading Schema here builds the schema on first use, so these typed column
				' accessors work before any instance exists.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ExportacaoMISIColumn() As TableSchema.TableColumn
			Get
				' Index 1 is FK_ExportacaoMISI, from the second Columns.Add call.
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
		
		Public Shared ReadOnly Property RelatorioErrosColumn() As TableSchema.TableColumn
			Get
				' Index 7 is RelatorioErros. Adding a column earlier in GetTableSchema would shift
				' this index and every later one.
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
				' Index 12 is CreatedOn, the first of the four audit columns added at the end of
				' GetTableSchema.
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
				' 15 is the last index, because GetTableSchema adds sixteen columns, numbered 0
				' through 15.
				Return Schema.Columns(15)
			End Get
		End Property
		
#End Region
		
#Region "Columns Struct"
		''' <summary>
		''' These strings are the database column names passed to GetColumnValue and SetColumnValue.
		''' They must match the ColumnName values in GetTableSchema exactly.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' A Visual Basic structure must declare at least one instance member, so this field
			''' lets a structure holding only shared names compile.
			''' </summary>
			Dim x as Integer
		
			''' <summary>
			''' The property is Pk_ but the column is spelled PK_, and this string carries the
			''' column spelling.
			''' </summary>
			Public Shared Pk_ExportacaoMISILOG As String = "PK_ExportacaoMISILOG"
			''' <summary>
			''' This string uses the column spelling FK_, while the property and its XmlAttribute
			''' use Fk_. Keep this string equal to the ColumnName, not the property name.
			''' </summary>
			Public Shared Fk_ExportacaoMISI As String = "FK_ExportacaoMISI"
			Public Shared EnviouFicheiro As String = "EnviouFicheiro"
			Public Shared EnvioComSucesso As String = "EnvioComSucesso"
			Public Shared RelatorioEnvio As String = "RelatorioEnvio"
			Public Shared DataEnvio As String = "DataEnvio"
			Public Shared VersaoSoftware As String = "VersaoSoftware"
			Public Shared RelatorioErros As String = "RelatorioErros"
			''' <summary>
			''' FicheiroXML here and its ColumnName must stay identical, or GetColumnValue and
			''' SetColumnValue will not find the column.
			''' </summary>
			Public Shared FicheiroXML As String = "FicheiroXML"
			Public Shared NomeFicheiroXML As String = "NomeFicheiroXML"
			Public Shared EnderecoIP As String = "EnderecoIP"
			Public Shared Utilizador As String = "Utilizador"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			''' <summary>
			''' ModifiedBy is the last of the sixteen names and corresponds to Schema.Columns(15).
			''' </summary>
			Public Shared ModifiedBy As String = "ModifiedBy"
			
		End Structure
#End Region
		
	End Class
End Namespace
