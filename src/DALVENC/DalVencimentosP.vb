' Maps three tables reached through the provider named "SubSonicProviderVencimentosP" onto
' SubSonic ActiveRecord classes, with ActiveList collections for two of them. Each record class
' builds its table definition once, on first use, registers it with the provider, and then reads
' and writes columns by name through the base class's GetColumnValue and SetColumnValue. Nullable
' integer and date columns are exposed as plain values with a fallback for NULL, and a paired
' HasValue property reads or sets the real NULL state. The shared Insert and Update helpers fill a
' fresh object and save it under the current web user or thread principal. The collections' Filter
' method prunes loaded items in memory against the list's where clauses.
Imports System
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Reflection
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC


#Region "EscolaParalelismoPedagogico Table_"
    ''' <summary>
    ''' Active record for the EscolaParalelismoPedagogico table: an auto-increment ID key plus three
    ''' nullable columns. Every constructor calls SetSQLProps first, so the table definition exists
    ''' before defaults are applied or a row is loaded.
    ''' </summary>
    <Serializable()> _
	Public Class EscolaParalelismoPedagogico 
	    Inherits ActiveRecord(Of EscolaParalelismoPedagogico)
		
#Region "Constructors"
		''' <summary>
		''' Builds an unsaved record with the code-side defaults, so a later Save inserts it.
		''' </summary>
		Public Sub New()
            SetSQLProps
			InitSetDefaults 
			MarkNew()
		End Sub
	
		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults is used instead of SetDefaults. When it
		''' is False, neither runs and the columns start empty. Either way the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
		    SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads the row whose primary key equals keyID. The defaults are set first, so they remain
		''' in any column the load does not fill.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults        
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by an arbitrary column name and value rather than by the key.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
#End Region
	
