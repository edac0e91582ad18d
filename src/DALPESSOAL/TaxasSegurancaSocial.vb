' Maps the TaxasSegurancaSocial table onto a SubSonic ActiveRecord with six columns: an
' auto-increment integer key, three nullable doubles, a nullable text of up to 255 characters and
' a nullable boolean. Each constructor first calls SetSQLProps, which builds the shared column
' schema and registers it with the data provider. The static Schema, CreateQuery and column
' accessors read that same definition. Typed properties read and write values through the base
' class using the names held in the Columns structure. The HasValue companions expose or change
' whether a nullable column is null. The shared Insert and Update helpers fill a fresh instance
' from their arguments and save it under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the TaxasSegurancaSocial table.
''' </summary>
<Serializable()> _
Public Class TaxasSegurancaSocial
    Inherits ActiveRecord(Of TaxasSegurancaSocial)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds an unsaved record: the schema comes first, then SetDefaults, then MarkNew, so that a
    ''' later Save inserts a row rather than updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults runs instead of SetDefaults; when it is
    ''' False, neither default routine is called before MarkNew.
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
    ''' Loads an existing row by primary key; SetSQLProps runs first so the schema is in place
    ''' before LoadByKey uses it.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching one column to a value; the names in the Columns structure are the exact
    ''' schema column names to pass here.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub

    ''' <summary>
    ''' Shared so that the static Schema property can build the schema before any instance exists.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
Public Shared ReadOnly Property Schema() As TableSchema.Table
    Get
        ' Static callers such as CreateQuery or the column accessors can arrive before any
        ' constructor has run, so the schema is built on first access.
        If BaseSchema Is Nothing Then
            SetSQLProps
        End If
        Return BaseSchema
    End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The IsSchemaInitialized guard makes building and registering the schema a one-time step;
        ' later calls leave BaseSchema untouched.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("TaxasSegurancaSocial", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarPkTaxaSegurancaSocial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The column is spelled "PK_" while the property is "Pk_";
            ' Columns.Pk_TaxaSegurancaSocial holds the exact column spelling.
            colvarPkTaxaSegurancaSocial.ColumnName = "PK_TaxaSegurancaSocial"
            colvarPkTaxaSegurancaSocial.DataType = DbType.Int32
            colvarPkTaxaSegurancaSocial.MaxLength = 0
            ' The database assigns this key on insert, which is why the shared Insert never sets
            ' it.
            colvarPkTaxaSegurancaSocial.AutoIncrement = True
            colvarPkTaxaSegurancaSocial.IsNullable = False
            colvarPkTaxaSegurancaSocial.IsPrimaryKey = True
            colvarPkTaxaSegurancaSocial.IsForeignKey = False
            colvarPkTaxaSegurancaSocial.IsReadOnly = False
            
            ' The order of the Add calls fixes the column indexes: 0 key, 1 Taxa, 2 Valor1Taxa, 3
            ' Valor2Taxa, 4 Descricao, 5 Privado. The typed column accessors read by these
            ' indexes, so reordering the calls changes what they return.
            schemaTable.Columns.Add(colvarPkTaxaSegurancaSocial)
            
            Dim colvarTaxa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTaxa.ColumnName = "Taxa"
            colvarTaxa.DataType = DbType.Double
            colvarTaxa.MaxLength = 0
            colvarTaxa.AutoIncrement = False
            colvarTaxa.IsNullable = True
            colvarTaxa.IsPrimaryKey = False
            colvarTaxa.IsForeignKey = False
            colvarTaxa.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarTaxa)
            
            Dim colvarValor1Taxa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValor1Taxa.ColumnName = "Valor1Taxa"
            colvarValor1Taxa.DataType = DbType.Double
            colvarValor1Taxa.MaxLength = 0
            colvarValor1Taxa.AutoIncrement = False
            colvarValor1Taxa.IsNullable = True
            colvarValor1Taxa.IsPrimaryKey = False
            colvarValor1Taxa.IsForeignKey = False
            colvarValor1Taxa.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarValor1Taxa)
            
            Dim colvarValor2Taxa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValor2Taxa.ColumnName = "Valor2Taxa"
            colvarValor2Taxa.DataType = DbType.Double
            colvarValor2Taxa.MaxLength = 0
            colvarValor2Taxa.AutoIncrement = False
            colvarValor2Taxa.IsNullable = True
            colvarValor2Taxa.IsPrimaryKey = False
            colvarValor2Taxa.IsForeignKey = False
            colvarValor2Taxa.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarValor2Taxa)
            
            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDescricao.ColumnName = "Descricao"
            ' AnsiString is non-Unicode text, and the 255 below is its maximum length.
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 255
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarDescricao)
            
            Dim colvarPrivado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPrivado.ColumnName = "Privado"
            colvarPrivado.DataType = DbType.Boolean
            colvarPrivado.MaxLength = 0
            colvarPrivado.AutoIncrement = False
            colvarPrivado.IsNullable = True
            colvarPrivado.IsPrimaryKey = False
            colvarPrivado.IsForeignKey = False
            colvarPrivado.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarPrivado)
            
            ' BaseSchema is assigned before the provider registration, so that Schema returns this
            ' table even while the registration call is running.
            BaseSchema = schemaTable
            'add this schema to the provider
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("TaxasSegurancaSocial",schemaTable)
        End If
    End Sub

