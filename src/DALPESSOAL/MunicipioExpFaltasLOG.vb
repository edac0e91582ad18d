' Maps one row of the dbo.MunicipioExpFaltasLOG table onto a SubSonic ActiveRecord, reached
' through the provider named SubSonicProviderGalmelioPessoal. Every constructor first calls
' SetSQLProps, which builds the column schema once and registers it with the provider, so defaults
' and loads always find a schema. Column properties read and write values by name through the
' Columns structure. Nullable value columns pair a getter that maps null to a fixed fallback value
' with a HasValue property that reports or clears the null. The shared Insert and Update methods
' fill a fresh instance from their parameters and Save it under the current identity name, while
' the typed column accessors index the schema by the order in which columns are added.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the MunicipioExpFaltasLOG table.
	''' </summary>
	<Serializable()> _
	Public Class MunicipioExpFaltasLOG
        Inherits ActiveRecord(Of MunicipioExpFaltasLOG)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved row: the schema is built first, then the code-side column defaults
		''' are applied, then MarkNew is called so that a later Save inserts rather than updates.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so
		''' columns start with no defaults at all; when it is True, the database-side defaults are
		''' applied through ForceDefaults instead of the code-side SetDefaults.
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
		''' The instance is not marked new here; its state comes from LoadByKey, using the single
		''' primary key column PK_MunicipioExpFaltaLog.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row where the named column equals columnValue; columnName should be one of the
		''' strings in Columns, for example Columns.NomeFicheiro, so it matches a column in the
		''' schema.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor and the Schema property pass through here; the actual work is guarded
		''' inside GetTableSchema, so repeated calls only check a flag.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema lazily on first use, so CreateQuery and the typed column accessors
		''' work even if no instance has ever been constructed.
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
		''' Builds the column list once, guarded by IsSchemaInitialized. The order of the
		''' Columns.Add calls fixes the indexes used by the typed column accessors (PK at 0 through
		''' BaseURL at 13), so adding or reordering a column here must be mirrored there.
		''' </summary>
		Private Shared Sub GetTableSchema()
			
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As New TableSchema.Table("MunicipioExpFaltasLOG", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkMunicipioExpFaltaLog As New TableSchema.TableColumn(schemaTable)
				' This is the only identity and primary key column: the database assigns its value
				' on insert, and Update sets it so that Save can find the existing row.
				colvarPkMunicipioExpFaltaLog.ColumnName = "PK_MunicipioExpFaltaLog"
				colvarPkMunicipioExpFaltaLog.DataType = DbType.Int32
				colvarPkMunicipioExpFaltaLog.MaxLength = 0
				colvarPkMunicipioExpFaltaLog.AutoIncrement = True
				colvarPkMunicipioExpFaltaLog.IsNullable = False
				colvarPkMunicipioExpFaltaLog.IsPrimaryKey = True
				colvarPkMunicipioExpFaltaLog.IsForeignKey = False
				colvarPkMunicipioExpFaltaLog.IsReadOnly = False
				schemaTable.Columns.Add(colvarPkMunicipioExpFaltaLog)
				
				Dim colvarAno As New TableSchema.TableColumn(schemaTable)
				colvarAno.ColumnName = "Ano"
				colvarAno.DataType = DbType.Int32
				colvarAno.MaxLength = 0
				colvarAno.AutoIncrement = False
				colvarAno.IsNullable = True
				colvarAno.IsPrimaryKey = False
				colvarAno.IsForeignKey = False
				colvarAno.IsReadOnly = False
				schemaTable.Columns.Add(colvarAno)
				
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
				
				Dim colvarEnvioSucesso As New TableSchema.TableColumn(schemaTable)
				colvarEnvioSucesso.ColumnName = "EnvioSucesso"
				colvarEnvioSucesso.DataType = DbType.Boolean
				colvarEnvioSucesso.MaxLength = 0
				colvarEnvioSucesso.AutoIncrement = False
				colvarEnvioSucesso.IsNullable = True
				colvarEnvioSucesso.IsPrimaryKey = False
				colvarEnvioSucesso.IsForeignKey = False
				colvarEnvioSucesso.IsReadOnly = False
				schemaTable.Columns.Add(colvarEnvioSucesso)
				
				Dim colvarErroEnvio As New TableSchema.TableColumn(schemaTable)
				colvarErroEnvio.ColumnName = "ErroEnvio"
				' Declared as 8000 single-byte characters, while NomeFicheiro allows 100, BaseURL
				' 255 and the audit name columns 250 each.
				colvarErroEnvio.DataType = DbType.AnsiString
				colvarErroEnvio.MaxLength = 8000
				colvarErroEnvio.AutoIncrement = False
				colvarErroEnvio.IsNullable = True
				colvarErroEnvio.IsPrimaryKey = False
				colvarErroEnvio.IsForeignKey = False
				colvarErroEnvio.IsReadOnly = False
				schemaTable.Columns.Add(colvarErroEnvio)
				
				Dim colvarFicheiro As New TableSchema.TableColumn(schemaTable)
				colvarFicheiro.ColumnName = "Ficheiro"
				colvarFicheiro.DataType = DbType.Binary
				' Integer.MaxValue declares the file contents as an unbounded binary column rather
				' than one with a fixed size.
				colvarFicheiro.MaxLength = Integer.MaxValue
				colvarFicheiro.AutoIncrement = False
				colvarFicheiro.IsNullable = True
				colvarFicheiro.IsPrimaryKey = False
				colvarFicheiro.IsForeignKey = False
				colvarFicheiro.IsReadOnly = False
				schemaTable.Columns.Add(colvarFicheiro)
				
				Dim colvarNomeFicheiro As New TableSchema.TableColumn(schemaTable)
				colvarNomeFicheiro.ColumnName = "NomeFicheiro"
				colvarNomeFicheiro.DataType = DbType.AnsiString
				colvarNomeFicheiro.MaxLength = 100
				colvarNomeFicheiro.AutoIncrement = False
				colvarNomeFicheiro.IsNullable = True
				colvarNomeFicheiro.IsPrimaryKey = False
				colvarNomeFicheiro.IsForeignKey = False
				colvarNomeFicheiro.IsReadOnly = False
				schemaTable.Columns.Add(colvarNomeFicheiro)
				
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
				
				Dim colvarBaseURL As New TableSchema.TableColumn(schemaTable)
				colvarBaseURL.ColumnName = "BaseURL"
				colvarBaseURL.DataType = DbType.AnsiString
				colvarBaseURL.MaxLength = 255
				colvarBaseURL.AutoIncrement = False
				colvarBaseURL.IsNullable = True
				colvarBaseURL.IsPrimaryKey = False
				colvarBaseURL.IsForeignKey = False
				colvarBaseURL.IsReadOnly = False
				schemaTable.Columns.Add(colvarBaseURL)
				
				' BaseSchema is stored before registration so that the Schema property sees it;
				' registering the schema with the provider under the table name lets queries built
				' elsewhere resolve this table.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("MunicipioExpFaltasLOG",schemaTable)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Starts a SubSonic Query against this table, building the schema first through Schema if
		''' needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Columns Properties"
			<XmlAttribute("Pk_MunicipioExpFaltaLog")>
			Public Property Pk_MunicipioExpFaltaLog As Integer
				Get
					' The key string comes from Columns and keeps the upper-case PK_ spelling used
					' in the schema, even though the property name differs in case.
					Return GetColumnValue(Of Integer)(Columns.Pk_MunicipioExpFaltaLog)
				End Get
				Set(value As Integer)
				    SetColumnValue(Columns.Pk_MunicipioExpFaltaLog, value)
				End Set
			End Property
			
			<XmlAttribute("Ano")>
			Public Property Ano As Integer
				Get
					' The value is read as Integer? so that a database null does not fail the
					' cast. A null then returns Nothing, which is 0 for Integer, so a stored 0 and
					' a null look the same here; use AnoHasValue to tell them apart.
					Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
					If Not varResult.HasValue Then
						Return Nothing
					End If
					Return varResult.Value
				End Get
				Set(value As Integer)
				    SetColumnValue(Columns.Ano, value)
				End Set
			End Property

			<XmlIgnore>
			Public Property AnoHasValue As Boolean
				Get
					Return GetColumnValue(Of Integer?)(Columns.Ano).HasValue
				End Get
				Set(value As Boolean)
					' False writes a null. True writes 0 only when the column is currently null,
					' so setting True on a row that already holds Ano = 2 keeps the 2.
					Dim var As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
					If Not value Then
						SetColumnValue(Columns.Ano, Nothing)
					ElseIf value And Not var.HasValue Then
						SetColumnValue(Columns.Ano, 0)
					End If
				End Set
			End Property
			
			<XmlAttribute("DataEnvio")>
			Public Property DataEnvio As DateTime
				Get
					' A null reads back as the fixed fallback DateTime rather than throwing.
					' DataEnvioHasValue = True writes that same value, so the getter alone cannot
					' distinguish a stored fallback from a null.
					Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEnvio)
					If Not varResult.HasValue Then
						Return New DateTime(1900,1,1)
					End If
					Return varResult.Value
				End Get
				Set(value As DateTime)
				    SetColumnValue(Columns.DataEnvio, value)
				End Set
			End Property

			<XmlIgnore>
			Public Property DataEnvioHasValue As Boolean
				Get
					Return GetColumnValue(Of DateTime?)(Columns.DataEnvio).HasValue
				End Get
				Set(value As Boolean)
					' Same rules as AnoHasValue: False clears the column to null, and True fills
					' in the fallback DateTime only when the column is currently null.
					Dim var As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEnvio)
					If Not value Then
						SetColumnValue(Columns.DataEnvio, Nothing)
					ElseIf value And Not var.HasValue Then
						SetColumnValue(Columns.DataEnvio, New DateTime(1900,1,1))
					End If
				End Set
			End Property
			
			<XmlAttribute("EnvioSucesso")>
			Public Property EnvioSucesso As Boolean
				Get
					' A null reads as False, which is also the value EnvioSucessoHasValue = True
					' writes, so False alone does not show whether the column holds False or null.
					Dim varResult As Boolean? = GetColumnValue(Of Boolean?)(Columns.EnvioSucesso)
					If Not varResult.HasValue Then
						Return False
					End If
					Return varResult.Value
				End Get
				Set(value As Boolean)
				    SetColumnValue(Columns.EnvioSucesso, value)
				End Set
			End Property

			<XmlIgnore>
			Public Property EnvioSucessoHasValue As Boolean
				Get
					Return GetColumnValue(Of Boolean?)(Columns.EnvioSucesso).HasValue
				End Get
				Set(value As Boolean)
					' False clears the column to null; True stores False only when nothing is
					' there yet, so an existing True is kept.
					Dim var As Boolean? = GetColumnValue(Of Boolean?)(Columns.EnvioSucesso)
					If Not value Then
						SetColumnValue(Columns.EnvioSucesso, Nothing)
					ElseIf value And Not var.HasValue Then
						SetColumnValue(Columns.EnvioSucesso, False)
					End If
				End Set
			End Property
			
			<XmlAttribute("ErroEnvio")>
			Public Property ErroEnvio As String
				Get
					' String and Byte() columns have no HasValue companion; their getters return
					' whatever GetColumnValue yields, with no fallback mapping.
					Return GetColumnValue(Of String)(Columns.ErroEnvio)
				End Get
				Set(value As String)
				    SetColumnValue(Columns.ErroEnvio, value)
				End Set
			End Property
			
			<XmlAttribute("Ficheiro")>
			Public Property Ficheiro As Byte()
				Get
					Return GetColumnValue(Of Byte())(Columns.Ficheiro)
				End Get
				Set(value As Byte())
				    SetColumnValue(Columns.Ficheiro, value)
				End Set
			End Property
			
			<XmlAttribute("NomeFicheiro")>
			Public Property NomeFicheiro As String
				Get
					Return GetColumnValue(Of String)(Columns.NomeFicheiro)
				End Get
				Set(value As String)
				    SetColumnValue(Columns.NomeFicheiro, value)
				End Set
			End Property
			
			<XmlAttribute("CreatedOn")>
			Public Property CreatedOn As DateTime
				Get
					' The audit date columns CreatedOn, ModifiedOn and DeletedOn all use the same
					' null-to-fallback mapping and HasValue pairing as DataEnvio.
					Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
					If Not varResult.HasValue Then
						Return New DateTime(1900,1,1)
					End If
					Return varResult.Value
				End Get
				Set(value As DateTime)
				    SetColumnValue(Columns.CreatedOn, value)
				End Set
			End Property

			<XmlIgnore>
			Public Property CreatedOnHasValue As Boolean
				Get
					Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
				End Get
				Set(value As Boolean)
					' As with the other HasValue setters, True never overwrites a date that is
					' already present.
					Dim var As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
					If Not value Then
						SetColumnValue(Columns.CreatedOn, Nothing)
					ElseIf value And Not var.HasValue Then
						SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
					End If
				End Set
			End Property
			
			<XmlAttribute("CreatedBy")>
			Public Property CreatedBy As String
				Get
					Return GetColumnValue(Of String)(Columns.CreatedBy)
				End Get
				Set(value As String)
				    SetColumnValue(Columns.CreatedBy, value)
				End Set
			End Property
			
			<XmlAttribute("ModifiedOn")>
			Public Property ModifiedOn As DateTime
				Get
					Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
					If Not varResult.HasValue Then
						Return New DateTime(1900,1,1)
					End If
					Return varResult.Value
				End Get
				Set(value As DateTime)
				    SetColumnValue(Columns.ModifiedOn, value)
				End Set
			End Property

			<XmlIgnore>
			Public Property ModifiedOnHasValue As Boolean
				Get
					Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
				End Get
				Set(value As Boolean)
					Dim var As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
					If Not value Then
						SetColumnValue(Columns.ModifiedOn, Nothing)
					ElseIf value And Not var.HasValue Then
						SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
					End If
				End Set
			End Property
			
			<XmlAttribute("ModifiedBy")>
			Public Property ModifiedBy As String
				Get
					Return GetColumnValue(Of String)(Columns.ModifiedBy)
				End Get
				Set(value As String)
				    SetColumnValue(Columns.ModifiedBy, value)
				End Set
			End Property
			
			<XmlAttribute("DeletedOn")>
			Public Property DeletedOn As DateTime
				Get
					Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
					If Not varResult.HasValue Then
						Return New DateTime(1900,1,1)
					End If
					Return varResult.Value
				End Get
				Set(value As DateTime)
				    SetColumnValue(Columns.DeletedOn, value)
				End Set
			End Property

			<XmlIgnore>
			Public Property DeletedOnHasValue As Boolean
				Get
					Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue
				End Get
				Set(value As Boolean)
					Dim var As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
					If Not value Then
						SetColumnValue(Columns.DeletedOn, Nothing)
					ElseIf value And Not var.HasValue Then
						SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
					End If
				End Set
			End Property
			
			<XmlAttribute("DeletedBy")>
			Public Property DeletedBy As String
				Get
					Return GetColumnValue(Of String)(Columns.DeletedBy)
				End Get
				Set(value As String)
				    SetColumnValue(Columns.DeletedBy, value)
				End Set
			End Property
			
		    <XmlAttribute("BaseURL")>
			Public Property BaseURL As String
				Get
					Return GetColumnValue(Of String)(Columns.BaseURL)
				End Get
				Set(value As String)
				    SetColumnValue(Columns.BaseURL, value)
				End Set
			End Property
			
		#End Region
		
		#Region "PrimaryKey Methods"
		
		#End Region
		
		#Region "Foreign Keys"
		
		
		#End Region
		
		#Region "Summary Items"
		
		
		#End Region
		
		#Region "ForeignKey Properties"
		
		#End Region
		
		'''<summary>
		''' Inserts a record, can be used with the Object Query Builder
		''' </summary>
		Public Shared Sub Insert(varAno As Integer,varDataEnvio As DateTime,varEnvioSucesso As Boolean,varErroEnvio As String,varFicheiro As Byte(),varNomeFicheiro As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String, varBaseURL as String)
			' New() applies defaults and MarkNew, so the Save below inserts a row; the identity
			' column is left for the database to assign.
			Dim item As New MunicipioExpFaltasLOG()
			
			' Every value-typed column is written with a non-null value, because those parameters
			' are not nullable: passing 0 or False stores 0 or False, never null. Only the String
			' and Byte() arguments can store Nothing.
			item.Ano = varAno
			
			item.DataEnvio = varDataEnvio
			
			item.EnvioSucesso = varEnvioSucesso
			
			item.ErroEnvio = varErroEnvio
			
			item.Ficheiro = varFicheiro
			
			item.NomeFicheiro = varNomeFicheiro
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			item.BaseURL = varBaseURL
			
			' Save receives the acting user's name: the web request's user when an HttpContext
			' exists, otherwise the identity name of the current thread principal.
			If System.Web.HttpContext.Current IsNot Nothing
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Query Builder
        ''' </summary>
        Public Shared Sub Update(varPk_MunicipioExpFaltaLog As Integer, varAno As Integer, varDataEnvio As DateTime, varEnvioSucesso As Boolean, varErroEnvio As String, varFicheiro As Byte(), varNomeFicheiro As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String, varBaseURL As String)
            ' The row is built from scratch rather than loaded, so every column, including the
            ' audit ones, is overwritten with the arguments; callers must pass the existing values
            ' for anything that should stay unchanged.
            Dim item As New MunicipioExpFaltasLOG()

            item.Pk_MunicipioExpFaltaLog = varPk_MunicipioExpFaltaLog

            item.Ano = varAno

            item.DataEnvio = varDataEnvio

            item.EnvioSucesso = varEnvioSucesso

            item.ErroEnvio = varErroEnvio

            item.Ficheiro = varFicheiro

            item.NomeFicheiro = varNomeFicheiro

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.BaseURL = varBaseURL

            ' Without this, the instance stays marked new from the constructor, and Save would
            ' insert a second row instead of updating the row whose key was set above.
            item.IsNew = False

            ' Uses the same choice of user name as Insert: the web user if a request context
            ' exists, otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
		
		#Region "Typed Columns"
		
		Public Shared ReadOnly Property Pk_MunicipioExpFaltaLogColumn() As TableSchema.TableColumn
			Get
				' This is a positional index into the schema column list, where 0 is the first
				' column added in GetTableSchema.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataEnvioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property EnvioSucessoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property ErroEnvioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property FicheiroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property BaseURLColumn() As TableSchema.TableColumn
			Get
				' 13 is the last column added; inserting a column before BaseURL in GetTableSchema
				' would shift this index and every later one.
				Return Schema.Columns(13)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names that every property getter and setter uses as keys; each
		''' string must match the ColumnName given in GetTableSchema exactly.
		''' </summary>
		Public Structure Columns
            Public x As Integer
			Public Shared Pk_MunicipioExpFaltaLog As String = "PK_MunicipioExpFaltaLog"
			Public Shared Ano As String = "Ano"
			Public Shared DataEnvio As String = "DataEnvio"
			Public Shared EnvioSucesso As String = "EnvioSucesso"
			Public Shared ErroEnvio As String = "ErroEnvio"
			Public Shared Ficheiro As String = "Ficheiro"
			Public Shared NomeFicheiro As String = "NomeFicheiro"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
			Public Shared BaseURL As String = "BaseURL"
		End Structure
		
		#End Region
	End Class
End Namespace