#Region "Schema and Query Accessor"
		''' <summary>
		''' Shared entry point used by every constructor and by Schema. Its only job is to make sure
		''' the table definition is built.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		    GetTableSchema()
		End Sub
				
		''' <summary>
		''' Builds the schema lazily. Any static access, such as CreateQuery or the *Column
		''' properties, therefore works before any instance has been created.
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
		''' Runs only while IsSchemaInitialized is false. Columns are added in a fixed order (ID,
		''' IDPararelismo, NivelEnsino, DataParalelismo), and the *Column properties further down
		''' read them back by that position.
		''' </summary>
		Private Shared Sub GetTableSchema() 
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("EscolaParalelismoPedagogico", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Primary key generated by the database. Insert never sets it, and Update relies
				' on it to find the row.
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = true
				colvarId.IsNullable = false
				colvarId.IsPrimaryKey = true
				colvarId.IsForeignKey = false
				colvarId.IsReadOnly = false
				
				schema.Columns.Add(colvarId)
				
				Dim colvarIDPararelismo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDPararelismo.ColumnName = "IDPararelismo"
				colvarIDPararelismo.DataType = DbType.Int32
				colvarIDPararelismo.MaxLength = 0
				colvarIDPararelismo.AutoIncrement = false
				colvarIDPararelismo.IsNullable = true
				colvarIDPararelismo.IsPrimaryKey = false
				colvarIDPararelismo.IsForeignKey = false
				colvarIDPararelismo.IsReadOnly = false
				
				schema.Columns.Add(colvarIDPararelismo)
				
				Dim colvarNivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNivelEnsino.ColumnName = "NivelEnsino"
				colvarNivelEnsino.DataType = DbType.Int32
				colvarNivelEnsino.MaxLength = 0
				colvarNivelEnsino.AutoIncrement = false
				colvarNivelEnsino.IsNullable = true
				colvarNivelEnsino.IsPrimaryKey = false
				colvarNivelEnsino.IsForeignKey = false
				colvarNivelEnsino.IsReadOnly = false
				
				schema.Columns.Add(colvarNivelEnsino)
				
				Dim colvarDataParalelismo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDataParalelismo.ColumnName = "DataParalelismo"
				colvarDataParalelismo.DataType = DbType.DateTime
				colvarDataParalelismo.MaxLength = 0
				colvarDataParalelismo.AutoIncrement = false
				colvarDataParalelismo.IsNullable = true
				colvarDataParalelismo.IsPrimaryKey = false
				colvarDataParalelismo.IsForeignKey = false
				colvarDataParalelismo.IsReadOnly = false
				
				schema.Columns.Add(colvarDataParalelismo)
				
				' Stored before AddSchema, so Schema's null check sees the finished table from
				' this point on.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("EscolaParalelismoPedagogico",schema)
			End If
		End Sub
		
		''' <summary>
		''' Each call returns a new Query over the lazily built schema. The caller adds the filters
		''' and runs it.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region
	
#Region "Props"
	''' <summary>
	''' Read as a non-nullable Integer, which matches the column being declared not nullable.
	''' </summary>
	<XmlAttribute("Id")> _
	Public Property Id As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Id)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Id, value)
		End Set
	End Property
	
	<XmlAttribute("IDPararelismo")> _
	Public Property IDPararelismo As Integer
		Get
		    ' A NULL IDPararelismo reads as 0. Callers that must tell NULL from a stored 0 should
		    ' check IDPararelismoHasValue.
		    Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDPararelismo)
			If result Is Nothing Then
				Return CType(0,Integer)
			Else
				Return CType(result,Integer)
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.IDPararelismo, value)
		End Set
	End Property

	''' <summary>
	''' Reports whether IDPararelismo is non-NULL. Setting it to False writes NULL. Setting it to
	''' True writes 0 only when the column is currently NULL, so an existing value such as 7 stays
	''' 7.
	''' </summary>
	<XmlIgnore()> _
	Public Property IDPararelismoHasValue() as Boolean
	  Get
	  Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDPararelismo).HasValue
	  End Get
	  Set(ByVal value As Boolean)
	  Dim currentValue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDPararelismo)
	  If not value then
	     SetColumnValue(Columns.IDPararelismo, Nothing)
	  Elseif value and not currentValue.HasValue then
	    SetColumnValue(Columns.IDPararelismo, 0) 
      End If
	  End Set
	End Property
		
	<XmlAttribute("NivelEnsino")> _
	Public Property NivelEnsino As Integer
		Get
		    ' A NULL NivelEnsino reads as 0, just as IDPararelismo does.
		    Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NivelEnsino)
			If result Is Nothing Then
				Return CType(0,Integer)
			Else
				Return CType(result,Integer)
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.NivelEnsino, value)
		End Set
	End Property

	''' <summary>
	''' Same NULL-state rules as IDPararelismoHasValue, applied to NivelEnsino.
	''' </summary>
	<XmlIgnore()> _
	Public Property NivelEnsinoHasValue() as Boolean
	  Get
	  Return GetColumnValue(Of Nullable(Of Integer))(Columns.NivelEnsino).HasValue
	  End Get
	  Set(ByVal value As Boolean)
	  Dim currentValue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NivelEnsino)
	  If not value then
	     SetColumnValue(Columns.NivelEnsino, Nothing)
	  Elseif value and not currentValue.HasValue then
	    SetColumnValue(Columns.NivelEnsino, 0) 
      End If
	  End Set
	End Property
		
	<XmlAttribute("DataParalelismo")> _
	Public Property DataParalelismo As DateTime
		Get
		    ' A NULL date reads as 1 January 1900. Assigning that same date through the setter
		    ' stores a real value, not NULL.
		    Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataParalelismo)
			If result Is Nothing Then
				Return CType(#1/1/1900#,DateTime)
			Else
				Return CType(result,DateTime)						
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.DataParalelismo, value)
		End Set
	End Property

	''' <summary>
	''' Setting this to True on a NULL date stores 1 January 1900, the same value the getter shows
	''' for NULL. HasValue then turns True, but the visible date does not change.
	''' </summary>
	<XmlIgnore()> _
	Public Property DataParalelismoHasValue() as Boolean
	  Get
	  Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataParalelismo).HasValue
	  End Get
	  Set(ByVal value As Boolean)
	  Dim currentValue as Nullable(Of DateTime)=GetColumnValue(Of Nullable(Of DateTime))(Columns.DataParalelismo)
	  If not value then
	     SetColumnValue(Columns.DataParalelismo, Nothing)
	  Elseif value and not currentValue.HasValue then
	    SetColumnValue(Columns.DataParalelismo, #1/1/1900#)
      End If
	  End Set
	End Property
		
#End Region

#Region "Inserts and Updates"		
		''' <summary>
		''' Creates and saves a new row. ID is left for the database to generate. Because the
		''' parameters are plain Integer and DateTime, this helper can never store NULL: passing 0
		''' stores 0.
		''' </summary>
		Public Shared Sub Insert(ByVal varIDPararelismo As Integer,ByVal varNivelEnsino As Integer,ByVal varDataParalelismo As DateTime)
			Dim item As EscolaParalelismoPedagogico = New EscolaParalelismoPedagogico()
			
			item.IDPararelismo = varIDPararelismo
			
			item.NivelEnsino = varNivelEnsino
			
			item.DataParalelismo = varDataParalelismo
			
	        ' Inside a web request, the save is attributed to the request's user name. Outside
	        ' one, for example in a service or a test, it falls back to the current thread
	        ' principal.
	        If Web.HttpContext.Current IsNot Nothing Then 	
			    item.Save(Web.HttpContext.Current.User.Identity.Name)
	        else 
		        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
		
		''' <summary>
		''' Overwrites every column of the row with key varId without loading it first. All values
		''' passed in are written, so a column cannot be set to NULL through this helper.
		''' </summary>
		Public Shared Sub Update(ByVal varId As Integer,ByVal varIDPararelismo As Integer,ByVal varNivelEnsino As Integer,ByVal varDataParalelismo As DateTime)
			Dim item As EscolaParalelismoPedagogico = New EscolaParalelismoPedagogico()
			
				item.Id = varId
			
				item.IDPararelismo = varIDPararelismo
			
				item.NivelEnsino = varNivelEnsino
			
				item.DataParalelismo = varDataParalelismo
			
			' Without this line the freshly constructed object is still marked new, and Save would
			' insert a row instead of updating the one identified by varId.
			item.IsNew = False
			
	        If Web.HttpContext.Current IsNot Nothing Then 	
		        item.Save(Web.HttpContext.Current.User.Identity.Name)
	        else 
        		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
	
#End Region
	
#Region "Columns Struct"
	''' <summary>
	''' Positional lookup: index 0 is whatever GetTableSchema added first. Adding or reordering
	''' columns there shifts every index below.
	''' </summary>
	Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
		Get	    
			Return Schema.Columns(0)	    
		End Get
	End Property
	
	Public Shared ReadOnly Property IDPararelismoColumn() As TableSchema.TableColumn
		Get	    
			Return Schema.Columns(1)	    
		End Get
	End Property
	
	Public Shared ReadOnly Property NivelEnsinoColumn() As TableSchema.TableColumn
		Get	    
			Return Schema.Columns(2)	    
		End Get
	End Property
	
	Public Shared ReadOnly Property DataParalelismoColumn() As TableSchema.TableColumn
		Get	    
			Return Schema.Columns(3)	    
		End Get
	End Property
	
	''' <summary>
	''' Column names as plain strings, used by the property accessors and usable in queries. Visual
	''' Basic requires a Structure to declare at least one instance member, which is why x is here.
	''' </summary>
	Public Structure Columns
		Public x as Integer
		Public Shared Id As String = "ID"
		Public Shared IDPararelismo As String = "IDPararelismo"
		Public Shared NivelEnsino As String = "NivelEnsino"
		Public Shared DataParalelismo As String = "DataParalelismo"
		
	End Structure

#End Region	
End Class
#End Region


#Region "EscolaTipoContratoME Collection"
    ''' <summary>
    ''' Collection of EscolaTipoContratoME records, with an in-memory Filter on top of the
    ''' ActiveList base.
    ''' </summary>
    <Serializable()> _
	Public Class EscolaTipoContratoMECollection
	    Inherits ActiveList(Of EscolaTipoContratoME, EscolaTipoContratoMECollection)

		Public Sub New()
		End Sub

		''' <summary>
		''' Removes the items that fail any Equals where clause in the list's wheres, and returns
		''' the same instance rather than a copy. Example: items with IDTipoContrato 5, 7 and 5 and
		''' one clause IDTipoContrato = 5 leave the two 5s. Index 2 is kept, index 1 is removed, and
		''' index 0 is kept.
		''' </summary>
		Public Function Filter() As EscolaTipoContratoMECollection
			' Walks from the end, so removing item i does not shift the indices still to be
			' visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim o As EscolaTipoContratoME = Me(i)
				For Each w As Where In Me.wheres
					Dim shouldRemove As Boolean = False
					' The clause's ColumnName is matched against a public property name, ignoring
					' case, so "idtipocontrato" finds IDTipoContrato.
					Dim pi As PropertyInfo = o.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim columnValue As Object = pi.GetValue(o, Nothing)
						' Only the Equals comparison can remove an item. Clauses with any other
						' comparison leave items in place.
						Select Case w.Comparison
							Case SubSonic.Comparison.Equals
								' Object.Equals on boxed values also compares their types, so an
								' Integer 5 does not equal a Long 5, and the item is removed.
								If Not Object.Equals(columnValue, w.ParameterValue) Then
									shouldRemove = True
								End If
						End Select
					End If
					If shouldRemove Then
						Me.Remove(o)
						' Stops checking clauses once the item is gone, so the same object is
						' never removed twice.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
	End Class
#End Region


#Region "EscolaTipoContratoME Table_"
    ''' <summary>
    ''' Active record for EscolaTipoContratoME: an auto-increment ID plus one nullable
    ''' IDTipoContrato column. Construction, schema and save follow the same pattern as
    ''' EscolaParalelismoPedagogico.
    ''' </summary>
    <Serializable()> _
	Public Class EscolaTipoContratoME 
	    Inherits ActiveRecord(Of EscolaTipoContratoME)
		
#Region "Constructors"
		Public Sub New()
            SetSQLProps
			InitSetDefaults 
			MarkNew()
		End Sub
	
		''' <summary>
		''' With False, no defaults are applied at all. With True, ForceDefaults applies them. The
		''' record is marked new in both cases.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
		    SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads by primary key after defaults are set. The schema must already exist, which is why
		''' SetSQLProps comes first.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults        
			LoadByKey(keyID)
		End Sub

		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
#End Region
	
#Region "Schema and Query Accessor"
		Protected Shared Sub SetSQLProps()
		    GetTableSchema()
		End Sub
				
		''' <summary>
		''' Lazily builds the table definition on first access, so static members work before any
		''' instance exists.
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
		''' Builds the two-column definition once and registers it with the provider under the table
		''' name, so queries by that name can find it.
		''' </summary>
		Private Shared Sub GetTableSchema() 
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("EscolaTipoContratoME", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = true
				colvarId.IsNullable = false
				colvarId.IsPrimaryKey = true
				colvarId.IsForeignKey = false
				colvarId.IsReadOnly = false
				
				schema.Columns.Add(colvarId)
				
				Dim colvarIDTipoContrato As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDTipoContrato.ColumnName = "IDTipoContrato"
				colvarIDTipoContrato.DataType = DbType.Int32
				colvarIDTipoContrato.MaxLength = 0
				colvarIDTipoContrato.AutoIncrement = false
				colvarIDTipoContrato.IsNullable = true
				colvarIDTipoContrato.IsPrimaryKey = false
				colvarIDTipoContrato.IsForeignKey = false
				colvarIDTipoContrato.IsReadOnly = false
				
				schema.Columns.Add(colvarIDTipoContrato)
				
				' Assigned before registration, so later calls to Schema return this table without
				' building it again.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("EscolaTipoContratoME",schema)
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
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Id, value)
		End Set
	End Property
	
	<XmlAttribute("IDTipoContrato")> _
	Public Property IDTipoContrato As Integer
		Get
		    ' A NULL IDTipoContrato reads as 0. Use IDTipoContratoHasValue to tell NULL from a
		    ' stored 0.
		    Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDTipoContrato)
			If result Is Nothing Then
				Return CType(0,Integer)
			Else
				Return CType(result,Integer)
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.IDTipoContrato, value)
		End Set
	End Property

	''' <summary>
	''' False writes NULL. True writes 0 only if the column is NULL and otherwise keeps the current
	''' value.
	''' </summary>
	<XmlIgnore()> _
	Public Property IDTipoContratoHasValue() as Boolean
	  Get
	  Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDTipoContrato).HasValue
	  End Get
	  Set(ByVal value As Boolean)
	  Dim currentValue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDTipoContrato)
	  If not value then
	     SetColumnValue(Columns.IDTipoContrato, Nothing)
	  Elseif value and not currentValue.HasValue then
	    SetColumnValue(Columns.IDTipoContrato, 0) 
      End If
	  End Set
	End Property
		
