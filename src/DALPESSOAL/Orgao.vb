' Maps the dbo Orgao table of the SubSonicProviderInovarPessoal provider to an ActiveRecord
' entity. A shared TableSchema describing four columns is built lazily. Typed properties read and
' write those columns through GetColumnValue and SetColumnValue, keyed by the name strings in the
' Columns structure. Shared Insert and Update helpers save a row under the current user's name.
' Every constructor calls SetSQLProps first, so the schema exists before defaults are applied or a
' row is loaded. The positional *Column accessors depend on the order of the Adds in
' GetTableSchema, and the Columns names must equal the ColumnName values set there.
Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Threading

Namespace LorroTix.DALPESSOAL
	
	''' <summary>
	''' This is an ActiveRecord class which wraps the Orgao table.
	''' </summary>
	<Serializable()> _
	Partial Public Class Orgao
	    Inherits ActiveRecord(Of Orgao)
		
		#Region " Constructors "
  
		''' <summary>
		''' Blank record for insertion: the schema is built first, then SetDefaults runs, then
		''' MarkNew, so a later Save inserts rather than updates.
		''' </summary>
		Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
		End Sub 
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. With
		''' useDatabaseDefaults False no defaults are applied at all; with True, ForceDefaults
		''' supplies them.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
        		
		Private Sub InitSetDefaults()
			Me.SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads the row whose PK_Orgao equals keyID. Defaults are set before the load, so the
		''' loaded values overwrite them.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads by any single column; columnName should be one of the Columns names, e.g.
		''' Columns.Nome_Orgao.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
        #Region " Schema Accessor "

        ''' <summary>
        ''' Builds the schema on first access, so shared callers such as CreateQuery and the *Column
        ''' accessors work before any instance exists.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property
		
		Private Shared Sub GetTableSchema()

			' This guard means schema construction and provider registration happen once; later
			' calls reuse BaseSchema.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As New TableSchema.Table("Orgao", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"

                ' columns
                Dim colvarPk_Orgao As New TableSchema.TableColumn(schemaTable)
                colvarPk_Orgao.ColumnName = "PK_Orgao"
                colvarPk_Orgao.DataType = DbType.Int32
                colvarPk_Orgao.MaxLength = 0
                ' The database generates PK_Orgao, which is why Insert never assigns it.
                colvarPk_Orgao.AutoIncrement = True
                colvarPk_Orgao.IsNullable = False
                colvarPk_Orgao.IsPrimaryKey = True
                colvarPk_Orgao.IsForeignKey = False
                colvarPk_Orgao.IsReadOnly = False

				' The Add order sets the indexes read by Pk_OrgaoColumn (0), Codigo_OrgaoColumn
				' (1), Nome_OrgaoColumn (2) and Codigo_DappColumn (3); reordering these Adds
				' changes what those accessors return.
				schemaTable.Columns.Add(colvarPk_Orgao)
				
				Dim colvarCodigo_Orgao As New TableSchema.TableColumn(schemaTable)
				colvarCodigo_Orgao.ColumnName = "codigo_orgao"
				colvarCodigo_Orgao.DataType = DbType.Int16
				colvarCodigo_Orgao.MaxLength = 0
				colvarCodigo_Orgao.AutoIncrement = False
				colvarCodigo_Orgao.IsNullable = True
				colvarCodigo_Orgao.IsPrimaryKey = False
				colvarCodigo_Orgao.IsForeignKey = False
				colvarCodigo_Orgao.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarCodigo_Orgao)
				
				Dim colvarNome_Orgao As New TableSchema.TableColumn(schemaTable)
				colvarNome_Orgao.ColumnName = "nome_orgao"
				colvarNome_Orgao.DataType = DbType.String
				' The only sized column; numeric columns keep MaxLength 0.
				colvarNome_Orgao.MaxLength = 50
				colvarNome_Orgao.AutoIncrement = False
				colvarNome_Orgao.IsNullable = True
				colvarNome_Orgao.IsPrimaryKey = False
				colvarNome_Orgao.IsForeignKey = False
				colvarNome_Orgao.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarNome_Orgao)
				
				Dim colvarCodigo_Dapp As New TableSchema.TableColumn(schemaTable)
				colvarCodigo_Dapp.ColumnName = "codigo_dapp"
				colvarCodigo_Dapp.DataType = DbType.Int32
				colvarCodigo_Dapp.MaxLength = 0
				colvarCodigo_Dapp.AutoIncrement = False
				colvarCodigo_Dapp.IsNullable = True
				colvarCodigo_Dapp.IsPrimaryKey = False
				colvarCodigo_Dapp.IsForeignKey = False
				colvarCodigo_Dapp.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarCodigo_Dapp)
				
				BaseSchema = schemaTable
				' add this schema to the provider
				' so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("Orgao",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Goes through Schema rather than an instance, so a query can be built without
		''' constructing a record.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region " Props "
		
		<XmlAttribute("Pk_Orgao")> _
		Public Property Pk_Orgao() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Orgao)
			End Get
			Set
				SetColumnValue(Columns.Pk_Orgao, value)
			End Set
		End Property
		<XmlAttribute("Codigo_Orgao")> _
		Public Property Codigo_Orgao() As Short
			Get
				' A NULL codigo_orgao reads as 0, so a 0 here cannot tell NULL from a stored zero;
				' use Codigo_OrgaoHasValue for that.
				Return _
					If(GetColumnValue(Of [Nullable](Of Short))(Columns.Codigo_Orgao), CShort(0))
			End Get
			Set
				SetColumnValue(Columns.Codigo_Orgao, value)
			End Set
		End Property
		''' <summary>
		''' The setter writes NULL for False. For True it writes 0 only when the column is NULL and
		''' leaves an existing value alone. Example: with 7 stored, setting True keeps 7, and
		''' setting False makes it NULL.
		''' </summary>
		<XmlIgnore()> Public Property Codigo_OrgaoHasValue() As Boolean
			Get 
				Return Not GetColumnValue(Of [Nullable](Of Short))(Columns.Codigo_Orgao) Is Nothing
			End Get
			Set
				Dim valColumnValue As [Nullable](Of Short) = GetColumnValue(Of [Nullable](Of Short))(Columns.Codigo_Orgao)
				If value = False Then
					SetColumnValue(Columns.Codigo_Orgao, Nothing)
				ElseIf value And valColumnValue Is Nothing Then
					SetColumnValue(Columns.Codigo_Orgao, 0)
				End If
			End Set
		End Property
		<XmlAttribute("Nome_Orgao")> _
		Public Property Nome_Orgao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nome_Orgao)
			End Get
			Set
				SetColumnValue(Columns.Nome_Orgao, value)
			End Set
		End Property
		<XmlAttribute("Codigo_Dapp")> _
		Public Property Codigo_Dapp() As Integer
			Get
				' Same NULL-to-0 mapping as Codigo_Orgao; check Codigo_DappHasValue to tell the
				' two apart.
				Return _
					If(GetColumnValue(Of [Nullable](Of Integer))(Columns.Codigo_Dapp), CInt(0))
			End Get
			Set
				SetColumnValue(Columns.Codigo_Dapp, value)
			End Set
		End Property
		<XmlIgnore()> Public Property Codigo_DappHasValue() As Boolean
			Get 
				Return Not GetColumnValue(Of [Nullable](Of Integer))(Columns.Codigo_Dapp) Is Nothing
			End Get
			Set
				Dim valColumnValue As [Nullable](Of Integer) = GetColumnValue(Of [Nullable](Of Integer))(Columns.Codigo_Dapp)
				If value = False Then
					SetColumnValue(Columns.Codigo_Dapp, Nothing)
				ElseIf value And valColumnValue Is Nothing Then
					SetColumnValue(Columns.Codigo_Dapp, CInt(0))
				End If
			End Set
		End Property
		
		#End Region
		
		
		#Region " Columns Struct "

        ''' <summary>
        ''' Because every nullable column is assigned through its property, none is left NULL. For
        ''' example, passing 0 for varCodigo_Dapp stores 0, not NULL.
        ''' </summary>
        Public Shared Sub Insert(varCodigo_Orgao As Short, varNome_Orgao As String, varCodigo_Dapp As Integer)
			Dim item As New Orgao()
			
			item.Codigo_Orgao = varCodigo_Orgao
			
			item.Nome_Orgao = varNome_Orgao
			
			item.Codigo_Dapp = varCodigo_Dapp
			
	        ' Inside an ASP.NET request Save receives the web user's name; otherwise it receives
	        ' the thread principal's name, e.g. in a background job.
	        if HttpContext.Current IsNot Nothing Then
	            item.Save(HttpContext.Current.User.Identity.Name)
	        Else
	            item.Save(Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
		
        Public Shared Sub Update(varPk_Orgao As Integer, varCodigo_Orgao As Short, varNome_Orgao As String, varCodigo_Dapp As Integer)
			' A fresh, unloaded object is filled with every column, so Save writes all of them for
			' varPk_Orgao without first reading the row.
			Dim item As New Orgao()
			
			item.Pk_Orgao = varPk_Orgao
			
			item.Codigo_Orgao = varCodigo_Orgao
			
			item.Nome_Orgao = varNome_Orgao
			
			item.Codigo_Dapp = varCodigo_Dapp
			
	        ' Without this, the MarkNew from the constructor would make Save insert a new row
	        ' instead of updating the existing one.
	        item.IsNew = False
	        If HttpContext.Current IsNot Nothing Then
	            item.Save(HttpContext.Current.User.Identity.Name)
	        Else
	            item.Save(Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
		
		Public Shared ReadOnly Property Pk_OrgaoColumn() As TableSchema.TableColumn
			Get
				' Positional lookup that relies on the Add order in GetTableSchema.
				Return Schema.Columns(0)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property Codigo_OrgaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property Nome_OrgaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property Codigo_DappColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		
		#End Region	
		
		#Region "Columns Struct"
	''' <summary>
	''' Database column names used as keys by the property getters and setters; each must equal the
	''' ColumnName set in GetTableSchema.
	''' </summary>
	Public Structure _
		Columns 
			
			Public x As Integer
			
			Public Shared      Pk_Orgao As string = "PK_Orgao"
			
			Public Shared      Codigo_Orgao As string = "codigo_orgao"
			
			Public Shared      Nome_Orgao As string = "nome_orgao"
			
			Public Shared      Codigo_Dapp As string = "codigo_dapp"
			
	End Structure
		
		#End Region	
	End Class
End Namespace
