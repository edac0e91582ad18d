' Maps one row of the A_DificuldadesRelatorio table, in the dbo schema, to an object through the
' SubSonic ActiveRecord base class. Every constructor first builds or reuses the shared table
' schema, then sets defaults or loads a row. The typed properties read and write column values by
' the names in the Columns structure. Nullable integer and date columns are shown as plain values
' with fallbacks, each paired with a HasValue flag. The shared Insert and Update helpers fill a
' fresh instance and save it under the current user's name. The typed column accessors find
' columns by their position in the schema.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

''' <summary>
''' This is an ActiveRecord class which wraps the A_DificuldadesRelatorio table.
''' </summary>
<Serializable> _
Public Class DificuldadesRelatorio
    Inherits ActiveRecord(Of DificuldadesRelatorio)
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds an unsaved record: the schema is made ready first, then the defaults are applied, and
    ''' MarkNew flags the object so that Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps
        InitSetDefaults
        MarkNew
    End Sub
    
    ''' <summary>
    ''' Passing True applies the database defaults through ForceDefaults instead of the defaults
    ''' that InitSetDefaults sets. Passing False applies neither, so the columns start unset. Either
    ''' way the record is marked new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps
        if useDatabaseDefaults then
            ForceDefaults
        End If
        MarkNew
        
    End Sub
    
    
    ''' <summary>
    ''' Wrapper so that the constructors share one place that applies the base class defaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub
    
    ''' <summary>
    ''' Sets the defaults first, so any column the loaded row does not fill keeps its default, then
    ''' loads the row whose primary key equals keyID.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps
        InitSetDefaults
        LoadByKey(keyID)
    End Sub 
    
    ''' <summary>
    ''' Loads the record by matching columnName against columnValue rather than by key. The name
    ''' should be one of the strings in Columns.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps
        InitSetDefaults
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Shared by every constructor and by Schema, so the schema exists before any column value is
    ''' read or set.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
    #End Region
    
    #Region "Schema and Query Accessor  "	
    ''' <summary>
    ''' Builds the schema on first use, so shared callers such as CreateQuery and the typed column
    ''' accessors work before any instance exists.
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
    ''' Runs the column setup only once per process, because IsSchemaInitialized guards it. Later
    ''' calls leave BaseSchema and the provider registration as they are.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("A_DificuldadesRelatorio", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_DificuldadeRelatorio As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' The order in which columns are added here fixes the indexes 0 to 7 that the typed
            ' column accessors use, so adding or reordering columns means changing those accessors
            ' too.
            colvarPk_DificuldadeRelatorio.ColumnName = "PK_DificuldadeRelatorio"
            colvarPk_DificuldadeRelatorio.DataType = DbType.Int32
            colvarPk_DificuldadeRelatorio.MaxLength = 0
            ' The key is generated by the database, which is why Insert never sets
            ' Pk_DificuldadeRelatorio.
            colvarPk_DificuldadeRelatorio.AutoIncrement = True
            colvarPk_DificuldadeRelatorio.IsNullable = False
            colvarPk_DificuldadeRelatorio.IsPrimaryKey = True
            colvarPk_DificuldadeRelatorio.IsForeignKey = False
            colvarPk_DificuldadeRelatorio.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarPk_DificuldadeRelatorio)
            
            Dim colvarFk_Dificuldade As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_Dificuldade.ColumnName = "FK_Dificuldade"
            colvarFk_Dificuldade.DataType = DbType.Int32
            colvarFk_Dificuldade.MaxLength = 0
            colvarFk_Dificuldade.AutoIncrement = False
            colvarFk_Dificuldade.IsNullable = True
            colvarFk_Dificuldade.IsPrimaryKey = False
            colvarFk_Dificuldade.IsForeignKey = False
            colvarFk_Dificuldade.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarFk_Dificuldade)
            
            Dim colvarFk_RelatorioApoio As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_RelatorioApoio.ColumnName = "FK_RelatorioApoio"
            colvarFk_RelatorioApoio.DataType = DbType.Int32
            colvarFk_RelatorioApoio.MaxLength = 0
            colvarFk_RelatorioApoio.AutoIncrement = False
            colvarFk_RelatorioApoio.IsNullable = True
            colvarFk_RelatorioApoio.IsPrimaryKey = False
            colvarFk_RelatorioApoio.IsForeignKey = False
            colvarFk_RelatorioApoio.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarFk_RelatorioApoio)
            
            Dim colvarTexto As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTexto.ColumnName = "Texto"
            colvarTexto.DataType = DbType.AnsiString
            ' Texto is a non-Unicode string limited to 500 characters. CreatedBy and ModifiedBy
            ' are limited to 50.
            colvarTexto.MaxLength = 500
            colvarTexto.AutoIncrement = False
            colvarTexto.IsNullable = True
            colvarTexto.IsPrimaryKey = False
            colvarTexto.IsForeignKey = False
            colvarTexto.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarTexto)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarModifiedBy)
            
            ' The finished schema is stored as the class schema and also registered with the
            ' SubSonicProviderEnsinoBasico provider under the table name, so that provider can
            ' find it when building queries.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_DificuldadesRelatorio",tblSchema)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a query over this table that uses the lazily built schema.
    ''' </summary>
    Public Shared Function CreateQuery() As SubSonic.Query
        Return New SubSonic.Query(Schema)
    End Function
    
    #End Region
    
    #Region "Props"
    
    ''' <summary>
    ''' The auto-increment primary key. It is serialized as an XML attribute, like the other column
    ''' properties.
    ''' </summary>
    <XmlAttribute("Pk_DificuldadeRelatorio")> _
    Public Property Pk_DificuldadeRelatorio() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DificuldadeRelatorio)
        End Get
        Set
            SetColumnValue(Columns.Pk_DificuldadeRelatorio, value)
        End Set
    End Property
    
    ''' <summary>
    ''' A NULL in the column comes back as 0, so this getter alone cannot tell NULL from a stored 0.
    ''' Use Fk_DificuldadeHasValue for that.
    ''' </summary>
    <XmlAttribute("Fk_Dificuldade")> _
    Public Property Fk_Dificuldade() As Integer
        Get
            Dim resultado As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Dificuldade)
            If resultado.HasValue=False Then
                Return 0
            Else
                Return resultado.Value
            End If
       End Get
        Set
            SetColumnValue(Columns.Fk_Dificuldade, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Reports whether the column is non-NULL, and is left out of XML. It is used with the Integer
    ''' property, which hides NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_DificuldadeHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Dificuldade).HasValue Then
                return true
            Else
                return false
            End If
        End Get
        Set
            Dim resultado As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Dificuldade)

            ' Setting False stores NULL. Setting True fills a NULL column with 0 and leaves an
            ' existing value alone. For example, if the value is NULL, setting True makes the
            ' getter return 0 and HasValue return True. If the value is 7, setting True keeps 7.
            If value = False Then
                SetColumnValue(Columns.Fk_Dificuldade, Nothing)
            ElseIf value = True And resultado.HasValue = False Then
                SetColumnValue(Columns.Fk_Dificuldade, 0)
            End If
       End Set
    End Property
    
    <XmlAttribute("Fk_RelatorioApoio")> _
    Public Property Fk_RelatorioApoio() As Integer
        Get
            Dim resultado As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RelatorioApoio)
            If resultado.HasValue=False Then
                Return 0
            Else
                Return resultado.Value
            End If
       End Get
        Set
            SetColumnValue(Columns.Fk_RelatorioApoio, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Works like Fk_DificuldadeHasValue, but for FK_RelatorioApoio.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_RelatorioApoioHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RelatorioApoio).HasValue Then
                return true
            Else
                return false
            End If
        End Get
        Set
            Dim resultado As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RelatorioApoio)

            If value = False Then
                SetColumnValue(Columns.Fk_RelatorioApoio, Nothing)
            ElseIf value = True And resultado.HasValue = False Then
                SetColumnValue(Columns.Fk_RelatorioApoio, 0)
            End If
       End Set
    End Property
    
    <XmlAttribute("Texto")> _
    Public Property Texto() As String
        Get
            Return GetColumnValue(Of String)(Columns.Texto)
        End Get
        Set
            SetColumnValue(Columns.Texto, value)
        End Set
    End Property
    
    ''' <summary>
    ''' A NULL date comes back as 1900-01-01, and setting CreatedOnHasValue to True on a NULL column
    ''' stores that same date. So the fallback read and the filled value match.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As System.DateTime
        Get
            Dim resultado As System.Nullable(Of System.DateTime) = GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.CreatedOn)
            If resultado.HasValue=False Then
                Return New DateTime(1900,1,1)
            Else 
                Return resultado.Value
            End If
       End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.CreatedOn).HasValue Then
                return true
            Else
                return false
            End If
        End Get
        Set
            Dim resultado As System.Nullable(Of System.DateTime) = GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.CreatedOn)

            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value = True And resultado.HasValue = False Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
            End If
       End Set
    End Property
    
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As System.DateTime
        Get
            Dim resultado As System.Nullable(Of System.DateTime) = GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.ModifiedOn)
            If resultado.HasValue=False Then
                Return New DateTime(1900,1,1)
            Else 
                Return resultado.Value
            End If
       End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Setting False stores NULL. Setting True stores 1900-01-01 only when the column is NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.ModifiedOn).HasValue Then
                return true
            Else
                return false
            End If
        End Get
        Set
            Dim resultado As System.Nullable(Of System.DateTime) = GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.ModifiedOn)

            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value = True And resultado.HasValue = False Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
            End If
       End Set
    End Property
    
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
    #End Region
    
    #Region "Public Methods"
    
    ''' <summary>
    ''' Creates and saves a new row from the given values; the key comes from the database. The two
    ''' foreign keys go through the Integer setters, so a 0 argument is stored as 0, not as NULL.
    ''' </summary>
    Public Shared Sub Insert(varFk_Dificuldade As Integer,varFk_RelatorioApoio As Integer,varTexto As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
        Dim item As DificuldadesRelatorio = New DificuldadesRelatorio()
        
        item.Fk_Dificuldade = varFk_Dificuldade
        
        item.Fk_RelatorioApoio = varFk_RelatorioApoio
        
        item.Texto = varTexto
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' Outside a web request, Save is given the thread principal's name. Inside one, it is
        ' given the request user's name.
        if System.Web.HttpContext.Current Is Nothing then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Builds an object that is never loaded from the database, so every column in the row is
    ''' overwritten with the arguments, including the Created fields. The row to change is chosen by
    ''' varPk_DificuldadeRelatorio.
    ''' </summary>
    Public Shared Sub Update(varPk_DificuldadeRelatorio As Integer,varFk_Dificuldade As Integer,varFk_RelatorioApoio As Integer,varTexto As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
        Dim item As DificuldadesRelatorio = New DificuldadesRelatorio()
        
        item.Pk_DificuldadeRelatorio = varPk_DificuldadeRelatorio
        
        item.Fk_Dificuldade = varFk_Dificuldade
        
        item.Fk_RelatorioApoio = varFk_RelatorioApoio
        
        item.Texto = varTexto
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' The constructor marked the object new, so IsNew is cleared here to make Save update the
        ' existing row instead of inserting one.
        item.IsNew = false
        if System.Web.HttpContext.Current Is Nothing then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
	End Sub
    
    #End Region
    
    #Region "Typed Columns"
    
    ''' <summary>
    ''' Index 0 means the first column added in GetTableSchema. Each accessor below uses the next
    ''' position, up to ModifiedBy at 7.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DificuldadeRelatorioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_DificuldadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_RelatorioApoioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property TextoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    #End Region
    
    #Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that the properties pass to GetColumnValue and
    ''' SetColumnValue.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' Each string must equal the ColumnName set in GetTableSchema. The properties look columns
        ''' up by these strings.
        ''' </summary>
        Public Shared Pk_DificuldadeRelatorio As String = "PK_DificuldadeRelatorio"
        Public Shared Fk_Dificuldade As String = "FK_Dificuldade"
        Public Shared Fk_RelatorioApoio As String = "FK_RelatorioApoio"
        Public Shared Texto As String = "Texto"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
    
    #End Region
    
    
End Class
End Namespace
