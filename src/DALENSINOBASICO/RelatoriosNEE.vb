' Maps rows of the E_RelatoriosNEE table in the dbo schema to objects through the SubSonic
' ActiveRecord base class. A five-column table schema is built once and stored in BaseSchema, then
' registered with the SubSonicProviderEnsinoBasico provider. The constructors, Schema, CreateQuery
' and the column accessor properties all reach that schema through SetSQLProps. Typed properties
' read and write column values by the names held in Columns. The shared Insert and Update methods
' fill a fresh instance and save it under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Query
Imports SubSonic.DataService
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Linq.Expressions


Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' This is an ActiveRecord class which wraps the E_RelatoriosNEE table.
'''</summary>
<Serializable()> _
Public Class RelatoriosNEE
    Inherits ActiveRecord(Of RelatoriosNEE)
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds a new unsaved record with the SetDefaults values applied; MarkNew makes a later Save
    ''' insert a row.
    ''' </summary>
    Public Sub New()
        MyBase.New
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is False no defaults are applied at all, unlike the parameterless
    ''' constructor; when True, ForceDefaults runs in place of SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        MyBase.New
        SetSQLProps()
        If useDatabaseDefaults = True Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub
    
    ''' <summary>
    ''' Defaults are applied first, then LoadByKey loads the record whose key equals keyID over
    ''' them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        MyBase.New
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads the record by matching the named column to columnValue instead of by the primary key.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        MyBase.New
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Each constructor calls this first, so the schema exists before any column value is read or
    ''' written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
