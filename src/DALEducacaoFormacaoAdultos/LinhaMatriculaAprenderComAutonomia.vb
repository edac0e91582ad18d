' Maps the dbo M_LinhaMatriculaAprenderComAutonomia table to an ActiveRecord class, working
' through the "SubSonicProviderEFA" SubSonic provider. The first constructor call or Schema read
' builds a six-column schema while IsSchemaInitialized is False. That schema is stored in
' BaseSchema and registered with the provider so queries can find it by table name. Properties
' read and write values by the column-name strings in the nested Columns structure, while the
' typed-column accessors pick columns by build position. Insert and Update fill a fresh object
' from arguments and save it under the current web or thread user name.
Option Infer On

Imports System
Imports SubSonic.DataService
Imports SubSonic.SqlQuery
Imports SubSonic
Imports System.Xml.Serialization
Imports System.Web
Imports System.Threading
Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' This is an ActiveRecord class which wraps the M_LinhaMatriculaAprenderComAutonomia table.
''' </summary>
<Serializable()> _
Public Class LinhaMatriculaAprenderComAutonomia
    Inherits ActiveRecord(Of LinhaMatriculaAprenderComAutonomia)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Constructor for a new row: schema first, then SetDefaults, then MarkNew so that Save will
    ''' insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps
        InitSetDefaults
        MarkNew
    End Sub
    ''' <summary>
    ''' Skips SetDefaults. Defaults come only from ForceDefaults, and only when useDatabaseDefaults
    ''' is True.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps
        If useDatabaseDefaults Then
            ForceDefaults
        End If
        MarkNew
    End Sub
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub
    ''' <summary>
    ''' Loads an existing row by its primary key, Pk_LinhaMatriculaAprenderComAutonomia, after
    ''' defaults are applied. MarkNew is not called here.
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

    ''' <summary>
    ''' Called at the start of each constructor so the column list exists before any value is
    ''' touched.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
            GetTableSchema()
    End Sub

#End Region
#Region "Schema Accessor"
    ''' <summary>
    ''' Builds the schema on first use, so CreateQuery and the typed-column accessors need no prior
    ''' instance.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
            ' Declares columns only while IsSchemaInitialized is False. Their add order, with the
            ' key at 0 through AvaliacaoDescritiva at 5, is what the typed-column accessors index
            ' by.
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("M_LinhaMatriculaAprenderComAutonomia", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
            
                Dim column As TableSchema.TableColumn
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Pk_LinhaMatriculaAprenderComAutonomia
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "Pk_LinhaMatriculaAprenderComAutonomia"
                column.DataType = DbType.Int32
                column.MaxLength = 0
                column.AutoIncrement = True
                column.IsNullable = false
                column.IsPrimaryKey = true
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Fk_Matricula
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "Fk_Matricula"
                column.DataType = DbType.Int32
                column.MaxLength = 0
                column.AutoIncrement = False
                ' Along with the key, Fk_Matricula and Fk_ModuloTurma_AprenderComAutonomia are the
                ' only columns declared non-nullable.
                column.IsNullable = false
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Fk_ModuloTurma_AprenderComAutonomia
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "Fk_ModuloTurma_AprenderComAutonomia"
                column.DataType = DbType.Int32
                column.MaxLength = 0
                column.AutoIncrement = False
                column.IsNullable = false
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Certificacao
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "Certificacao"
                ' Certificacao is a nullable Boolean column; its property below maps null to
                ' False.
                column.DataType = DbType.Boolean
                column.MaxLength = 0
                column.AutoIncrement = False
                column.IsNullable = true
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Data
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "Data"
                ' Data is a text column of up to 50 ANSI characters, so its property is a String.
                column.DataType = DbType.AnsiString
                column.MaxLength = 50
                column.AutoIncrement = False
                column.IsNullable = true
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' AvaliacaoDescritiva
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "AvaliacaoDescritiva"
                column.DataType = DbType.AnsiString
                column.MaxLength = 500
                column.AutoIncrement = False
                column.IsNullable = true
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ' Assigning BaseSchema ends the Schema property's Nothing check, and AddSchema
                ' registers the same table under its database name.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("M_LinhaMatriculaAprenderComAutonomia", schema)
            End If
        End Sub
    
#End Region
#Region "Query Accessor"
    ''' <summary>
    ''' Returns a Query over this table, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return new Query(Schema)
    End Function
#End Region

#Region "Columns Struct"
    Public Structure Columns
        
        ''' <summary>
        ''' Never read here; it exists because a Visual Basic Structure must contain at least one
        ''' instance member.
        ''' </summary>
        Dim x As Integer
        
        Public Shared Pk_LinhaMatriculaAprenderComAutonomia As String = "Pk_LinhaMatriculaAprenderComAutonomia"
        Public Shared Fk_Matricula As String = "Fk_Matricula"
        Public Shared Fk_ModuloTurma_AprenderComAutonomia As String = "Fk_ModuloTurma_AprenderComAutonomia"
        Public Shared Certificacao As String = "Certificacao"
        Public Shared Data As String = "Data"
        Public Shared AvaliacaoDescritiva As String = "AvaliacaoDescritiva"
        
    End Structure
#End Region
#Region "Properties"
    
    <XmlAttribute("Pk_LinhaMatriculaAprenderComAutonomia")> _
    Public Property Pk_LinhaMatriculaAprenderComAutonomia() As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LinhaMatriculaAprenderComAutonomia)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_LinhaMatriculaAprenderComAutonomia, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_Matricula")> _
    Public Property Fk_Matricula() As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Matricula)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Matricula, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_ModuloTurma_AprenderComAutonomia")> _
    Public Property Fk_ModuloTurma_AprenderComAutonomia() As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_ModuloTurma_AprenderComAutonomia)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_ModuloTurma_AprenderComAutonomia, value)
        End Set
    End Property
    
    <XmlAttribute("Certificacao")> _
    Public Property Certificacao() As Boolean
        Get
            ' An empty Certificacao reads as False, the same as a stored False;
            ' CertificacaoHasValue tells the two apart.
            Dim result = GetColumnValue(Of Boolean?)(Columns.Certificacao)
            return If(result.HasValue, result.Value, false)
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.Certificacao, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Excluded from XML. False stores Nothing. True stores False only if the column is empty, so
    ''' an existing True survives.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CertificacaoHasValue() As Boolean
        Get
           Return Not GetColumnValue(Of Boolean?)(Columns.Certificacao) Is Nothing
        End Get
        Set(value As Boolean)
            Dim result = GetColumnValue(Of Boolean?)(Columns.Certificacao)
            If not value Then
                'unload the property
               SetColumnValue(Columns.Certificacao, Nothing)
            ElseIf value and Not result.HasValue Then
                'load default value
               SetColumnValue(Columns.Certificacao, false)
            End If
        End Set
    End Property
    
    <XmlAttribute("Data")> _
    Public Property Data() As String 
        Get
            Return GetColumnValue(Of String)(Columns.Data)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property
    
    <XmlAttribute("AvaliacaoDescritiva")> _
    Public Property AvaliacaoDescritiva() As String 
        Get
            Return GetColumnValue(Of String)(Columns.AvaliacaoDescritiva)
        End Get
        Set(value As String)
            SetColumnValue(Columns.AvaliacaoDescritiva, value)
        End Set
    End Property
    
#End Region
#Region "Shared Functions"
    '''<summary>
    ''' Inserts a record, can be used with the Object Query Builder
    '''</summary>
    Public Shared Sub Insert(varFk_Matricula as Integer,varFk_ModuloTurma_AprenderComAutonomia as Integer,varCertificacao as Boolean,varData as String,varAvaliacaoDescritiva as String)
        ' Certificacao is a plain Boolean parameter, so every row inserted here has a non-null
        ' value in it. The key is left for the database to generate.
        Dim item as New LinhaMatriculaAprenderComAutonomia()
        
        item.Fk_Matricula = varFk_Matricula
        
        item.Fk_ModuloTurma_AprenderComAutonomia = varFk_ModuloTurma_AprenderComAutonomia
        
        item.Certificacao = varCertificacao
        
        item.Data = varData
        
        item.AvaliacaoDescritiva = varAvaliacaoDescritiva
        
        ' Save gets the web request's user name when an HttpContext exists, and otherwise the
        ' current thread principal's name.
        if HttpContext.Current IsNot Nothing then
        item.Save(HttpContext.Current.User.Identity.Name)
        Else
        item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    '''<summary>
    ''' Updates a record, can be used with the Object Query Builder
    '''</summary>
    Public Shared Sub Update(varPk_LinhaMatriculaAprenderComAutonomia as Integer,varFk_Matricula as Integer,varFk_ModuloTurma_AprenderComAutonomia as Integer,varCertificacao as Boolean,varData as String,varAvaliacaoDescritiva as String)
        ' The constructor marks the object new; IsNew = False below switches Save to an update of
        ' the row keyed by varPk_LinhaMatriculaAprenderComAutonomia. All five other columns are
        ' replaced by the arguments.
        Dim item as New LinhaMatriculaAprenderComAutonomia()
        
               item.Pk_LinhaMatriculaAprenderComAutonomia = varPk_LinhaMatriculaAprenderComAutonomia
        
        item.Fk_Matricula = varFk_Matricula
        
        item.Fk_ModuloTurma_AprenderComAutonomia = varFk_ModuloTurma_AprenderComAutonomia
        
        item.Certificacao = varCertificacao
        
        item.Data = varData
        
        item.AvaliacaoDescritiva = varAvaliacaoDescritiva
        
        item.IsNew = False
        
        if HttpContext.Current IsNot Nothing then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region
#Region "Typed Columns"
    
        
    ''' <summary>
    ''' Position 0 in the schema build order; the accessors that follow use 1 through 5 in the same
    ''' order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LinhaMatriculaAprenderComAutonomiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
        
    Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
        
    Public Shared ReadOnly Property Fk_ModuloTurma_AprenderComAutonomiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
        
    Public Shared ReadOnly Property CertificacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
        
    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
        
    Public Shared ReadOnly Property AvaliacaoDescritivaColumn() As TableSchema.TableColumn
        Get
            ' Index 5, the last of the six columns added.
            Return Schema.Columns(5)
        End Get
    End Property
    
#End Region
End Class
End Namespace
