' Maps a four-column group table to a record class and pairs it with a list type that can be
' filtered in memory. Records build and register their shared schema once before creating or
' loading rows. The nullable CodME column reads as 0 when null, and CodMEHasValue tells null from
' 0. Shared Insert and Update helpers save under the current user name. Filter removes list items
' whose properties do not equal the list's Equals where conditions.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
'''<summary>
''' Strongly-typed collection for the CodigosGrupo class.
'''</summary>
<Serializable()> _
Public Class CodigosGrupoCollection
    Inherits ActiveList(Of CodigosGrupo, CodigosGrupoCollection)
    Public Sub New()
    End Sub
    
    ''' <summary>
    ''' Iterates backwards so removals do not disturb indices not yet checked. Only Equals
    ''' conditions can remove an item; any other comparison is ignored.
    ''' </summary>
    Public Function Filter() As CodigosGrupoCollection
        for i As Int32 = Me.Count - 1 to 0 step -1
            Dim item as CodigosGrupo = Me(i)
            ' Removal happens inside this inner loop. Exit For stops further conditions from being
            ' checked against an item already removed.
            For Each col As SubSonic.Where in Me.wheres
                Dim remove As Boolean = false
                ' Case-insensitive lookup of the public instance property, so a condition on
                ' CodGrupo or codgrupo reads the same property.
                Dim pi as System.Reflection.PropertyInfo = item.GetType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead
                    Dim val as Object = pi.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' The property value is compared, not the raw column. A null CodME
                            ' reads as 0, so it matches an Integer 0 parameter, and a Nothing
                            ' parameter removes it.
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
        Return Me
    End Function
    
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the CodigosGrupo table.
''' </summary>
<Serializable()> _
Public Class CodigosGrupo
    Inherits ActiveRecord(Of CodigosGrupo)
    
