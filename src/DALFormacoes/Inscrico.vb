' Maps rows of the FM_Inscricoes table to a SubSonic ActiveRecord entity. A hand-built
' TableSchema.Table is registered once with the SubSonicProviderFModulares provider and cached in
' BaseSchema. Every constructor, the Schema property and CreateQuery go through SetSQLProps, so
' the schema exists before any column is read or written. Typed properties read and write values
' by the name strings in the Columns structure. The shared Insert and Update helpers fill a fresh
' instance and save it under the current user's name. The *Column properties return schema columns
' by their position in the order GetTableSchema added them.
Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALFormacoes
	''' <summary>
	''' Entidade DAL para a tabela FM_Inscricoes
	''' </summary>
	<Serializable()> _
	Public Class Inscrico
		Inherits ActiveRecord(Of Inscrico)
#Region " .ctors and DB Context "
		''' <summary>
		''' Builds a blank record in a fixed order: schema first, then the class defaults through
		''' SetDefaults, then MarkNew, so a later Save inserts a row instead of updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults takes the place of SetDefaults. When it
		''' is False, no defaults step runs at all, so columns stay unset until they are assigned.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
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
		''' Loads an existing row by its Pk_Inscricoes value. Unlike the parameterless constructor
		''' it never calls MarkNew, so whether the record counts as new or loaded is left to
		''' LoadByKey.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads the record whose columnName column equals columnValue. The name should be one of
		''' the Columns strings so that it matches a ColumnName in the schema.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Every construction path calls this first. It delegates to GetTableSchema, which builds
		''' the schema only on first use.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region
