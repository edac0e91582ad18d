' Maps rows of the dbo.C_BotoesImpressaoVisiveis table to objects through SubSonic's ActiveRecord
' base, with one typed property per column. Every constructor first calls SetSQLProps, which
' builds the shared column schema once and registers it with the SubSonicProviderEnsinoBasico
' provider, so the schema exists before any default or load touches a column. Properties read and
' write values by the column-name strings kept in the Columns structure. Nullable Integer, Boolean
' and DateTime columns expose a non-null value with a fixed fallback, plus a companion HasValue
' flag that tells NULL apart from a real value. The shared Insert and Update helpers fill a fresh
' instance from arguments and save it under the current user's name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

'''<summary>
''' Record class for the C_BotoesImpressaoVisiveis table.
'''</summary>
<Serializable()> _
Public Class BotoesImpressaoVisivei
    Inherits ActiveRecord(Of BotoesImpressaoVisivei)
    
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Constructor for a new row: InitSetDefaults runs the base SetDefaults before MarkNew marks
    ''' the object as new, so Save will insert it. Insert builds its object through this
    ''' constructor.
    ''' </summary>
    Public Sub New()
      
        SetSQLProps()     
        InitSetDefaults()
        MarkNew()
        
    End Sub
    
    ''' <summary>
    ''' With useDatabaseDefaults False, neither SetDefaults nor ForceDefaults runs, so columns start
    ''' without defaults. Either way the object is marked new.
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
    ''' Reads an existing row by its primary key value. Defaults are set before the load runs, and
    ''' the object is not marked new.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
   
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
        
    End Sub
    
    ''' <summary>
    ''' Reads a row by matching one column, named as in Columns, against the given value.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
        
    End Sub
    
    ''' <summary>
    ''' Shared so that Schema and the constructors can call it without an instance. It only
    ''' delegates to GetTableSchema, whose guard makes repeated calls do nothing.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
#End Region
    
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first access. This lets shared callers such as CreateQuery and the
    ''' typed column accessors work before any instance exists.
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
    ''' The body runs only while IsSchemaInitialized is false. The order of the Columns.Add calls
    ''' below fixes the indexes used by the typed column accessors: 0 for the key through 8 for
    ''' Certificacao. Inserting or reordering a column here must be mirrored in those accessors.
    ''' </summary>
    Private Shared Sub GetTableSchema()   
        If Not IsSchemaInitialized Then       
            'Schema declaration
            Dim schemaTable As TableSchema.Table
            ' The table is bound to the provider named SubSonicProviderEnsinoBasico. The same name
            ' is used when the schema is registered at the end of this method.
            schemaTable = New TableSchema.Table("C_BotoesImpressaoVisiveis", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarPkBotoesImpressaoVisiveis As New TableSchema.TableColumn(schemaTable)
            colvarPkBotoesImpressaoVisiveis.ColumnName = "PK_BotoesImpressaoVisiveis"
            colvarPkBotoesImpressaoVisiveis.DataType = DbType.Int32
            colvarPkBotoesImpressaoVisiveis.MaxLength = 0
            ' Identity key: the database assigns the value on insert, which is why Insert never
            ' sets it.
            colvarPkBotoesImpressaoVisiveis.AutoIncrement = True
            colvarPkBotoesImpressaoVisiveis.IsNullable = False
            colvarPkBotoesImpressaoVisiveis.IsPrimaryKey = True
            colvarPkBotoesImpressaoVisiveis.IsForeignKey = False
            colvarPkBotoesImpressaoVisiveis.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkBotoesImpressaoVisiveis)
            
            Dim colvarCodControlo As New TableSchema.TableColumn(schemaTable)
            colvarCodControlo.ColumnName = "Cod_Controlo"
            colvarCodControlo.DataType = DbType.Int32
            colvarCodControlo.MaxLength = 0
            colvarCodControlo.AutoIncrement = False
            colvarCodControlo.IsNullable = True
            colvarCodControlo.IsPrimaryKey = False
            colvarCodControlo.IsForeignKey = False
            colvarCodControlo.IsReadOnly = False
            schemaTable.Columns.Add(colvarCodControlo)
            
            Dim colvarReportButton As New TableSchema.TableColumn(schemaTable)
            colvarReportButton.ColumnName = "ReportButton"
            colvarReportButton.DataType = DbType.AnsiString
            colvarReportButton.MaxLength = 50
            colvarReportButton.AutoIncrement = False
            colvarReportButton.IsNullable = True
            colvarReportButton.IsPrimaryKey = False
            colvarReportButton.IsForeignKey = False
            colvarReportButton.IsReadOnly = False
            schemaTable.Columns.Add(colvarReportButton)
            
            Dim colvarVisivel As New TableSchema.TableColumn(schemaTable)
            colvarVisivel.ColumnName = "Visivel"
            colvarVisivel.DataType = DbType.Boolean
            colvarVisivel.MaxLength = 0
            colvarVisivel.AutoIncrement = False
            colvarVisivel.IsNullable = True
            colvarVisivel.IsPrimaryKey = False
            colvarVisivel.IsForeignKey = False
            colvarVisivel.IsReadOnly = False
            schemaTable.Columns.Add(colvarVisivel)
            
            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)
            
            Dim colvarCertificacao As New TableSchema.TableColumn(schemaTable)
            colvarCertificacao.ColumnName = "Certificacao"
            colvarCertificacao.DataType = DbType.AnsiString
            colvarCertificacao.MaxLength = 250
            colvarCertificacao.AutoIncrement = False
            colvarCertificacao.IsNullable = True
            colvarCertificacao.IsPrimaryKey = False
            colvarCertificacao.IsForeignKey = False
            colvarCertificacao.IsReadOnly = False
            schemaTable.Columns.Add(colvarCertificacao)
            
            ' Once BaseSchema is assigned, Schema returns this table. Registering it with the
            ' provider under the table name lets queries built against that name find the columns.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_BotoesImpressaoVisiveis", schemaTable)
        End If
    End Sub
    
    ''' <summary>
    ''' Goes through Schema rather than BaseSchema, so the schema is built even if no instance has
    ''' been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
   
