' Maps the dbo table ME_Acessos onto SubSonic active-record classes. Me_Acesso holds one row, with
' an integer key ID that callers must supply plus three nullable columns. Me_AcessoCollection
' holds a list of these rows and can prune it in memory. The table schema is built once, kept in
' the shared BaseSchema, and registered with the SubSonicProviderVencimentosP provider.
' Constructors, queries and the column accessors all depend on it. The shared Insert and Update
' methods build a record from plain arguments and save it under the current user's identity name.
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization

Imports SubSonic

Namespace LorroTix.DALVENC
    #Region "Me_AcessoCollection"
    
    <Serializable> _
    Public Class Me_AcessoCollection
        Inherits ActiveList(Of Me_Acesso, Me_AcessoCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Prunes the already-loaded list in place against the conditions in the inherited wheres
        ''' list and runs no database query. A row is removed as soon as one condition fails. Only
        ''' Equals comparisons can remove a row; conditions with any other comparison keep every
        ''' row.
        ''' </summary>
        Public Function Filter() As Me_AcessoCollection
            Dim i As Integer
            ' Walks from the last index down to 0, so removing the current item does not shift the
            ' positions still to be visited.
            For i = Me.Count - 1 To 0 Step -1
                Dim item As Me_Acesso = Me(i)
                For Each wh As Where In wheres
                    Dim doRemove As Boolean = False
                    
                    ' The column name is matched to a public instance property, ignoring case, so
                    ' a condition on "vinculo" reads the Vinculo property.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        
                        Select Case wh.Comparison
                            
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares by value and type, so a boxed Integer 5
                                ' does not equal a Long 5 and rows compared that way are removed.
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    doRemove = True
                                End If
                            
                        End Select
                    End If
                    
                    If doRemove Then
                        Me.Remove(item)
                        ' The row is already gone, so checking its other conditions would be
                        ' pointless.
                        Exit For
                    End If
                    
                Next
            Next
            ' Returns the same instance rather than a copy, which lets calls be chained.
            Return Me
        End Function

    End Class

    #End Region

    #Region "Me_Acesso Class"
    
    <Serializable> _
    Public Class Me_Acesso
        Inherits ActiveRecord(Of Me_Acesso)
        
        #Region ".ctors and Default Settings"

        ''' <summary>
        ''' Constructs a new Me_Acesso
        ''' </summary>
        Public Sub New()
            ' The schema must exist before defaults are applied. MarkNew makes the next Save an
            ' insert.
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With False, the record is marked new without SetDefaults or ForceDefaults being called.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub
        
        Private Sub InitSetDefaults()
            Me.SetDefaults
        End Sub

        ''' <summary>
        ''' Constructs a new Me_Acesso and loads it from the database by its key
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' This overload does not call MarkNew, so a record read by key is saved as an update.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Constructs a new Me_Acesso and auto-loads its values from the database
        ''' </summary>
        ''' <param name="columnName">The name of the column to load from</param>
        ''' <param name="columnValue">The value to load the object by</param>
        Public Sub New (ByVal columnName as String, ByVal columnValue as Object)
            SetSQLProps
            InitSetDefaults
            LoadByParam(columnName,columnValue)
        End Sub

        #End Region

        #Region "Schema and Query Accessor"
        
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Lazy access lets shared members such as CreateQuery and the column accessors
                ' work before any instance has been built.
                If BaseSchema Is Nothing Then
                    SetSQLProps
                End If
                Return BaseSchema
            End Get
        End Property
        
        Private Shared Sub GetTableSchema()        
            ' The guard means the table and its columns are built and registered only once per
            ' type, not on every construction.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("ME_Acessos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"
                'columns
                
                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)        
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' ID is not generated by the database, so a new row needs its key set before
                ' saving, as Insert does.
                colvarId.AutoIncrement = False
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False                
                tbl.Columns.Add(colvarId)
                
                Dim colvarCodVinc As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)        
                colvarCodVinc.ColumnName = "CodVinc"
                colvarCodVinc.DataType = DbType.Int32
                colvarCodVinc.MaxLength = 0
                colvarCodVinc.AutoIncrement = False
                colvarCodVinc.IsNullable = True
                colvarCodVinc.IsPrimaryKey = False
                colvarCodVinc.IsForeignKey = False
                colvarCodVinc.IsReadOnly = False                
                tbl.Columns.Add(colvarCodVinc)
                
                Dim colvarVinculo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)        
                colvarVinculo.ColumnName = "Vinculo"
                colvarVinculo.DataType = DbType.String
                colvarVinculo.MaxLength = 255
                colvarVinculo.AutoIncrement = False
                colvarVinculo.IsNullable = True
                colvarVinculo.IsPrimaryKey = False
                colvarVinculo.IsForeignKey = False
                colvarVinculo.IsReadOnly = False                
                tbl.Columns.Add(colvarVinculo)
                
                Dim colvarPrivado As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)        
                colvarPrivado.ColumnName = "Privado"
                colvarPrivado.DataType = DbType.Boolean
                colvarPrivado.MaxLength = 0
                colvarPrivado.AutoIncrement = False
                colvarPrivado.IsNullable = True
                colvarPrivado.IsPrimaryKey = False
                colvarPrivado.IsForeignKey = False
                colvarPrivado.IsReadOnly = False                
                tbl.Columns.Add(colvarPrivado)
                
                ' The schema is stored before it is added to the provider, so Schema returns it
                ' from then on.
                BaseSchema = tbl
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ME_Acessos",tbl)
            End If
        End Sub
        
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
        
        #End Region	

        #Region "Props"
          
        <XmlAttribute("Id")> _
        Public Property Id As Integer 
	        Get
		        Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set
				SetColumnValue(Columns.Id, value)
            End Set
        End Property
		
		<XmlAttribute("CodVinc")> _
		Public Property CodVinc As Integer 
	        Get
		        ' A NULL CodVinc reads as 0, so it looks the same as a stored 0. Use
		        ' CodVincHasValue to tell them apart.
		        Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodVinc)
		        If Not prop.HasValue Then
		            Return 0
		        Else
		            Return prop.Value
		        End If
			End Get
			Set
				SetColumnValue(Columns.CodVinc, value)
            End Set
        End Property
		  
		<XmlIgnore()> _
		Public Property CodVincHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.CodVinc) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim SetNull As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodVinc)
                ' False writes NULL. True writes 0 only when the column is NULL, so an existing 7
                ' stays 7 while a NULL becomes 0.
                If Not value Then
                    SetColumnValue(Columns.CodVinc, Nothing)
                ElseIf value And SetNull Is Nothing Then
                    SetColumnValue(Columns.CodVinc, CType(0,Integer))
                End If
            End Set
        End Property
		
		<XmlAttribute("Vinculo")> _
		Public Property Vinculo As String 
	        Get
		        Return GetColumnValue(Of String)(Columns.Vinculo)
			End Get
			Set
				SetColumnValue(Columns.Vinculo, value)
            End Set
        End Property
		
		<XmlAttribute("Privado")> _
		Public Property Privado As Boolean 
	        Get
		        ' A NULL Privado reads as False. Use PrivadoHasValue to tell NULL apart from a
		        ' stored False.
		        Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Privado)
		        If Not prop.HasValue Then
		            Return False
		        Else
		            Return prop.Value
		        End If
			End Get
			Set
				SetColumnValue(Columns.Privado, value)
            End Set
        End Property
		  
		<XmlIgnore()> _
		Public Property PrivadoHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Privado) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim SetNull As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Privado)
                If Not value Then
                    SetColumnValue(Columns.Privado, Nothing)
                ElseIf value And SetNull Is Nothing Then
                    SetColumnValue(Columns.Privado, CType(False,Boolean))
                End If
            End Set
        End Property
		
        #End Region

        #Region "Shared Methods"
        
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varId as Integer,varCodVinc as Integer,varVinculo as String,varPrivado as Boolean)
			Dim item As Me_Acesso = New Me_Acesso()
			
			' The key comes from the caller because ID has no auto-increment.
			item.Id = varId
			item.CodVinc = varCodVinc
			item.Vinculo = varVinculo
			item.Privado = varPrivado
			
			        ' Inside a web request the request user's name is passed to Save. Otherwise
			        ' the thread principal's name is used.
			        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
		End Sub
		 	
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varId as Integer,varCodVinc as Integer,varVinculo as String,varPrivado as Boolean)
			Dim item As Me_Acesso = New Me_Acesso()
			
			item.Id = varId
			item.CodVinc = varCodVinc
			item.Vinculo = varVinculo
			item.Privado = varPrivado
			' Marking the new object as not new makes Save write an update keyed on varId instead
			' of an insert. Every column, including nulls turned into values, is set from the
			' arguments.
			item.IsNew = false
			
	        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
		End Sub
		
        #End Region

        #Region "Columns Struct"
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                ' The positions follow the order in which GetTableSchema adds the columns.
                ' Reordering those Add calls would change which column each accessor returns.
                Return Schema.Columns(0)
            End Get
        End Property
		
        Public Shared ReadOnly Property CodVincColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
		
        Public Shared ReadOnly Property VinculoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
		
        Public Shared ReadOnly Property PrivadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
		
        #End Region
        	
        #Region "Columns Struct"
        
		Public Structure Columns
		
			 ''' <summary>
			 ''' A Visual Basic structure must declare at least one instance member. This field
			 ''' fills that need, while the shared strings hold the column names.
			 ''' </summary>
			 Dim x As Integer
            Public Shared Id As String = "ID"
            Public Shared CodVinc As String = "CodVinc"
            Public Shared Vinculo As String = "Vinculo"
            Public Shared Privado As String = "Privado"
			
		End Structure
		
        #End Region
		
	End Class
	#End Region
	
End Namespace
