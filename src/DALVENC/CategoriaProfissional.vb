' Maps one database table onto an object whose properties read and write named columns, on top of
' the SubSonic ActiveRecord base. Every constructor first builds or reuses a shared table schema,
' which is registered once with the named data provider. It then either marks the object new or
' loads a row by key or by column value. The nullable Boolean and Integer columns are exposed
' twice: a value property that turns null into False or 0, and a HasValue property that tells null
' apart and can clear it. Shared Insert and Update helpers fill a fresh object and save it under
' the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC

''' <summary>
''' This is an ActiveRecord class which wraps the CategoriaProfissional table.
''' </summary>
<Serializable()> _
Public Class CategoriaProfissional
    Inherits ActiveRecord(Of CategoriaProfissional)
    
#Region " Constructors "

    ''' <summary>
    ''' Builds an unsaved record. SetSQLProps runs first because SetDefaults needs the schema in
    ''' place. MarkNew makes the next Save an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        Me.MarkNew()
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults is used instead of SetDefaults. When it is
    ''' False, no defaults are applied at all. In both cases the record is marked new.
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
    ''' Defaults are applied first, then LoadByKey reads the row whose primary key equals keyID, so
    ''' loaded values overwrite the defaults. Unlike the parameterless constructor, this one does
    ''' not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
	    InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Works like the key constructor but loads by the column named columnName equal to
    ''' columnValue. Pass one of the Columns names, for example Columns.Sigla, so the spelling
    ''' matches the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub


#End Region

