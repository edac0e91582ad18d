' Gives typed access to a three-column table holding a code and a description, together with a
' list type whose records can be pruned in memory. The record class builds its schema once and
' registers it with the named provider. It exposes Id, Codigo and Descricao as properties and
' offers shared Insert and Update helpers. The list's Filter re-checks each record against the
' list's where conditions through reflection and removes those that fail an equality test.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
'''<summary>
''' Strongly-typed collection for the CentroCusto class.
'''</summary>
<Serializable()> _
Public Class CentroCustoCollection
    Inherits ActiveList(Of CentroCusto, CentroCustoCollection)
    Public Sub New()
    End Sub
    
    ''' <summary>
    ''' Walks the list from the last index down, so removing an item never shifts an index that is
    ''' still to be visited. Every where condition is checked, and the first Equals mismatch removes
    ''' the item. Conditions with any other comparison are skipped, so they never remove anything.
    ''' </summary>
    Public Function Filter() As CentroCustoCollection
        for i As Int32 = Me.Count - 1 to 0 step -1
            Dim item as CentroCusto = Me(i)
            For Each col As SubSonic.Where in Me.wheres
                Dim remove As Boolean = false
                ' The property is looked up by the condition's column name with case ignored, so a
                ' column named ID finds the Id property.
                Dim pi as System.Reflection.PropertyInfo = item.GetType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead
                    Dim val as Object = pi.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals on boxed values also compares types. An Integer 5
                            ' property against a Long 5 parameter counts as unequal, and that item
                            ' is removed.
                            If Not Object.Equals(val, col.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns the same list, now pruned, rather than a copy.
        Return Me
    End Function
    
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the CentroCustos table.
''' </summary>
<Serializable()> _
Public Class CentroCusto
    Inherits ActiveRecord(Of CentroCusto)
    
#Region " Constructors "

    ''' <summary>
    ''' Schema first, then defaults, then MarkNew, so the first Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        Me.MarkNew()
    End Sub
    
    ''' <summary>
    ''' ForceDefaults runs only when asked; otherwise the record starts with no defaults applied.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()        
        If useDatabaseDefaults
           ForceDefaults()
        End If        
        Me.MarkNew()         
    End Sub
    
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    ''' <summary>
    ''' Loads by primary key after defaults are set. The record is not marked new, so Save updates
    ''' it.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
	    InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub


#End Region

#Region " Schema and Query Accessor  "

	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
    
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
       End Get
    End Property
	
	''' <summary>
	''' The body runs only while IsSchemaInitialized is false. The three columns are added in the
	''' order that IdColumn, CodigoColumn and DescricaoColumn read by position.
	''' </summary>
	Private Shared Sub GetTableSchema()           
        If (Not IsSchemaInitialized) Then        
            'Schema declaration
            Dim schema As TableSchema.Table
            ' The table name CentroCustos differs from the class name. The same string is used
            ' when registering with the provider.
            schema = New TableSchema.Table("CentroCustos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()         
            schema.SchemaName = "dbo"          

			' The auto-increment key: Insert leaves it unset, and Update has to supply it.
			Dim colvarId As TableSchema.TableColumn
			colvarId = New TableSchema.TableColumn(schema)
			colvarId.ColumnName = "ID"
			colvarId.DataType = DbType.Int32
			colvarId.MaxLength = 0
			colvarId.AutoIncrement = True
			colvarId.IsNullable = False
			colvarId.IsPrimaryKey = True
			colvarId.IsForeignKey = False
			colvarId.IsReadOnly = False
			schema.Columns.Add(colvarId)

			Dim colvarCodigo As TableSchema.TableColumn
			colvarCodigo = New TableSchema.TableColumn(schema)
			colvarCodigo.ColumnName = "Codigo"
			colvarCodigo.DataType = DbType.AnsiString
			colvarCodigo.MaxLength = 50
			colvarCodigo.AutoIncrement = False
			colvarCodigo.IsNullable = True
			colvarCodigo.IsPrimaryKey = False
			colvarCodigo.IsForeignKey = False
			colvarCodigo.IsReadOnly = False
			schema.Columns.Add(colvarCodigo)

			Dim colvarDescricao As TableSchema.TableColumn
			colvarDescricao = New TableSchema.TableColumn(schema)
			colvarDescricao.ColumnName = "Descricao"
			colvarDescricao.DataType = DbType.AnsiString
			colvarDescricao.MaxLength = 255
			colvarDescricao.AutoIncrement = False
			colvarDescricao.IsNullable = True
			colvarDescricao.IsPrimaryKey = False
			colvarDescricao.IsForeignKey = False
			colvarDescricao.IsReadOnly = False
			schema.Columns.Add(colvarDescricao)


			BaseSchema = schema
			'Add this schema to the provider.
			'This is needed to determine things at runtime based on the schema.
			DataService.Providers("SubSonicProviderVencimentosP").AddSchema("CentroCustos",schema)
		End If
	End Sub
	
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function

#End Region

#Region "Props"

	  
    <XmlAttribute("Id")> 
    Public Property Id() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Id)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Id, value)
		End Set
	End Property
	 
	  
    <XmlAttribute("Codigo")> 
    Public Property Codigo() As String
		Get
			Return GetColumnValue(Of String)(Columns.Codigo)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Codigo, value)
		End Set
	End Property
	 
	  
    <XmlAttribute("Descricao")> 
    Public Property Descricao() As String
		Get
			Return GetColumnValue(Of String)(Columns.Descricao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Descricao, value)
		End Set
	End Property
	 
#End Region

#Region "ForeignKey Properties"

	
#End Region
	
	
#Region "Typed Columns"
  
    ''' <summary>
    ''' Inserts a row from code and description; the Id is not set here.
    ''' </summary>
    Public Shared Sub Insert(  varCodigo As String,   varDescricao As String) 
	    Dim item As New CentroCusto()
	    
		    item.Codigo = varCodigo
	    
		    item.Descricao = varDescricao
	    
	    ' Saves under the web user's name when a request context exists, otherwise under the
	    ' thread principal's name.
	    If System.Web.HttpContext.Current IsNot Nothing Then
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else	        
	        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
    End Sub
    
  
    ''' <summary>
    ''' Writes both columns of the row with key varId without loading it first.
    ''' </summary>
    Public Shared Sub Update(  varId As Integer,   varCodigo As String,   varDescricao As String) 
	    Dim item As New CentroCusto()
	        
		    item.Id = varId
	        
		    item.Codigo = varCodigo
	        
		    item.Descricao = varDescricao
	        
	        ' Clears the new flag set by the constructor so that Save updates rather than inserts.
	        item.IsNew = False
	    If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
	        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
    End Sub
	
#End Region
    
    
  
#Region "Columns Struct"
    ''' <summary>
    ''' Positions 0 to 2 follow the add order in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
  
  
    
    ''' <summary>
    ''' Name strings used for every column lookup. ID is upper case here, as it is in the schema.
    ''' </summary>
    Public Structure Columns
    
        Dim x As Integer
        
        Public Shared Id As String = "ID"
        
        Public Shared Codigo As String = "Codigo"
        
        Public Shared Descricao As String = "Descricao"
        
            End Structure

#End Region
    
End Class

End Namespace
