' Maps the FM_Area table of the SubSonicProviderFModulares provider to an ActiveRecord type with
' seven columns: an auto-increment integer key, two required text fields, and creation and
' modification dates and user names. Every constructor and the Schema property first call
' SetSQLProps, which builds the column schema once, stores it in BaseSchema and registers it with
' the provider. The typed properties, the shared column accessors and CreateQuery all read that
' schema. Insert and Update build a record from raw values and save it under the current web or
' thread user's name. UnidadeFormacaoCurtaDuracaoRecords loads the rows that point at this area's
' key.
Option Explicit On
Option Infer Off

Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema
Imports System.Xml.Serialization
Imports InovarMais.Core.Resources

Namespace LorroTix.DALFormacoes
''' <summary>
''' This is an ActiveRecord class which wraps the FM_Area table.
''' </summary>
<Serializable()> _
Public Class Area
    Inherits ActiveRecord(Of Area)
    
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates an unsaved record: the schema is ensured first, SetDefaults applies the column
    ''' defaults, and MarkNew flags the record so that a later Save inserts a row.
    ''' </summary>
    Public Sub New()
      MyBase.New()
      SetSQLProps
      InitSetDefaults
      MarkNew
    End Sub
    
    ''' <summary>
    ''' Unlike the parameterless constructor, SetDefaults never runs here. With True, ForceDefaults
    ''' is called instead; with False, no defaults step runs at all before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps
      if useDatabaseDefaults then
        ForceDefaults
      End If
      MarkNew
    End Sub
    
    ''' <summary>
    ''' Shared by the parameterless and loading constructors, so both apply defaults the same way.
    ''' </summary>
    Private Sub InitSetDefaults()
      SetDefaults
    End Sub
    
    ''' <summary>
    ''' Defaults are applied first, and then LoadByKey fetches the row whose primary key equals
    ''' keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by any column rather than the key; columnName should be a database column name such as
    ''' those held in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' The single entry point that the constructors and Schema use, so the schema is built in one
    ''' place only.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub
    
    #End Region

    
    #Region ".Schema Access"
    
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on first access if no instance has been created yet, so shared
            ' callers such as CreateQuery or the column accessors can run before any constructor.
            If BaseSchema Is Nothing then
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property
    
    Private Shared Sub GetTableSchema()
        ' IsSchemaInitialized guards the build, so the column list is created and registered only
        ' once, however many records are constructed.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("FM_Area", TableType.Table, DataService.GetInstance("SubSonicProviderFModulares"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_Area As New TableSchema.TableColumn(schema)
            colvarPk_Area.ColumnName = "Pk_Area"
            colvarPk_Area.DataType = DbType.Int32
            colvarPk_Area.MaxLength = 0
            ' The database generates the key, which is why Insert never sets Pk_Area.
            colvarPk_Area.AutoIncrement = true
            colvarPk_Area.IsNullable = false
            colvarPk_Area.IsPrimaryKey = true
            colvarPk_Area.IsForeignKey = false
            colvarPk_Area.IsReadOnly = false
            schema.Columns.Add(colvarPk_Area)
            
            Dim colvarNome As New TableSchema.TableColumn(schema)
            colvarNome.ColumnName = "Nome"
            ' Nome and CodigoArea are non-Unicode text of at most 200 characters, and neither
            ' accepts null.
            colvarNome.DataType = DbType.AnsiString
            colvarNome.MaxLength = 200
            colvarNome.AutoIncrement = false
            colvarNome.IsNullable = false
            colvarNome.IsPrimaryKey = false
            colvarNome.IsForeignKey = false
            colvarNome.IsReadOnly = false
            schema.Columns.Add(colvarNome)
            
            Dim colvarCodigoArea As New TableSchema.TableColumn(schema)
            colvarCodigoArea.ColumnName = "CodigoArea"
            colvarCodigoArea.DataType = DbType.AnsiString
            colvarCodigoArea.MaxLength = 200
            colvarCodigoArea.AutoIncrement = false
            colvarCodigoArea.IsNullable = false
            colvarCodigoArea.IsPrimaryKey = false
            colvarCodigoArea.IsForeignKey = false
            colvarCodigoArea.IsReadOnly = false
            schema.Columns.Add(colvarCodigoArea)
            
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = false
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false
            ' (getdate()) is the column's SQL Server default expression for the current time;
            ' ModifiedOn carries the same default.
            colvarCreatedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarCreatedOn)
            
            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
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
            
            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = false
            ' Only the two user-name columns accept null.
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false
            schema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            schema.Columns.Add(colvarModifiedBy)
            
            ' Once BaseSchema is set, the Schema property returns it without rebuilding.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderFModulares").AddSchema("FM_Area",schema)
        End If
    End Sub
    
    #End Region
    
    #Region "Query Accessor"
	''' <summary>
	''' Reading Schema here ensures the table schema exists before the Query is built on it.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
    #End Region
    
    #Region ".Properties"
    
    <XmlAttribute("Pk_Area")>
    Public Property Pk_Area As Integer 
        Get
            ' Each property reads and writes the record's column values by the name kept in
            ' Columns, so a property is linked to its column only through those strings.
            Return GetColumnValue(Of Integer)(Columns.Pk_Area)
        End Get
        Set
            SetColumnValue(Columns.Pk_Area, value)
        End Set
    End Property
    
    <XmlAttribute("Nome")>
    Public Property Nome As String 
        Get
            Return GetColumnValue(Of String)(Columns.Nome)
        End Get
        Set
            SetColumnValue(Columns.Nome, value)
        End Set
    End Property
    
    <XmlAttribute("CodigoArea")>
    Public Property CodigoArea As String 
        Get
            Return GetColumnValue(Of String)(Columns.CodigoArea)
        End Get
        Set
            SetColumnValue(Columns.CodigoArea, value)
        End Set
    End Property
    
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As Date 
        Get
            Return GetColumnValue(Of Date)(Columns.CreatedOn)
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As Date 
        Get
            Return GetColumnValue(Of Date)(Columns.ModifiedOn)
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
    
    
    #Region "PrimaryKey Methods"
    
    ''' <summary>
    ''' Runs a new query on every call, selecting UnidadeFormacaoCurtaDuracao rows whose
    ''' Fk_Area_Seriacao equals this record's current Pk_Area; nothing is cached.
    ''' </summary>
    Public Function UnidadeFormacaoCurtaDuracaoRecords() As UnidadeFormacaoCurtaDuracaoCollection
        Return New UnidadeFormacaoCurtaDuracaoCollection().Where(UnidadeFormacaoCurtaDuracao.Columns.Fk_Area_Seriacao, Pk_Area).Load()
    End Function

    #End Region
    
    
    
    #Region "ObjectDataSource support"
    
    
	''' <summary>
	''' Inserts a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Insert(varNome As String,varCodigoArea As String,varCreatedOn As Date,varModifiedOn As Date,varCreatedBy As String,varModifiedBy As String)
	    ' A new Area is marked new, so Save inserts a row; Pk_Area stays unset because the
	    ' database generates it.
	    Dim item As New Area()
	    
        item.Nome = varNome
        
        item.CodigoArea = varCodigoArea
        
        item.CreatedOn = varCreatedOn
        
        item.ModifiedOn = varModifiedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedBy = varModifiedBy
        
	    
	    ' Within a web request, the HTTP context user's name is passed to Save; outside one, the
	    ' current thread principal's name is used.
	    If Not System.Web.HttpContext.Current Is Nothing Then
             item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
             item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
	
	''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Update(varPk_Area As Integer,varNome As String,varCodigoArea As String,varCreatedOn As Date,varModifiedOn As Date,varCreatedBy As String,varModifiedBy As String)
	    ' Builds a detached record from the arguments instead of loading the row, so every column,
	    ' CreatedOn and CreatedBy included, is written from the values passed in.
	    Dim item As New Area()
	    
	    item.Pk_Area = varPk_Area
	    
        item.Nome = varNome
        
        item.CodigoArea = varCodigoArea
        
        item.CreatedOn = varCreatedOn
        
        item.ModifiedOn = varModifiedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedBy = varModifiedBy
        
	    ' Clearing IsNew after the key is set makes Save update the row with this Pk_Area instead
	    ' of inserting a new one.
	    item.IsNew = false
	    
	    If Not System.Web.HttpContext.Current Is Nothing Then
             item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
             item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
    
    #End Region
    
    
    #Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that the properties, queries and filters use.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' A VB Structure must have at least one instance member, and shared fields do not count; x
        ''' meets that need and holds no data.
        ''' </summary>
        Dim x As Integer
        
        Public Shared Pk_Area As String = "Pk_Area"
        
        Public Shared Nome As String = "Nome"
        
        Public Shared CodigoArea As String = "CodigoArea"
        
        Public Shared CreatedOn As String = "CreatedOn"
        
        Public Shared ModifiedOn As String = "ModifiedOn"
        
        Public Shared CreatedBy As String = "CreatedBy"
        
        Public Shared ModifiedBy As String = "ModifiedBy"
        
        
    End Structure
    
    #End Region
    
    
    #Region "IActiveRecord Members"
	Public Shared ReadOnly Property Pk_AreaColumn() As TableSchema.TableColumn
		Get
			' These indexes follow the order of the Add calls in GetTableSchema, so reordering or
			' inserting a column there changes which column each accessor returns.
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property CodigoAreaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
    
    Public Sub SetPKValues()
		
    End Sub
    #End Region
    
	''' <summary>
	''' Saves only this record, with no user name passed to Save; no related records are saved.
	''' </summary>
	Public Sub DeepSave()
		Save()
		
	End Sub
    
End Class
End Namespace
