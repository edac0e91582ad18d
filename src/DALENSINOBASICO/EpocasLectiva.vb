' Maps the dbo.A_EpocasLectivas table onto a SubSonic active-record entity. Its column schema is
' built once, stored in BaseSchema and registered with the "SubSonicProviderEnsinoBasico"
' provider. Every constructor builds that schema first and then sets defaults, forces database
' defaults or loads a row. Typed properties read and write values through GetColumnValue and
' SetColumnValue, keyed by the names in the Columns structure. Nullable columns come back as plain
' values with a fallback, and companion HasValue properties tell a real null apart from that
' fallback. The shared Insert and Update methods build a record from their arguments and save it
' under the current web user or thread principal name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
'''Entity class which represents the underlying table: A_EpocasLectivas.
''' </summary>
<Serializable()> _
Public Class EpocasLectiva
    Inherits ActiveRecord(Of EpocasLectiva)
#Region " .ctors and Default Settings "

    ''' <summary>
    ''' Creates an unsaved record: the schema is ensured, column defaults are applied, and the
    ''' record is marked new so a later Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips InitSetDefaults entirely, so with useDatabaseDefaults False the record starts with no
    ''' defaults set at all; only a True flag calls ForceDefaults.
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
    ''' Loads an existing row whose primary key equals keyID; defaults are set first, then replaced
    ''' by whatever the load reads.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching one column, given by name such as Columns.Designacao, to
    ''' columnValue.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the shared schema exists before the base class
    ''' touches any column.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region " Schema and Query Accessor  "
''' <summary>
''' Builds the schema on first access, so the shared column accessors and CreateQuery work without
''' any instance having been constructed.
''' </summary>
public shared ReadOnly Property Schema() As TableSchema.Table
    Get
        If BaseSchema Is Nothing Then
            SetSQLProps()
        End If
        Return BaseSchema
    End Get
End Property

