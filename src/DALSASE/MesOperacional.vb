' Maps one row of dbo.T_MesOperacional to typed properties and persists it through SubSonic's
' ActiveRecord base. Every constructor first calls SetSQLProps, which builds the column schema
' once and registers it with the SubSonicProviderGallerex provider. The property getters, queries
' and the index-based column accessors all read that same shared schema. Constructed instances are
' marked new, so Save inserts them, while the shared Update helper clears IsNew so Save writes an
' update keyed on Pk_MesOperacional. Two methods load the related rows whose Fk_MesOperacional
' matches this row's key.
Option Strict Off
Option Explicit On 


Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
#Region " Table Struct "
''' <summary>
''' Active record for one row of dbo.T_MesOperacional, reached through the SubSonicProviderGallerex
''' provider. Whether the instance is marked new decides if Save inserts or updates.
''' </summary>
<Serializable()> _
Public Class MesOperacional
    Inherits ActiveRecord(Of MesOperacional)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds the schema if needed, applies column defaults through SetDefaults and marks the
    ''' record new, so a following Save inserts a row.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps 
        InitSetDefaults
        MarkNew
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is False, no defaults are applied at all, unlike the parameterless
    ''' constructor; when True, ForceDefaults is used instead of SetDefaults. Either way the record
    ''' is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps
        If useDatabaseDefaults Then
            ForceDefaults
        End If
        MarkNew
    End Sub
    
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub
    
    ''' <summary>
    ''' Defaults are set before LoadByKey so that the loaded column values overwrite them; the
    ''' record is not marked new here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps
        InitSetDefaults
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by an arbitrary column and value through LoadByParam, normally with a name from
    ''' Columns; defaults are set first, as in the key constructor.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps
        InitSetDefaults
        LoadByParam(columnName,columnValue)
    End Sub
    
#End Region
    
#Region "Schema and Query Accessor"
    
    ''' <summary>
    ''' Shared so that both the constructors and the Schema property can trigger the one-time schema
    ''' build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema
    End Sub
    
    ''' <summary>
    ''' Builds the schema lazily on first access, so shared helpers such as CreateQuery and the
    ''' column accessors work before any instance exists.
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
    ''' IsSchemaInitialized guards the build, so the column list and provider registration happen
    ''' only once. Columns are added in a fixed order: Pk_MesOperacional, NDias, Mes, Ano, Activo,
    ''' CreatedOn, ModifiedOn, CreatedBy, ModifiedBy. The index-based column properties further down
    ''' depend on that order, so inserting a column anywhere but the end shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("T_MesOperacional", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            Dim colvarPk_MesOperacional As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_MesOperacional.ColumnName = "Pk_MesOperacional"
            colvarPk_MesOperacional.DataType = DbType.Int32
            colvarPk_MesOperacional.MaxLength = 0
            ' The key is generated by the database on insert, which is why the Insert helper never
            ' sets it.
            colvarPk_MesOperacional.AutoIncrement = true
            colvarPk_MesOperacional.IsNullable = false
            colvarPk_MesOperacional.IsPrimaryKey = true
            colvarPk_MesOperacional.IsForeignKey = false
            colvarPk_MesOperacional.IsReadOnly = false
            schema.Columns.Add(colvarPk_MesOperacional)
            
            Dim colvarNDias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNDias.ColumnName = "NDias"
            colvarNDias.DataType = DbType.Int32
            colvarNDias.MaxLength = 0
            colvarNDias.AutoIncrement = false
            colvarNDias.IsNullable = false
            colvarNDias.IsPrimaryKey = false
            colvarNDias.IsForeignKey = false
            colvarNDias.IsReadOnly = false
            ' DefaultSetting holds the database's default expression text for the column, here a
            ' zero.
            colvarNDias.DefaultSetting = "((0))"
            schema.Columns.Add(colvarNDias)
            
            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = false
            colvarMes.IsNullable = false
            colvarMes.IsPrimaryKey = false
            colvarMes.IsForeignKey = false
            colvarMes.IsReadOnly = false
            colvarMes.DefaultSetting = "((0))"
            schema.Columns.Add(colvarMes)
            
            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = false
            colvarAno.IsNullable = false
            colvarAno.IsPrimaryKey = false
            colvarAno.IsForeignKey = false
            colvarAno.IsReadOnly = false
            colvarAno.DefaultSetting = "((0))"
            schema.Columns.Add(colvarAno)
            
            Dim colvarActivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActivo.ColumnName = "Activo"
            colvarActivo.DataType = DbType.Boolean
            colvarActivo.MaxLength = 0
            colvarActivo.AutoIncrement = false
            colvarActivo.IsNullable = false
            colvarActivo.IsPrimaryKey = false
            colvarActivo.IsForeignKey = false
            colvarActivo.IsReadOnly = false
            colvarActivo.DefaultSetting = "((0))"
            schema.Columns.Add(colvarActivo)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = false
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false
            ' The creation and modification timestamps both default to the database's current-time
            ' expression.
            colvarCreatedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarCreatedOn)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
            colvarModifiedOn.IsNullable = false
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false
            colvarModifiedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarModifiedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' The two user-name columns are the only nullable ones, each holding up to 255 ANSI
            ' characters.
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = false
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false
            schema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            schema.Columns.Add(colvarModifiedBy)
            
            ' BaseSchema is assigned before registration, so the Schema property returns this
            ' table from now on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("T_MesOperacional",schema)
        End If
    End Sub
    
#End Region
    
#Region "Query Accessor"
    ''' <summary>
    ''' Returns a query bound to this table's schema, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region
    
    
#Region "Columns Struct"
    ''' <summary>
    ''' Column-name constants used by the property accessors and by callers building Where clauses.
    ''' Each must match the ColumnName given in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and filling that
        ''' requirement is this field's only role.
        ''' </summary>
        Dim x As Integer 
        Public Shared Pk_MesOperacional As String = "Pk_MesOperacional"
        Public Shared NDias As String = "NDias"
        Public Shared Mes As String = "Mes"
        Public Shared Ano As String = "Ano"
        Public Shared Activo As String = "Activo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
    