#End Region
    
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema lazily on first access, so shared callers such as CreateQuery and the
    ''' column accessors work before any instance is constructed.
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
    ''' The build runs only while IsSchemaInitialized is False, so repeated calls reuse the first
    ''' schema.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New  TableSchema.Table("E_RelatoriosNEE", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_RelatorioNEE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_RelatorioNEE.ColumnName = "Pk_RelatorioNEE"
            colvarPk_RelatorioNEE.DataType = DbType.Int32
            colvarPk_RelatorioNEE.MaxLength = 0
            ' Auto-increment primary key: Insert never sets it, and Update depends on it to
            ' identify the row.
            colvarPk_RelatorioNEE.AutoIncrement = True
            colvarPk_RelatorioNEE.IsNullable = False
            colvarPk_RelatorioNEE.IsPrimaryKey = True
            colvarPk_RelatorioNEE.IsForeignKey = False
            colvarPk_RelatorioNEE.IsReadOnly = False
            
            schema.Columns.Add(colvarPk_RelatorioNEE)
            
            Dim colvarRelatorio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRelatorio.ColumnName = "Relatorio"
            colvarRelatorio.DataType = DbType.AnsiString
            ' Relatorio is a non-Unicode string capped at 2000 characters; it and the three
            ' columns after it allow NULL.
            colvarRelatorio.MaxLength = 2000
            colvarRelatorio.AutoIncrement = False
            colvarRelatorio.IsNullable = True
            colvarRelatorio.IsPrimaryKey = False
            colvarRelatorio.IsForeignKey = False
            colvarRelatorio.IsReadOnly = False
            
            schema.Columns.Add(colvarRelatorio)
            
            Dim colvarFk_ProcessoNEE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_ProcessoNEE.ColumnName = "Fk_ProcessoNEE"
            colvarFk_ProcessoNEE.DataType = DbType.Int32
            colvarFk_ProcessoNEE.MaxLength = 0
            colvarFk_ProcessoNEE.AutoIncrement = False
            colvarFk_ProcessoNEE.IsNullable = True
            colvarFk_ProcessoNEE.IsPrimaryKey = False
            ' Fk_ProcessoNEE is declared as an ordinary column, not a foreign key, so the schema
            ' describes no link to another table.
            colvarFk_ProcessoNEE.IsForeignKey = False
            colvarFk_ProcessoNEE.IsReadOnly = False
            
            schema.Columns.Add(colvarFk_ProcessoNEE)
            
            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            
            schema.Columns.Add(colvarAnoLectivo)
            
            Dim colvarDataRelatorio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataRelatorio.ColumnName = "DataRelatorio"
            colvarDataRelatorio.DataType = DbType.DateTime
            colvarDataRelatorio.MaxLength = 0
            colvarDataRelatorio.AutoIncrement = False
            colvarDataRelatorio.IsNullable = True
            colvarDataRelatorio.IsPrimaryKey = False
            colvarDataRelatorio.IsForeignKey = False
            colvarDataRelatorio.IsReadOnly = False
            
            schema.Columns.Add(colvarDataRelatorio)
            
            ' The order of the Add calls above fixes indexes 0 to 4, which the column accessor
            ' properties at the end of the class rely on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("E_RelatoriosNEE",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a query over this table, built from the lazily created schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region
    
#Region "Props"
    
    <XmlAttribute("Pk_RelatorioNEE")> _
    Public Property Pk_RelatorioNEE() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_RelatorioNEE)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_RelatorioNEE, value)
        End Set
    End Property
    
    <XmlAttribute("Relatorio")> _
    Public Property Relatorio() As String
        Get
            Return GetColumnValue(Of String)(Columns.Relatorio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Relatorio, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_ProcessoNEE")> _
    Public Property Fk_ProcessoNEE() As Integer
        Get
            ' A NULL column reads as 0, so only Fk_ProcessoNEEHasValue can tell NULL from a stored
            ' 0.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProcessoNEE)
            Return If(result Is Nothing, CType(0, Integer), result)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ProcessoNEE, value)
        End Set
    End Property
    ''' <summary>
    ''' The getter reports whether the column is non-NULL. Setting False writes NULL. Setting True
    ''' writes 0 only when the column is currently NULL, so an existing value such as 12 stays 12.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ProcessoNEEHasValue() As Boolean
        Get 
            Return if(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProcessoNEE) Is Nothing, false, true)
        End Get
        Set 
            Dim curValue As Nullable(Of Integer) = GetColumnValue(Of  Nullable(Of Integer))(Columns.Fk_ProcessoNEE)
            If value = false Then
                SetColumnValue(Columns.Fk_ProcessoNEE, Nothing)
            Elseif value = true And curValue is Nothing Then
                SetColumnValue(Columns.Fk_ProcessoNEE, CType(0, Integer))
            End If
        End Set
    End Property
    
    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            Return If(result Is Nothing, CType(0, Integer), result)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property
    ''' <summary>
    ''' Same rules as Fk_ProcessoNEEHasValue, applied to AnoLectivo: False writes NULL, and True on
    ''' NULL stores 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get 
            Return if(GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing, false, true)
        End Get
        Set 
            Dim curValue As Nullable(Of Integer) = GetColumnValue(Of  Nullable(Of Integer))(Columns.AnoLectivo)
            If value = false Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            Elseif value = true And curValue is Nothing Then
                SetColumnValue(Columns.AnoLectivo, CType(0, Integer))
            End If
        End Set
    End Property
    
    <XmlAttribute("DataRelatorio")> _
    Public Property DataRelatorio() As DateTime
        Get
            Dim result As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataRelatorio)
            ' A NULL date reads as 1 January 1900, so that date cannot be told from NULL without
            ' DataRelatorioHasValue.
            Return If(result Is Nothing, CType(#1/1/1900#, Date), result)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataRelatorio, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DataRelatorioHasValue() As Boolean
        Get 
            Return if(GetColumnValue(Of Nullable(Of Date))(Columns.DataRelatorio) Is Nothing, false, true)
        End Get
        Set 
            ' Setting True on a NULL column stores 1 January 1900, the same value the getter
            ' already returns for NULL. The read value therefore does not change, but HasValue
            ' becomes True.
            Dim curValue As Nullable(Of Date) = GetColumnValue(Of  Nullable(Of Date))(Columns.DataRelatorio)
            If value = false Then
                SetColumnValue(Columns.DataRelatorio, Nothing)
            Elseif value = true And curValue is Nothing Then
                SetColumnValue(Columns.DataRelatorio, CType(#1/1/1900#, Date))
            End If
        End Set
    End Property
    
#End Region
    

    
    '''<summary>
    '''Inserts a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Insert(ByVal varRelatorio As String,ByVal varFk_ProcessoNEE As Integer,ByVal varAnoLectivo As Integer,ByVal varDataRelatorio As DateTime)
        ' The primary key is left unset so the auto-increment column supplies it when the row is
        ' saved.
        Dim item As RelatoriosNEE = New RelatoriosNEE()
        
        item.Relatorio = varRelatorio
        
        item.Fk_ProcessoNEE = varFk_ProcessoNEE
        
        item.AnoLectivo = varAnoLectivo
        
        item.DataRelatorio = varDataRelatorio
        
    
        ' Saves under the web request's user when an HttpContext exists, otherwise under the
        ' current thread principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    '''<summary>
    '''Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(ByVal varPk_RelatorioNEE As Integer,ByVal varRelatorio As String,ByVal varFk_ProcessoNEE As Integer,ByVal varAnoLectivo As Integer,ByVal varDataRelatorio As DateTime)
        ' Built with the parameterless constructor, so it starts marked new with defaults and is
        ' not loaded from the database; every column is then overwritten from the arguments.
        Dim item As RelatoriosNEE = New RelatoriosNEE()
        
        item.Pk_RelatorioNEE = varPk_RelatorioNEE
        
        item.Relatorio = varRelatorio
        
        item.Fk_ProcessoNEE = varFk_ProcessoNEE
        
        item.AnoLectivo = varAnoLectivo
        
        item.DataRelatorio = varDataRelatorio
        
        ' Clearing IsNew after the constructor's MarkNew makes Save update the row keyed by
        ' varPk_RelatorioNEE instead of inserting. Integer and date arguments are written as
        ' given, so this method can never store NULL in those columns.
        item.IsNew = false
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#Region "Columns Struct"
    ''' <summary>
    ''' Column names used as keys by GetColumnValue and SetColumnValue; they must match the
    ''' ColumnName values set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        
        Dim x as Integer
        
        Public Shared Pk_RelatorioNEE As String = "Pk_RelatorioNEE"
        Public Shared Relatorio As String = "Relatorio"
        Public Shared Fk_ProcessoNEE As String = "Fk_ProcessoNEE"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared DataRelatorio As String = "DataRelatorio"
        
    End Structure
    
#End Region
    
    ''' <summary>
    ''' Indexes follow the order columns were added in GetTableSchema, from 0 for Pk_RelatorioNEE to
    ''' 4 for DataRelatorio.
    ''' </summary>
    Public Shared ReadOnly Property Pk_RelatorioNEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)     
        End Get
    End Property
    
    Public Shared ReadOnly Property RelatorioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)     
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_ProcessoNEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)     
        End Get
    End Property
    
    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)     
        End Get
    End Property
    
    Public Shared ReadOnly Property DataRelatorioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)     
        End Get
    End Property
    
End Class
End Namespace