#End Region
    
#Region "Props"
    
    ''' <summary>
    ''' The XML attribute is spelled Pk_, while the database column name held in Columns is spelled
    ''' PK_.
    ''' </summary>
    <XmlAttribute("Pk_BotoesImpressaoVisiveis")> _
    Public Property Pk_BotoesImpressaoVisiveis() As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_BotoesImpressaoVisiveis)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_BotoesImpressaoVisiveis, value)
        End Set
    End Property
    
    
    <XmlAttribute("Cod_Controlo")> _
    Public Property Cod_Controlo() As Integer 
        Get
            ' A NULL in the database reads as 0, so this getter cannot tell NULL from a stored 0.
            ' Cod_ControloHasValue makes that distinction.
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Cod_Controlo)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Cod_Controlo, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Cod_ControloHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Cod_Controlo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores NULL. Setting True stores 0 only when the column is currently
            ' NULL and leaves an existing value alone. For example, with Cod_Controlo at 7,
            ' setting True keeps 7. With NULL, setting True stores 0, and the getter still returns
            ' 0.
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Cod_Controlo)
            If Not value Then
                SetColumnValue(Columns.Cod_Controlo, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Cod_Controlo, 0)
            End If
        End Set
    End Property
    
    
    <XmlAttribute("ReportButton")> _
    Public Property ReportButton() As String 
        Get
            Return GetColumnValue(Of String)(Columns.ReportButton)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ReportButton, value)
        End Set
    End Property
    
    
    <XmlAttribute("Visivel")> _
    Public Property Visivel() As Boolean 
        Get
            ' A NULL reads as False, so a stored False and a missing value look the same here. Use
            ' VisivelHasValue to tell them apart.
            Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Visivel)
            If Not columnValue.HasValue Then
                Return False
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Visivel, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property VisivelHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.Visivel).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same rules as Cod_ControloHasValue: False stores NULL, and True on a NULL column
            ' stores False.
            Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Visivel)
            If Not value Then
                SetColumnValue(Columns.Visivel, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.Visivel, False)
            End If
        End Set
    End Property
    
    
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime 
        Get
            ' A NULL reads as 1 January 1900, a fixed fallback rather than DateTime.MinValue. Code
            ' that compares dates should check CreatedOnHasValue first.
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores NULL. True on a NULL column stores 1 January 1900, the same value the
            ' getter falls back to, so the date seen through CreatedOn does not change.
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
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
    
    
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime 
        Get
            ' A NULL reads as 1 January 1900, as with CreatedOn. ModifiedOnHasValue tells a stored
            ' value from the fallback.
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores NULL. True on a NULL column stores the 1900 fallback date, and an
            ' existing date is kept.
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not columnValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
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
    
    
    <XmlAttribute("Certificacao")> _
    Public Property Certificacao() As String 
        Get
            Return GetColumnValue(Of String)(Columns.Certificacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Certificacao, value)
        End Set
    End Property
    