#End Region

#Region "Inserts and Updates"		
		''' <summary>
		''' Inserts one row. The key comes from the database, and the save is attributed to the web
		''' user or, outside a request, to the thread principal.
		''' </summary>
		Public Shared Sub Insert(ByVal varIDTipoContrato As Integer)
			Dim item As EscolaTipoContratoME = New EscolaTipoContratoME()
			
			item.IDTipoContrato = varIDTipoContrato
			
	        If Web.HttpContext.Current IsNot Nothing Then 	
			    item.Save(Web.HttpContext.Current.User.Identity.Name)
	        else 
		        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
		
		''' <summary>
		''' Updates the row with key varId blindly, without loading it. IsNew is cleared so Save
		''' updates instead of inserting.
		''' </summary>
		Public Shared Sub Update(ByVal varId As Integer,ByVal varIDTipoContrato As Integer)
			Dim item As EscolaTipoContratoME = New EscolaTipoContratoME()
			
				item.Id = varId
			
				item.IDTipoContrato = varIDTipoContrato
			
			item.IsNew = False
			
	        If Web.HttpContext.Current IsNot Nothing Then 	
		        item.Save(Web.HttpContext.Current.User.Identity.Name)
	        else 
        		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
	
#End Region
	
#Region "Columns Struct"
	''' <summary>
	''' Index 0 and index 1 depend on the order of the Columns.Add calls in GetTableSchema.
	''' </summary>
	Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
		Get	    
			Return Schema.Columns(0)	    
		End Get
	End Property
	
	Public Shared ReadOnly Property IDTipoContratoColumn() As TableSchema.TableColumn
		Get	    
			Return Schema.Columns(1)	    
		End Get
	End Property
	
	''' <summary>
	''' Column-name strings. x exists only because Visual Basic structures need an instance member.
	''' </summary>
	Public Structure Columns
		Public x as Integer
		Public Shared Id As String = "ID"
		Public Shared IDTipoContrato As String = "IDTipoContrato"
		
	End Structure

