' Maps one row of the dbo table DocsAccaoFormacaoGestRecP, reached through the
' "SubSonicProviderImagens" provider, onto a SubSonic ActiveRecord object. Every constructor first
' builds the shared table schema, which happens once, and then either marks the object as new or
' loads it by key or by a column value. Typed properties read and write column values by the names
' held in the nested Columns structure. Nullable integer and date columns also get a HasValue
' companion, because their getters turn NULL into 0 or into a sentinel date. The shared Insert and
' Update methods build an object from flat arguments and save it under the current user name,
' while the shared column accessors return schema columns by position.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
	''' <summary>
	''' ActiveRecord class which wraps the DocsAccaoFormacaoGestRecP table.
	''' </summary>
	<Serializable()> _
	Public Class DocsAccaoFormacaoGestRecP
		Inherits ActiveRecord(Of DocsAccaoFormacaoGestRecP)

		#Region ".ctors and Default Settings"

		''' <summary>
		''' Creates an unsaved record. The schema must exist before SetDefaults can fill column
		''' defaults, and MarkNew makes a later Save insert a row instead of updating one.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.MarkNew()
		End Sub


		''' <summary>
		''' Unlike the parameterless constructor, passing False here skips SetDefaults entirely, so
		''' the columns start without those defaults; passing True has the base class apply database
		''' defaults through ForceDefaults instead.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				Me.ForceDefaults()
			End If
			Me.MarkNew()
		End Sub

		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by its PK_DocsAccaoFormacaoGestRecP value, after building the
		''' schema that tells the load which table and key column to use.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads the row matched by a column name and value. The name should be one of the strings
		''' held in Columns, which equal the database column names declared in GetTableSchema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.LoadByParam(columnName,columnValue)
		End Sub

		''' <summary>
		''' Every constructor and the Schema property call this, but GetTableSchema only builds the
		''' schema when it is not yet initialized, so repeated calls are cheap.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		#End Region

		#Region "Schema and Query Accessor"

		''' <summary>
		''' Lazy accessor used by CreateQuery and by the positional column properties, so those work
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
		''' Builds the column list in a fixed order. The positional accessors near the end of the
		''' class read Schema.Columns(0) to Columns(14), so adding, removing or reordering columns
		''' here must be matched there.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As New TableSchema.Table("DocsAccaoFormacaoGestRecP", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns

				Dim colvarPk_DocsAccaoFormacaoGestRecP As New TableSchema.TableColumn(schemaTable)
				' The key is auto-increment, so Insert never sets it and the database supplies it
				' when the row is saved.
				colvarPk_DocsAccaoFormacaoGestRecP.ColumnName = "PK_DocsAccaoFormacaoGestRecP"
				colvarPk_DocsAccaoFormacaoGestRecP.DataType = DbType.Int32
				colvarPk_DocsAccaoFormacaoGestRecP.MaxLength = 0
				colvarPk_DocsAccaoFormacaoGestRecP.AutoIncrement = True
				colvarPk_DocsAccaoFormacaoGestRecP.IsNullable = False
				colvarPk_DocsAccaoFormacaoGestRecP.IsPrimaryKey = True
				colvarPk_DocsAccaoFormacaoGestRecP.IsForeignKey = False
				colvarPk_DocsAccaoFormacaoGestRecP.IsReadOnly = False
				schemaTable.Columns.Add(colvarPk_DocsAccaoFormacaoGestRecP)

				' Both FK columns are nullable Int32 and are flagged as not foreign keys in this
				' schema, so no relation is described for them here.
				Dim colvarFk_PessoalAccaoFormacao As New TableSchema.TableColumn(schemaTable)
				colvarFk_PessoalAccaoFormacao.ColumnName = "FK_PessoalAccaoFormacao"
				colvarFk_PessoalAccaoFormacao.DataType = DbType.Int32
				colvarFk_PessoalAccaoFormacao.MaxLength = 0
				colvarFk_PessoalAccaoFormacao.AutoIncrement = False
				colvarFk_PessoalAccaoFormacao.IsNullable = True
				colvarFk_PessoalAccaoFormacao.IsPrimaryKey = False
				colvarFk_PessoalAccaoFormacao.IsForeignKey = False
				colvarFk_PessoalAccaoFormacao.IsReadOnly = False
				schemaTable.Columns.Add(colvarFk_PessoalAccaoFormacao)

				Dim colvarFk_Pessoal As New TableSchema.TableColumn(schemaTable)
				colvarFk_Pessoal.ColumnName = "FK_Pessoal"
				colvarFk_Pessoal.DataType = DbType.Int32
				colvarFk_Pessoal.MaxLength = 0
				colvarFk_Pessoal.AutoIncrement = False
				colvarFk_Pessoal.IsNullable = True
				colvarFk_Pessoal.IsPrimaryKey = False
				colvarFk_Pessoal.IsForeignKey = False
				colvarFk_Pessoal.IsReadOnly = False
				schemaTable.Columns.Add(colvarFk_Pessoal)

				Dim colvarDataDocumento As New TableSchema.TableColumn(schemaTable)
				colvarDataDocumento.ColumnName = "DataDocumento"
				colvarDataDocumento.DataType = DbType.DateTime
				colvarDataDocumento.MaxLength = 0
				colvarDataDocumento.AutoIncrement = False
				colvarDataDocumento.IsNullable = True
				colvarDataDocumento.IsPrimaryKey = False
				colvarDataDocumento.IsForeignKey = False
				colvarDataDocumento.IsReadOnly = False
				schemaTable.Columns.Add(colvarDataDocumento)

				' AnsiString with MaxLength 255, a non-Unicode width; file names longer than that
				' exceed the declared size.
				Dim colvarNomeFicheiro As New TableSchema.TableColumn(schemaTable)
				colvarNomeFicheiro.ColumnName = "NomeFicheiro"
				colvarNomeFicheiro.DataType = DbType.AnsiString
				colvarNomeFicheiro.MaxLength = 255
				colvarNomeFicheiro.AutoIncrement = False
				colvarNomeFicheiro.IsNullable = True
				colvarNomeFicheiro.IsPrimaryKey = False
				colvarNomeFicheiro.IsForeignKey = False
				colvarNomeFicheiro.IsReadOnly = False
				schemaTable.Columns.Add(colvarNomeFicheiro)

				' Binary column with MaxLength 2147483647, the Int32 maximum, so the schema puts
				' no practical width limit on the document body stored in the row.
				Dim colvarDocumento As New TableSchema.TableColumn(schemaTable)
				colvarDocumento.ColumnName = "Documento"
				colvarDocumento.DataType = DbType.Binary
				colvarDocumento.MaxLength = 2147483647
				colvarDocumento.AutoIncrement = False
				colvarDocumento.IsNullable = True
				colvarDocumento.IsPrimaryKey = False
				colvarDocumento.IsForeignKey = False
				colvarDocumento.IsReadOnly = False
				schemaTable.Columns.Add(colvarDocumento)

				' Only five ANSI characters: "docx" or ".pdf" fits, but ".xhtml" at six characters
				' exceeds it.
				Dim colvarExtensao As New TableSchema.TableColumn(schemaTable)
				colvarExtensao.ColumnName = "Extensao"
				colvarExtensao.DataType = DbType.AnsiString
				colvarExtensao.MaxLength = 5
				colvarExtensao.AutoIncrement = False
				colvarExtensao.IsNullable = True
				colvarExtensao.IsPrimaryKey = False
				colvarExtensao.IsForeignKey = False
				colvarExtensao.IsReadOnly = False
				schemaTable.Columns.Add(colvarExtensao)

				Dim colvarNumeroDocumento As New TableSchema.TableColumn(schemaTable)
				colvarNumeroDocumento.ColumnName = "NumeroDocumento"
				colvarNumeroDocumento.DataType = DbType.Int32
				colvarNumeroDocumento.MaxLength = 0
				colvarNumeroDocumento.AutoIncrement = False
				colvarNumeroDocumento.IsNullable = True
				colvarNumeroDocumento.IsPrimaryKey = False
				colvarNumeroDocumento.IsForeignKey = False
				colvarNumeroDocumento.IsReadOnly = False
				schemaTable.Columns.Add(colvarNumeroDocumento)

				Dim colvarDescricao As New TableSchema.TableColumn(schemaTable)
				colvarDescricao.ColumnName = "Descricao"
				colvarDescricao.DataType = DbType.AnsiString
				colvarDescricao.MaxLength = 255
				colvarDescricao.AutoIncrement = False
				colvarDescricao.IsNullable = True
				colvarDescricao.IsPrimaryKey = False
				colvarDescricao.IsForeignKey = False
				colvarDescricao.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescricao)

				' Audit columns follow: three nullable timestamps and three user-name strings of
				' up to 250 ANSI characters each.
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
				colvarCreatedBy.MaxLength = 250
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
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)

				Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedOn)

				Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedBy)

				' Stores the finished schema in the shared base field that Schema returns.
				' Registering it with the provider lets queries that name the table by string find
				' the same schema.
				BaseSchema = schemaTable
				' Add this schema to the provider.
				' So we can query it later.
				DataService.Providers("SubSonicProviderImagens").AddSchema("DocsAccaoFormacaoGestRecP",schemaTable)
			End If
		End Sub

		''' <summary>
		''' Returns a query bound to this table's schema, building the schema first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

		#End Region

		#Region "Props"

		''' <summary>
		''' The key column is not nullable, so it is read directly as Integer and has no HasValue
		''' companion.
		''' </summary>
		<XmlAttribute("Pk_DocsAccaoFormacaoGestRecP")> _
		Public Property Pk_DocsAccaoFormacaoGestRecP As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_DocsAccaoFormacaoGestRecP)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_DocsAccaoFormacaoGestRecP, value)
			End Set
		End Property

		<XmlAttribute("Fk_PessoalAccaoFormacao")> _
		Property Fk_PessoalAccaoFormacao As Integer		
			Get
				' NULL and a stored 0 both read as 0 here, because Nothing converted to Integer is
				' 0; use Fk_PessoalAccaoFormacaoHasValue to tell them apart.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)( Columns.Fk_PessoalAccaoFormacao )
				Return If( columnValue Is Nothing, Nothing, CType( columnValue, Integer ) )
			End Get
			Set	
				' The Set block uses the implicit Value parameter. Assigning always stores a
				' non-null Integer, so making the column NULL has to go through the HasValue
				' property.
				SetColumnValue(Columns.Fk_PessoalAccaoFormacao, Value)
			End Set
		End Property

		''' <summary>
		''' Excluded from XML serialization because it restates the column's null state rather than
		''' holding data of its own.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_PessoalAccaoFormacaoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_PessoalAccaoFormacao).HasValue
			End Get
			Set(ByVal hasValue As Boolean)
				' False writes NULL. True writes 0 only when the column is currently NULL and
				' leaves any existing value alone. Example: a NULL column set to True becomes 0,
				' while a column holding 42 set to True keeps 42.
				If Not hasValue Then
					SetColumnValue(Columns.Fk_PessoalAccaoFormacao, Nothing)
				Else
					Dim columnValue As Integer? = GetColumnValue(Of Integer?)( Columns.Fk_PessoalAccaoFormacao )
					' hasValue is always True in this branch, so the test comes down to checking
					' whether the current value is NULL.
					If hasValue AndAlso Not columnValue.HasValue Then
						SetColumnValue(Columns.Fk_PessoalAccaoFormacao,  0 )
					End If
				End If
			End Set
		End Property

		''' <summary>
		''' Same NULL-to-0 reading as Fk_PessoalAccaoFormacao: a NULL FK_Pessoal looks the same as 0
		''' unless Fk_PessoalHasValue is checked.
		''' </summary>
		<XmlAttribute("Fk_Pessoal")> _
		Property Fk_Pessoal As Integer		
			Get
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)( Columns.Fk_Pessoal )
				Return If( columnValue Is Nothing, Nothing, CType( columnValue, Integer ) )
			End Get
			Set	
				SetColumnValue(Columns.Fk_Pessoal, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_PessoalHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue
			End Get
			Set(ByVal hasValue As Boolean)
				' Clearing writes NULL. Setting True on a NULL column stores 0, so the getter and
				' HasValue then agree.
				If Not hasValue Then
					SetColumnValue(Columns.Fk_Pessoal, Nothing)
				Else
					Dim columnValue As Integer? = GetColumnValue(Of Integer?)( Columns.Fk_Pessoal )
					If hasValue AndAlso Not columnValue.HasValue Then
						SetColumnValue(Columns.Fk_Pessoal,  0 )
					End If
				End If
			End Set
		End Property

		<XmlAttribute("DataDocumento")> _
		Property DataDocumento As DateTime		
			Get
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)( Columns.DataDocumento )
				' A NULL DataDocumento reads as the fixed sentinel date built here rather than
				' failing. Callers that need to know whether the date is really set must check
				' DataDocumentoHasValue.
				Return If( columnValue Is Nothing, new DateTime(1900, 1, 1), CType( columnValue, DateTime ) )
			End Get
			Set	
				SetColumnValue(Columns.DataDocumento, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DataDocumentoHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.DataDocumento).HasValue
			End Get
			Set(ByVal hasValue As Boolean)
				If Not hasValue Then
					SetColumnValue(Columns.DataDocumento, Nothing)
				Else
					Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)( Columns.DataDocumento )
					If hasValue AndAlso Not columnValue.HasValue Then
						' Stores the same sentinel the getter returns for NULL, so turning
						' HasValue on does not change what DataDocumento reads; it only changes
						' whether the database column is NULL.
						SetColumnValue(Columns.DataDocumento,  new DateTime(1900, 1, 1) )
					End If
				End If
			End Set
		End Property

		''' <summary>
		''' String columns need no HasValue companion, because a NULL column reads directly as
		''' Nothing.
		''' </summary>
		<XmlAttribute("NomeFicheiro")> _
		Property NomeFicheiro As String		
			Get
				Return GetColumnValue(Of String)(Columns.NomeFicheiro)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NomeFicheiro, value)
			End Set
		End Property

		''' <summary>
		''' XmlSerializer writes a byte array marked as an attribute as base64 text, so the whole
		''' document body ends up inside this attribute when the object is serialized.
		''' </summary>
		<XmlAttribute("Documento")> _
		Property Documento As Byte()		
			Get
				Return GetColumnValue(Of Byte())(Columns.Documento)
			End Get
			Set(ByVal value As Byte())
				SetColumnValue(Columns.Documento, value)
			End Set
		End Property

		''' <summary>
		''' The value is passed through as-is; the five-character limit from the schema is not
		''' checked in this property.
		''' </summary>
		<XmlAttribute("Extensao")> _
		Property Extensao As String		
			Get
				Return GetColumnValue(Of String)(Columns.Extensao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Extensao, value)
			End Set
		End Property

		<XmlAttribute("NumeroDocumento")> _
		Property NumeroDocumento As Integer		
			Get
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)( Columns.NumeroDocumento )
				' Same NULL-to-0 reading; NumeroDocumentoHasValue distinguishes a document with no
				' number from one numbered 0.
				Return If( columnValue Is Nothing, Nothing, CType( columnValue, Integer ) )
			End Get
			Set	
				SetColumnValue(Columns.NumeroDocumento, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property NumeroDocumentoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.NumeroDocumento).HasValue
			End Get
			Set(ByVal hasValue As Boolean)
				If Not hasValue Then
					SetColumnValue(Columns.NumeroDocumento, Nothing)
				Else
					Dim columnValue As Integer? = GetColumnValue(Of Integer?)( Columns.NumeroDocumento )
					If hasValue AndAlso Not columnValue.HasValue Then
						' Stores 0 only when the column is NULL, the same rule the foreign key
						' companions follow.
						SetColumnValue(Columns.NumeroDocumento,  0 )
					End If
				End If
			End Set
		End Property

		<XmlAttribute("Descricao")> _
		Property Descricao As String		
			Get
				Return GetColumnValue(Of String)(Columns.Descricao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Descricao, value)
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Property CreatedOn As DateTime		
			Get
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)( Columns.CreatedOn )
				' CreatedOn, ModifiedOn and DeletedOn all map NULL to the same sentinel as
				' DataDocumento. When testing for an unset audit time, compare against that
				' sentinel or use the HasValue properties.
				Return If( columnValue Is Nothing, new DateTime(1900, 1, 1), CType( columnValue, DateTime ) )
			End Get
			Set	
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal hasValue As Boolean)
				If Not hasValue Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				Else
					Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)( Columns.CreatedOn )
					If hasValue AndAlso Not columnValue.HasValue Then
						' Writes the getter's sentinel so that reading CreatedOn gives the same
						' result before and after HasValue is switched on.
						SetColumnValue(Columns.CreatedOn,  new DateTime(1900, 1, 1) )
					End If
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Property CreatedBy As String		
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Property ModifiedOn As DateTime		
			Get
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)( Columns.ModifiedOn )
				Return If( columnValue Is Nothing, new DateTime(1900, 1, 1), CType( columnValue, DateTime ) )
			End Get
			Set	
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal hasValue As Boolean)
				If Not hasValue Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				Else
					Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)( Columns.ModifiedOn )
					If hasValue AndAlso Not columnValue.HasValue Then
						' Same sentinel rule as CreatedOnHasValue, applied to ModifiedOn.
						SetColumnValue(Columns.ModifiedOn,  new DateTime(1900, 1, 1) )
					End If
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Property ModifiedBy As String		
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

		<XmlAttribute("DeletedOn")> _
		Property DeletedOn As DateTime		
			Get
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)( Columns.DeletedOn )
				Return If( columnValue Is Nothing, new DateTime(1900, 1, 1), CType( columnValue, DateTime ) )
			End Get
			Set	
				SetColumnValue(Columns.DeletedOn, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue
			End Get
			Set(ByVal hasValue As Boolean)
				If Not hasValue Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				Else
					Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)( Columns.DeletedOn )
					If hasValue AndAlso Not columnValue.HasValue Then
						' Same sentinel rule, applied to DeletedOn.
						SetColumnValue(Columns.DeletedOn,  new DateTime(1900, 1, 1) )
					End If
				End If
			End Set
		End Property

		<XmlAttribute("DeletedBy")> _
		Property DeletedBy As String		
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property

		#End Region
		
		
		
		#Region "Inserts"

		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		''' <param name="varFk_PessoalAccaoFormacao">A <c>Int32</c> instance.</param>
		''' <param name="varFk_Pessoal">A <c>Int32</c> instance.</param>
		''' <param name="varDataDocumento">A <c>DateTime</c> instance.</param>
		''' <param name="varNomeFicheiro">A <c>String</c> instance.</param>
		''' <param name="varDocumento">A <c>Byte()</c> instance.</param>
		''' <param name="varExtensao">A <c>String</c> instance.</param>
		''' <param name="varNumeroDocumento">A <c>Int32</c> instance.</param>
		''' <param name="varDescricao">A <c>String</c> instance.</param>
		''' <param name="varCreatedOn">A <c>DateTime</c> instance.</param>
		''' <param name="varCreatedBy">A <c>String</c> instance.</param>
		''' <param name="varModifiedOn">A <c>DateTime</c> instance.</param>
		''' <param name="varModifiedBy">A <c>String</c> instance.</param>
		''' <param name="varDeletedOn">A <c>DateTime</c> instance.</param>
		''' <param name="varDeletedBy">A <c>String</c> instance.</param>
		Public Shared Sub Insert(ByVal varFk_PessoalAccaoFormacao As Integer, ByVal varFk_Pessoal As Integer, ByVal varDataDocumento As DateTime, ByVal varNomeFicheiro As String, ByVal varDocumento As Byte(), ByVal varExtensao As String, ByVal varNumeroDocumento As Integer, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			' The parameterless constructor marks the object new and leaves the key unset, so Save
			' inserts a row and the database assigns the identity.
			Dim item As New DocsAccaoFormacaoGestRecP()

			' Every integer and date column receives a concrete value from the arguments, so this
			' method stores 0 rather than NULL for an integer argument of 0. Only the string and
			' byte-array columns can end up NULL, by passing Nothing.
			item.Fk_PessoalAccaoFormacao = varFk_PessoalAccaoFormacao
			
			item.Fk_Pessoal = varFk_Pessoal
			
			item.DataDocumento = varDataDocumento
			
			item.NomeFicheiro = varNomeFicheiro
			
			item.Documento = varDocumento
			
			item.Extensao = varExtensao
			
			item.NumeroDocumento = varNumeroDocumento
			
			item.Descricao = varDescricao
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
		    ' The user name passed to Save comes from the web request's user when running under
		    ' ASP.NET, and otherwise from the current thread's principal. Non-web callers
		    ' therefore depend on what Thread.CurrentPrincipal holds.
		    If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub

		#End Region
		
		#Region "Updates"
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        ''' <param name="varPk_DocsAccaoFormacaoGestRecP">A <c>Int32</c> instance.</param>
		''' <param name="varFk_PessoalAccaoFormacao">A <c>Int32</c> instance.</param>
		''' <param name="varFk_Pessoal">A <c>Int32</c> instance.</param>
		''' <param name="varDataDocumento">A <c>DateTime</c> instance.</param>
		''' <param name="varNomeFicheiro">A <c>String</c> instance.</param>
		''' <param name="varDocumento">A <c>Byte()</c> instance.</param>
		''' <param name="varExtensao">A <c>String</c> instance.</param>
		''' <param name="varNumeroDocumento">A <c>Int32</c> instance.</param>
		''' <param name="varDescricao">A <c>String</c> instance.</param>
		''' <param name="varCreatedOn">A <c>DateTime</c> instance.</param>
		''' <param name="varCreatedBy">A <c>String</c> instance.</param>
		''' <param name="varModifiedOn">A <c>DateTime</c> instance.</param>
		''' <param name="varModifiedBy">A <c>String</c> instance.</param>
		''' <param name="varDeletedOn">A <c>DateTime</c> instance.</param>
		''' <param name="varDeletedBy">A <c>String</c> instance.</param>
		Public Shared Sub Update(ByVal varPk_DocsAccaoFormacaoGestRecP As Integer, ByVal varFk_PessoalAccaoFormacao As Integer, ByVal varFk_Pessoal As Integer, ByVal varDataDocumento As DateTime, ByVal varNomeFicheiro As String, ByVal varDocumento As Byte(), ByVal varExtensao As String, ByVal varNumeroDocumento As Integer, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			' Builds a detached object instead of loading the row, and sets every column from the
			' arguments, creation and deletion audit values included. Pass the current values for
			' any fields that should stay unchanged.
			Dim item As New DocsAccaoFormacaoGestRecP()

			' The key chooses which row is written, so it must name an existing row.
			item.Pk_DocsAccaoFormacaoGestRecP = varPk_DocsAccaoFormacaoGestRecP

			item.Fk_PessoalAccaoFormacao = varFk_PessoalAccaoFormacao
				
			item.Fk_Pessoal = varFk_Pessoal
				
			item.DataDocumento = varDataDocumento
				
			item.NomeFicheiro = varNomeFicheiro
				
			item.Documento = varDocumento
				
			item.Extensao = varExtensao
				
			item.NumeroDocumento = varNumeroDocumento
				
			item.Descricao = varDescricao
				
			item.CreatedOn = varCreatedOn
				
			item.CreatedBy = varCreatedBy
				
			item.ModifiedOn = varModifiedOn
				
			item.ModifiedBy = varModifiedBy
				
			item.DeletedOn = varDeletedOn
				
			item.DeletedBy = varDeletedBy
				
	        ' Marks the object as existing, so Save updates the row with this key instead of
	        ' inserting a new one.
	        item.IsNew = False
	    
		    ' Same user-name source as Insert: the web request's user if there is one, otherwise
		    ' the thread principal.
		    If System.Web.HttpContext.Current IsNot Nothing Then
            	item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        	Else
            	item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        	End If
		End Sub
		#End Region
	
		#Region "Shared Columns Struct"
        ''' <summary>
        ''' Position 0 matches the first column added in GetTableSchema, and each accessor below
        ''' depends on that same order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_DocsAccaoFormacaoGestRecPColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
	
		Public Shared ReadOnly Property Fk_PessoalAccaoFormacaoColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
	
		Public Shared ReadOnly Property Fk_PessoalColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
	
		Public Shared ReadOnly Property DataDocumentoColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
	
		Public Shared ReadOnly Property NomeFicheiroColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
	
		Public Shared ReadOnly Property DocumentoColumn As TableSchema.TableColumn
			Get
				' Index 5 is Documento, the binary column, sixth in the order GetTableSchema adds
				' them.
				Return Schema.Columns(5)
			End Get
		End Property
	
		Public Shared ReadOnly Property ExtensaoColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
	
		Public Shared ReadOnly Property NumeroDocumentoColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
	
		Public Shared ReadOnly Property DescricaoColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
	
		Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
	
		Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
	
		Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
	
		Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
	
		Public Shared ReadOnly Property DeletedOnColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
	
		''' <summary>
		''' Position 14 is the last of the fifteen columns added in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property DeletedByColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
	
		#End Region	

		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names that the typed properties pass to GetColumnValue and
		''' SetColumnValue. Each string must stay equal to the ColumnName set in GetTableSchema, or
		''' the property will address a column the schema does not define.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance field or event, and
			''' every other member here is Shared, so this field is what makes the declaration
			''' valid.
			''' </summary>
			Public x as integer
			
		 ''' <summary>
		 ''' The field names use Pk_ and Fk_, while the strings keep the database's PK_ and FK_
		 ''' casing. The strings, not the field names, are what reach SubSonic.
		 ''' </summary>
		 Public Shared Pk_DocsAccaoFormacaoGestRecP As String = "PK_DocsAccaoFormacaoGestRecP"
		 Public Shared Fk_PessoalAccaoFormacao As String = "FK_PessoalAccaoFormacao"
		 Public Shared Fk_Pessoal As String = "FK_Pessoal"
		 Public Shared DataDocumento As String = "DataDocumento"
		 Public Shared NomeFicheiro As String = "NomeFicheiro"
		 Public Shared Documento As String = "Documento"
		 Public Shared Extensao As String = "Extensao"
		 Public Shared NumeroDocumento As String = "NumeroDocumento"
		 Public Shared Descricao As String = "Descricao"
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