''' <summary>
''' The IsSchemaInitialized guard keeps repeated construction from rebuilding the schema or
''' registering it twice with the provider.
''' </summary>
Private Shared Sub GetTableSchema()
    If Not IsSchemaInitialized Then
        'Schema declaration
        Dim schema As TableSchema.Table = New TableSchema.Table("A_EpocasLectivas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        'columns

        Dim colvarPkEpocaLectiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPkEpocaLectiva.ColumnName = "PK_EpocaLectiva"
        colvarPkEpocaLectiva.DataType = DbType.Int32
        colvarPkEpocaLectiva.MaxLength = 0
        ' The key is generated by the database on insert, which is why Insert never assigns
        ' Pk_EpocaLectiva.
        colvarPkEpocaLectiva.AutoIncrement = True
        colvarPkEpocaLectiva.IsNullable = False
        colvarPkEpocaLectiva.IsPrimaryKey = True
        colvarPkEpocaLectiva.IsForeignKey = False
        colvarPkEpocaLectiva.IsReadOnly = False
        
        schema.Columns.Add(colvarPkEpocaLectiva)
        
        Dim colvarDataEpoca As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDataEpoca.ColumnName = "DataEpoca"
        colvarDataEpoca.DataType = DbType.DateTime
        colvarDataEpoca.MaxLength = 0
        colvarDataEpoca.AutoIncrement = False
        colvarDataEpoca.IsNullable = True
        colvarDataEpoca.IsPrimaryKey = False
        colvarDataEpoca.IsForeignKey = False
        colvarDataEpoca.IsReadOnly = False
        
        schema.Columns.Add(colvarDataEpoca)
        
        Dim colvarDesignacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDesignacao.ColumnName = "Designacao"
        ' AnsiString with MaxLength 255 describes a non-Unicode text column of at most 255
        ' characters.
        colvarDesignacao.DataType = DbType.AnsiString
        colvarDesignacao.MaxLength = 255
        colvarDesignacao.AutoIncrement = False
        colvarDesignacao.IsNullable = True
        colvarDesignacao.IsPrimaryKey = False
        colvarDesignacao.IsForeignKey = False
        colvarDesignacao.IsReadOnly = False
        
        schema.Columns.Add(colvarDesignacao)
        
        Dim colvarAnoLetivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAnoLetivo.ColumnName = "AnoLetivo"
        colvarAnoLetivo.DataType = DbType.Int32
        colvarAnoLetivo.MaxLength = 0
        colvarAnoLetivo.AutoIncrement = False
        colvarAnoLetivo.IsNullable = True
        colvarAnoLetivo.IsPrimaryKey = False
        colvarAnoLetivo.IsForeignKey = False
        colvarAnoLetivo.IsReadOnly = False
        
        schema.Columns.Add(colvarAnoLetivo)
        
        Dim colvarEditavel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarEditavel.ColumnName = "Editavel"
        colvarEditavel.DataType = DbType.Boolean
        colvarEditavel.MaxLength = 0
        colvarEditavel.AutoIncrement = False
        colvarEditavel.IsNullable = True
        colvarEditavel.IsPrimaryKey = False
        colvarEditavel.IsForeignKey = False
        colvarEditavel.IsReadOnly = False
        
        schema.Columns.Add(colvarEditavel)
        
        Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCreatedOn.ColumnName = "CreatedOn"
        colvarCreatedOn.DataType = DbType.DateTime
        colvarCreatedOn.MaxLength = 0
        colvarCreatedOn.AutoIncrement = False
        colvarCreatedOn.IsNullable = True
        colvarCreatedOn.IsPrimaryKey = False
        colvarCreatedOn.IsForeignKey = False
        colvarCreatedOn.IsReadOnly = False
        
        schema.Columns.Add(colvarCreatedOn)
        
        Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCreatedBy.ColumnName = "CreatedBy"
        ' CreatedBy and ModifiedBy are limited to 50 characters, which bounds the identity names
        ' callers store in them.
        colvarCreatedBy.DataType = DbType.AnsiString
        colvarCreatedBy.MaxLength = 50
        colvarCreatedBy.AutoIncrement = False
        colvarCreatedBy.IsNullable = True
        colvarCreatedBy.IsPrimaryKey = False
        colvarCreatedBy.IsForeignKey = False
        colvarCreatedBy.IsReadOnly = False
        
        schema.Columns.Add(colvarCreatedBy)
        
        Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarModifiedOn.ColumnName = "ModifiedOn"
        colvarModifiedOn.DataType = DbType.DateTime
        colvarModifiedOn.MaxLength = 0
        colvarModifiedOn.AutoIncrement = False
        colvarModifiedOn.IsNullable = True
        colvarModifiedOn.IsPrimaryKey = False
        colvarModifiedOn.IsForeignKey = False
        colvarModifiedOn.IsReadOnly = False
        
        schema.Columns.Add(colvarModifiedOn)
        
        Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarModifiedBy.ColumnName = "ModifiedBy"
        colvarModifiedBy.DataType = DbType.AnsiString
        colvarModifiedBy.MaxLength = 50
        colvarModifiedBy.AutoIncrement = False
        colvarModifiedBy.IsNullable = True
        colvarModifiedBy.IsPrimaryKey = False
        colvarModifiedBy.IsForeignKey = False
        colvarModifiedBy.IsReadOnly = False
        
        schema.Columns.Add(colvarModifiedBy)
        
        ' BaseSchema is assigned before registration, so the Schema property returns this instance
        ' from now on.
        BaseSchema = schema
        'add this schema to the provider
        'so we can query it later
        DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_EpocasLectivas",schema)
    End If
End Sub


#End Region

#Region " Query Accessor "
    ''' <summary>
    ''' Returns an unfiltered query over this table's schema; callers add their own conditions
    ''' before executing it.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region " Properties "
<XmlAttribute("Pk_EpocaLectiva")> _
    Public Property [Pk_EpocaLectiva]() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_EpocaLectiva)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_EpocaLectiva, value)
        End Set
    End Property
''' <summary>
''' A null DataEpoca reads as the fixed fallback date, so a stored value equal to that date cannot
''' be told from null without DataEpocaHasValue.
''' </summary>
<XmlAttribute("DataEpoca")> _
    Public Property [DataEpoca]() As DateTime
        Get
            Dim colvarDataEpoca As System.Nullable(Of DateTime)
            colvarDataEpoca = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEpoca)
            If Not colvarDataEpoca.HasValue Then
                Return New date(1900, 1, 1)
            Else
                Return colvarDataEpoca.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataEpoca, value)
        End Set
    End Property

    ''' <summary>
    ''' Getter is True only when the column holds a real value. Setting False writes Nothing, making
    ''' the column null. Setting True fills in the fallback date only when the column is currently
    ''' null and leaves an existing date untouched.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataEpocaHasValue() As Boolean
        Get
         Dim colvarDataEpoca As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEpoca)
            If colvarDataEpoca.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvarDataEpoca As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEpoca)

            If Not value Then
                SetColumnValue(Columns.DataEpoca, Nothing)
            ElseIf value And Not colvarDataEpoca.HasValue Then
                SetColumnValue(Columns.DataEpoca, New Date(1900, 1, 1))
            End If
        End Set
    End Property

''' <summary>
''' Returned as stored, so a null column yields Nothing rather than an empty string.
''' </summary>
<XmlAttribute("Designacao")> _
    Public Property [Designacao]() As String
        Get
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property
''' <summary>
''' A null AnoLetivo reads as 0, so a stored 0 and a null look the same here; AnoLetivoHasValue
''' separates them.
''' </summary>
<XmlAttribute("AnoLetivo")> _
    Public Property [AnoLetivo]() As Integer
        Get
            Dim colvarAnoLetivo As System.Nullable(Of Integer)
            colvarAnoLetivo = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo)
            If Not colvarAnoLetivo.HasValue Then
                Return 0
            Else
                Return colvarAnoLetivo.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLetivo, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False nulls the column. Setting True on a null column stores 0, and on a column
    ''' holding 2 it leaves 2 as is.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoLetivoHasValue() As Boolean
        Get
         Dim colvarAnoLetivo As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo)
            If colvarAnoLetivo.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvarAnoLetivo As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo)

            If Not value Then
                SetColumnValue(Columns.AnoLetivo, Nothing)
            ElseIf value And Not colvarAnoLetivo.HasValue Then
                SetColumnValue(Columns.AnoLetivo, 0)
            End If
        End Set
    End Property

''' <summary>
''' A null Editavel reads as False, the same as a stored False; check EditavelHasValue to tell them
''' apart.
''' </summary>
<XmlAttribute("Editavel")> _
    Public Property [Editavel]() As Boolean
        Get
            Dim colvarEditavel As System.Nullable(Of Boolean)
            colvarEditavel = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Editavel)
            If Not colvarEditavel.HasValue Then
                Return False
            Else
                Return colvarEditavel.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Editavel, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores False, so the column becomes non-null without turning
    ''' on editability.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EditavelHasValue() As Boolean
        Get
         Dim colvarEditavel As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Editavel)
            If colvarEditavel.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvarEditavel As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Editavel)

            If Not value Then
                SetColumnValue(Columns.Editavel, Nothing)
            ElseIf value And Not colvarEditavel.HasValue Then
                SetColumnValue(Columns.Editavel, False)
            End If
        End Set
    End Property