#End Region	
End Class
#End Region


#Region "EscolaTurmasContrAssociacao Collection"
    ''' <summary>
    ''' Collection of EscolaTurmasContrAssociacao records, filtered in memory the same way as
    ''' EscolaTipoContratoMECollection.
    ''' </summary>
    <Serializable()> _
	Public Class EscolaTurmasContrAssociacaoCollection
	    Inherits ActiveList(Of EscolaTurmasContrAssociacao, EscolaTurmasContrAssociacaoCollection)

		Public Sub New()
		End Sub

		''' <summary>
		''' Removes the items whose property value is not Object.Equals to the value of any Equals
		''' where clause. Other comparisons are ignored. The list is changed in place and returned.
		''' </summary>
		Public Function Filter() As EscolaTurmasContrAssociacaoCollection
			' The reverse loop keeps indices valid while items are removed.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim o As EscolaTurmasContrAssociacao = Me(i)
				For Each w As Where In Me.wheres
					Dim shouldRemove As Boolean = False
					' The property is looked up by the clause's column name, ignoring case.
					Dim pi As PropertyInfo = o.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim columnValue As Object = pi.GetValue(o, Nothing)
						Select Case w.Comparison
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(columnValue, w.ParameterValue) Then
									shouldRemove = True
								End If
						End Select
					End If
					If shouldRemove Then
						' Once the item is removed, no further clauses are checked for it.
						Me.Remove(o)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
	End Class