#Region " Schema and Query Accessor  "
		''' <summary>
		''' Triggers the schema build on demand, so shared callers such as CreateQuery and the
		''' *Column properties work even before any instance has been constructed.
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
		''' Guarded by IsSchemaInitialized, so repeated construction neither rebuilds nor
		''' re-registers the schema. The order of the Columns.Add calls fixes the indexes used by
		''' the *Column properties: Pk_Inscricoes is 0 and ModifiedBy is 11. Inserting or reordering
		''' a column shifts every later index.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tblSchema As New TableSchema.Table("FM_Inscricoes", TableType.Table, DataService.GetInstance("SubSonicProviderFModulares"))
				tblSchema.Columns = New TableSchema.TableColumnCollection()
				tblSchema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkInscricoes As New TableSchema.TableColumn(tblSchema)
				colvarPkInscricoes.ColumnName = "Pk_Inscricoes"
				colvarPkInscricoes.DataType = DbType.Int32
				colvarPkInscricoes.MaxLength = 0
				' The database generates the key, so Insert never assigns it; a new record's
				' Pk_Inscricoes only holds the real key after Save.
				colvarPkInscricoes.AutoIncrement = True
				colvarPkInscricoes.IsNullable = False
				colvarPkInscricoes.IsPrimaryKey = True
				colvarPkInscricoes.IsForeignKey = False
				colvarPkInscricoes.IsReadOnly = False
				tblSchema.Columns.Add(colvarPkInscricoes)
				
				Dim colvarNome As New TableSchema.TableColumn(tblSchema)
				colvarNome.ColumnName = "Nome"
				colvarNome.DataType = DbType.AnsiString
				colvarNome.MaxLength = 200
				colvarNome.AutoIncrement = False
				colvarNome.IsNullable = False
				colvarNome.IsPrimaryKey = False
				colvarNome.IsForeignKey = False
				colvarNome.IsReadOnly = False
				tblSchema.Columns.Add(colvarNome)
				
				Dim colvarNDocIndentificacao As New TableSchema.TableColumn(tblSchema)
				colvarNDocIndentificacao.ColumnName = "NDocIndentificacao"
				colvarNDocIndentificacao.DataType = DbType.AnsiString
				colvarNDocIndentificacao.MaxLength = 200
				colvarNDocIndentificacao.AutoIncrement = False
				colvarNDocIndentificacao.IsNullable = True
				colvarNDocIndentificacao.IsPrimaryKey = False
				colvarNDocIndentificacao.IsForeignKey = False
				colvarNDocIndentificacao.IsReadOnly = False
				tblSchema.Columns.Add(colvarNDocIndentificacao)
				
				Dim colvarProcesso As New TableSchema.TableColumn(tblSchema)
				colvarProcesso.ColumnName = "Processo"
				colvarProcesso.DataType = DbType.Int32
				colvarProcesso.MaxLength = 0
				colvarProcesso.AutoIncrement = False
				colvarProcesso.IsNullable = True
				colvarProcesso.IsPrimaryKey = False
				colvarProcesso.IsForeignKey = False
				colvarProcesso.IsReadOnly = False
				tblSchema.Columns.Add(colvarProcesso)
				
				Dim colvarTelefone As New TableSchema.TableColumn(tblSchema)
				colvarTelefone.ColumnName = "Telefone"
				colvarTelefone.DataType = DbType.AnsiString
				colvarTelefone.MaxLength = 200
				colvarTelefone.AutoIncrement = False
				colvarTelefone.IsNullable = False
				colvarTelefone.IsPrimaryKey = False
				colvarTelefone.IsForeignKey = False
				colvarTelefone.IsReadOnly = False
				tblSchema.Columns.Add(colvarTelefone)
				
				Dim colvarHorasFormacao As New TableSchema.TableColumn(tblSchema)
				colvarHorasFormacao.ColumnName = "HorasFormacao"
				colvarHorasFormacao.DataType = DbType.Int32
				colvarHorasFormacao.MaxLength = 0
				colvarHorasFormacao.AutoIncrement = False
				colvarHorasFormacao.IsNullable = False
				colvarHorasFormacao.IsPrimaryKey = False
				colvarHorasFormacao.IsForeignKey = False
				colvarHorasFormacao.IsReadOnly = False
				' DefaultSetting records the SQL default expression for the column, here zero.
				' CreatedOn and ModifiedOn use getdate() in the same way.
				colvarHorasFormacao.DefaultSetting = "((0))"
				tblSchema.Columns.Add(colvarHorasFormacao)
				
				Dim colvarDataInscricao As New TableSchema.TableColumn(tblSchema)
				colvarDataInscricao.ColumnName = "DataInscricao"
				' Kept as a 200-character ANSI string rather than a date type, so the
				' DataInscricao property exposes it as String and nothing here parses or checks it
				' as a date.
				colvarDataInscricao.DataType = DbType.AnsiString
				colvarDataInscricao.MaxLength = 200
				colvarDataInscricao.AutoIncrement = False
				colvarDataInscricao.IsNullable = False
				colvarDataInscricao.IsPrimaryKey = False
				colvarDataInscricao.IsForeignKey = False
				colvarDataInscricao.IsReadOnly = False
				tblSchema.Columns.Add(colvarDataInscricao)
				
				Dim colvarEstaEmProcessoRVCC As New TableSchema.TableColumn(tblSchema)
				colvarEstaEmProcessoRVCC.ColumnName = "EstaEmProcessoRVCC"
				colvarEstaEmProcessoRVCC.DataType = DbType.Boolean
				colvarEstaEmProcessoRVCC.MaxLength = 0
				colvarEstaEmProcessoRVCC.AutoIncrement = False
				colvarEstaEmProcessoRVCC.IsNullable = True
				colvarEstaEmProcessoRVCC.IsPrimaryKey = False
				colvarEstaEmProcessoRVCC.IsForeignKey = False
				colvarEstaEmProcessoRVCC.IsReadOnly = False
				tblSchema.Columns.Add(colvarEstaEmProcessoRVCC)
				
				Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = False
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				colvarCreatedOn.DefaultSetting = "(getdate())"
				tblSchema.Columns.Add(colvarCreatedOn)
				
				Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = False
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				colvarModifiedOn.DefaultSetting = "(getdate())"
				tblSchema.Columns.Add(colvarModifiedOn)
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 255
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				tblSchema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				tblSchema.Columns.Add(colvarModifiedBy)
				
				' BaseSchema is assigned before the provider registration, so from here on the
				' Schema property returns this same table instance.
				BaseSchema = tblSchema
				' add this schema to the provider
				' so we can query it later
				DataService.Providers("SubSonicProviderFModulares").AddSchema("FM_Inscricoes", tblSchema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a SubSonic Query bound to this table's schema, building the schema first if it
		''' is not yet there.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region
