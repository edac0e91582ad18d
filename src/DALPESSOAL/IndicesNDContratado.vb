' Maps rows of the IndicesNDContratados table in the dbo schema to objects through SubSonic's
' ActiveRecord base. A shared table schema is built once, on first use, and registered with the
' named data provider. Every instance property reads or writes column values by the names held in
' the Columns structure. Each constructor builds the schema first, then either applies defaults
' and marks the record new, or loads an existing row by key or by a column value. The shared
' Insert and Update helpers fill a fresh instance and save it under the current web or thread user
' name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the IndicesNDContratados table.
	''' </summary>
    <Serializable()> _
	Public Class IndicesNDContratado
		Inherits ActiveRecord(Of IndicesNDContratado)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record with the schema's default values; MarkNew makes the next Save
		''' an insert.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
				
		''' <summary>
		''' Defaults are forced only when useDatabaseDefaults is True; otherwise no defaults are
		''' applied at all, unlike the parameterless constructor.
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
		''' Fills this instance from the row whose primary key equals keyID.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Fills this instance from a row where columnName equals columnValue; columnName should be
		''' one of the names in Columns.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor and the Schema property call this, so the table schema exists before
		''' any column is read or written.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
        
#End Region
		
		#Region ".Schema Access"
			    Public Shared Shadows ReadOnly Property Schema() As TableSchema.Table
			Get
				' Builds the schema lazily when it is accessed before any constructor has run.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		Private Shared Sub GetTableSchema()
					' The IsSchemaInitialized guard keeps the schema from being built and
					' registered with the provider more than once.
					If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("IndicesNDContratados", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarPk_IndicesNDContratados As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_IndicesNDContratados.ColumnName = "PK_IndicesNDContratados"
				colvarPk_IndicesNDContratados.DataType = DbType.Int32
				colvarPk_IndicesNDContratados.MaxLength = 0
				' The database generates the key on insert, so new records leave it unset.
				colvarPk_IndicesNDContratados.AutoIncrement = True
				colvarPk_IndicesNDContratados.IsNullable = False
				colvarPk_IndicesNDContratados.IsPrimaryKey = True
				colvarPk_IndicesNDContratados.IsForeignKey = False
				colvarPk_IndicesNDContratados.IsReadOnly = False
				
				' Columns are added in a fixed order, and the typed column properties below read
				' them by index 0 to 3, so reordering these Add calls changes what those
				' properties return.
				schema.Columns.Add(colvarPk_IndicesNDContratados)
				
				Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTipo.ColumnName = "Tipo"
				colvarTipo.DataType = DbType.AnsiString
				colvarTipo.MaxLength = 255
				colvarTipo.AutoIncrement = False
				colvarTipo.IsNullable = True
				colvarTipo.IsPrimaryKey = False
				colvarTipo.IsForeignKey = False
				colvarTipo.IsReadOnly = False
				
				schema.Columns.Add(colvarTipo)
				
				Dim colvarCategoria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCategoria.ColumnName = "Categoria"
				colvarCategoria.DataType = DbType.AnsiString
				colvarCategoria.MaxLength = 255
				colvarCategoria.AutoIncrement = False
				colvarCategoria.IsNullable = True
				colvarCategoria.IsPrimaryKey = False
				colvarCategoria.IsForeignKey = False
				colvarCategoria.IsReadOnly = False
				
				schema.Columns.Add(colvarCategoria)
				
				Dim colvarIndice As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIndice.ColumnName = "Indice"
				colvarIndice.DataType = DbType.Int32
				colvarIndice.MaxLength = 0
				colvarIndice.AutoIncrement = False
				colvarIndice.IsNullable = True
				colvarIndice.IsPrimaryKey = False
				colvarIndice.IsForeignKey = False
				colvarIndice.IsReadOnly = False
				
				schema.Columns.Add(colvarIndice)
				
				BaseSchema = schema
				' add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("IndicesNDContratados",schema)
			End If
		End Sub
		
#End Region
		
		#Region "Query Accessor"
	Public Shared Function CreateQuery() As Query
		' Returns a query bound to this table's schema; Schema builds that schema first if needed.
		Return New Query(Schema)
	End Function
#End Region
		
		#Region ".Columns"		
				
		<XmlAttribute("Pk_IndicesNDContratados")>
        Public Property Pk_IndicesNDContratados() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_IndicesNDContratados)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_IndicesNDContratados, value)
            End Set
        End Property


        <XmlAttribute("Tipo")>
        Public Property Tipo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Tipo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Tipo, value)
            End Set
        End Property


        <XmlAttribute("Categoria")>
        Public Property Categoria() As String
            Get
                Return GetColumnValue(Of String)(Columns.Categoria)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Categoria, value)
            End Set
        End Property


        <XmlAttribute("Indice")>
        Public Property Indice() As Integer
            Get
                ' A NULL Indice comes back as 0, so this property alone cannot tell NULL from a
                ' stored zero; IndiceHasValue tells them apart.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Indice)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Indice, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IndiceHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Indice) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Indice)
                ' Setting False stores NULL. Setting True stores 0 only when the column is
                ' currently NULL and leaves an existing value, such as 7, unchanged.
                If Not value Then
                    SetColumnValue(Columns.Indice, Nothing)
                ElseIf value And Not current.HasValue then
                    SetColumnValue(Columns.Indice, 0)
                End If
            End Set
        End Property

#End Region
    'no foreign key tables defined (1)
		
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varTipo As String,varCategoria As String,varIndice As Integer)
			' Indice is always assigned here, so records inserted this way never have a NULL
			' Indice.
			Dim item As New IndicesNDContratado()
			
			item.Tipo = varTipo
			
			item.Categoria = varCategoria
			
			item.Indice = varIndice
			
			' Save records a user name: the web request user when an HTTP context exists,
			' otherwise the current thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_IndicesNDContratados As Integer,varTipo As String,varCategoria As String,varIndice As Integer)
			' The row is not loaded first, so every column is overwritten from the arguments,
			' including Tipo and Categoria when they are Nothing.
			Dim item As New IndicesNDContratado()
			
				item.Pk_IndicesNDContratados = varPk_IndicesNDContratados
				
				item.Tipo = varTipo
				
				item.Categoria = varCategoria
				
				item.Indice = varIndice
				
			' Marking the item as not new makes Save issue an update of the row keyed by
			' varPk_IndicesNDContratados instead of an insert.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		
		
		#Region "Typed Columns"
        
        Public Shared ReadOnly Property Pk_IndicesNDContratadosColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is the primary key column, which GetTableSchema adds first.
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CategoriaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property IndiceColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        
		
		#End Region	
		#Region "Columns Struct"
		Public Structure Columns
			 
			 Dim x As Integer
			 ''' <summary>
			 ''' These strings are the database column names passed to GetColumnValue and
			 ''' SetColumnValue; the key's column name differs in case from its property name.
			 ''' </summary>
			 Public Shared Pk_IndicesNDContratados As String = "PK_IndicesNDContratados"
			 Public Shared Tipo As String = "Tipo"
			 Public Shared Categoria As String = "Categoria"
			 Public Shared Indice As String = "Indice"
		End Structure
		
		#End Region		
	End Class
End Namespace