#End Region


#Region "EscolaTurmasContrAssociacao Table_"
    ''' <summary>
    ''' Active record for EscolaTurmasContrAssociacao: an auto-increment ID and three nullable
    ''' integer columns, Basico, Secundario and Recorrente, each with the same NULL-as-0 getters and
    ''' HasValue switches.
    ''' </summary>
    <Serializable()> _
	Public Class EscolaTurmasContrAssociacao 
	    Inherits ActiveRecord(Of EscolaTurmasContrAssociacao)
		
#Region "Constructors"
		Public Sub New()
            SetSQLProps
			InitSetDefaults 
			MarkNew()
		End Sub
	
		''' <summary>
		''' With True, ForceDefaults replaces SetDefaults. With False, the record starts with no
		''' defaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
		    SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads the row for keyID after the schema is ensured and defaults are set.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults        
			LoadByKey(keyID)
		End Sub

		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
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
                If BaseSchema Is Nothing Then
                    SetSQLProps
                End If
                Return BaseSchema
           End Get
        End Property
		
		''' <summary>
		''' Columns are added as ID, Basico, Secundario, Recorrente, and the positional *Column
		''' properties rely on this order.
		''' </summary>
		Private Shared Sub GetTableSchema() 
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("EscolaTurmasContrAssociacao", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = true
				colvarId.IsNullable = false
				colvarId.IsPrimaryKey = true
				colvarId.IsForeignKey = false
				colvarId.IsReadOnly = false
				
				schema.Columns.Add(colvarId)
				
				Dim colvarBasico As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarBasico.ColumnName = "Basico"
				colvarBasico.DataType = DbType.Int32
				colvarBasico.MaxLength = 0
				colvarBasico.AutoIncrement = false
				colvarBasico.IsNullable = true
				colvarBasico.IsPrimaryKey = false
				colvarBasico.IsForeignKey = false
				colvarBasico.IsReadOnly = false
				
				schema.Columns.Add(colvarBasico)
				
				Dim colvarSecundario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarSecundario.ColumnName = "Secundario"
				colvarSecundario.DataType = DbType.Int32
				colvarSecundario.MaxLength = 0
				colvarSecundario.AutoIncrement = false
				colvarSecundario.IsNullable = true
				colvarSecundario.IsPrimaryKey = false
				colvarSecundario.IsForeignKey = false
				colvarSecundario.IsReadOnly = false
				
				schema.Columns.Add(colvarSecundario)
				
				Dim colvarRecorrente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarRecorrente.ColumnName = "Recorrente"
				colvarRecorrente.DataType = DbType.Int32
				colvarRecorrente.MaxLength = 0
				colvarRecorrente.AutoIncrement = false
				colvarRecorrente.IsNullable = true
				colvarRecorrente.IsPrimaryKey = false
				colvarRecorrente.IsForeignKey = false
				colvarRecorrente.IsReadOnly = false
				
				schema.Columns.Add(colvarRecorrente)
				
				' Assigned before AddSchema, so Schema finds it on later calls.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("EscolaTurmasContrAssociacao",schema)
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
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Id, value)
		End Set
	End Property
	
	<XmlAttribute("Basico")> _
	Public Property Basico As Integer
		Get
		    ' NULL reads as 0. BasicoHasValue shows whether the 0 is real.
		    Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Basico)
			If result Is Nothing Then
				Return CType(0,Integer)
			Else
				Return CType(result,Integer)
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Basico, value)
		End Set
	End Property

	''' <summary>
	''' False stores NULL. True stores 0 only when the column is NULL, so an existing Basico of 3 is
	''' kept.
	''' </summary>
	<XmlIgnore()> _
	Public Property BasicoHasValue() as Boolean
	  Get
	  Return GetColumnValue(Of Nullable(Of Integer))(Columns.Basico).HasValue
	  End Get
	  Set(ByVal value As Boolean)
	  Dim currentValue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Basico)
	  If not value then
	     SetColumnValue(Columns.Basico, Nothing)
	  Elseif value and not currentValue.HasValue then
	    SetColumnValue(Columns.Basico, 0) 
      End If
	  End Set
	End Property
		
	<XmlAttribute("Secundario")> _
	Public Property Secundario As Integer
		Get
		    ' NULL reads as 0, as with Basico.
		    Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Secundario)
			If result Is Nothing Then
				Return CType(0,Integer)
			Else
				Return CType(result,Integer)
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Secundario, value)
		End Set
	End Property

	''' <summary>
	''' Same rules as BasicoHasValue, for Secundario.
	''' </summary>
	<XmlIgnore()> _
	Public Property SecundarioHasValue() as Boolean
	  Get
	  Return GetColumnValue(Of Nullable(Of Integer))(Columns.Secundario).HasValue
	  End Get
	  Set(ByVal value As Boolean)
	  Dim currentValue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Secundario)
	  If not value then
	     SetColumnValue(Columns.Secundario, Nothing)
	  Elseif value and not currentValue.HasValue then
	    SetColumnValue(Columns.Secundario, 0) 
      End If
	  End Set
	End Property
		
	<XmlAttribute("Recorrente")> _
	Public Property Recorrente As Integer
		Get
		    ' NULL reads as 0, as with Basico.
		    Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Recorrente)
			If result Is Nothing Then
				Return CType(0,Integer)
			Else
				Return CType(result,Integer)
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Recorrente, value)
		End Set
	End Property

	''' <summary>
	''' Same rules as BasicoHasValue, for Recorrente.
	''' </summary>
	<XmlIgnore()> _
	Public Property RecorrenteHasValue() as Boolean
	  Get
	  Return GetColumnValue(Of Nullable(Of Integer))(Columns.Recorrente).HasValue
	  End Get
	  Set(ByVal value As Boolean)
	  Dim currentValue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Recorrente)
	  If not value then
	     SetColumnValue(Columns.Recorrente, Nothing)
	  Elseif value and not currentValue.HasValue then
	    SetColumnValue(Columns.Recorrente, 0) 
      End If
	  End Set
	End Property
		