#Region " Schema and Query Accessor  "

	''' <summary>
	''' Shared entry point that the constructors and Schema call so that the table description
	''' exists before any column is touched.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
    
    ''' <summary>
    ''' Lazily built. The first reader that finds BaseSchema empty triggers the build, and later
    ''' readers get the same shared table object.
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
	''' The body runs only while IsSchemaInitialized is false, so the table is described once per
	''' type. Columns are added in a fixed order that the ...Column properties further down index by
	''' position. Reordering or inserting a column here changes what those properties return.
	''' </summary>
	Private Shared Sub GetTableSchema()           
        If (Not IsSchemaInitialized) Then        
            'Schema declaration
            Dim schema As TableSchema.Table
            ' The provider name chosen here ties the schema to one data service. The same name is
            ' used again when the schema is registered at the end.
            schema = New TableSchema.Table("CategoriaProfissional", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()         
            schema.SchemaName = "dbo"          

			' The key is auto-increment and not nullable, which is why Insert never sets
			' Id_Categoria and Update must.
			Dim colvarId_Categoria As TableSchema.TableColumn
			colvarId_Categoria = New TableSchema.TableColumn(schema)
			colvarId_Categoria.ColumnName = "ID_Categoria"
			colvarId_Categoria.DataType = DbType.Int32
			colvarId_Categoria.MaxLength = 0
			colvarId_Categoria.AutoIncrement = True
			colvarId_Categoria.IsNullable = False
			colvarId_Categoria.IsPrimaryKey = True
			colvarId_Categoria.IsForeignKey = False
			colvarId_Categoria.IsReadOnly = False
			schema.Columns.Add(colvarId_Categoria)

			Dim colvarSigla As TableSchema.TableColumn
			colvarSigla = New TableSchema.TableColumn(schema)
			colvarSigla.ColumnName = "SIGLA"
			' MaxLength 50 is schema data only; the Sigla setter itself does no length check.
			colvarSigla.DataType = DbType.AnsiString
			colvarSigla.MaxLength = 50
			colvarSigla.AutoIncrement = False
			colvarSigla.IsNullable = True
			colvarSigla.IsPrimaryKey = False
			colvarSigla.IsForeignKey = False
			colvarSigla.IsReadOnly = False
			schema.Columns.Add(colvarSigla)

			Dim colvarCategoria As TableSchema.TableColumn
			colvarCategoria = New TableSchema.TableColumn(schema)
			colvarCategoria.ColumnName = "CATEGORIA"
			colvarCategoria.DataType = DbType.AnsiString
			colvarCategoria.MaxLength = 255
			colvarCategoria.AutoIncrement = False
			colvarCategoria.IsNullable = True
			colvarCategoria.IsPrimaryKey = False
			colvarCategoria.IsForeignKey = False
			colvarCategoria.IsReadOnly = False
			schema.Columns.Add(colvarCategoria)

			' Docente, CodME and Privado are nullable. This is what the nullable getters and
			' HasValue properties below handle.
			Dim colvarDocente As TableSchema.TableColumn
			colvarDocente = New TableSchema.TableColumn(schema)
			colvarDocente.ColumnName = "Docente"
			colvarDocente.DataType = DbType.Boolean
			colvarDocente.MaxLength = 0
			colvarDocente.AutoIncrement = False
			colvarDocente.IsNullable = True
			colvarDocente.IsPrimaryKey = False
			colvarDocente.IsForeignKey = False
			colvarDocente.IsReadOnly = False
			schema.Columns.Add(colvarDocente)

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

			Dim colvarPrivado As TableSchema.TableColumn
			colvarPrivado = New TableSchema.TableColumn(schema)
			colvarPrivado.ColumnName = "Privado"
			colvarPrivado.DataType = DbType.Boolean
			colvarPrivado.MaxLength = 0
			colvarPrivado.AutoIncrement = False
			colvarPrivado.IsNullable = True
			colvarPrivado.IsPrimaryKey = False
			colvarPrivado.IsForeignKey = False
			colvarPrivado.IsReadOnly = False
			schema.Columns.Add(colvarPrivado)


			' Storing the table in BaseSchema makes later Schema reads skip the build. AddSchema
			' lets the provider find this table by its name.
			BaseSchema = schema
			'Add this schema to the provider.
			'This is needed to determine things at runtime based on the schema.
			DataService.Providers("SubSonicProviderVencimentosP").AddSchema("CategoriaProfissional",schema)
		End If
	End Sub
	
	''' <summary>
	''' Builds the schema first through Schema if needed, then returns a query bound to it.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function

#End Region

#Region "Props"

	  
    ''' <summary>
    ''' Each typed property wraps GetColumnValue and SetColumnValue, keyed by a Columns name.
    ''' XmlAttribute serializes the property as an attribute with the given name.
    ''' </summary>
    <XmlAttribute("Id_Categoria")> 
    Public Property Id_Categoria() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Id_Categoria)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Id_Categoria, value)
		End Set
	End Property
	 
	  
    <XmlAttribute("Sigla")> 
    Public Property Sigla() As String
		Get
			Return GetColumnValue(Of String)(Columns.Sigla)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Sigla, value)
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
	 
	  
    <XmlAttribute("Docente")> 
    Public Property Docente() As Boolean
		Get
			' A null column reads as False, so this getter cannot tell null from a stored False;
			' DocenteHasValue does that.
			Dim colValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Docente)
			If Not colValue.HasValue Then
				Return False
			Else
				Return colValue.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Docente, value)
		End Set
	End Property
	  
    ''' <summary>
    ''' XmlIgnore keeps this helper out of serialized output. Reading it reports whether the column
    ''' holds any value at all.
    ''' </summary>
    <XmlIgnore()> 
    Public Property DocenteHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Docente) Is Nothing
		End Get
        Set(ByVal Value As Boolean)
            ' Setting False stores null. Setting True stores False only when the column was null
            ' and leaves an existing value alone. Traced: True stays True, null becomes False;
            ' with False set, either becomes null.
            Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Docente)
            If (Not Value) Then
                SetColumnValue(Columns.Docente, Nothing)
            ElseIf Value And Not current.HasValue Then
                SetColumnValue(Columns.Docente, False)
            End If
        End Set
	End Property
 
	 
    <XmlAttribute("CodME")> 
    Public Property CodME() As Integer
		Get
			' A null CodME reads as 0, the same as a stored 0; CodMEHasValue separates the two.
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
            ' Same rules as DocenteHasValue, with 0 filled in when True is set on a null column.
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodME)
            If (Not Value) Then
                SetColumnValue(Columns.CodME, Nothing)
            ElseIf Value And Not current.HasValue Then
                SetColumnValue(Columns.CodME, 0)
            End If
        End Set
	End Property
 
	  
    <XmlAttribute("Privado")> 
    Public Property Privado() As Boolean
		Get
			' A null column reads as False, as with Docente.
			Dim colValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Privado)
			If Not colValue.HasValue Then
				Return False
			Else
				Return colValue.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Privado, value)
		End Set
	End Property
	  
    ''' <summary>
    ''' Same set and get rules as DocenteHasValue, applied to Privado.
    ''' </summary>
    <XmlIgnore()> 
    Public Property PrivadoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Privado) Is Nothing
		End Get
        Set(ByVal Value As Boolean)
            Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Privado)
            If (Not Value) Then
                SetColumnValue(Columns.Privado, Nothing)
            ElseIf Value And Not current.HasValue Then
                SetColumnValue(Columns.Privado, False)
            End If
        End Set
	End Property
 
#End Region

#Region "ForeignKey Properties"

	
#End Region
	
	
#Region "Typed Columns"
  
    ''' <summary>
    ''' Inserts a row built from the arguments. The auto-increment key is left unset. The Boolean
    ''' and Integer parameters are not nullable, so this helper always writes a value for Docente,
    ''' CodME and Privado and never null.
    ''' </summary>
    Public Shared Sub Insert(  varSigla As String,   varCategoria As String,   varDocente As Boolean,   varCodME As Integer,   varPrivado As Boolean) 
	    Dim item As New CategoriaProfissional()
	    
		    item.Sigla = varSigla
	    
		    item.Categoria = varCategoria
	    
		    item.Docente = varDocente
	    
		    item.CodME = varCodME
	    
		    item.Privado = varPrivado
	    
	    ' Under ASP.NET the name given to Save is the request user's name; otherwise it is the
	    ' current thread principal's identity name.
	    If System.Web.HttpContext.Current IsNot Nothing Then
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else	        
	        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
    End Sub
    
  
    ''' <summary>
    ''' Updates the row keyed by varId_Categoria without reading it first. A fresh object is filled
    ''' from every argument, so pass the complete row as it should be stored, not only the fields
    ''' that change.
    ''' </summary>
    Public Shared Sub Update(  varId_Categoria As Integer,   varSigla As String,   varCategoria As String,   varDocente As Boolean,   varCodME As Integer,   varPrivado As Boolean) 
	    Dim item As New CategoriaProfissional()
	        
		    item.Id_Categoria = varId_Categoria
	        
		    item.Sigla = varSigla
	        
		    item.Categoria = varCategoria
	        
		    item.Docente = varDocente
	        
		    item.CodME = varCodME
	        
		    item.Privado = varPrivado
	        
	        ' The parameterless constructor marked the object new, so without this line Save would
	        ' insert a new row instead of updating.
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
    ''' The positions match the add order in GetTableSchema: 0 is ID_Categoria, 1 is SIGLA, and so
    ''' on up to 5 for Privado.
    ''' </summary>
    Public Shared ReadOnly Property Id_CategoriaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property SiglaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property CategoriaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property DocenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property CodMEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property PrivadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
  
  
    
    ''' <summary>
    ''' These shared name strings feed every getter, setter and name-based lookup. They must match
    ''' the ColumnName values in GetTableSchema exactly, for example ID_Categoria and upper-case
    ''' SIGLA.
    ''' </summary>
    Public Structure Columns
    
        Dim x As Integer
        
        Public Shared Id_Categoria As String = "ID_Categoria"
        
        Public Shared Sigla As String = "SIGLA"
        
        Public Shared Categoria As String = "CATEGORIA"
        
        Public Shared Docente As String = "Docente"
        
        Public Shared CodME As String = "CodME"
        
        Public Shared Privado As String = "Privado"
        
            End Structure

#End Region
    
End Class

End Namespace
