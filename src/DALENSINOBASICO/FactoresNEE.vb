' Maps the dbo.E_FactoresNEE table through SubSonic. FactoresNEE is an active record whose typed
' properties read and write column values by name, and FactoresNEECollection holds lists of those
' records. The table schema is built on first use, cached in BaseSchema and registered with the
' SubSonicProviderEnsinoBasico provider; every constructor, Schema read and CreateQuery call goes
' through that step first. Both the Columns name constants and the ordinal typed-column accessors
' rely on the order in which the schema adds its columns. Insert and Update fill a fresh record
' and save it under the current user's name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization
Imports LorroTix

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the FactoresNEE class.
	''' </summary>
    <Serializable()> _
	Public Class FactoresNEECollection
        Inherits ActiveList(Of FactoresNEE, FactoresNEECollection)
	Public Sub New()
	End Sub

     ''' <summary>
     ''' Narrows the loaded items in place to those that satisfy the collection's where conditions,
     ''' comparing each condition's column against the record property of the same name.
     ''' </summary>
     Public Function Filter() As FactoresNEECollection
            ' Walks from the last index down so that removing an item does not shift the positions
            ' of items not yet visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FactoresNEE = Me(i)
                For Each w As SubSonic.Where In Me.wheres
                    Dim isMatch As Boolean = False
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        Dim comp As SubSonic.Comparison = w.Comparison
                        ' Only Equals conditions are evaluated; any other comparison leaves
                        ' isMatch False, so it never removes an item.
                        Select Case comp
                            Case SubSonic.Comparison.Equals
                                ' isMatch is set when the values differ, so it marks a failed
                                ' condition. For example, with a condition Ativo = True, a record
                                ' whose Ativo is False is flagged and removed.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    isMatch = True
                                End If
                        End Select
                    End If
                    If isMatch Then
                        Me.Remove(item)
                        ' Once one condition removes the item, the remaining conditions are
                        ' skipped for it.
                        Exit For
                    End If
                Next
            Next

            ' Returns this same collection, now reduced, rather than a new list.
            Return Me
        End Function

	End Class
	''' <summary>
	''' This is an ActiveRecord class which wraps the E_FactoresNEE table.
	''' </summary>
    <Serializable()> _
	Public Class FactoresNEE
        Inherits ActiveRecord(Of FactoresNEE)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record: loads the schema, applies the default values and marks the
		''' record as new so Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Creates an unsaved record that takes the database defaults only when asked; with False,
		''' neither those defaults nor the SetDefaults values are applied.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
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
		''' Loads the row whose primary key equals keyID into this record.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a row in which columnName has columnValue into this record.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this before touching column values, so the schema exists before
		''' any read or write.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on first access when nothing has been cached yet.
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
			' The guard builds the schema and registers it with the provider only once.
			If Not IsSchemaInitialized Then			
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("E_FactoresNEE", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'Columns
				
				Dim colvarPk_FactoresNee As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_FactoresNee.ColumnName = "Pk_FactoresNee"
				colvarPk_FactoresNee.DataType = DbType.Int32
				' MaxLength is 0 for the integer and boolean columns and carries a size only for
				' the AnsiString columns.
				colvarPk_FactoresNee.MaxLength = 0
				' The key is generated by the database, so Insert never sets it.
				colvarPk_FactoresNee.AutoIncrement = True
				colvarPk_FactoresNee.IsNullable = False
				colvarPk_FactoresNee.IsPrimaryKey = True
				colvarPk_FactoresNee.IsForeignKey = False
				colvarPk_FactoresNee.IsReadOnly = False
				
				' Columns are added in a fixed order, and the typed-column accessors below read
				' them back by position, with Pk_FactoresNee at 0 through Ativo at 7.
				schema.Columns.Add(colvarPk_FactoresNee)
				
				Dim colvarTipoFactor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTipoFactor.ColumnName = "TipoFactor"
				colvarTipoFactor.DataType = DbType.AnsiString
				colvarTipoFactor.MaxLength = 20
				colvarTipoFactor.AutoIncrement = False
				colvarTipoFactor.IsNullable = True
				colvarTipoFactor.IsPrimaryKey = False
				colvarTipoFactor.IsForeignKey = False
				colvarTipoFactor.IsReadOnly = False
				
				schema.Columns.Add(colvarTipoFactor)
				
				Dim colvarCapitulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCapitulo.ColumnName = "Capitulo"
				colvarCapitulo.DataType = DbType.AnsiString
				colvarCapitulo.MaxLength = 20
				colvarCapitulo.AutoIncrement = False
				colvarCapitulo.IsNullable = True
				colvarCapitulo.IsPrimaryKey = False
				colvarCapitulo.IsForeignKey = False
				colvarCapitulo.IsReadOnly = False
				
				schema.Columns.Add(colvarCapitulo)
				
				Dim colvarDescricaoCapitulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescricaoCapitulo.ColumnName = "DescricaoCapitulo"
				colvarDescricaoCapitulo.DataType = DbType.AnsiString
				colvarDescricaoCapitulo.MaxLength = 400
				colvarDescricaoCapitulo.AutoIncrement = False
				colvarDescricaoCapitulo.IsNullable = True
				colvarDescricaoCapitulo.IsPrimaryKey = False
				colvarDescricaoCapitulo.IsForeignKey = False
				colvarDescricaoCapitulo.IsReadOnly = False
				
				schema.Columns.Add(colvarDescricaoCapitulo)
				
				Dim colvarSubCapitulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarSubCapitulo.ColumnName = "SubCapitulo"
				colvarSubCapitulo.DataType = DbType.AnsiString
				colvarSubCapitulo.MaxLength = 400
				colvarSubCapitulo.AutoIncrement = False
				colvarSubCapitulo.IsNullable = True
				colvarSubCapitulo.IsPrimaryKey = False
				colvarSubCapitulo.IsForeignKey = False
				colvarSubCapitulo.IsReadOnly = False
				
				schema.Columns.Add(colvarSubCapitulo)
				
				Dim colvarCodigo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCodigo.ColumnName = "Codigo"
				colvarCodigo.DataType = DbType.AnsiString
				colvarCodigo.MaxLength = 20
				colvarCodigo.AutoIncrement = False
				colvarCodigo.IsNullable = True
				colvarCodigo.IsPrimaryKey = False
				colvarCodigo.IsForeignKey = False
				colvarCodigo.IsReadOnly = False
				
				schema.Columns.Add(colvarCodigo)
				
				Dim colvarDescricaoFuncao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescricaoFuncao.ColumnName = "DescricaoFuncao"
				colvarDescricaoFuncao.DataType = DbType.AnsiString
				colvarDescricaoFuncao.MaxLength = 400
				colvarDescricaoFuncao.AutoIncrement = False
				colvarDescricaoFuncao.IsNullable = True
				colvarDescricaoFuncao.IsPrimaryKey = False
				colvarDescricaoFuncao.IsForeignKey = False
				colvarDescricaoFuncao.IsReadOnly = False
				
				schema.Columns.Add(colvarDescricaoFuncao)
				
				Dim colvarAtivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAtivo.ColumnName = "Ativo"
				colvarAtivo.DataType = DbType.Boolean
				colvarAtivo.MaxLength = 0
				colvarAtivo.AutoIncrement = False
				colvarAtivo.IsNullable = True
				colvarAtivo.IsPrimaryKey = False
				colvarAtivo.IsForeignKey = False
				colvarAtivo.IsReadOnly = False
				
				schema.Columns.Add(colvarAtivo)
				
				' Caches the schema for the Schema property and for later calls.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("E_FactoresNEE",schema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a query bound to this table's schema. Reading Schema here makes sure the schema
		''' is built first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		  
		''' <summary>
		''' Each column property is written as an XML attribute under its column name when the
		''' record is serialized.
		''' </summary>
		<XmlAttribute("Pk_FactoresNee")> _
		Public Property Pk_FactoresNee() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_FactoresNee)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_FactoresNee, value)
			End Set
		End Property
		  
		<XmlAttribute("TipoFactor")> _
		Public Property TipoFactor() As String
			Get
				Return GetColumnValue(Of String)(Columns.TipoFactor)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.TipoFactor, value)
			End Set
		End Property
		  
		<XmlAttribute("Capitulo")> _
		Public Property Capitulo() As String
			Get
				Return GetColumnValue(Of String)(Columns.Capitulo)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Capitulo, value)
			End Set
		End Property
		  
		<XmlAttribute("DescricaoCapitulo")> _
		Public Property DescricaoCapitulo() As String
			Get
				Return GetColumnValue(Of String)(Columns.DescricaoCapitulo)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DescricaoCapitulo, value)
			End Set
		End Property
		  
		<XmlAttribute("SubCapitulo")> _
		Public Property SubCapitulo() As String
			Get
				Return GetColumnValue(Of String)(Columns.SubCapitulo)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.SubCapitulo, value)
			End Set
		End Property
		  
		<XmlAttribute("Codigo")> _
		Public Property Codigo() As String
			Get
				Return GetColumnValue(Of String)(Columns.Codigo)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Codigo, value)
			End Set
		End Property
		  
		<XmlAttribute("DescricaoFuncao")> _
		Public Property DescricaoFuncao() As String
			Get
				Return GetColumnValue(Of String)(Columns.DescricaoFuncao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DescricaoFuncao, value)
			End Set
		End Property
		  
		<XmlAttribute("Ativo")> _
		Public Property Ativo() As Boolean
			Get
				' A null Ativo in the database reads as False. Use AtivoHasValue to tell a null
				' from a stored False.
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Ativo, value)
			End Set
		End Property
		
		''' <summary>
		''' Excluded from XML so that only Ativo itself is serialized.
		''' </summary>
		<XmlIgnore()> _
		Public Property AtivoHasValue() As Boolean
			Get
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo) Is Nothing Then
				Return False
			Else
				Return True
			End If
			End Get
			Set(ByVal value As Boolean)
			Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
			' Setting False clears Ativo to null in the database.
			If Not value Then
				SetColumnValue(Columns.Ativo, Nothing)
			Else If value And Not current.HasValue Then
				SetColumnValue(Columns.Ativo, False)
			End If
			End Set
		End Property
		
		#End Region
		
		#Region "CreateUpdate"
		''' <summary>
		''' Builds a new record from the arguments and saves it as an insert. Pk_FactoresNee is left
		''' for the database to generate.
		''' </summary>
		Public Shared Sub Insert(varTipoFactor As String,varCapitulo As String,varDescricaoCapitulo As String,varSubCapitulo As String,varCodigo As String,varDescricaoFuncao As String,varAtivo As Boolean)
			Dim item As New FactoresNEE()
			
			item.TipoFactor = varTipoFactor
			
			item.Capitulo = varCapitulo
			
			item.DescricaoCapitulo = varDescricaoCapitulo
			
			item.SubCapitulo = varSubCapitulo
			
			item.Codigo = varCodigo
			
			item.DescricaoFuncao = varDescricaoFuncao
			
			item.Ativo = varAtivo
			
		' The save is recorded under the web request's user when there is an HTTP context, and
		' otherwise under the thread's current principal.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub

		''' <summary>
		''' Overwrites every column of the row with key varPk_FactoresNee with the arguments,
		''' without reading the row first, so a column the caller wants to keep must still be passed
		''' in.
		''' </summary>
		Public Shared Sub Update(varPk_FactoresNee As Integer,varTipoFactor As String,varCapitulo As String,varDescricaoCapitulo As String,varSubCapitulo As String,varCodigo As String,varDescricaoFuncao As String,varAtivo As Boolean)
			Dim item As New FactoresNEE()
			
				item.Pk_FactoresNee = varPk_FactoresNee
				
				item.TipoFactor = varTipoFactor
				
				item.Capitulo = varCapitulo
				
				item.DescricaoCapitulo = varDescricaoCapitulo
				
				item.SubCapitulo = varSubCapitulo
				
				item.Codigo = varCodigo
				
				item.DescricaoFuncao = varDescricaoFuncao
				
				item.Ativo = varAtivo
				
			' Clearing IsNew makes Save treat the record as an existing row to update instead of
			' inserting a new one.
			item.IsNew = false
			If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Each accessor returns the column at a fixed index, so it depends on the add order in
		''' GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_FactoresNeeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoFactorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property CapituloColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescricaoCapituloColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property SubCapituloColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescricaoFuncaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property AtivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		#End Region
		
	    #Region "Columns Struct"
		''' <summary>
		''' Holds the column names that the property accessors use to read and write values.
		''' </summary>
		Public Structure Columns
		''' <summary>
		''' A Visual Basic structure must declare at least one instance member, and this field meets
		''' that rule.
		''' </summary>
		Dim x As Integer
		  
			Public Shared Pk_FactoresNee As String = "Pk_FactoresNee"
			Public Shared TipoFactor As String = "TipoFactor"
			Public Shared Capitulo As String = "Capitulo"
			Public Shared DescricaoCapitulo As String = "DescricaoCapitulo"
			Public Shared SubCapitulo As String = "SubCapitulo"
			Public Shared Codigo As String = "Codigo"
			Public Shared DescricaoFuncao As String = "DescricaoFuncao"
			Public Shared Ativo As String = "Ativo"
		End Structure
		#End Region
	End Class
End Namespace
