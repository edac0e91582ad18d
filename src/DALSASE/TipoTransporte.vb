' Maps one row of the dbo.T_TipoTransporte table to an object with typed properties for its seven
' columns, built on SubSonic's ActiveRecord. GetTableSchema builds the table schema once in shared
' state and registers it with the SubSonicProviderGallerex provider. Every constructor,
' CreateQuery and the column accessors reach that schema through Schema. Properties read and write
' column values by the names held in the Columns structure. Nullable columns also get a HasValue
' property, because their getters replace null with a fixed value. Insert and Update build a
' record from their arguments and save it under the current user's name.
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE

''' <summary>
''' This is an ActiveRecord class which wraps the T_TipoTransporte table.
''' </summary>
<Serializable()> _
Public Class TipoTransporte
    Inherits ActiveRecord(Of TipoTransporte)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds an empty record for insertion: the schema first, then the values from SetDefaults,
    ''' then MarkNew, so a later Save treats the record as new.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. Defaults come only
    ''' from ForceDefaults, and only when useDatabaseDefaults is True, so with False the record is
    ''' marked new with no defaults applied.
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
    ''' Loads an existing row by its primary key, PK_TipoTransporte. Defaults are applied before
    ''' LoadByKey, so the load runs last.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName is a database column name as held in Columns, for example Columns.Cod_Misi, whose
    ''' value is "Cod_MISI" and not the property name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called at the start of every constructor and from Schema. The guard in GetTableSchema makes
    ''' every call after the first do nothing.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
    ''' column accessors work before any instance has been created.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The guard keeps the schema build and the provider registration to a single run; later
        ' calls skip the whole block.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tableDef As TableSchema.Table = New TableSchema.Table("T_TipoTransporte", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' Columns are added below in a fixed order, and the column accessor properties read
            ' them by position 0 to 6. Reordering or inserting a column here changes what each
            ' accessor returns.
            tableDef.Columns = New TableSchema.TableColumnCollection()
            tableDef.SchemaName = "dbo"
            'Columns

            Dim colvarPkTipoTransporte As New TableSchema.TableColumn(tableDef)
            ' Identity primary key and the only non-nullable column. Because it is AutoIncrement,
            ' Insert leaves it unset, while Update must supply it.
            colvarPkTipoTransporte.ColumnName = "PK_TipoTransporte"
            colvarPkTipoTransporte.DataType = DbType.Int32
            colvarPkTipoTransporte.MaxLength = 0
            colvarPkTipoTransporte.AutoIncrement = true
            colvarPkTipoTransporte.IsNullable = false
            colvarPkTipoTransporte.IsPrimaryKey = true
            colvarPkTipoTransporte.IsForeignKey = false
            colvarPkTipoTransporte.IsReadOnly = false
            tableDef.Columns.Add(colvarPkTipoTransporte)

            Dim colvarDesignacao As New TableSchema.TableColumn(tableDef)
            ' Designacao, CreatedBy and ModifiedBy are AnsiString, that is, non-Unicode strings,
            ' with a MaxLength of 50.
            colvarDesignacao.ColumnName = "Designacao"
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 50
            colvarDesignacao.AutoIncrement = false
            colvarDesignacao.IsNullable = true
            colvarDesignacao.IsPrimaryKey = false
            colvarDesignacao.IsForeignKey = false
            colvarDesignacao.IsReadOnly = false
            tableDef.Columns.Add(colvarDesignacao)

            Dim colvarCodMisi As New TableSchema.TableColumn(tableDef)
            ' The database spelling is Cod_MISI, while the property and the Columns field use
            ' Cod_Misi, so lookups by name must use the Columns value.
            colvarCodMisi.ColumnName = "Cod_MISI"
            colvarCodMisi.DataType = DbType.Int32
            colvarCodMisi.MaxLength = 0
            colvarCodMisi.AutoIncrement = false
            colvarCodMisi.IsNullable = true
            colvarCodMisi.IsPrimaryKey = false
            colvarCodMisi.IsForeignKey = false
            colvarCodMisi.IsReadOnly = false
            tableDef.Columns.Add(colvarCodMisi)

            Dim colvarCreatedOn As New TableSchema.TableColumn(tableDef)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = true
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false
            tableDef.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(tableDef)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = false
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false
            tableDef.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(tableDef)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
            colvarModifiedOn.IsNullable = true
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false
            tableDef.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(tableDef)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            tableDef.Columns.Add(colvarModifiedBy)

            ' From this point Schema returns this table definition. Registering it with the
            ' provider lets queries built from it run through the same provider.
            BaseSchema = tableDef
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("T_TipoTransporte", tableDef)
        End If
    End Sub

    ''' <summary>
    ''' Returns a new SubSonic Query over this table, building the schema first if it does not exist
    ''' yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_TipoTransporte")> _
    Public Property Pk_TipoTransporte() As Integer
        Get
            ' Read as a plain Integer with no null handling, unlike Cod_Misi, because the key
            ' column is declared non-nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoTransporte)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_TipoTransporte, value)
        End Set
    End Property

    <XmlAttribute("Designacao")> _
    Public Property Designacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property

    <XmlAttribute("Cod_Misi")> _
    Public Property Cod_Misi() As Integer
        Get
            ' A null Cod_MISI reads as 0, so a stored 0 and a null look the same here;
            ' Cod_MisiHasValue tells them apart. Example: a row with null gives Cod_Misi = 0 and
            ' Cod_MisiHasValue = False.
            Dim current As Int32? = GetColumnValue(Of Int32?)(Columns.Cod_Misi)
            If Not current.HasValue Then
                Return 0
            Else
                Return current.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Cod_Misi, value)
        End Set
    End Property
    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML serialization; only the Cod_Misi attribute is written.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Cod_MisiHasValue() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Cod_Misi) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setter rules: False clears the column to null; True on a null column stores 0; True
            ' when a value is already present leaves it alone, so 7 stays 7.
            Dim current As Int32? = GetColumnValue(Of Int32?)(Columns.Cod_Misi)
            If Not value Then
                SetColumnValue(Columns.Cod_Misi, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.Cod_Misi, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            ' A null CreatedOn reads as 1 January 1900, so that date and a null look the same
            ' here; CreatedOnHasValue tells them apart.
            If Not current.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = current.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                ' Setting the flag to True on a null column stores the same 1900-01-01 the getter
                ' already returns for null. The visible date does not change; only the flag does.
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
            Dim result As DateTime
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            ' Same rule as CreatedOn: a null reads as 1 January 1900.
            If Not current.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = current.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                ' Setting the flag to True on a null column stores 1900-01-01, which matches what
                ' the getter showed before; False stores null.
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

#End Region

#Region "ForeignKey Properties"


#End Region

#Region "Many To Many Helpers"



#End Region

#Region "ObjectDataSource support"


    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varDesignacao As String, ByVal varCod_Misi As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' New() marks the record as new, so Save inserts it, and the identity key is left unset.
        ' Cod_Misi, CreatedOn and ModifiedOn take non-nullable arguments, so the inserted row
        ' always gets values for them and never null.
        Dim item As TipoTransporte = New TipoTransporte()

        item.Designacao = varDesignacao

        item.Cod_Misi = varCod_Misi

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Under ASP.NET the user name passed to Save comes from the current request's user.
        ' Otherwise it comes from the current thread's principal.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_TipoTransporte As Integer, ByVal varDesignacao As String, ByVal varCod_Misi As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' No row is loaded from the database first, so every column value comes from the
        ' arguments. The key set below decides which row is meant.
        Dim item As TipoTransporte = New TipoTransporte()

        item.Pk_TipoTransporte = varPk_TipoTransporte

        item.Designacao = varDesignacao

        item.Cod_Misi = varCod_Misi

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Setting IsNew to False after the fields are filled makes Save treat the record as an
        ' existing row rather than a new one.
        item.IsNew = False
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Positions 0 to 6 follow the order in which GetTableSchema adds the columns; these accessors
    ''' must change whenever that order does.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TipoTransporteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Cod_MisiColumn() As TableSchema.TableColumn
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

    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, so this field is
        ''' needed; the shared fields alone would not compile.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Each property getter and setter uses these shared fields as database column names. Note
        ''' that PK_TipoTransporte and Cod_MISI differ in case from the member names.
        ''' </summary>
        Public Shared Pk_TipoTransporte As String = "PK_TipoTransporte"
        Public Shared Designacao As String = "Designacao"
        Public Shared Cod_Misi As String = "Cod_MISI"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region
End Class
End Namespace
