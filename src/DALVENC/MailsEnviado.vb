' Maps rows of the MailsEnviados table onto a SubSonic ActiveRecord entity with eighteen columns:
' an auto-increment key, integer, text, date and boolean fields, and audit columns for created,
' modified and deleted. A shared table schema is built on first use and registered with the named
' provider. Every constructor, the Schema property, CreateQuery and the typed column accessors
' rely on that schema. Instance properties read and write values by column name through the base
' class, turning database NULLs into fixed defaults, and give each nullable non-string column a
' companion HasValue flag. The shared Insert and Update methods take every column as a parameter
' for data-source binding and save under the current web or thread user name.
Option Strict Off
Option Explicit On
Option Infer On

Imports SubSonic
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALVENC
	''' <summary>
	''' This is an ActiveRecord class which wraps the MailsEnviados table.
	''' </summary>
	<Serializable()> _
	Partial Public Class MailsEnviado
		Inherits ActiveRecord(Of MailsEnviado)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a record for a new row. The schema must exist first because SetDefaults and the
		''' column setters look columns up in it. MarkNew then flags the object so that a later Save
		''' inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Alternative constructor for a new row that skips SetDefaults entirely. ForceDefaults
		''' runs only when useDatabaseDefaults is True, so passing False leaves the columns without
		''' any defaults applied here.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Single place where constructors apply base defaults. The key and column-name
		''' constructors call it before loading, so loaded values replace the defaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by its primary key value, the ID column. Defaults are set first
		''' and then overwritten by whatever LoadByKey reads.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row matching one named column, for example New MailsEnviado(Columns.Posto,
		''' value). The columnName should be one of the strings in Columns so that it matches a
		''' ColumnName in the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared entry point to schema construction. GetTableSchema does nothing once
		''' IsSchemaInitialized is True, so calling this from every constructor only builds the
		''' table the first time.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Lazily built shared schema. Reading it triggers the build when needed, so static helpers
		''' such as CreateQuery and the typed column properties work before any instance has been
		''' constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' BaseSchema stays Nothing until GetTableSchema assigns it at the end of a build.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Builds the table description only while IsSchemaInitialized is False. Columns are added
		''' in a fixed order, and the typed column properties below read them back by position.
		''' Inserting, removing or reordering a column here shifts every one of those indexes.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tbl As New TableSchema.Table("MailsEnviados", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				tbl.Columns = New TableSchema.TableColumnCollection()
				tbl.SchemaName = "dbo"
				'columns
				
				Dim colvarId As New TableSchema.TableColumn(tbl)
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = True
				colvarId.IsNullable = False
				colvarId.IsPrimaryKey = True
				colvarId.IsForeignKey = False
				colvarId.IsReadOnly = False
				tbl.Columns.Add(colvarId)
				
				' Processo is a nullable integer; its property below reports a NULL as 0.
				Dim colvarProcesso As New TableSchema.TableColumn(tbl)
				colvarProcesso.ColumnName = "Processo"
				colvarProcesso.DataType = DbType.Int32
				colvarProcesso.MaxLength = 0
				colvarProcesso.AutoIncrement = False
				colvarProcesso.IsNullable = True
				colvarProcesso.IsPrimaryKey = False
				colvarProcesso.IsForeignKey = False
				colvarProcesso.IsReadOnly = False
				tbl.Columns.Add(colvarProcesso)
				
				' The bounded text columns such as this one are ANSI strings limited to 255
				' characters.
				Dim colvarEmailEnvio As New TableSchema.TableColumn(tbl)
				colvarEmailEnvio.ColumnName = "EmailEnvio"
				colvarEmailEnvio.DataType = DbType.AnsiString
				colvarEmailEnvio.MaxLength = 255
				colvarEmailEnvio.AutoIncrement = False
				colvarEmailEnvio.IsNullable = True
				colvarEmailEnvio.IsPrimaryKey = False
				colvarEmailEnvio.IsForeignKey = False
				colvarEmailEnvio.IsReadOnly = False
				tbl.Columns.Add(colvarEmailEnvio)
				
				Dim colvarTipoEmail As New TableSchema.TableColumn(tbl)
				colvarTipoEmail.ColumnName = "TipoEmail"
				colvarTipoEmail.DataType = DbType.AnsiString
				colvarTipoEmail.MaxLength = 255
				colvarTipoEmail.AutoIncrement = False
				colvarTipoEmail.IsNullable = True
				colvarTipoEmail.IsPrimaryKey = False
				colvarTipoEmail.IsForeignKey = False
				colvarTipoEmail.IsReadOnly = False
				tbl.Columns.Add(colvarTipoEmail)
				
				Dim colvarAssunto As New TableSchema.TableColumn(tbl)
				colvarAssunto.ColumnName = "Assunto"
				colvarAssunto.DataType = DbType.AnsiString
				colvarAssunto.MaxLength = 255
				colvarAssunto.AutoIncrement = False
				colvarAssunto.IsNullable = True
				colvarAssunto.IsPrimaryKey = False
				colvarAssunto.IsForeignKey = False
				colvarAssunto.IsReadOnly = False
				tbl.Columns.Add(colvarAssunto)
				
				' A MaxLength of Integer.MaxValue marks Texto as unbounded text, unlike the
				' 255-character string columns around it.
				Dim colvarTexto As New TableSchema.TableColumn(tbl)
				colvarTexto.ColumnName = "Texto"
				colvarTexto.DataType = DbType.AnsiString
				colvarTexto.MaxLength = Integer.MaxValue
				colvarTexto.AutoIncrement = False
				colvarTexto.IsNullable = True
				colvarTexto.IsPrimaryKey = False
				colvarTexto.IsForeignKey = False
				colvarTexto.IsReadOnly = False
				tbl.Columns.Add(colvarTexto)
				
				Dim colvarUtilizador As New TableSchema.TableColumn(tbl)
				colvarUtilizador.ColumnName = "Utilizador"
				colvarUtilizador.DataType = DbType.AnsiString
				colvarUtilizador.MaxLength = 255
				colvarUtilizador.AutoIncrement = False
				colvarUtilizador.IsNullable = True
				colvarUtilizador.IsPrimaryKey = False
				colvarUtilizador.IsForeignKey = False
				colvarUtilizador.IsReadOnly = False
				tbl.Columns.Add(colvarUtilizador)
				
				Dim colvarPosto As New TableSchema.TableColumn(tbl)
				colvarPosto.ColumnName = "Posto"
				colvarPosto.DataType = DbType.AnsiString
				colvarPosto.MaxLength = 255
				colvarPosto.AutoIncrement = False
				colvarPosto.IsNullable = True
				colvarPosto.IsPrimaryKey = False
				colvarPosto.IsForeignKey = False
				colvarPosto.IsReadOnly = False
				tbl.Columns.Add(colvarPosto)
				
				' DataEnviou is a nullable DateTime; its property reports a NULL as 1 January
				' 1900.
				Dim colvarDataEnviou As New TableSchema.TableColumn(tbl)
				colvarDataEnviou.ColumnName = "DataEnviou"
				colvarDataEnviou.DataType = DbType.DateTime
				colvarDataEnviou.MaxLength = 0
				colvarDataEnviou.AutoIncrement = False
				colvarDataEnviou.IsNullable = True
				colvarDataEnviou.IsPrimaryKey = False
				colvarDataEnviou.IsForeignKey = False
				colvarDataEnviou.IsReadOnly = False
				tbl.Columns.Add(colvarDataEnviou)
				
				' Despite the FK prefix, IsForeignKey is False, so the schema records no relation
				' for this column and the ForeignKey Properties region stays empty.
				Dim colvarFk_Pessoal As New TableSchema.TableColumn(tbl)
				colvarFk_Pessoal.ColumnName = "FK_Pessoal"
				colvarFk_Pessoal.DataType = DbType.Int32
				colvarFk_Pessoal.MaxLength = 0
				colvarFk_Pessoal.AutoIncrement = False
				colvarFk_Pessoal.IsNullable = True
				colvarFk_Pessoal.IsPrimaryKey = False
				colvarFk_Pessoal.IsForeignKey = False
				colvarFk_Pessoal.IsReadOnly = False
				tbl.Columns.Add(colvarFk_Pessoal)
				
				' EnvioSucesso is a nullable boolean, so it has three states in the database:
				' True, False and NULL.
				Dim colvarEnvioSucesso As New TableSchema.TableColumn(tbl)
				colvarEnvioSucesso.ColumnName = "EnvioSucesso"
				colvarEnvioSucesso.DataType = DbType.Boolean
				colvarEnvioSucesso.MaxLength = 0
				colvarEnvioSucesso.AutoIncrement = False
				colvarEnvioSucesso.IsNullable = True
				colvarEnvioSucesso.IsPrimaryKey = False
				colvarEnvioSucesso.IsForeignKey = False
				colvarEnvioSucesso.IsReadOnly = False
				tbl.Columns.Add(colvarEnvioSucesso)
				
				' ErroEnvio is declared with room for 2000 characters, more than any other bounded
				' text column.
				Dim colvarErroEnvio As New TableSchema.TableColumn(tbl)
				colvarErroEnvio.ColumnName = "ErroEnvio"
				colvarErroEnvio.DataType = DbType.AnsiString
				colvarErroEnvio.MaxLength = 2000
				colvarErroEnvio.AutoIncrement = False
				colvarErroEnvio.IsNullable = True
				colvarErroEnvio.IsPrimaryKey = False
				colvarErroEnvio.IsForeignKey = False
				colvarErroEnvio.IsReadOnly = False
				tbl.Columns.Add(colvarErroEnvio)
				
				' The last six columns are audit fields: three nullable DateTimes, each followed
				' by a 100-character name column.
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
				colvarCreatedBy.MaxLength = 100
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
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				tbl.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As New TableSchema.TableColumn(tbl)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				tbl.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As New TableSchema.TableColumn(tbl)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 100
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				tbl.Columns.Add(colvarDeletedBy)
				
				' BaseSchema is assigned only after all eighteen columns have been added. The
				' finished table is then registered with the provider under the name MailsEnviados
				' so that queries by table name can resolve it.
				BaseSchema = tbl
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("MailsEnviados",tbl)
			End If
		End Sub
		
		''' <summary>
		''' Starts a SubSonic Query against this table. Going through Schema makes sure the table
		''' has been built and registered before the query uses it.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' Read as a plain Integer with no NULL handling because the ID column is declared
		''' non-nullable.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Id, value)
			End Set
		End Property
		
		''' <summary>
		''' A NULL in the database reads as 0, so this value alone cannot tell a stored zero from a
		''' missing one. Use ProcessoHasValue to make that distinction.
		''' </summary>
		<XmlAttribute("Processo")> _
		Public Property Processo() As Integer
			Get
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Processo)
				If Not current.HasValue Then
					Return 0
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Processo, value)
			End Set
		End Property
		''' <summary>
		''' The getter is True when the column holds any value. In the setter, False writes NULL,
		''' and True over a NULL column writes 0. True over an existing value leaves that value
		''' unchanged. For example, NULL, then set True, gives Processo = 0 and ProcessoHasValue =
		''' True. XmlIgnore keeps this flag out of XML. An XML copy therefore carries only the 0,
		''' and a NULL comes back from deserialization as a stored 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property ProcessoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Processo) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Processo)
				If value = False Then
					SetColumnValue(Columns.Processo, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Processo, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' String columns pass NULL straight through, so callers get Nothing for a NULL column
		''' rather than a default value.
		''' </summary>
		<XmlAttribute("EmailEnvio")> _
		Public Property EmailEnvio() As String
			Get
				Return GetColumnValue(Of String)(Columns.EmailEnvio)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.EmailEnvio, value)
			End Set
		End Property
		
		<XmlAttribute("TipoEmail")> _
		Public Property TipoEmail() As String
			Get
				Return GetColumnValue(Of String)(Columns.TipoEmail)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.TipoEmail, value)
			End Set
		End Property
		
		<XmlAttribute("Assunto")> _
		Public Property Assunto() As String
			Get
				Return GetColumnValue(Of String)(Columns.Assunto)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Assunto, value)
			End Set
		End Property
		
		''' <summary>
		''' Texto is the unbounded column in the schema; the property performs no length handling of
		''' its own.
		''' </summary>
		<XmlAttribute("Texto")> _
		Public Property Texto() As String
			Get
				Return GetColumnValue(Of String)(Columns.Texto)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Texto, value)
			End Set
		End Property
		
		<XmlAttribute("Utilizador")> _
		Public Property Utilizador() As String
			Get
				Return GetColumnValue(Of String)(Columns.Utilizador)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Utilizador, value)
			End Set
		End Property
		
		<XmlAttribute("Posto")> _
		Public Property Posto() As String
			Get
				Return GetColumnValue(Of String)(Columns.Posto)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Posto, value)
			End Set
		End Property
		
		''' <summary>
		''' A NULL reads as the sentinel date 1 January 1900. Check DataEnviouHasValue rather than
		''' comparing against that date, because a stored 1900-01-01 reads the same.
		''' </summary>
		<XmlAttribute("DataEnviou")> _
		Public Property DataEnviou() As System.DateTime
			Get
				Dim current As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.DataEnviou)
				If Not current.HasValue Then
					Return New System.DateTime(1900, 1, 1)
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As System.DateTime)
				SetColumnValue(Columns.DataEnviou, value)
			End Set
		End Property
		''' <summary>
		''' Same three-way setter as ProcessoHasValue. Switching it on over a NULL stores 1 January
		''' 1900, which DataEnviou then returns.
		''' </summary>
		<XmlIgnore()> _
		Public Property DataEnviouHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of System.DateTime))(Columns.DataEnviou) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.DataEnviou)
				If value = False Then
					SetColumnValue(Columns.DataEnviou, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.DataEnviou, New System.DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' A NULL reads as 0, the same as a stored zero; Fk_PessoalHasValue distinguishes the two.
		''' </summary>
		<XmlAttribute("Fk_Pessoal")> _
		Public Property Fk_Pessoal() As Integer
			Get
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
				If Not current.HasValue Then
					Return 0
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Pessoal, value)
			End Set
		End Property
		''' <summary>
		''' False writes NULL. True over a NULL stores 0, and True over an existing value leaves it
		''' unchanged.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_PessoalHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
				If value = False Then
					SetColumnValue(Columns.Fk_Pessoal, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Fk_Pessoal, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' A NULL reads as False, so an explicit False and a missing value look identical here.
		''' Only EnvioSucessoHasValue separates them.
		''' </summary>
		<XmlAttribute("EnvioSucesso")> _
		Public Property EnvioSucesso() As Boolean
			Get
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioSucesso)
				If Not current.HasValue Then
					Return False
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.EnvioSucesso, value)
			End Set
		End Property
		''' <summary>
		''' Switching this on over a NULL stores False, so EnvioSucesso reads the same before and
		''' after. Only the HasValue flag changes.
		''' </summary>
		<XmlIgnore()> _
		Public Property EnvioSucessoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioSucesso) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioSucesso)
				If value = False Then
					SetColumnValue(Columns.EnvioSucesso, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.EnvioSucesso, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("ErroEnvio")> _
		Public Property ErroEnvio() As String
			Get
				Return GetColumnValue(Of String)(Columns.ErroEnvio)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ErroEnvio, value)
			End Set
		End Property
		
		''' <summary>
		''' CreatedOn uses the same 1900-01-01 sentinel for NULL as the other DateTime columns.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As System.DateTime
			Get
				Dim current As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.CreatedOn)
				If Not current.HasValue Then
					Return New System.DateTime(1900, 1, 1)
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As System.DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		''' <summary>
		''' False writes NULL. True over a NULL stores 1 January 1900.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of System.DateTime))(Columns.CreatedOn) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.CreatedOn)
				If value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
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
		''' A NULL reads as 1 January 1900; ModifiedOnHasValue tells whether a date is actually
		''' stored.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As System.DateTime
			Get
				Dim current As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.ModifiedOn)
				If Not current.HasValue Then
					Return New System.DateTime(1900, 1, 1)
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As System.DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of System.DateTime))(Columns.ModifiedOn) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.ModifiedOn)
				If value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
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
		''' A NULL reads as 1 January 1900; DeletedOnHasValue tells whether a date is actually
		''' stored.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As System.DateTime
			Get
				Dim current As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.DeletedOn)
				If Not current.HasValue Then
					Return New System.DateTime(1900, 1, 1)
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As System.DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of System.DateTime))(Columns.DeletedOn) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of System.DateTime) = GetColumnValue(Of Nullable(Of System.DateTime))(Columns.DeletedOn)
				If value = False Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.DeletedOn, New System.DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		#End Region
		
		
		#Region "ForeignKey Properties"
		
		#End Region
		
		#Region "Mixin Helpers"
		
		#End Region
		
		#Region "ObjectDataSource support"
		
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varProcesso As Integer,ByVal varEmailEnvio As String,ByVal varTipoEmail As String,ByVal varAssunto As String,ByVal varTexto As String,ByVal varUtilizador As String,ByVal varPosto As String,ByVal varDataEnviou As System.DateTime,ByVal varFk_Pessoal As Integer,ByVal varEnvioSucesso As Boolean,ByVal varErroEnvio As String,ByVal varCreatedOn As System.DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As System.DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As System.DateTime,ByVal varDeletedBy As String)
			' Every parameter has a non-nullable type, so each nullable non-string column receives
			' a concrete value. Passing 0 for varProcesso stores 0, not NULL, and every date must
			' be supplied as some DateTime. The constructor has already marked the object new, so
			' Save inserts a row. ID is left for the database to generate.
			Dim item As New MailsEnviado()
			
			item.Processo = varProcesso
			
			item.EmailEnvio = varEmailEnvio
			
			item.TipoEmail = varTipoEmail
			
			item.Assunto = varAssunto
			
			item.Texto = varTexto
			
			item.Utilizador = varUtilizador
			
			item.Posto = varPosto
			
			item.DataEnviou = varDataEnviou
			
			item.Fk_Pessoal = varFk_Pessoal
			
			item.EnvioSucesso = varEnvioSucesso
			
			item.ErroEnvio = varErroEnvio
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			' Save receives the acting user's name. It comes from the web request when one is in
			' progress, otherwise from the thread principal. This lets the same method run inside
			' and outside a web request.
			If HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varId As Integer,ByVal varProcesso As Integer,ByVal varEmailEnvio As String,ByVal varTipoEmail As String,ByVal varAssunto As String,ByVal varTexto As String,ByVal varUtilizador As String,ByVal varPosto As String,ByVal varDataEnviou As System.DateTime,ByVal varFk_Pessoal As Integer,ByVal varEnvioSucesso As Boolean,ByVal varErroEnvio As String,ByVal varCreatedOn As System.DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As System.DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As System.DateTime,ByVal varDeletedBy As String)
			' No row is read first. The object is built fresh, and every column value comes from
			' the parameters, with the same non-nullable conversions as Insert.
			Dim item As New MailsEnviado()
			
				' Id selects which existing row this update targets.
				item.Id = varId
			
				item.Processo = varProcesso
			
				item.EmailEnvio = varEmailEnvio
			
				item.TipoEmail = varTipoEmail
			
				item.Assunto = varAssunto
			
				item.Texto = varTexto
			
				item.Utilizador = varUtilizador
			
				item.Posto = varPosto
			
				item.DataEnviou = varDataEnviou
			
				item.Fk_Pessoal = varFk_Pessoal
			
				item.EnvioSucesso = varEnvioSucesso
			
				item.ErroEnvio = varErroEnvio
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.DeletedOn = varDeletedOn
			
				item.DeletedBy = varDeletedBy
			
			' The constructor marked the object new. Clearing IsNew makes Save update the row with
			' this Id instead of inserting another one.
			item.IsNew = False
			
			If HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Index 0 is ID because it is the first column added in GetTableSchema. Each index below
		''' follows that add order; for example, index 9 is FK_Pessoal, the tenth column added.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property EmailEnvioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoEmailColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property AssuntoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property TextoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property PostoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataEnviouColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		''' <summary>
		''' Index 9 resolves to FK_Pessoal only while the add order in GetTableSchema stays
		''' unchanged.
		''' </summary>
		Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		''' <summary>
		''' Index 10 is EnvioSucesso, the eleventh column added.
		''' </summary>
		Public Shared ReadOnly Property EnvioSucessoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property ErroEnvioColumn() As TableSchema.TableColumn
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
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		''' <summary>
		''' Index 17 is DeletedBy, the last of the eighteen columns added to the schema.
		''' </summary>
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column name strings used by every property accessor. Each must equal a
		''' ColumnName given in GetTableSchema, including upper-case forms such as ID and
		''' FK_Pessoal. Otherwise GetColumnValue and SetColumnValue would address a column the
		''' schema does not contain.
		''' </summary>
		Public Structure Columns
			
			Public x As Integer
			Public Shared Id As String = "ID"
			Public Shared Processo As String = "Processo"
			Public Shared EmailEnvio As String = "EmailEnvio"
			Public Shared TipoEmail As String = "TipoEmail"
			Public Shared Assunto As String = "Assunto"
			Public Shared Texto As String = "Texto"
			Public Shared Utilizador As String = "Utilizador"
			Public Shared Posto As String = "Posto"
			Public Shared DataEnviou As String = "DataEnviou"
			''' <summary>
			''' The field is spelled Fk_Pessoal, but its value keeps the upper-case FK_Pessoal used
			''' in the schema.
			''' </summary>
			Public Shared Fk_Pessoal As String = "FK_Pessoal"
			Public Shared EnvioSucesso As String = "EnvioSucesso"
			Public Shared ErroEnvio As String = "ErroEnvio"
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
