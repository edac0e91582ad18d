' Maps the FM_Sumario table to a SubSonic ActiveRecord. A shared schema is built once from code
' and registered with the SubSonicProviderFModulares provider. Each column property reads and
' writes its column through GetColumnValue and SetColumnValue, keyed by the names in the Columns
' structure. Every constructor first makes sure the schema exists, then either starts a new record
' with defaults or loads an existing one by key or by a column value. Shared Insert and Update
' helpers fill a fresh instance from their arguments and save it under the current user's name,
' while Ausencia and FModulare follow the foreign keys in each direction.
Imports System
Imports SubSonic
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALFormacoes
''' <summary>
''' This is an ActiveRecord class which wraps the FM_Sumario table.
''' </summary>
<Serializable()> _
Public Class Sumario
    Inherits ActiveRecord(Of Sumario)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Starts a new, unsaved record. The schema must be in place before SetDefaults can apply
    ''' column defaults, and MarkNew makes a later Save insert a row rather than update one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, SetDefaults is not called here. When
    ''' useDatabaseDefaults is True, ForceDefaults is applied instead, so the defaults a new record
    ''' starts with depend on the flag.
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
    ''' Loads the row whose Pk_Sumario equals keyID; defaults are set first and are then overwritten
    ''' by whatever the load finds.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    ''' <summary>
    ''' Loads by matching columnName to columnValue, so columnName must be a database column name as
    ''' held in Columns, for example Columns.SumarioX, whose value is "Sumario".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Every constructor and the Schema property go through here, so the table description exists
    ''' before any column value is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    ''' <summary>
    ''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
    ''' typed column accessors work before any instance has been created.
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
    ''' Builds the table description only while IsSchemaInitialized is False. The order of the Add
    ''' calls fixes each column's position, and the typed column accessors below read those
    ''' positions by index (Pk_Sumario is 0, ModifiedBy is 11), so reordering or inserting an Add
    ''' here shifts them all.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As New TableSchema.Table("FM_Sumario", TableType.Table, DataService.GetInstance("SubSonicProviderFModulares"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns
            Dim colvarPkSumario As New TableSchema.TableColumn(tblSchema)
            colvarPkSumario.ColumnName = "Pk_Sumario"
            colvarPkSumario.DataType = DbType.Int32
            colvarPkSumario.MaxLength = 0
            ' The key is an identity column, so inserts leave it to the database and its value is
            ' only known after Save.
            colvarPkSumario.AutoIncrement = True
            colvarPkSumario.IsNullable = False
            colvarPkSumario.IsPrimaryKey = True
            colvarPkSumario.IsForeignKey = False
            colvarPkSumario.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarPkSumario)
            
            Dim colvarFkFormacaoModularFModular As New TableSchema.TableColumn(tblSchema)
            colvarFkFormacaoModularFModular.ColumnName = "fk_FormacaoModular_FModular"
            colvarFkFormacaoModularFModular.DataType = DbType.Int32
            colvarFkFormacaoModularFModular.MaxLength = 0
            colvarFkFormacaoModularFModular.AutoIncrement = False
            colvarFkFormacaoModularFModular.IsNullable = False
            colvarFkFormacaoModularFModular.IsPrimaryKey = False
            colvarFkFormacaoModularFModular.IsForeignKey = True
            colvarFkFormacaoModularFModular.IsReadOnly = False
            
            ' DefaultSetting holds a SQL Server default expression as text, here the constant 0;
            ' CreatedOn and ModifiedOn below use getdate().
            colvarFkFormacaoModularFModular.DefaultSetting = "((0))"
            
            ' Links the column to FM_FModulares, the table whose key the FModulare property looks
            ' up.
            colvarFkFormacaoModularFModular.ForeignKeyTableName = "FM_FModulares"
            tblSchema.Columns.Add(colvarFkFormacaoModularFModular)
            
            Dim colvarData As New TableSchema.TableColumn(tblSchema)
            colvarData.ColumnName = "Data"
            ' Data, DataEscritaSumario, HoraInicio and HoraFim are stored as AnsiString of up to
            ' 200 characters rather than as date types, so their properties pass text through with
            ' no parsing or checking.
            colvarData.DataType = DbType.AnsiString
            colvarData.MaxLength = 200
            colvarData.AutoIncrement = False
            colvarData.IsNullable = False
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarData)
            
            Dim colvarDataEscritaSumario As New TableSchema.TableColumn(tblSchema)
            colvarDataEscritaSumario.ColumnName = "DataEscritaSumario"
            colvarDataEscritaSumario.DataType = DbType.AnsiString
            colvarDataEscritaSumario.MaxLength = 200
            colvarDataEscritaSumario.AutoIncrement = False
            colvarDataEscritaSumario.IsNullable = False
            colvarDataEscritaSumario.IsPrimaryKey = False
            colvarDataEscritaSumario.IsForeignKey = False
            colvarDataEscritaSumario.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarDataEscritaSumario)
            
            Dim colvarHoraInicio As New TableSchema.TableColumn(tblSchema)
            colvarHoraInicio.ColumnName = "HoraInicio"
            colvarHoraInicio.DataType = DbType.AnsiString
            colvarHoraInicio.MaxLength = 200
            colvarHoraInicio.AutoIncrement = False
            colvarHoraInicio.IsNullable = False
            colvarHoraInicio.IsPrimaryKey = False
            colvarHoraInicio.IsForeignKey = False
            colvarHoraInicio.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarHoraInicio)
            
            Dim colvarHoraFim As New TableSchema.TableColumn(tblSchema)
            colvarHoraFim.ColumnName = "HoraFim"
            colvarHoraFim.DataType = DbType.AnsiString
            colvarHoraFim.MaxLength = 200
            colvarHoraFim.AutoIncrement = False
            colvarHoraFim.IsNullable = False
            colvarHoraFim.IsPrimaryKey = False
            colvarHoraFim.IsForeignKey = False
            colvarHoraFim.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarHoraFim)
            
            Dim colvarSumarioX As New TableSchema.TableColumn(tblSchema)
            ' The database column is named Sumario, like the class. A VB member cannot share its
            ' class's name, so the property and the Columns field are called SumarioX while the
            ' column name stays Sumario.
            colvarSumarioX.ColumnName = "Sumario"
            colvarSumarioX.DataType = DbType.AnsiString
            colvarSumarioX.MaxLength = 200
            colvarSumarioX.AutoIncrement = False
            colvarSumarioX.IsNullable = False
            colvarSumarioX.IsPrimaryKey = False
            colvarSumarioX.IsForeignKey = False
            colvarSumarioX.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarSumarioX)
            
            Dim colvarNumeroSumario As New TableSchema.TableColumn(tblSchema)
            colvarNumeroSumario.ColumnName = "NumeroSumario"
            colvarNumeroSumario.DataType = DbType.Int32
            colvarNumeroSumario.MaxLength = 0
            colvarNumeroSumario.AutoIncrement = False
            colvarNumeroSumario.IsNullable = False
            colvarNumeroSumario.IsPrimaryKey = False
            colvarNumeroSumario.IsForeignKey = False
            colvarNumeroSumario.IsReadOnly = False
            
            colvarNumeroSumario.DefaultSetting = "((0))"
            
            tblSchema.Columns.Add(colvarNumeroSumario)
            
            Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = False
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            colvarCreatedOn.DefaultSetting = "(getdate())"
            
            tblSchema.Columns.Add(colvarCreatedOn)
            
            Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = False
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            colvarModifiedOn.DefaultSetting = "(getdate())"
            
            tblSchema.Columns.Add(colvarModifiedOn)
            
            Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            ' CreatedBy and ModifiedBy are the only nullable columns, so they are the only values
            ' that may stay Nothing when the record is saved.
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            tblSchema.Columns.Add(colvarModifiedBy)
            
            ' Registering the schema under the name FM_Sumario lets queries built elsewhere on the
            ' same provider find this table by name.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderFModulares").AddSchema("FM_Sumario",tblSchema)
        End If
    End Sub
    ''' <summary>
    ''' Returns a query over FM_Sumario; going through Schema makes sure the table description is
    ''' built first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' Each property below keeps its value in the record's column collection, addressed by the name
    ''' in Columns, and that collection is what Save writes out.
    ''' </summary>
    <XmlAttribute("Pk_Sumario")> _
    Public Property Pk_Sumario() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Sumario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Sumario, value)
        End Set
    End Property
  
    ''' <summary>
    ''' The property name starts with an upper-case F, while the column, and
    ''' Columns.Fk_FormacaoModular_FModular, use fk_FormacaoModular_FModular.
    ''' </summary>
    <XmlAttribute("Fk_FormacaoModular_FModular")> _
    Public Property Fk_FormacaoModular_FModular() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_FormacaoModular_FModular)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FormacaoModular_FModular, value)
        End Set
    End Property
  
    <XmlAttribute("Data")> _
    Public Property Data() As String
        Get
            Return GetColumnValue(Of String)(Columns.Data)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property
  
    <XmlAttribute("DataEscritaSumario")> _
    Public Property DataEscritaSumario() As String
        Get
            Return GetColumnValue(Of String)(Columns.DataEscritaSumario)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DataEscritaSumario, value)
        End Set
    End Property
  
    <XmlAttribute("HoraInicio")> _
    Public Property HoraInicio() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraInicio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraInicio, value)
        End Set
    End Property
  
    <XmlAttribute("HoraFim")> _
    Public Property HoraFim() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraFim)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraFim, value)
        End Set
    End Property
  
    ''' <summary>
    ''' The XML attribute is named SumarioX, so serialized records name this value differently from
    ''' the database column Sumario.
    ''' </summary>
    <XmlAttribute("SumarioX")> _
    Public Property SumarioX() As String
        Get
            Return GetColumnValue(Of String)(Columns.SumarioX)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.SumarioX, value)
        End Set
    End Property
  
    <XmlAttribute("NumeroSumario")> _
    Public Property NumeroSumario() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.NumeroSumario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroSumario, value)
        End Set
    End Property
  
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
  
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
  
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
  
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
  
#End Region
    
#Region "ForeignKey Properties"
    
    ''' <summary>
    ''' Runs a query on each call for the Ausencium rows whose Fk_Sumario_FModular equals this
    ''' record's Pk_Sumario. It returns them in a new collection, which is empty if none match, and
    ''' LoadAndCloseReader closes the reader.
    ''' </summary>
    Public Function Ausencia() As AusenciumCollection
        Dim coll as New AusenciumCollection()
        Dim qry as Query = New Query (Ausencium.Schema)
                qry.Where(Ausencium.Columns.Fk_Sumario_FModular,Pk_Sumario)
                coll.LoadAndCloseReader(qry.ExecuteReader)
                return coll
    End Function
    ''' <summary>
    ''' The getter fetches the parent row by fk_FormacaoModular_FModular on every read rather than
    ''' caching it. The setter only copies value.Pk_FModulares into the foreign key column, so value
    ''' must not be Nothing, and nothing is stored until Save runs.
    ''' </summary>
    Public Property FModulare As FModulare 
        Get
            Return FModulare.FetchByID(Me.Fk_FormacaoModular_FModular)
        End Get
        Set(ByVal value As FModulare)
            SetColumnValue("fk_FormacaoModular_FModular", value.Pk_FModulares)
        End Set
    End Property
#End Region

#Region "Helpers"
    ''' <summary>
    ''' Builds a new record from the arguments and saves it at once; Pk_Sumario is not taken because
    ''' the database assigns it. The name passed to Save comes from the web request's user when
    ''' there is a request, and otherwise from the thread's principal, so the helper works both
    ''' inside and outside ASP.NET.
    ''' </summary>
    Public Shared Sub Insert(varFk_FormacaoModular_FModular as Integer,varData as String,varDataEscritaSumario as String,varHoraInicio as String,varHoraFim as String,varSumarioX as String,varNumeroSumario as Integer,varCreatedOn as DateTime,varModifiedOn as DateTime,varCreatedBy as String,varModifiedBy as String)
        Dim item As New Sumario()

        item.Fk_FormacaoModular_FModular = varFk_FormacaoModular_FModular
        item.Data = varData
        item.DataEscritaSumario = varDataEscritaSumario
        item.HoraInicio = varHoraInicio
        item.HoraFim = varHoraFim
        item.SumarioX = varSumarioX
        item.NumeroSumario = varNumeroSumario
        item.CreatedOn = varCreatedOn
        item.ModifiedOn = varModifiedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedBy = varModifiedBy
    
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Overwrites every column of the row whose key is varPk_Sumario without loading that row
    ''' first, so an argument left at Nothing or 0 is written exactly as given.
    ''' </summary>
    Public Shared Sub Update(varPk_Sumario as Integer,varFk_FormacaoModular_FModular as Integer,varData as String,varDataEscritaSumario as String,varHoraInicio as String,varHoraFim as String,varSumarioX as String,varNumeroSumario as Integer,varCreatedOn as DateTime,varModifiedOn as DateTime,varCreatedBy as String,varModifiedBy as String)
        Dim item As New Sumario()

        item.Pk_Sumario = varPk_Sumario
        item.Fk_FormacaoModular_FModular = varFk_FormacaoModular_FModular
        item.Data = varData
        item.DataEscritaSumario = varDataEscritaSumario
        item.HoraInicio = varHoraInicio
        item.HoraFim = varHoraFim
        item.SumarioX = varSumarioX
        item.NumeroSumario = varNumeroSumario
        item.CreatedOn = varCreatedOn
        item.ModifiedOn = varModifiedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedBy = varModifiedBy
    
        ' Clearing IsNew makes Save issue an update keyed by Pk_Sumario; the constructor called
        ' MarkNew, so without this step Save would try to insert a new row.
        item.IsNew = false
        
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region

#Region "Typed Columns"
    ''' <summary>
    ''' Each accessor returns the schema column at a fixed index, which is only correct while
    ''' GetTableSchema adds the columns in this same order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_SumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_FormacaoModular_FModularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataEscritaSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property HoraFimColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property SumarioXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumeroSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
#End Region

#Region "Update PK Collections"
    Public Sub SetPKValues()
    End Sub
#End Region

#Region "Deep Save"
    ''' <summary>
    ''' Saves only this record; Ausencia and FModulare are fetched on demand and held nowhere, so
    ''' there are no related objects to save with it.
    ''' </summary>
    Public Sub DeepSave()
        Save()
    End Sub
#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used by the properties, LoadByParam and queries; SumarioX
    ''' maps to the column named Sumario.
    ''' </summary>
    Public Structure Columns
        
            ''' <summary>
            ''' A VB structure must declare at least one instance member, so this field lets Columns
            ''' compile while all of its real content is shared.
            ''' </summary>
            Dim x as integer
        Public Shared Pk_Sumario As String = "Pk_Sumario"
        Public Shared Fk_FormacaoModular_FModular As String = "fk_FormacaoModular_FModular"
        Public Shared Data As String = "Data"
        Public Shared DataEscritaSumario As String = "DataEscritaSumario"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraFim As String = "HoraFim"
        Public Shared SumarioX As String = "Sumario"
        Public Shared NumeroSumario As String = "NumeroSumario"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region
    
End Class
End Namespace