#End Region

#Region "Query Accessor"
	''' <summary>
	''' The query is bound to this table's schema; reading Schema builds the schema if it does not
	''' exist yet.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region

#Region "Props"
          
    <XmlAttribute("Pk_TaxaSegurancaSocial")> _
    Public Property Pk_TaxaSegurancaSocial() As Integer 
       Get 
           Return GetColumnValue(Of Integer)(Columns.Pk_TaxaSegurancaSocial)
       End Get 
       Set(ByVal value as integer) 
           SetColumnValue(Columns.Pk_TaxaSegurancaSocial, value)
       End Set 
    End Property
    
	<XmlAttribute("Taxa")> 
	Public Property Taxa() as Double 
	    Get 
	        ' A null column reads as 0, so a stored 0 and a null look the same here; use
	        ' TaxaHasValue to tell them apart.
	        Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Taxa)
	        If Not c.HasValue Then  
	            Return 0
	        End If 
	        Return c.Value
	    End Get 
    	Set(ByVal value as double) 
	        SetColumnValue(Columns.Taxa, value)
	    End Set 
	End Property 
	
	<XmlIgnore()> _
	Public Property TaxaHasValue() as Boolean 
	    Get 
	        ' True only when the column holds a value, including a stored 0.
	        Return GetColumnValue(Of Nullable(Of Double))(Columns.Taxa).HasValue
	    End Get 
	    Set 
	         Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Taxa)
	         ' Setting False stores null. Setting True stores 0 only if the column is null, so an
	         ' existing value is kept: a null becomes 0, while 5.5 stays 5.5.
	         If Value = false Then
	                SetColumnValue(Columns.Taxa, Nothing)
	         Else
	             If Value And Not c.HasValue Then
	                 SetColumnValue(Columns.Taxa, 0)
	             End If
	         End If
	    End Set 
	End Property
	
	<XmlAttribute("Valor1Taxa")> 
	Public Property Valor1Taxa() as Double 
	    Get 
	        ' Same rule as Taxa: null reads as 0, and Valor1TaxaHasValue distinguishes the two
	        ' cases.
	        Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor1Taxa)
	        If Not c.HasValue Then  
	            Return 0
	        End If 
	        Return c.Value
	    End Get 
    	Set(ByVal value as double) 
	        SetColumnValue(Columns.Valor1Taxa, value)
	    End Set 
	End Property 
	
	<XmlIgnore()> _
	Public Property Valor1TaxaHasValue() as Boolean 
	    Get 
	        Return GetColumnValue(Of Nullable(Of Double))(Columns.Valor1Taxa).HasValue
	    End Get 
	    Set 
	         Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor1Taxa)
	         ' False stores null; True turns a null into 0 and keeps any existing value.
	         If Value = false Then
	                SetColumnValue(Columns.Valor1Taxa, Nothing)
	         Else
	             If Value And Not c.HasValue Then
	                 SetColumnValue(Columns.Valor1Taxa, 0)
	             End If
	         End If
	    End Set 
	End Property
	
	<XmlAttribute("Valor2Taxa")> 
	Public Property Valor2Taxa() as Double 
	    Get 
	        ' Same rule as Taxa: null reads as 0, and Valor2TaxaHasValue distinguishes the two
	        ' cases.
	        Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor2Taxa)
	        If Not c.HasValue Then  
	            Return 0
	        End If 
	        Return c.Value
	    End Get 
    	Set(ByVal value as double) 
	        SetColumnValue(Columns.Valor2Taxa, value)
	    End Set 
	End Property 
	
	<XmlIgnore()> _
	Public Property Valor2TaxaHasValue() as Boolean 
	    Get 
	        Return GetColumnValue(Of Nullable(Of Double))(Columns.Valor2Taxa).HasValue
	    End Get 
	    Set 
	         Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor2Taxa)
	         ' False stores null; True turns a null into 0 and keeps any existing value.
	         If Value = false Then
	                SetColumnValue(Columns.Valor2Taxa, Nothing)
	         Else
	             If Value And Not c.HasValue Then
	                 SetColumnValue(Columns.Valor2Taxa, 0)
	             End If
	         End If
	    End Set 
	End Property
	
    <XmlAttribute("Descricao")> 
    Public Property Descricao As System.String 
        Get 
                ' Unlike the numeric properties, this returns the stored value without a
                ' substitute, so it can be Nothing for a null column.
                Return GetColumnValue(Of System.String)(Columns.Descricao)
        End Get 
        Set(ByVal value As System.String) 
            
                SetColumnValue(Columns.Descricao, value)

        End Set 
    End Property
      
	<XmlAttribute("Privado")> 
	Public Property Privado() as Boolean 
	    Get 
	        ' A null column reads as False, the same as a stored False; check PrivadoHasValue to
	        ' tell them apart.
	        Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Privado)
	        If Not c.HasValue Then  
	            Return false
	        End If 
	        Return c.Value
	    End Get 
    	Set(ByVal value as Boolean) 
	        SetColumnValue(Columns.Privado, value)
	    End Set 
	End Property 
	
	<XmlIgnore()> _
	Public Property PrivadoHasValue() as Boolean 
	    Get 
	        Return GetColumnValue(Of Nullable(Of Boolean))(Columns.Privado).HasValue
	    End Get 
	    Set 
	         Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Privado)
	         ' False stores null; True on a null column stores False and keeps any value already
	         ' present.
	         If Value = false Then
	                SetColumnValue(Columns.Privado, Nothing)
	         Else
	             If Value And Not c.HasValue Then
	                 SetColumnValue(Columns.Privado, false)
	             End If
	         End If
	    End Set 
	End Property
	
#End Region

#Region "Typed Column Accessors"
    ''' <summary>
    ''' The default constructor marks the item new, so Save inserts it; the key is left for the
    ''' database to assign.
    ''' </summary>
    Public Shared Sub Insert(varTaxa As Double,varValor1Taxa As Double,varValor2Taxa As Double,varDescricao As String,varPrivado As Boolean)
	    Dim item As New TaxasSegurancaSocial()
	        item.Taxa = varTaxa
	        item.Valor1Taxa = varValor1Taxa
	        item.Valor2Taxa = varValor2Taxa
	        item.Descricao = varDescricao
	        item.Privado = varPrivado
	    ' Inside a web request the save is attributed to the request user's name; otherwise it
	    ' uses the current thread principal's name.
	    If (Not System.Web.HttpContext.Current Is Nothing) Then
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    Else
	        item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
		End If

    End Sub
    ''' <summary>
    ''' Every column is written from the arguments, so none of the nullable columns can be set to
    ''' null through this helper.
    ''' </summary>
    Public Shared Sub Update(varPk_TaxaSegurancaSocial As Integer,varTaxa As Double,varValor1Taxa As Double,varValor2Taxa As Double,varDescricao As String,varPrivado As Boolean)
	    Dim item As New TaxasSegurancaSocial()
	        item.Pk_TaxaSegurancaSocial = varPk_TaxaSegurancaSocial
	        item.Taxa = varTaxa
	        item.Valor1Taxa = varValor1Taxa
	        item.Valor2Taxa = varValor2Taxa
	        item.Descricao = varDescricao
	        item.Privado = varPrivado
	        ' Clearing IsNew makes Save update the row with the given key instead of inserting a
	        ' new one.
	        item.IsNew = false
	    If (Not System.Web.HttpContext.Current Is Nothing) Then
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    Else
	        item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
		End If

    End Sub
    
    
    Public Shared ReadOnly Property Pk_TaxaSegurancaSocialColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is valid only because the key column is added first in GetTableSchema; the
            ' same holds for the indexes below.
            Return Schema.Columns(0)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property TaxaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property Valor1TaxaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property Valor2TaxaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    
    
    Public Shared ReadOnly Property PrivadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These strings match the schema column names exactly and are the keys that the property
    ''' getters and setters pass to GetColumnValue and SetColumnValue.
    ''' </summary>
    Public Structure Columns
        
        Public x As Integer
        
        Public Shared Pk_TaxaSegurancaSocial As String = "PK_TaxaSegurancaSocial"
        
        Public Shared Taxa As String = "Taxa"
        
        Public Shared Valor1Taxa As String = "Valor1Taxa"
        
        Public Shared Valor2Taxa As String = "Valor2Taxa"
        
        Public Shared Descricao As String = "Descricao"
        
        Public Shared Privado As String = "Privado"
        
    End Structure
#End Region


End Class

End Namespace