#End Region

#Region "Inserts and Updates"		
		''' <summary>
		''' Inserts one row with all three values. A 0 is stored as 0, never as NULL, and the key is
		''' generated by the database.
		''' </summary>
		Public Shared Sub Insert(ByVal varBasico As Integer,ByVal varSecundario As Integer,ByVal varRecorrente As Integer)
			Dim item As EscolaTurmasContrAssociacao = New EscolaTurmasContrAssociacao()
			
			item.Basico = varBasico
			
			item.Secundario = varSecundario
			
			item.Recorrente = varRecorrente
			
	        If Web.HttpContext.Current IsNot Nothing Then 	
			    item.Save(Web.HttpContext.Current.User.Identity.Name)
	        else 
		        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
		
		''' <summary>
		''' Overwrites all three columns of row varId without loading it. Clearing IsNew below makes
		''' Save update instead of insert.
		''' </summary>
		Public Shared Sub Update(ByVal varId As Integer,ByVal varBasico As Integer,ByVal varSecundario As Integer,ByVal varRecorrente As Integer)
			Dim item As EscolaTurmasContrAssociacao = New EscolaTurmasContrAssociacao()
			
				item.Id = varId
			
				item.Basico = varBasico
			
				item.Secundario = varSecundario
			
				item.Recorrente = varRecorrente
			
			item.IsNew = False
			
	        If Web.HttpContext.Current IsNot Nothing Then 	
		        item.Save(Web.HttpContext.Current.User.Identity.Name)
	        else 
        		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
	
