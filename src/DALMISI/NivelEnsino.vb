' Maps the dbo NivelEnsino table of the SubSonicProviderMISI data provider to a SubSonic
' ActiveRecord with five columns: an auto-increment Int32 key, three AnsiString columns and a
' nullable Int32. Each constructor first runs SetSQLProps, which builds the shared table schema
' once and registers it with the provider. Only after that does it set defaults and then load the
' record or mark it new, because column access depends on that schema. Typed properties read and
' write values by the column names held in the Columns structure. The Insert and Update helpers
' fill a fresh record and save it under the current user's name.
Option Strict Off
Option Explicit On
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALMISI
	'''	<summary>
	''' This is an ActiveRecord class which wraps the NivelEnsino table.
	''' </summary>
	<Serializable()> _
	Public Class NivelEnsino
		Inherits ActiveRecord(Of NivelEnsino)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds an unsaved record. The schema must exist before SetDefaults fills column values,
		''' and MarkNew makes a later Save insert a row rather than update one.
		''' </summary>
		Public Sub New()
			  SetSQLProps
			  InitSetDefaults
			  MarkNew
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. Defaults are
		''' applied only when useDatabaseDefaults is True, through ForceDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			  SetSQLProps
			  If useDatabaseDefaults Then
				ForceDefaults
			  End If
			  MarkNew
		End Sub
		
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Defaults are set before LoadByKey, so values read from the row whose PK_NivelEnsino
		''' equals keyID overwrite them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			  SetSQLProps
			  InitSetDefaults
			  LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' columnName is matched as a database column, so the names in the Columns structure are
		''' the ones to pass.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			  SetSQLProps
			  InitSetDefaults
			  LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared, so the shared Schema property can build the schema without an instance.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		#End Region
		
		#Region "Schema and Query Accessor"
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		''' <summary>
		''' Builds the schema lazily on first access, so CreateQuery and the column accessors below
		''' work before any record has been constructed.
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
		''' Builds the schema only while it is not initialized, so repeated constructor calls reuse
		''' one shared schema. Columns are added in a fixed order that the index-based accessors
		''' such as OrdemColumn rely on.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("NivelEnsino", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_NivelEnsino As New TableSchema.TableColumn(schema)
				colvarPk_NivelEnsino.ColumnName = "PK_NivelEnsino"
				colvarPk_NivelEnsino.DataType = DbType.Int32
				colvarPk_NivelEnsino.MaxLength = 0
				colvarPk_NivelEnsino.AutoIncrement = true
				colvarPk_NivelEnsino.IsNullable = false
				colvarPk_NivelEnsino.IsPrimaryKey = true
				colvarPk_NivelEnsino.IsForeignKey = false
				colvarPk_NivelEnsino.IsReadOnly = false
				schema.Columns.Add(colvarPk_NivelEnsino)
				
				Dim colvarDesignacao As New TableSchema.TableColumn(schema)
				colvarDesignacao.ColumnName = "Designacao"
				colvarDesignacao.DataType = DbType.AnsiString
				colvarDesignacao.MaxLength = 255
				colvarDesignacao.AutoIncrement = false
				colvarDesignacao.IsNullable = false
				colvarDesignacao.IsPrimaryKey = false
				colvarDesignacao.IsForeignKey = false
				colvarDesignacao.IsReadOnly = false
				schema.Columns.Add(colvarDesignacao)
				
				Dim colvarAbreviatura As New TableSchema.TableColumn(schema)
				colvarAbreviatura.ColumnName = "Abreviatura"
				colvarAbreviatura.DataType = DbType.AnsiString
				colvarAbreviatura.MaxLength = 100
				colvarAbreviatura.AutoIncrement = false
				colvarAbreviatura.IsNullable = false
				colvarAbreviatura.IsPrimaryKey = false
				colvarAbreviatura.IsForeignKey = false
				colvarAbreviatura.IsReadOnly = false
				schema.Columns.Add(colvarAbreviatura)
				
				Dim colvarTipo As New TableSchema.TableColumn(schema)
				colvarTipo.ColumnName = "Tipo"
				colvarTipo.DataType = DbType.AnsiString
				colvarTipo.MaxLength = 50
				colvarTipo.AutoIncrement = false
				colvarTipo.IsNullable = true
				colvarTipo.IsPrimaryKey = false
				colvarTipo.IsForeignKey = false
				colvarTipo.IsReadOnly = false
				schema.Columns.Add(colvarTipo)
				
				Dim colvarOrdem As New TableSchema.TableColumn(schema)
				colvarOrdem.ColumnName = "Ordem"
				colvarOrdem.DataType = DbType.Int32
				colvarOrdem.MaxLength = 0
				colvarOrdem.AutoIncrement = false
				colvarOrdem.IsNullable = true
				colvarOrdem.IsPrimaryKey = false
				colvarOrdem.IsForeignKey = false
				colvarOrdem.IsReadOnly = false
				schema.Columns.Add(colvarOrdem)
				
				' BaseSchema is assigned before registration so the shared accessors see it.
				' Registering under the table name lets the provider resolve the table for later
				' queries.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderMISI").AddSchema("NivelEnsino", schema)
			End If
		End Sub
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_NivelEnsino")> _
		Public Property Pk_NivelEnsino As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_NivelEnsino)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_NivelEnsino, value)
			End Set
		End Property
		
		<XmlAttribute("Designacao")> _
		Public Property Designacao As String
			Get
				Return GetColumnValue(Of String)(Columns.Designacao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Designacao, value)
			End Set
		End Property
		
		<XmlAttribute("Abreviatura")> _
		Public Property Abreviatura As String
			Get
				Return GetColumnValue(Of String)(Columns.Abreviatura)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Abreviatura, value)
			End Set
		End Property
		
		<XmlAttribute("Tipo")> _
		Public Property Tipo As String
			Get
				Return GetColumnValue(Of String)(Columns.Tipo)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Tipo, value)
			End Set
		End Property
		
		<XmlAttribute("Ordem")> _
		Public Property Ordem As Integer
			Get
				' A null Ordem reads as 0, so a stored 0 and a null look the same here.
				' OrdemHasValue tells them apart.
				Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem)
				If Not result.HasValue Then
				    Return 0
				Else
				    Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Ordem, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property OrdemHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem) Is Nothing Then
				    Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				' Setting False stores null. Setting True writes 0 only when the column is null,
				' so an existing number is kept. For example, with Ordem null, True makes it 0;
				' with Ordem 7, True leaves it 7.
				Dim shouldBeNull As Boolean  = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem) Is Nothing
				If value = False 
					 SetColumnValue(Columns.Ordem, Nothing)
				ElseIf value = True and shouldBeNull Then
					 SetColumnValue(Columns.Ordem, 0)
				End If
			End Set
		End Property
		
		#End Region
		
		
		#Region "ForeignKey Properties"
		
		#End Region
		
		
		#Region "Reverse Foreign Key Calls"
		
		#End Region
		
		
		
		#Region "Helpers"
		''' <summary>
		''' The key is left unset because PK_NivelEnsino auto-increments. varOrdem is an Integer, so
		''' this helper always stores a number in Ordem, never null.
		''' </summary>
		Public Shared Sub Insert(ByVal varDesignacao As String,ByVal varAbreviatura As String,ByVal varTipo As String,ByVal varOrdem As Integer)
			Dim item As New NivelEnsino()
			
			item.Designacao = varDesignacao
			
			item.Abreviatura = varAbreviatura
			
			item.Tipo = varTipo
			
			item.Ordem = varOrdem
			
			' Inside a web request the saving user name comes from the HTTP context; otherwise it
			' comes from the thread's current principal.
			If (System.Web.HttpContext.Current IsNot Nothing) Then
						item.Save(System.Web.HttpContext.Current.User.Identity.Name)
					Else
						item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
					End If
		
		End Sub
		
		''' <summary>
		''' Writes every column of the row keyed by varPk_NivelEnsino without loading it first, so
		''' nothing keeps its old value. Setting IsNew to False makes Save issue an update instead
		''' of an insert.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_NivelEnsino As Integer,ByVal varDesignacao As String,ByVal varAbreviatura As String,ByVal varTipo As String,ByVal varOrdem As Integer)
			Dim item As New NivelEnsino()
			
				item.Pk_NivelEnsino = varPk_NivelEnsino
			
				item.Designacao = varDesignacao
			
				item.Abreviatura = varAbreviatura
			
				item.Tipo = varTipo
			
				item.Ordem = varOrdem
			
			item.IsNew = false
			If (System.Web.HttpContext.Current IsNot Nothing) Then
						item.Save(System.Web.HttpContext.Current.User.Identity.Name)
					Else
						item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
					End If
		
		End Sub
		
		#End Region
		
		
		#Region "Columns Struct"
		''' <summary>
		''' Index 0 holds only because PK_NivelEnsino is added first in GetTableSchema. Reordering
		''' those Add calls would make these accessors return the wrong columns.
		''' </summary>
		Public Shared ReadOnly Property Pk_NivelEnsinoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		
		
		''' <summary>
		''' A VB structure needs at least one instance member, which x provides. The shared fields
		''' hold the database column names used by the property accessors.
		''' </summary>
		Public Structure Columns
			 Dim x As Integer
			 Public Shared Pk_NivelEnsino As String = "PK_NivelEnsino"
			 Public Shared Designacao As String = "Designacao"
			 Public Shared Abreviatura As String = "Abreviatura"
			 Public Shared Tipo As String = "Tipo"
			 Public Shared Ordem As String = "Ordem"
		End Structure
		
		#End Region
	End Class
End Namespace
