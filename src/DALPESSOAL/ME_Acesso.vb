' Maps rows of the dbo.ME_Acessos table, reached through the SubSonicProviderInovarPessoal
' provider, onto a SubSonic ActiveRecord with one typed property per column. Every constructor
' first builds the table schema and caches it in the base class, registering it with the provider;
' only then are defaults applied or a row loaded. Properties read and write values by the database
' names held in the Columns structure. The nullable integer columns pair a value property that
' reports null as 0 with a HasValue property that tests or sets the null. The shared Insert and
' Update fill a fresh record and save it under the current user's name.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	<Serializable> _
	Public Class Me_Acesso
		Inherits ActiveRecord(Of Me_Acesso)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds an unsaved record in a fixed order: the schema first so column names resolve,
		''' then the schema's column defaults, then the new flag so that Save inserts.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
		
		''' <summary>
		''' InitSetDefaults is skipped here, so passing False applies no defaults at all, while True
		''' forces the database defaults instead; either way the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			if useDatabaseDefaults then ForceDefaults
			MarkNew
		End Sub        
        
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Defaults are set before LoadByKey, so the values loaded for the row with this primary
		''' key replace them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by any single column; columnName takes a database column name such as the ones
		''' held in Columns, for example "CodVinc".
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName, columnValue)
		End Sub
        
        ''' <summary>
        ''' Every constructor can call this because GetTableSchema only builds anything while the
        ''' schema is not yet initialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema
        End Sub


		#End Region
		
		
		#Region "Schema Accessor"
		''' <summary>
		''' Builds the schema on first use, so shared callers such as CreateQuery and the column
		''' shortcut properties work before any instance has been constructed.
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
		''' Adds the columns in a fixed order that the column shortcut properties depend on by
		''' index, then caches the table as BaseSchema and registers it with the provider under the
		''' table name so queries by that name resolve.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("ME_Acessos", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				Dim colvarPk_MEAcessos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_MEAcessos.ColumnName = "PK_MEAcessos"
				colvarPk_MEAcessos.DataType = DbType.Int32
				colvarPk_MEAcessos.MaxLength = 0
				' The key is generated by the database, so Insert never sets it, while Update must
				' supply it to say which row to change.
				colvarPk_MEAcessos.AutoIncrement = True
				colvarPk_MEAcessos.IsNullable = False
				colvarPk_MEAcessos.IsPrimaryKey = True
				colvarPk_MEAcessos.IsForeignKey = False
				colvarPk_MEAcessos.IsReadOnly = False
				
				schema.Columns.Add(colvarPk_MEAcessos)
				
				Dim colvarCodVinc As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCodVinc.ColumnName = "CodVinc"
				colvarCodVinc.DataType = DbType.Int32
				colvarCodVinc.MaxLength = 0
				colvarCodVinc.AutoIncrement = False
				colvarCodVinc.IsNullable = True
				colvarCodVinc.IsPrimaryKey = False
				colvarCodVinc.IsForeignKey = False
				colvarCodVinc.IsReadOnly = False
				
				schema.Columns.Add(colvarCodVinc)
				
				Dim colvarVinculoIlhas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarVinculoIlhas.ColumnName = "VinculoIlhas"
				' This text column is Unicode (DbType.String) while the others are AnsiString; the
				' limits are 255 characters here and 50 for Abreviatura.
				colvarVinculoIlhas.DataType = DbType.String
				colvarVinculoIlhas.MaxLength = 255
				colvarVinculoIlhas.AutoIncrement = False
				colvarVinculoIlhas.IsNullable = True
				colvarVinculoIlhas.IsPrimaryKey = False
				colvarVinculoIlhas.IsForeignKey = False
				colvarVinculoIlhas.IsReadOnly = False
				
				schema.Columns.Add(colvarVinculoIlhas)
				
				Dim colvarAbreviatura As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAbreviatura.ColumnName = "Abreviatura"
				colvarAbreviatura.DataType = DbType.AnsiString
				colvarAbreviatura.MaxLength = 50
				colvarAbreviatura.AutoIncrement = False
				colvarAbreviatura.IsNullable = True
				colvarAbreviatura.IsPrimaryKey = False
				colvarAbreviatura.IsForeignKey = False
				colvarAbreviatura.IsReadOnly = False
				
				schema.Columns.Add(colvarAbreviatura)
				
				Dim colvarVinculoContinente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarVinculoContinente.ColumnName = "VinculoContinente"
				colvarVinculoContinente.DataType = DbType.AnsiString
				colvarVinculoContinente.MaxLength = 255
				colvarVinculoContinente.AutoIncrement = False
				colvarVinculoContinente.IsNullable = True
				colvarVinculoContinente.IsPrimaryKey = False
				colvarVinculoContinente.IsForeignKey = False
				colvarVinculoContinente.IsReadOnly = False
				
				schema.Columns.Add(colvarVinculoContinente)
				
				Dim colvarDescricaoMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescricaoMISI.ColumnName = "DescricaoMISI"
				colvarDescricaoMISI.DataType = DbType.AnsiString
				colvarDescricaoMISI.MaxLength = 255
				colvarDescricaoMISI.AutoIncrement = False
				colvarDescricaoMISI.IsNullable = True
				colvarDescricaoMISI.IsPrimaryKey = False
				colvarDescricaoMISI.IsForeignKey = False
				colvarDescricaoMISI.IsReadOnly = False
				
				schema.Columns.Add(colvarDescricaoMISI)
				
				Dim colvarCodigoMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCodigoMISI.ColumnName = "CodigoMISI"
				colvarCodigoMISI.DataType = DbType.Int32
				colvarCodigoMISI.MaxLength = 0
				colvarCodigoMISI.AutoIncrement = False
				colvarCodigoMISI.IsNullable = True
				colvarCodigoMISI.IsPrimaryKey = False
				colvarCodigoMISI.IsForeignKey = False
				colvarCodigoMISI.IsReadOnly = False
				
				schema.Columns.Add(colvarCodigoMISI)				
				' Stored in the base class so that the Schema getter returns it from then on
				' without rebuilding.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ME_Acessos",schema)
			End If
		End Sub
		
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
		#End Region
		
		#Region "Props"
		  
		<XmlAttribute("Pk_MEAcessos")> _
		Public Property Pk_MEAcessos As Integer
			Get
				' Read as a plain Integer because the key column is declared not nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_MEAcessos)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_MEAcessos, value)
			End Set
		End Property
		  
		<XmlAttribute("CodVinc")> _
		Public Property CodVinc As Integer
			Get
				' A database null comes back as 0, so a stored 0 and a null look the same through
				' this property; CodVincHasValue tells them apart.
				Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.CodVinc)
				If Not varValue.HasValue Then
					Return 0
				Else
					Return varValue.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.CodVinc, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting False stores null; setting True stores 0 only when the column is null and leaves
		''' an existing value alone, so a stored 7 stays 7.
		''' </summary>
		<XmlIgnore()> _
		Public Property CodVincHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.CodVinc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.CodVinc)
				'we're changing it, and it wasn't null ' Types like Byte[] can't be cast like this, so they're always treated as having a value
				If Not value Then
					SetColumnValue(Columns.CodVinc, Nothing)
				ElseIf value And Not varValue.HasValue Then
					SetColumnValue(Columns.CodVinc, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Text columns pass through unchanged, null included, and nothing here checks the value
		''' against the column's MaxLength.
		''' </summary>
		<XmlAttribute("VinculoIlhas")> _
		Public Property VinculoIlhas As String
			Get
				Return GetColumnValue(Of String)(Columns.VinculoIlhas)
			End Get
			Set(value As String)
				SetColumnValue(Columns.VinculoIlhas, value)
			End Set
		End Property
		  
		<XmlAttribute("Abreviatura")> _
		Public Property Abreviatura As String
			Get
				Return GetColumnValue(Of String)(Columns.Abreviatura)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Abreviatura, value)
			End Set
		End Property
		  
		<XmlAttribute("VinculoContinente")> _
		Public Property VinculoContinente As String
			Get
				Return GetColumnValue(Of String)(Columns.VinculoContinente)
			End Get
			Set(value As String)
				SetColumnValue(Columns.VinculoContinente, value)
			End Set
		End Property
		  
		<XmlAttribute("DescricaoMISI")> _
		Public Property DescricaoMISI As String
			Get
				Return GetColumnValue(Of String)(Columns.DescricaoMISI)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DescricaoMISI, value)
			End Set
		End Property
		  
		<XmlAttribute("CodigoMISI")> _
		Public Property CodigoMISI As Integer
			Get
				' Same null-to-0 mapping as CodVinc; use CodigoMISIHasValue to detect a null.
				Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.CodigoMISI)
				If Not varValue.HasValue Then
					Return 0
				Else
					Return varValue.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.CodigoMISI, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CodigoMISIHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.CodigoMISI) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.CodigoMISI)
				'we're changing it, and it wasn't null ' Types like Byte[] can't be cast like this, so they're always treated as having a value
				If Not value Then
					SetColumnValue(Columns.CodigoMISI, Nothing)
				ElseIf value And Not varValue.HasValue Then
					SetColumnValue(Columns.CodigoMISI, 0)
				End If
			End Set
		End Property
		#End Region
		
		
        '''<summary>
        '''Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Overloads Sub Insert(ByVal varCodVinc As Integer, ByVal varVinculoIlhas As String, ByVal varAbreviatura As String, ByVal varVinculoContinente As String, ByVal varDescricaoMISI As String, ByVal varCodigoMISI As Integer)
            ' The parameterless constructor marks the record new, so Save inserts and the database
            ' assigns PK_MEAcessos. Because the Integer parameters cannot carry null, CodVinc and
            ' CodigoMISI are stored as numbers, never null.
            Dim item As Me_Acesso = New Me_Acesso()
            
            item.CodVinc = varCodVinc
            
            item.VinculoIlhas = varVinculoIlhas
            
            item.Abreviatura = varAbreviatura
            
            item.VinculoContinente = varVinculoContinente
            
            item.DescricaoMISI = varDescricaoMISI
            
            item.CodigoMISI = varCodigoMISI
            
            ' Save receives the web request's user name when running inside ASP.NET and the thread
            ' principal's name otherwise.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
        '''<summary>
        '''Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Overloads Sub Update(ByVal varPk_MEAcessos As Integer, ByVal varCodVinc As Integer, ByVal varVinculoIlhas As String, ByVal varAbreviatura As String, ByVal varVinculoContinente As String, ByVal varDescricaoMISI As String, ByVal varCodigoMISI As Integer)
            ' The row is not loaded first; every column value comes from the arguments.
            Dim item As Me_Acesso = New Me_Acesso()
            
            item.Pk_MEAcessos = varPk_MEAcessos
            
            item.CodVinc = varCodVinc
            
            item.VinculoIlhas = varVinculoIlhas
            
            item.Abreviatura = varAbreviatura
            
            item.VinculoContinente = varVinculoContinente
            
            item.DescricaoMISI = varDescricaoMISI
            
            item.CodigoMISI = varCodigoMISI
            
            ' Clears the new flag that the constructor set, so Save treats the record as the
            ' existing row identified by varPk_MEAcessos instead of inserting a new one.
            item.IsNew = False
            
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
		#Region "Columns Struct"
		''' <summary>
		''' These indices follow the order of Columns.Add in GetTableSchema, from 0 for PK_MEAcessos
		''' to 6 for CodigoMISI; reordering the Adds changes what each shortcut returns.
		''' </summary>
		Public Shared ReadOnly Property Pk_MEAcessosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
        Public Shared ReadOnly Property CodVincColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
        Public Shared ReadOnly Property VinculoIlhasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
        Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
        Public Shared ReadOnly Property VinculoContinenteColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
        Public Shared ReadOnly Property DescricaoMISIColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
        Public Shared ReadOnly Property CodigoMISIColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Structure Columns
			''' <summary>
			''' A Visual Basic structure must declare at least one instance variable; the shared
			''' name fields below carry the actual content.
			''' </summary>
			Public x As Integer
			''' <summary>
			''' The key's database name is PK_MEAcessos while the property is spelled Pk_MEAcessos.
			''' </summary>
			Public Shared Pk_MEAcessos As String = "PK_MEAcessos"
			Public Shared CodVinc As String = "CodVinc"
			Public Shared VinculoIlhas As String = "VinculoIlhas"
			Public Shared Abreviatura As String = "Abreviatura"
			Public Shared VinculoContinente As String = "VinculoContinente"
			Public Shared DescricaoMISI As String = "DescricaoMISI"
			Public Shared CodigoMISI As String = "CodigoMISI"
		End Structure
		
		#End Region	
	End Class
End Namespace