#End Region
	
#Region "Columns Struct"
	''' <summary>
	''' Positional: index 0 is ID only while GetTableSchema adds ID first.
	''' </summary>
	Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
		Get	    
			Return Schema.Columns(0)	    
		End Get
	End Property
	
	Public Shared ReadOnly Property BasicoColumn() As TableSchema.TableColumn
		Get	    
			Return Schema.Columns(1)	    
		End Get
	End Property
	
	Public Shared ReadOnly Property SecundarioColumn() As TableSchema.TableColumn
		Get	    
			Return Schema.Columns(2)	    
		End Get
	End Property
	
	''' <summary>
	''' Index 3 is Recorrente, the last column added.
	''' </summary>
	Public Shared ReadOnly Property RecorrenteColumn() As TableSchema.TableColumn
		Get	    
			Return Schema.Columns(3)	    
		End Get
	End Property
	
	''' <summary>
	''' Column-name strings used by the accessors. x satisfies Visual Basic's rule that a structure
	''' has an instance member.
	''' </summary>
	Public Structure Columns
		Public x as Integer
		Public Shared Id As String = "ID"
		Public Shared Basico As String = "Basico"
		Public Shared Secundario As String = "Secundario"
		Public Shared Recorrente As String = "Recorrente"
		
	End Structure

#End Region	
End Class
#End Region

End Namespace
