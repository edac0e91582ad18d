' Maps rows of the CA_Conteudos table, reached through the SubSonicProviderEnsinoBasico provider,
' onto Conteudo objects built on SubSonic's ActiveRecord. Each constructor first runs SetSQLProps,
' which builds the seven-column schema once. That schema is shared through BaseSchema with the
' Schema property, CreateQuery and the typed column accessors. Typed properties read and write
' cell values through GetColumnValue and SetColumnValue, keyed by the names in the Columns
' structure. The shared Insert and Update methods fill a fresh instance from their arguments and
' save it under the name of the current web or thread identity.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the CA_Conteudos table.
''' </summary>
<Serializable()> _
Public Class Conteudo
    Inherits ActiveRecord(Of Conteudo)
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds an unsaved record with the class defaults applied, so a later Save on it inserts a
    ''' row.
    ''' </summary>
    Public Sub New()
        SetSQLProps
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Unlike the parameterless constructor, this one skips SetDefaults. When useDatabaseDefaults
    ''' is False, no defaults are applied at all before the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps
        if useDatabaseDefaults
		    ForceDefaults()
        End If
		MarkNew()
    End Sub
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
	
    ''' <summary>
    ''' Loads the row whose primary key Pk_Conteudo equals keyID. Defaults are set first, so every
    ''' column has a value before loading.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
		 
    ''' <summary>
    ''' Loads the record matched by columnName = columnValue. columnName should be one of the names
    ''' held in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Runs first in each constructor, so the schema exists before defaults or loading touch the
    ''' columns.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
        
#End Region

    
#Region "Schema and Query Accessor"
	''' <summary>
	''' Builds the schema on first access when no constructor has run yet. This lets shared members
	''' such as CreateQuery and the typed column accessors work without an instance.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property
    
    Private Shared Sub GetTableSchema()            
        ' This guard keeps the schema from being rebuilt and added to the provider again on later
        ' constructions.
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schema As New TableSchema.Table("CA_Conteudos", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_Conteudo As New TableSchema.TableColumn(schema)
            colvarPk_Conteudo.ColumnName = "Pk_Conteudo"
            colvarPk_Conteudo.DataType = DbType.Int32
            colvarPk_Conteudo.MaxLength = 0
            ' The key is generated by the database, which is why Insert never sets Pk_Conteudo.
            colvarPk_Conteudo.AutoIncrement = True
            colvarPk_Conteudo.IsNullable = False
            colvarPk_Conteudo.IsPrimaryKey = True
            colvarPk_Conteudo.IsForeignKey = False
            colvarPk_Conteudo.IsReadOnly = False
            schema.Columns.Add(colvarPk_Conteudo)
            
            Dim colvarFk_Dominio As New TableSchema.TableColumn(schema)
            colvarFk_Dominio.ColumnName = "Fk_Dominio"
            colvarFk_Dominio.DataType = DbType.Int32
            colvarFk_Dominio.MaxLength = 0
            colvarFk_Dominio.AutoIncrement = False
            colvarFk_Dominio.IsNullable = False
            colvarFk_Dominio.IsPrimaryKey = False
            ' Fk_Dominio is declared as a plain column rather than a foreign key, so no relation
            ' is defined in this schema.
            colvarFk_Dominio.IsForeignKey = False
            colvarFk_Dominio.IsReadOnly = False
            schema.Columns.Add(colvarFk_Dominio)
            
            Dim colvarDescricao As New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            ' Descricao is an AnsiString of up to 500 characters, while the CreatedBy and
            ' ModifiedBy text columns below allow 50.
            colvarDescricao.MaxLength = 500
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = False
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            schema.Columns.Add(colvarDescricao)
            
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            ' The four audit columns are nullable. The DateTime properties read a null cell as 1
            ' January 1900.
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)
            
            ' The Schema property checks BaseSchema, so this assignment must happen before any
            ' shared accessor reads columns.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_Conteudos",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a query bound to this table, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
#End Region
    
    
#Region "Props"
  
    <XmlAttribute("Pk_Conteudo")> _
    Public Property Pk_Conteudo As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Conteudo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Conteudo, value)
        End Set
    End Property
      
    <XmlAttribute("Fk_Dominio")> _
    Public Property Fk_Dominio As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Dominio)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Dominio, value)
        End Set
    End Property
      
    <XmlAttribute("Descricao")> _
    Public Property Descricao As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property
      
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' A null cell reads as 1 January 1900 instead of failing. Callers who need to tell
            ' null apart from a real date use CreatedOnHasValue.
            Return If(columnValue.HasValue(), (CType(columnValue,Nullable(Of DateTime))).Value, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML serialization; it only reports or changes whether CreatedOn is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue()
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' False clears the cell to null. True stores 1 January 1900 only when the cell is
            ' null, and leaves an existing date unchanged.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)            
            ElseIf value And (Not columnValue.HasValue()) Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
      
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
      
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            ' Uses the same null-to-1900 mapping as CreatedOn.
            Return If(columnValue.HasValue(), (CType(columnValue,Nullable(Of DateTime))).Value, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue()
        End Get
        Set(ByVal value As Boolean)
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            ' Follows the same rules as CreatedOnHasValue: False stores null, and True on a null
            ' cell stores 1 January 1900.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)            
            ElseIf value And (Not columnValue.HasValue()) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
      
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
      
#End Region


#Region "ActiveRecord Support Methods"

    
#End Region

        
    '''<summary>
    '''Inserts a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Insert(varFk_Dominio As Integer, varDescricao As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' The parameterless constructor marks the item new, so Save inserts a row and the database
        ' assigns Pk_Conteudo.
        Dim item As Conteudo = New Conteudo()
        
        item.Fk_Dominio = varFk_Dominio
        
        item.Descricao = varDescricao
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' Outside a web request there is no HttpContext, so the name comes from the thread
        ' principal instead. Either name is passed to Save.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    '''<summary>
    '''Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(varPk_Conteudo As Integer, varFk_Dominio As Integer, varDescricao As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' Every column is overwritten from the arguments, including CreatedOn and CreatedBy, so
        ' callers must pass the stored values to keep them.
        Dim item As Conteudo = New Conteudo()
        
        item.Pk_Conteudo = varPk_Conteudo
        
        item.Fk_Dominio = varFk_Dominio
        
        item.Descricao = varDescricao
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' Marking the item as not new makes Save update the row whose key is varPk_Conteudo
        ' instead of inserting a new one.
        item.IsNew = False
        
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    
#Region "Typed Columns"

    ''' <summary>
    ''' Column indices follow the order of the Columns.Add calls in GetTableSchema; for example,
    ''' index 2 is Descricao. Reordering those calls changes what each accessor returns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ConteudoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DominioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

#End Region
    
    
#Region "Columns Struct"
Public Structure Columns
	''' <summary>
	''' A Visual Basic structure must declare at least one instance member, so the shared name
	''' fields alone would not compile.
	''' </summary>
	Dim x as integer
        ''' <summary>
        ''' These column-name strings are the keys used by the typed properties. They must match the
        ''' ColumnName values set in GetTableSchema.
        ''' </summary>
        Public Shared Pk_Conteudo As String = "Pk_Conteudo"
        Public Shared Fk_Dominio As String = "Fk_Dominio"
        Public Shared Descricao As String = "Descricao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
End Structure
#End Region

End Class
End Namespace
