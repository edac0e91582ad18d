' Maps the dbo table MexeuBloquearMes onto SubSonic active-record classes. Each row stores a user,
' a year and month, an initial and a final state as text, a Posto value, and a DataMexeu
' timestamp. The ID key is auto-incremented by the database. MexeuBloquearMeCollection holds
' loaded rows and prunes them in memory with Filter. MexeuBloquearMe builds its schema once into
' the shared BaseSchema and registers it with the SubSonicProviderVencimentosP provider. The
' shared Insert and Update methods assemble a record from arguments and save it under the current
' identity name.
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization

Imports SubSonic

Namespace LorroTix.DALVENC
    #Region "MexeuBloquearMeCollection"
    
    <Serializable> _
    Public Class MexeuBloquearMeCollection
        Inherits ActiveList(Of MexeuBloquearMe, MexeuBloquearMeCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Removes, in place, every loaded row that fails any Equals condition in the inherited
        ''' wheres list, reading each column through a property of the same name. No database query
        ''' is issued. Conditions using any other comparison leave rows untouched.
        ''' </summary>
        Public Function Filter() As MexeuBloquearMeCollection
            Dim i As Integer
            ' Counting down from Count - 1 means a removal only shifts rows already checked.
            For i = Me.Count - 1 To 0 Step -1
                Dim item As MexeuBloquearMe = Me(i)
                For Each wh As Where In wheres
                    Dim doRemove As Boolean = False
                    
                    ' The lookup ignores case and takes only public instance properties, so the
                    ' condition's column name must match a property such as Ano or DataMexeu.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        
                        Select Case wh.Comparison
                            
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals requires a matching type as well as value. For
                                ' example, a boxed Integer 2020 against a Long 2020 counts as
                                ' different, and the row is removed.
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    doRemove = True
                                End If
                            
                        End Select
                    End If
                    
                    If doRemove Then
                        Me.Remove(item)
                        ' After a removal the remaining conditions for that row are skipped.
                        Exit For
                    End If
                    
                Next
            Next
            ' Returns this same list, so callers can chain on the result.
            Return Me
        End Function

    End Class

    #End Region

    #Region "MexeuBloquearMe Class"
    
    <Serializable> _
    Public Class MexeuBloquearMe
        Inherits ActiveRecord(Of MexeuBloquearMe)
        
        #Region ".ctors and Default Settings"

        ''' <summary>
        ''' Constructs a new MexeuBloquearMe
        ''' </summary>
        Public Sub New()
            ' The order is schema first, then defaults, then MarkNew, so the first Save inserts a
            ' row.
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Passing False skips both SetDefaults and ForceDefaults. Either way the record is marked
        ''' new.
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
        ''' Constructs a new MexeuBloquearMe and loads it from the database by its key
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Without MarkNew, a record loaded by key is updated on Save rather than inserted.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Constructs a new MexeuBloquearMe and auto-loads its values from the database
        ''' </summary>
        ''' <param name="columnName">The name of the column to load from</param>
        ''' <param name="columnValue">The value to load the object by</param>
        Public Sub New (ByVal columnName as String, ByVal columnValue as Object)
            SetSQLProps
            InitSetDefaults
            ' Loads the record matched by the given column and value instead of by the key.
            LoadByParam(columnName,columnValue)
        End Sub

        #End Region

        #Region "Schema and Query Accessor"
        
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema on first access, so shared members such as CreateQuery and the
                ' column accessors work before any instance exists.
                If BaseSchema Is Nothing Then
                    SetSQLProps
                End If
                Return BaseSchema
            End Get
        End Property
        
        Private Shared Sub GetTableSchema()        
            ' IsSchemaInitialized stops the table definition from being rebuilt and registered
            ' again on later constructions.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("MexeuBloquearMes", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"
                'columns
                
                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)        
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' ID is auto-incremented, so Insert never sets it and the database assigns the
                ' key.
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False                
                tbl.Columns.Add(colvarId)
                
                Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)        
                colvarUtilizador.ColumnName = "Utilizador"
                ' The text columns use AnsiString, a non-Unicode type, with a 255-character limit,
                ' unlike String in Unicode tables.
                colvarUtilizador.DataType = DbType.AnsiString
                colvarUtilizador.MaxLength = 255
                colvarUtilizador.AutoIncrement = False
                colvarUtilizador.IsNullable = True
                colvarUtilizador.IsPrimaryKey = False
                colvarUtilizador.IsForeignKey = False
                colvarUtilizador.IsReadOnly = False                
                tbl.Columns.Add(colvarUtilizador)
                
                Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)        
                colvarAno.ColumnName = "Ano"
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False                
                tbl.Columns.Add(colvarAno)
                
                Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)        
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False                
                tbl.Columns.Add(colvarMes)
                
                Dim colvarEstadoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)        
                colvarEstadoInicial.ColumnName = "EstadoInicial"
                colvarEstadoInicial.DataType = DbType.AnsiString
                colvarEstadoInicial.MaxLength = 255
                colvarEstadoInicial.AutoIncrement = False
                colvarEstadoInicial.IsNullable = True
                colvarEstadoInicial.IsPrimaryKey = False
                colvarEstadoInicial.IsForeignKey = False
                colvarEstadoInicial.IsReadOnly = False                
                tbl.Columns.Add(colvarEstadoInicial)
                
                Dim colvarEstadoFinal As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)        
                colvarEstadoFinal.ColumnName = "EstadoFinal"
                colvarEstadoFinal.DataType = DbType.AnsiString
                colvarEstadoFinal.MaxLength = 255
                colvarEstadoFinal.AutoIncrement = False
                colvarEstadoFinal.IsNullable = True
                colvarEstadoFinal.IsPrimaryKey = False
                colvarEstadoFinal.IsForeignKey = False
                colvarEstadoFinal.IsReadOnly = False                
                tbl.Columns.Add(colvarEstadoFinal)
                
                Dim colvarPosto As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)        
                colvarPosto.ColumnName = "Posto"
                colvarPosto.DataType = DbType.AnsiString
                colvarPosto.MaxLength = 255
                colvarPosto.AutoIncrement = False
                colvarPosto.IsNullable = True
                colvarPosto.IsPrimaryKey = False
                colvarPosto.IsForeignKey = False
                colvarPosto.IsReadOnly = False                
                tbl.Columns.Add(colvarPosto)
                
                Dim colvarDataMexeu As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)        
                colvarDataMexeu.ColumnName = "DataMexeu"
                ' DataMexeu is nullable. Its property maps NULL to 1 January 1900.
                colvarDataMexeu.DataType = DbType.DateTime
                colvarDataMexeu.MaxLength = 0
                colvarDataMexeu.AutoIncrement = False
                colvarDataMexeu.IsNullable = True
                colvarDataMexeu.IsPrimaryKey = False
                colvarDataMexeu.IsForeignKey = False
                colvarDataMexeu.IsReadOnly = False                
                tbl.Columns.Add(colvarDataMexeu)
                
                ' Once BaseSchema is set, the Schema property stops rebuilding. Registering the
                ' schema under the table name lets provider queries find this table.
                BaseSchema = tbl
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("MexeuBloquearMes",tbl)
            End If
        End Sub
        
        Public Shared Function CreateQuery() As Query
            ' Returns a query over this table, built on the lazily created schema.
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
		
		<XmlAttribute("Utilizador")> _
		Public Property Utilizador As String 
	        Get
		        Return GetColumnValue(Of String)(Columns.Utilizador)
			End Get
			Set
				SetColumnValue(Columns.Utilizador, value)
            End Set
        End Property
		
		<XmlAttribute("Ano")> _
		Public Property Ano As Integer 
	        Get
		        ' A NULL Ano reads as 0, the same as a stored 0. AnoHasValue tells the two apart.
		        Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
		        If Not prop.HasValue Then
		            Return 0
		        Else
		            Return prop.Value
		        End If
			End Get
			Set
				SetColumnValue(Columns.Ano, value)
            End Set
        End Property
		  
		<XmlIgnore()> _
		Public Property AnoHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Ano) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim SetNull As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
                ' Setting False stores NULL. Setting True stores 0 only when the value is
                ' currently NULL, so a stored 2023 stays 2023 while NULL becomes 0.
                If Not value Then
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value And SetNull Is Nothing Then
                    SetColumnValue(Columns.Ano, CType(0,Integer))
                End If
            End Set
        End Property
		
		<XmlAttribute("Mes")> _
		Public Property Mes As Integer 
	        Get
		        ' NULL Mes reads as 0, which is not a valid month number. Check MesHasValue before
		        ' trusting it.
		        Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
		        If Not prop.HasValue Then
		            Return 0
		        Else
		            Return prop.Value
		        End If
			End Get
			Set
				SetColumnValue(Columns.Mes, value)
            End Set
        End Property
		  
		<XmlIgnore()> _
		Public Property MesHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim SetNull As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                ' False clears the column to NULL. True turns NULL into 0 and leaves any month
                ' already stored, for example 3, as it is.
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And SetNull Is Nothing Then
                    SetColumnValue(Columns.Mes, CType(0,Integer))
                End If
            End Set
        End Property
		
		<XmlAttribute("EstadoInicial")> _
		Public Property EstadoInicial As String 
	        Get
		        Return GetColumnValue(Of String)(Columns.EstadoInicial)
			End Get
			Set
				SetColumnValue(Columns.EstadoInicial, value)
            End Set
        End Property
		
		<XmlAttribute("EstadoFinal")> _
		Public Property EstadoFinal As String 
	        Get
		        Return GetColumnValue(Of String)(Columns.EstadoFinal)
			End Get
			Set
				SetColumnValue(Columns.EstadoFinal, value)
            End Set
        End Property
		
		<XmlAttribute("Posto")> _
		Public Property Posto As String 
	        Get
		        Return GetColumnValue(Of String)(Columns.Posto)
			End Get
			Set
				SetColumnValue(Columns.Posto, value)
            End Set
        End Property
		
		<XmlAttribute("DataMexeu")> _
		Public Property DataMexeu As DateTime 
	        Get
		        ' NULL becomes 1900-01-01, so callers comparing dates see that date rather than an
		        ' empty value.
		        Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataMexeu)
		        If Not prop.HasValue Then
		            Return New DateTime(1900,1,1)
		        Else
		            Return prop.Value
		        End If
			End Get
			Set
				SetColumnValue(Columns.DataMexeu, value)
            End Set
        End Property
		  
		<XmlIgnore()> _
		Public Property DataMexeuHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DataMexeu) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim SetNull As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataMexeu)
                ' False stores NULL. True stores 1900-01-01 only when the column is NULL and keeps
                ' any existing timestamp.
                If Not value Then
                    SetColumnValue(Columns.DataMexeu, Nothing)
                ElseIf value And SetNull Is Nothing Then
                    SetColumnValue(Columns.DataMexeu, CType(New DateTime(1900,1,1),DateTime))
                End If
            End Set
        End Property
		
        #End Region

        #Region "Shared Methods"
        
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varUtilizador as String,varAno as Integer,varMes as Integer,varEstadoInicial as String,varEstadoFinal as String,varPosto as String,varDataMexeu as DateTime)
			Dim item As MexeuBloquearMe = New MexeuBloquearMe()
			
			' Id is left unset because the database generates it on insert.
			item.Utilizador = varUtilizador
			item.Ano = varAno
			item.Mes = varMes
			item.EstadoInicial = varEstadoInicial
			item.EstadoFinal = varEstadoFinal
			item.Posto = varPosto
			' A value passed here is stored as given, so DataMexeuHasValue becomes True even if
			' the value is 1900-01-01.
			item.DataMexeu = varDataMexeu
			
			        ' In a web request the request user's name is handed to Save. Elsewhere the
			        ' current thread principal's name is used.
			        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
		End Sub
		 	
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varId as Integer,varUtilizador as String,varAno as Integer,varMes as Integer,varEstadoInicial as String,varEstadoFinal as String,varPosto as String,varDataMexeu as DateTime)
			Dim item As MexeuBloquearMe = New MexeuBloquearMe()
			
			' Update needs the existing key, because the row to change is found by ID.
			item.Id = varId
			item.Utilizador = varUtilizador
			item.Ano = varAno
			item.Mes = varMes
			item.EstadoInicial = varEstadoInicial
			item.EstadoFinal = varEstadoFinal
			item.Posto = varPosto
			item.DataMexeu = varDataMexeu
			' A freshly built object is new by default. Clearing IsNew makes Save issue an update
			' of every column for varId instead of an insert.
			item.IsNew = false
			
	        ' The identity is chosen the same way as in Insert.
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
                ' Each accessor indexes Schema.Columns by the order of the Add calls in
                ' GetTableSchema, from 0 for ID to 7 for DataMexeu. Changing that order breaks
                ' these positions.
                Return Schema.Columns(0)
            End Get
        End Property
		
        Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
		
        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
		
        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
		
        Public Shared ReadOnly Property EstadoInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
		
        Public Shared ReadOnly Property EstadoFinalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
		
        Public Shared ReadOnly Property PostoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
		
        Public Shared ReadOnly Property DataMexeuColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is the last column added, DataMexeu.
                Return Schema.Columns(7)
            End Get
        End Property
		
        #End Region
        	
        #Region "Columns Struct"
        
		Public Structure Columns
		
			 ''' <summary>
			 ''' Visual Basic requires a structure to declare an instance member. This field
			 ''' satisfies that, while the shared strings carry the database column names used by
			 ''' the properties.
			 ''' </summary>
			 Dim x As Integer
            Public Shared Id As String = "ID"
            Public Shared Utilizador As String = "Utilizador"
            Public Shared Ano As String = "Ano"
            Public Shared Mes As String = "Mes"
            Public Shared EstadoInicial As String = "EstadoInicial"
            Public Shared EstadoFinal As String = "EstadoFinal"
            Public Shared Posto As String = "Posto"
            Public Shared DataMexeu As String = "DataMexeu"
			
		End Structure
		
        #End Region
		
	End Class
	#End Region
	
End Namespace