#Region " Props "
		''' <summary>
		''' Each property goes through GetColumnValue or SetColumnValue, keyed by a Columns string.
		''' Those strings must match the schema's ColumnName values exactly, or the lookup targets a
		''' different column.
		''' </summary>
		<XmlAttribute("Pk_Inscricoes")> _
		Public Property Pk_Inscricoes As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Inscricoes)
			End Get
			Set
				SetColumnValue(Columns.Pk_Inscricoes, value)
			End Set
		End Property
		  
		<XmlAttribute("Nome")> _
		Public Property Nome As String
			Get
				Return GetColumnValue(Of String)(Columns.Nome)
			End Get
			Set
				SetColumnValue(Columns.Nome, value)
			End Set
		End Property
		  
		<XmlAttribute("NDocIndentificacao")> _
		Public Property NDocIndentificacao As String
			Get
				Return GetColumnValue(Of String)(Columns.NDocIndentificacao)
			End Get
			Set
				SetColumnValue(Columns.NDocIndentificacao, value)
			End Set
		End Property
		  
		<XmlAttribute("Processo")> _
		Public Property Processo As Integer
			Get
				' Processo is nullable in the schema, and a NULL reads as 0. A stored 0 and a NULL
				' therefore look the same here; ProcessoHasValue tells them apart.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Processo)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set
				' Assigning through this property always stores a concrete Integer and never NULL;
				' clearing the column needs ProcessoHasValue = False.
				SetColumnValue(Columns.Processo, value)
			End Set
		End Property
  
		''' <summary>
		''' Controls the NULL state of Processo separately from its value, and is left out of XML
		''' serialisation.
		''' </summary>
		<XmlIgnore()> _
		Public Property ProcessoHasValue As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Processo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Processo)
				' False stores NULL. True stores 0 only when the column is currently NULL, so an
				' existing value is kept: with 42 stored, setting True leaves 42, and with NULL
				' stored it becomes 0.
				If Not value Then
					SetColumnValue(Columns.Processo, Nothing)
				ElseIf value And Not prop.HasValue Then
					SetColumnValue(Columns.Processo, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Telefone")> _
		Public Property Telefone As String
			Get
				Return GetColumnValue(Of String)(Columns.Telefone)
			End Get
			Set
				SetColumnValue(Columns.Telefone, value)
			End Set
		End Property
		  
		<XmlAttribute("HorasFormacao")> _
		Public Property HorasFormacao As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.HorasFormacao)
			End Get
			Set
				SetColumnValue(Columns.HorasFormacao, value)
			End Set
		End Property
		  
		<XmlAttribute("DataInscricao")> _
		Public Property DataInscricao As String
			Get
				Return GetColumnValue(Of String)(Columns.DataInscricao)
			End Get
			Set
				SetColumnValue(Columns.DataInscricao, value)
			End Set
		End Property
		  
		<XmlAttribute("EstaEmProcessoRVCC")> _
		Public Property EstaEmProcessoRVCC As Boolean
			Get
				' A NULL reads as False, so a stored False and a NULL look the same unless
				' EstaEmProcessoRVCCHasValue is checked.
				Dim prop As Boolean? = GetColumnValue(Of Boolean?)(Columns.EstaEmProcessoRVCC)
				If Not prop.HasValue Then
					Return False
				Else
					Return prop.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.EstaEmProcessoRVCC, value)
			End Set
		End Property
  
		<XmlIgnore()> _
		Public Property EstaEmProcessoRVCCHasValue As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.EstaEmProcessoRVCC).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim prop As Boolean? = GetColumnValue(Of Boolean?)(Columns.EstaEmProcessoRVCC)
				' Same rules as ProcessoHasValue: False stores NULL, and True fills in False only
				' when the column is NULL, keeping an existing True.
				If Not value Then
					SetColumnValue(Columns.EstaEmProcessoRVCC, Nothing)
				ElseIf value And Not prop.HasValue Then
					SetColumnValue(Columns.EstaEmProcessoRVCC, False)
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		  
#End Region

#Region "Collections - to add in the Extended class"
		''' <summary>
		''' Returns a PreferenciumCollection ActiveList of Preferencium objects.
		''' </summary>
		Public Function Preferencia() As PreferenciumCollection
			' Queries the database on each call for the Preferencium rows whose
			' Fk_Inscricoes_Seriacao equals this record's current Pk_Inscricoes, and returns them
			' as a freshly loaded collection.
			Return New PreferenciumCollection().Where(Preferencium.Columns.Fk_Inscricoes_Seriacao, Pk_Inscricoes).Load()
		End Function

#End Region
	
