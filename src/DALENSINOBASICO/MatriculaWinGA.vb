' Maps the dbo.M_MatriculaWinGA table to a SubSonic ActiveRecord class and a matching list class.
' The table has an auto-increment primary key and two integer columns, Old_IdMatricula and
' New_IdMatricula. Every constructor first builds the table schema once and registers it with the
' SubSonicProviderEnsinoBasico provider, so later queries and saves can resolve the table; the
' instance then either starts blank or loads one row. Typed properties read and write column
' values by the names in the Columns structure. The static Insert and Update helpers save under
' the current web or thread user's name, and the list's Filter prunes loaded items in memory
' against its where conditions.
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.DataService

Namespace LorroTix.DALENSINOBASICO

    <Serializable()> _
    Public Class MatriculaWinGACollection
        Inherits ActiveList(Of MatriculaWinGA, MatriculaWinGACollection)
        Public Sub New()
        End Sub

		''' <summary>
		''' Removes items in place and returns this same list rather than a copy. An item is removed
		''' when its property value differs from the value of an Equals condition in wheres;
		''' conditions with other comparison kinds never cause a removal.
		''' </summary>
		Function Filter() as MatriculaWinGACollection  	
			' Walks from the last index down, so removing an item does not shift the positions of
			' the items still to be visited.
			For i as Integer = Me.Count - 1 To 0 Step - 1
				Dim item as MatriculaWinGA = Me(i)
				For Each column as Where in wheres

	Dim shouldRemove as Boolean = false
	' Looks up the property by the condition's column name, ignoring case, so a column named
	' PK_MatriculaWinGA matches the Pk_MatriculaWinGA property.
	Dim p as PropertyInfo = item.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

	If p.CanRead

		Dim myValue as Object = p.GetValue(item,Nothing)
		Select Case column.Comparison
		
			Case Comparison.Equals
				' Object.Equals compares the boxed values, so a stored Integer 5 matches an
				' Integer 5 but not a Long 5 or the string "5".
				If Not Object.Equals(myValue, column.ParameterValue) Then shouldRemove = True 
			Case Else
		End Select
	
	End If
	
					' Leaving the condition loop once the item is gone means it is removed at most
					' once, even if several conditions fail.
					If shouldRemove Then 
						Me.Remove(item)
						Exit For 
					End If

				Next
			Next
		Return me
		End Function
		
    End Class

    ''' <summary>
    ''' Record class for M_MatriculaWinGA
    ''' </summary>
    <Serializable()> _
    Public Class MatriculaWinGA
        Inherits ActiveRecord(Of MatriculaWinGA)
        
        #Region ".ctors and Default Settings"
        
        ''' <summary>
        ''' Creates a blank record with the class defaults applied. MarkNew flags it so that a later
        ''' Save inserts a row.
        ''' </summary>
        Public Sub New()
          
          SetSQLProps()
          InitSetDefaults()
          MarkNew()
          
        End Sub
        
        ''' <summary>
        ''' With True, ForceDefaults runs in place of SetDefaults; with False, no defaults are
        ''' applied at all before the record is marked new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
          
          SetSQLProps()
          if useDatabaseDefaults Then ForceDefaults()
          MarkNew()		
        End Sub
        
        
        	
        Private Sub InitSetDefaults()
			SetDefaults()
        End Sub
        
	

        ''' <summary>
        ''' Loads the row whose primary key equals keyID into this instance.
        ''' </summary>
        Public Sub New(keyID As Object)
          SetSQLProps()
          InitSetDefaults()
          LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row whose columnName column equals columnValue.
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
        
        #Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Builds the schema on first access if no constructor has run yet, so static callers such
	    ''' as CreateQuery and the typed column properties get a table.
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
            ' This guard keeps the schema from being built and registered with the provider more
            ' than once.
            If Not IsSchemaInitialized Then        
                'Schema declaration
                Dim newSchema As TableSchema.Table = new TableSchema.Table("M_MatriculaWinGA", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                newSchema.Columns = new TableSchema.TableColumnCollection()
                
                newSchema.SchemaName = "dbo"
                
                'columns


                Dim colvarPk_MatriculaWinGA as TableSchema.TableColumn = new TableSchema.TableColumn(newSchema)
                ' Order matters here: the typed column properties fetch columns by index 0, 1 and
                ' 2, in the order they are added below.
                colvarPk_MatriculaWinGA.ColumnName = "PK_MatriculaWinGA"
                colvarPk_MatriculaWinGA.DataType = DbType.Int32
                colvarPk_MatriculaWinGA.MaxLength = 0
                colvarPk_MatriculaWinGA.AutoIncrement = True
                colvarPk_MatriculaWinGA.IsNullable = False
                colvarPk_MatriculaWinGA.IsPrimaryKey = True
                colvarPk_MatriculaWinGA.IsForeignKey = False
                colvarPk_MatriculaWinGA.IsReadOnly = False
                
                newSchema.Columns.Add(colvarPk_MatriculaWinGA)
                
                Dim colvarOld_IdMatricula as TableSchema.TableColumn = new TableSchema.TableColumn(newSchema)
                colvarOld_IdMatricula.ColumnName = "Old_IdMatricula"
                colvarOld_IdMatricula.DataType = DbType.Int32
                colvarOld_IdMatricula.MaxLength = 0
                colvarOld_IdMatricula.AutoIncrement = False
                colvarOld_IdMatricula.IsNullable = False
                colvarOld_IdMatricula.IsPrimaryKey = False
                colvarOld_IdMatricula.IsForeignKey = False
                colvarOld_IdMatricula.IsReadOnly = False
                
                newSchema.Columns.Add(colvarOld_IdMatricula)
                
                Dim colvarNew_IdMatricula as TableSchema.TableColumn = new TableSchema.TableColumn(newSchema)
                colvarNew_IdMatricula.ColumnName = "New_IdMatricula"
                colvarNew_IdMatricula.DataType = DbType.Int32
                colvarNew_IdMatricula.MaxLength = 0
                colvarNew_IdMatricula.AutoIncrement = False
                colvarNew_IdMatricula.IsNullable = False
                colvarNew_IdMatricula.IsPrimaryKey = False
                colvarNew_IdMatricula.IsForeignKey = False
                colvarNew_IdMatricula.IsReadOnly = False
                
                newSchema.Columns.Add(colvarNew_IdMatricula)
                
                ' Setting BaseSchema is what the Schema property checks before deciding to
                ' rebuild.
                BaseSchema = newSchema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_MatriculaWinGA",newSchema)
            End If
        End Sub
        
        	
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
        
        #End Region
        
        #Region "Props"
          
        ''' <summary>
        ''' Each property reads or writes its column by the name held in the Columns structure and
        ''' converts the value to Integer.
        ''' </summary>
        <XmlAttribute("Pk_MatriculaWinGA")> _
		Public Property Pk_MatriculaWinGA As Integer
		  Get
			  Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaWinGA)
			End Get
			Set
			  SetColumnValue(Columns.Pk_MatriculaWinGA, Value)
			End Set
		End Property
		
		  
        <XmlAttribute("Old_IdMatricula")> _
		Public Property Old_IdMatricula As Integer
		  Get
			  Return GetColumnValue(Of Integer)(Columns.Old_IdMatricula)
			End Get
			Set
			  SetColumnValue(Columns.Old_IdMatricula, Value)
			End Set
		End Property
		
		  
        <XmlAttribute("New_IdMatricula")> _
		Public Property New_IdMatricula As Integer
		  Get
			  Return GetColumnValue(Of Integer)(Columns.New_IdMatricula)
			End Get
			Set
			  SetColumnValue(Columns.New_IdMatricula, Value)
			End Set
		End Property
		
		
        #End Region
        
	
        #Region "Insert and Update"
        
        ''' <summary>
        ''' Saves a new row and leaves the key unset, since the database generates it. The audit
        ''' name comes from the web request's user under ASP.NET, and otherwise from the thread's
        ''' principal.
        ''' </summary>
        Public Shared Sub Insert(varOld_IdMatricula As Integer,varNew_IdMatricula As Integer)
            Dim item As New MatriculaWinGA()
    
			item.Old_IdMatricula = varOld_IdMatricula
       
			item.New_IdMatricula = varNew_IdMatricula
       
	        If System.Web.HttpContext.Current IsNot nothing Then	
		  item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	        Else
		  item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
        
        End Sub
        
          
        ''' <summary>
        ''' Writes all three columns to the row identified by varPk_MatriculaWinGA without loading
        ''' it first. Setting IsNew to False makes Save issue an update instead of an insert.
        ''' </summary>
        Public Shared Sub Update(varPk_MatriculaWinGA As Integer,varOld_IdMatricula As Integer,varNew_IdMatricula As Integer)
            Dim item As New MatriculaWinGA()
    
			item.Pk_MatriculaWinGA = varPk_MatriculaWinGA
       
			item.Old_IdMatricula = varOld_IdMatricula
       
			item.New_IdMatricula = varNew_IdMatricula
       
			item.IsNew = False
		
	        If System.Web.HttpContext.Current IsNot nothing Then	
		  item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	        Else
		  item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
        End Sub
        
        #End Region
        
        
        #Region "Typed Columns"
        ''' <summary>
        ''' Returns the first schema column, which is the primary key, as added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_MatriculaWinGAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Old_IdMatriculaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property New_IdMatriculaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
                #Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by the property accessors and the typed columns.
        ''' Note that PK is upper-case here, while the property is Pk_MatriculaWinGA.
        ''' </summary>
        Public Structure Columns
            
            Public x As Integer
            
            Public Shared Pk_MatriculaWinGA As String = "PK_MatriculaWinGA"
            
            
            
            Public Shared Old_IdMatricula As String = "Old_IdMatricula"
            
            
            
            Public Shared New_IdMatricula As String = "New_IdMatricula"
            
            
        End Structure
        
        #End Region
        
        #End Region	
        	
        
    End Class
End Namespace