#End Region

#Region "Properties"
    
    
    
    
    ''' <summary>
    ''' Each property reads and writes the record's column store by column name rather than a
    ''' backing field, so values set here are the ones Save persists. The XmlAttribute names make
    ''' the record serialize its columns as attributes.
    ''' </summary>
    <XmlAttribute("Pk_MesOperacional")> 
    Public Property Pk_MesOperacional As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MesOperacional)
        End Get
        Set
            SetColumnValue(Columns.Pk_MesOperacional, value)
        End Set
    End Property
    
    <XmlAttribute("NDias")> 
    Public Property NDias As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.NDias)
        End Get
        Set
            SetColumnValue(Columns.NDias, value)
        End Set
    End Property
    
    <XmlAttribute("Mes")> 
    Public Property Mes As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Mes)
        End Get
        Set
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    
    <XmlAttribute("Ano")> 
    Public Property Ano As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Ano)
        End Get
        Set
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    
    <XmlAttribute("Activo")> 
    Public Property Activo As Boolean 
        Get
            Return GetColumnValue(Of Boolean)(Columns.Activo)
        End Get
        Set
            SetColumnValue(Columns.Activo, value)
        End Set
    End Property
    
    <XmlAttribute("CreatedOn")> 
    Public Property CreatedOn As DateTime 
        Get
            Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")> 
    Public Property ModifiedOn As DateTime 
        Get
            Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlAttribute("CreatedBy")> 
    Public Property CreatedBy As String 
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedBy")> 
    Public Property ModifiedBy As String 
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
#End Region
    
#Region "Foreign Key One To Many Collections"
    
    ''' <summary>
    ''' Runs a new query on each call and loads the related rows whose Fk_MesOperacional equals this
    ''' row's key; nothing is cached on the record.
    ''' </summary>
    Public Function SenhaPassCarreiraPublicaRecords() As SenhaPassCarreiraPublicaCollection
        Return New SenhaPassCarreiraPublicaCollection().Where(SenhaPassCarreiraPublica.Columns.Fk_MesOperacional, Pk_MesOperacional).Load
    End Function
    ''' <summary>
    ''' Same lookup as above, against the circuit collection.
    ''' </summary>
    Public Function SenhaPassCircuitoRecords() As SenhaPassCircuitoCollection
        Return New SenhaPassCircuitoCollection().Where(SenhaPassCircuito.Columns.Fk_MesOperacional, Pk_MesOperacional).Load
    End Function
#End Region
    
    
#Region "Helper Methods"
    
    ''' <summary>
    ''' Builds the record through the parameterless constructor, so it is marked new and Save
    ''' inserts it, with the key left to the database. Timestamps and user names are stored exactly
    ''' as the caller passes them.
    ''' </summary>
    Public Shared Sub Insert(ByVal varNDias As Integer, ByVal varMes As Integer, ByVal varAno As Integer, ByVal varActivo As Boolean, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
        Dim item As New MesOperacional()
    
        item.NDias = varNDias
        
        item.Mes = varMes
        
        item.Ano = varAno
        
        item.Activo = varActivo
        
        item.CreatedOn = varCreatedOn
        
        item.ModifiedOn = varModifiedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedBy = varModifiedBy
        
        ' Save receives a user name: the web request's user when an HTTP context exists, otherwise
        ' the current thread's principal, as in a service or console host.
        If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Writes every column of the row with the given key without loading it first. Any argument
    ''' passed as a default value overwrites the stored one, including CreatedOn and CreatedBy.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_MesOperacional As Integer, ByVal varNDias As Integer, ByVal varMes As Integer, ByVal varAno As Integer, ByVal varActivo As Boolean, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
        Dim item As New MesOperacional()
    
        item.Pk_MesOperacional = varPk_MesOperacional
        
        item.NDias = varNDias
        
        item.Mes = varMes
        
        item.Ano = varAno
        
        item.Activo = varActivo
        
        item.CreatedOn = varCreatedOn
        
        item.ModifiedOn = varModifiedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedBy = varModifiedBy
        
        ' Clearing IsNew makes Save issue an update keyed on Pk_MesOperacional instead of an
        ' insert.
        item.IsNew = False
        If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub
    
#End Region
    
#Region "Columns"
#Region "Query Factories"
    
#End Region
    
#Region "Columns"
    
    ''' <summary>
    ''' Returns schema column 0. Each accessor below relies on the add order in GetTableSchema; for
    ''' example, ActivoColumn is index 4 because Activo was the fifth column added.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MesOperacionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property NDiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
#End Region	

#End Region
	
#Region "JOINS"
    
#End Region	

    Public Sub SetPKValues()
    	
    End Sub

    ''' <summary>
    ''' Saves only this row; the related collections returned by the record methods above are not
    ''' saved with it.
    ''' </summary>
    Public Sub DeepSave()
        Save()
    End Sub


End Class
#End Region	
End Namespace