#Region " Constructors "

    ''' <summary>
    ''' Schema, then defaults, then MarkNew, so the first Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        Me.MarkNew()
    End Sub
    
    ''' <summary>
    ''' With False, neither SetDefaults nor ForceDefaults runs, and the record is still marked new.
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
    ''' Loads the row whose key is keyID after defaults are applied; MarkNew is not called here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
	    InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a named column; use a Columns name so the spelling matches the schema.
    ''' </summary>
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
    
    ''' <summary>
    ''' Built on first read and shared afterwards through BaseSchema.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
       End Get
    End Property
	
	''' <summary>
	''' Described once per type, guarded by IsSchemaInitialized. The add order fixes the positions 0
	''' to 3 that the ...Column properties read.
	''' </summary>
	Private Shared Sub GetTableSchema()           
        If (Not IsSchemaInitialized) Then        
            'Schema declaration
            Dim schema As TableSchema.Table
            schema = New TableSchema.Table("CodigosGrupo", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()         
            schema.SchemaName = "dbo"          

			' The auto-increment, non-nullable key: Insert leaves it out, and Update needs it.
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

			Dim colvarCodGrupo As TableSchema.TableColumn
			colvarCodGrupo = New TableSchema.TableColumn(schema)
			colvarCodGrupo.ColumnName = "CodGrupo"
			colvarCodGrupo.DataType = DbType.AnsiString
			colvarCodGrupo.MaxLength = 50
			colvarCodGrupo.AutoIncrement = False
			colvarCodGrupo.IsNullable = True
			colvarCodGrupo.IsPrimaryKey = False
			colvarCodGrupo.IsForeignKey = False
			colvarCodGrupo.IsReadOnly = False
			schema.Columns.Add(colvarCodGrupo)

			Dim colvarDescricaoGrupo As TableSchema.TableColumn
			colvarDescricaoGrupo = New TableSchema.TableColumn(schema)
			colvarDescricaoGrupo.ColumnName = "DescricaoGrupo"
			colvarDescricaoGrupo.DataType = DbType.AnsiString
			colvarDescricaoGrupo.MaxLength = 255
			colvarDescricaoGrupo.AutoIncrement = False
			colvarDescricaoGrupo.IsNullable = True
			colvarDescricaoGrupo.IsPrimaryKey = False
			colvarDescricaoGrupo.IsForeignKey = False
			colvarDescricaoGrupo.IsReadOnly = False
			schema.Columns.Add(colvarDescricaoGrupo)

			' CodME is a nullable Int32, which is why its properties read it as Nullable(Of
			' Integer).
			Dim colvarCodME As TableSchema.TableColumn
			colvarCodME = New TableSchema.TableColumn(schema)
			colvarCodME.ColumnName = "CodME"
			colvarCodME.DataType = DbType.Int32
			colvarCodME.MaxLength = 0
			colvarCodME.AutoIncrement = False
			colvarCodME.IsNullable = True
			colvarCodME.IsPrimaryKey = False
			colvarCodME.IsForeignKey = False
			colvarCodME.IsReadOnly = False
			schema.Columns.Add(colvarCodME)


			' Caching in BaseSchema ends the build; AddSchema lets the provider find the table by
			' name.
			BaseSchema = schema
			'Add this schema to the provider.
			'This is needed to determine things at runtime based on the schema.
			DataService.Providers("SubSonicProviderVencimentosP").AddSchema("CodigosGrupo",schema)
		End If
	End Sub
	
	''' <summary>
	''' Goes through Schema, so the table is described before the query is built.
	''' </summary>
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
	 
	  
    <XmlAttribute("CodGrupo")> 
    Public Property CodGrupo() As String
		Get
			Return GetColumnValue(Of String)(Columns.CodGrupo)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CodGrupo, value)
		End Set
	End Property
	 
	  
    <XmlAttribute("DescricaoGrupo")> 
    Public Property DescricaoGrupo() As String
		Get
			Return GetColumnValue(Of String)(Columns.DescricaoGrupo)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.DescricaoGrupo, value)
		End Set
	End Property
	 
	  
    <XmlAttribute("CodME")> 
    Public Property CodME() As Integer
		Get
			' Null becomes 0 here, so a caller cannot tell null from a stored 0 without
			' CodMEHasValue.
			Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodME)
			If Not colValue.HasValue Then
				Return 0
			Else
				Return colValue.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.CodME, value)
		End Set
	End Property
	  
    <XmlIgnore()> 
    Public Property CodMEHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.CodME) Is Nothing
		End Get
        Set(ByVal Value As Boolean)
            ' False stores null. True stores 0 only on a null column and leaves an existing value
            ' unchanged. Traced: 7 stays 7, null becomes 0; with False set, either becomes null.
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodME)
            If (Not Value) Then
                SetColumnValue(Columns.CodME, Nothing)
            ElseIf Value And Not current.HasValue Then
                SetColumnValue(Columns.CodME, 0)
            End If
        End Set
	End Property
 
#End Region

#Region "ForeignKey Properties"

	
#End Region
	
	
#Region "Typed Columns"
  
    ''' <summary>
    ''' Saves a new row. Because varCodME is a plain Integer, this helper always writes a value and
    ''' never null.
    ''' </summary>
    Public Shared Sub Insert(  varCodGrupo As String,   varDescricaoGrupo As String,   varCodME As Integer) 
	    Dim item As New CodigosGrupo()
	    
		    item.CodGrupo = varCodGrupo
	    
		    item.DescricaoGrupo = varDescricaoGrupo
	    
		    item.CodME = varCodME
	    
	    ' The user name given to Save comes from the web request when one exists, otherwise from
	    ' the thread principal.
	    If System.Web.HttpContext.Current IsNot Nothing Then
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else	        
	        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
    End Sub
    
  
    ''' <summary>
    ''' Overwrites the row with key varId from the arguments without reading it first, so every
    ''' column takes the value passed.
    ''' </summary>
    Public Shared Sub Update(  varId As Integer,   varCodGrupo As String,   varDescricaoGrupo As String,   varCodME As Integer) 
	    Dim item As New CodigosGrupo()
	        
		    item.Id = varId
	        
		    item.CodGrupo = varCodGrupo
	        
		    item.DescricaoGrupo = varDescricaoGrupo
	        
		    item.CodME = varCodME
	        
	        ' The constructor marked the object new; clearing IsNew makes Save update instead of
	        ' insert.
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
    ''' Positions follow the add order in GetTableSchema: 0 is ID through 3 for CodME.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property CodGrupoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property DescricaoGrupoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property CodMEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
  
  
    
    ''' <summary>
    ''' Name strings that every column access uses; they must match the ColumnName values in
    ''' GetTableSchema exactly.
    ''' </summary>
    Public Structure Columns
    
        Dim x As Integer
        
        Public Shared Id As String = "ID"
        
        Public Shared CodGrupo As String = "CodGrupo"
        
        Public Shared DescricaoGrupo As String = "DescricaoGrupo"
        
        Public Shared CodME As String = "CodME"
        
            End Structure

#End Region
    
End Class

End Namespace