''' <summary>
''' Null reads as the same fallback date used for DataEpoca.
''' </summary>
<XmlAttribute("CreatedOn")> _
    Public Property [CreatedOn]() As DateTime
        Get
            Dim colvarCreatedOn As System.Nullable(Of DateTime)
            colvarCreatedOn = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not colvarCreatedOn.HasValue Then
                Return New date(1900, 1, 1)
            Else
                Return colvarCreatedOn.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same null handling as DataEpocaHasValue, applied to CreatedOn.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
         Dim colvarCreatedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If colvarCreatedOn.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvarCreatedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)

            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not colvarCreatedOn.HasValue Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

<XmlAttribute("CreatedBy")> _
    Public Property [CreatedBy]() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
''' <summary>
''' Null reads as the fallback date, like CreatedOn.
''' </summary>
<XmlAttribute("ModifiedOn")> _
    Public Property [ModifiedOn]() As DateTime
        Get
            Dim colvarModifiedOn As System.Nullable(Of DateTime)
            colvarModifiedOn = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not colvarModifiedOn.HasValue Then
                Return New date(1900, 1, 1)
            Else
                Return colvarModifiedOn.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same null handling as DataEpocaHasValue, applied to ModifiedOn.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
         Dim colvarModifiedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If colvarModifiedOn.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvarModifiedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)

            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not colvarModifiedOn.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

<XmlAttribute("ModifiedBy")> _
    Public Property [ModifiedBy]() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
#End Region


#Region " ObjectDataSource support "
    ''' <summary>
    ''' The parameters are value types, so a record inserted through here always has non-null
    ''' DataEpoca, AnoLetivo, Editavel, CreatedOn and ModifiedOn. The key is left for the database
    ''' to generate.
    ''' </summary>
    Public Shared Sub Insert(ByVal varDataEpoca As DateTime, ByVal varDesignacao As String, ByVal varAnoLetivo As Integer, ByVal varEditavel As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As EpocasLectiva = New EpocasLectiva()
        item.DataEpoca = varDataEpoca
        item.Designacao = varDesignacao
        item.AnoLetivo = varAnoLetivo
        item.Editavel = varEditavel
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Inside a web request the saving user is the request's identity name; elsewhere it falls
        ' back to the thread's current principal.
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a record without loading it, so every column, including CreatedOn and CreatedBy, is
    ''' overwritten with the given arguments for the row whose key is varPk_EpocaLectiva.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_EpocaLectiva As Integer, ByVal varDataEpoca As DateTime, ByVal varDesignacao As String, ByVal varAnoLetivo As Integer, ByVal varEditavel As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As EpocasLectiva = New EpocasLectiva()
        item.Pk_EpocaLectiva = varPk_EpocaLectiva
        item.DataEpoca = varDataEpoca
        item.Designacao = varDesignacao
        item.AnoLetivo = varAnoLetivo
        item.Editavel = varEditavel
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Clearing IsNew makes Save update the existing row with this key instead of inserting a
        ' new one.
        item.IsNew = False
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region


#Region " Typed Columns "
    ''' <summary>
    ''' Indexes follow the order columns are added in GetTableSchema: 0 is PK_EpocaLectiva through 8
    ''' for ModifiedBy. Reordering those additions would change what these accessors return.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EpocaLectivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property DataEpocaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLetivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property EditavelColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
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


#Region " Columns Struct "
    ''' <summary>
    ''' These strings are the column names passed to GetColumnValue and SetColumnValue.
    ''' Pk_EpocaLectiva maps to "PK_EpocaLectiva", the exact name given in the schema, not the
    ''' property's spelling.
    ''' </summary>
    Public Structure Columns
        Dim x as Integer
        Public Shared Pk_EpocaLectiva As String = "PK_EpocaLectiva"
        Public Shared DataEpoca As String = "DataEpoca"
        Public Shared Designacao As String = "Designacao"
        Public Shared AnoLetivo As String = "AnoLetivo"
        Public Shared Editavel As String = "Editavel"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region
End Class
End Namespace