#Region " Columns Struct "
		''' <summary>
		''' Column-name strings shared by the property accessors, Preferencia and outside queries.
		''' They are Shared, not ReadOnly, so assigning one at runtime changes the lookup for every
		''' instance.
		''' </summary>
		Public Structure Columns
			Public x As Integer
			Public Shared Pk_Inscricoes As String = "Pk_Inscricoes"
			Public Shared Nome As String = "Nome"
			Public Shared NDocIndentificacao As String = "NDocIndentificacao"
			Public Shared Processo As String = "Processo"
			Public Shared Telefone As String = "Telefone"
			Public Shared HorasFormacao As String = "HorasFormacao"
			Public Shared DataInscricao As String = "DataInscricao"
			Public Shared EstaEmProcessoRVCC As String = "EstaEmProcessoRVCC"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure
#End Region
	   
#Region "Shared Insert"

		''' <summary>
		''' Insert an item into the database.
		''' </summary>
		Public Shared Sub Insert( _
		varNome As String, _
		varNDocIndentificacao As String, _
		varProcesso As Integer, _
		varTelefone As String, _
		varHorasFormacao As Integer, _
		varDataInscricao As String, _
		varEstaEmProcessoRVCC As Boolean, _
		varCreatedOn As DateTime, _
		varModifiedOn As DateTime, _
		varCreatedBy As String, _
		varModifiedBy As String)
			' Fills a new record from every column except the generated key, then saves it.
			' Processo and EstaEmProcessoRVCC are always given concrete values here, so this path
			' never writes NULL to them.
			Dim item As New Inscrico()
			
			item.Nome = varNome
			
			item.NDocIndentificacao = varNDocIndentificacao
			
			item.Processo = varProcesso
			
			item.Telefone = varTelefone
			
			item.HorasFormacao = varHorasFormacao
			
			item.DataInscricao = varDataInscricao
			
			item.EstaEmProcessoRVCC = varEstaEmProcessoRVCC
			
			item.CreatedOn = varCreatedOn
			
			item.ModifiedOn = varModifiedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedBy = varModifiedBy
			
			' HttpContext.Current is Nothing outside an ASP.NET request, so code running in
			' another host passes the thread principal's name to Save instead of the web user's.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

#End Region

#Region "Shared Update"

		''' <summary>
		''' Update an item in the database.
		''' </summary>
		Public Shared Sub Update( _
		varPk_Inscricoes As Integer, _
		varNome As String, _
		varNDocIndentificacao As String, _
		varProcesso As Integer, _
		varTelefone As String, _
		varHorasFormacao As Integer, _
		varDataInscricao As String, _
		varEstaEmProcessoRVCC As Boolean, _
		varCreatedOn As DateTime, _
		varModifiedOn As DateTime, _
		varCreatedBy As String, _
		varModifiedBy As String)
			' Builds a detached record instead of loading the existing row, so every column is
			' overwritten with the arguments. Passing an older CreatedOn or CreatedBy writes that
			' older value back.
			Dim item As New Inscrico()
			
			item.Pk_Inscricoes = varPk_Inscricoes
			
			item.Nome = varNome
			
			item.NDocIndentificacao = varNDocIndentificacao
			
			item.Processo = varProcesso
			
			item.Telefone = varTelefone
			
			item.HorasFormacao = varHorasFormacao
			
			item.DataInscricao = varDataInscricao
			
			item.EstaEmProcessoRVCC = varEstaEmProcessoRVCC
			
			item.CreatedOn = varCreatedOn
			
			item.ModifiedOn = varModifiedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedBy = varModifiedBy
			
			' Clearing IsNew makes Save issue an update against the row keyed by varPk_Inscricoes
			' rather than an insert.
			item.IsNew = False
			
			' Picks the user name the same way Insert does: the web user inside a request,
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
		''' Positional lookup into the columns added by GetTableSchema; index 0 is the key column.
		''' </summary>
		Public Shared ReadOnly Property Pk_InscricoesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property NDocIndentificacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property TelefoneColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property HorasFormacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataInscricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property EstaEmProcessoRVCCColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		''' <summary>
		''' Index 11 is the last column added, ModifiedBy, so these indexes must follow any change
		''' to the order in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
#End Region	
		
#Region "Primary Key Helper Methods - for compatibility only"
		Public Sub SetPKValues()
		End Sub
#End Region

#Region "Recursive Update/Insert/Delete - for compatability only"
		''' <summary>
		''' Only calls Save; it saves no related Preferencium records along with this one.
		''' </summary>
		Public Sub DeepSave()
			Save()
		End Sub
#End Region

	End Class
End Namespace