#End Region
    
#Region "Insert Methods"
    
    #Region "Insert an object from Values"   
    ''' <summary>
    ''' Builds the object through the parameterless constructor, so it is marked new and the key is
    ''' left to the database. The Integer, Boolean and DateTime arguments are always stored as
    ''' concrete values, so this method never writes NULL to those columns.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCod_Controlo As Integer,varReportButton As String,varVisivel As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varCertificacao As String)
    	Dim item As New BotoesImpressaoVisivei()
    	
        item.Cod_Controlo = varCod_Controlo    
        item.ReportButton = varReportButton    
        item.Visivel = varVisivel    
        item.CreatedOn = varCreatedOn    
        item.CreatedBy = varCreatedBy    
        item.ModifiedOn = varModifiedOn    
        item.ModifiedBy = varModifiedBy    
        item.Certificacao = varCertificacao
    	
        ' The name passed to Save comes from the web request's user when running under ASP.NET,
        ' and otherwise from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
	
	#End Region

	#Region "Update an object from Values"    
	''' <summary>
	''' Creates a blank object instead of loading the row, sets the key and every column from the
	''' arguments, then saves it as an existing row. Callers must pass the current values of every
	''' column they want to keep, because each one is assigned from the arguments.
	''' </summary>
	Public Shared Sub Update(ByVal varPk_BotoesImpressaoVisiveis As Integer,varCod_Controlo As Integer,varReportButton As String,varVisivel As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varCertificacao As String)
	    Dim item As New BotoesImpressaoVisivei()
	
	    item.Pk_BotoesImpressaoVisiveis = varPk_BotoesImpressaoVisiveis 
	    
	    item.Cod_Controlo = varCod_Controlo
	    item.ReportButton = varReportButton
	    item.Visivel = varVisivel
	    item.CreatedOn = varCreatedOn
	    item.CreatedBy = varCreatedBy
	    item.ModifiedOn = varModifiedOn
	    item.ModifiedBy = varModifiedBy
	    item.Certificacao = varCertificacao
	    ' The parameterless constructor marked the object as new. Without this line, Save would
	    ' attempt an insert instead of updating the row with this key.
	    item.IsNew = False
	
	    ' Same source of the saving user's name as in Insert.
	    If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
			
	#End Region
	
#End Region
    
#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_BotoesImpressaoVisiveisColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is the first column added in GetTableSchema. Each accessor below depends on
            ' that add order.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Cod_ControloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ReportButtonColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property VisivelColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property CertificacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' Column names as shared strings. The property accessors and the schema builder both use these
    ''' exact names, and callers of LoadByParam can use them too.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance member. All the other
        ''' fields here are Shared.
        ''' </summary>
        Dim x As Integer
        
        Public Shared Pk_BotoesImpressaoVisiveis As String = "PK_BotoesImpressaoVisiveis"
        Public Shared Cod_Controlo As String = "Cod_Controlo"
        Public Shared ReportButton As String = "ReportButton"
        Public Shared Visivel As String = "Visivel"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Certificacao As String = "Certificacao"
        
    End Structure
    
#End Region
    
End Class
End Namespace
