' Maps the dbo.D_Versao table, reached through the SubSonicProviderIdentificacao data provider,
' onto a SubSonic ActiveRecord class whose instances are single rows. The table description is
' built once, on the first constructor call or Schema read, then kept in BaseSchema and registered
' with the provider. Each property reads or writes one column by the name held in the Columns
' structure. Nullable integer and date columns read back as 0 or 1 January 1900 when null, and a
' paired HasValue property tells a real null apart. The shared Insert and Update helpers fill a
' fresh instance from their arguments and save it under the current user's name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization
Namespace LorroTix.TORMERIO
<Serializable()> _
Public Class Versao
    Inherits ActiveRecord(Of Versao)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' SetSQLProps runs first in every constructor, so the shared schema exists before any column
    ''' value is touched. MarkNew makes the next Save an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults True, column defaults are forced onto the new row. With False, no
    ''' defaults are applied at all, unlike the parameterless constructor.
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
    ''' Loads the row whose primary key PK_Versao equals keyID. Defaults are set first, and the
    ''' values loaded from that row then replace them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where the named database column equals columnValue, e.g. columnName
    ''' "FK_Escola" with 7. The names in Columns are the expected inputs.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared entry point that ensures the table description is built, callable from shared members
    ''' such as Schema as well as from constructors.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema first runs, so reading Schema before
            ' any instance exists still builds it.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()

        ' IsSchemaInitialized stops the description from being built and registered a second time
        ' when later constructors or Schema reads call in.
        If Not IsSchemaInitialized Then

            'Schema declaration
            Dim schema As New TableSchema.Table("D_Versao", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            ' Columns are appended in a fixed order, from PK_Versao at position 0 to ModifiedBy at
            ' 6, and the positional column accessors rely on that order.
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkVersao As New TableSchema.TableColumn(schema)
            colvarPkVersao.ColumnName = "PK_Versao"
            colvarPkVersao.DataType = DbType.Int32
            colvarPkVersao.MaxLength = 0
            ' PK_Versao is generated by the database, so new rows leave it unset. Update assigns
            ' it to choose which row to overwrite.
            colvarPkVersao.AutoIncrement = True
            colvarPkVersao.IsNullable = False
            colvarPkVersao.IsPrimaryKey = True
            colvarPkVersao.IsForeignKey = False
            colvarPkVersao.IsReadOnly = False
            schema.Columns.Add(colvarPkVersao)

            Dim colvarFkEscola As New TableSchema.TableColumn(schema)
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            schema.Columns.Add(colvarFkEscola)

            Dim colvarVersao As New TableSchema.TableColumn(schema)
            colvarVersao.ColumnName = "Versao"
            colvarVersao.DataType = DbType.AnsiString
            ' Versao, CreatedBy and ModifiedBy are ANSI strings limited to 50 characters.
            colvarVersao.MaxLength = 50
            colvarVersao.AutoIncrement = False
            colvarVersao.IsNullable = True
            colvarVersao.IsPrimaryKey = False
            colvarVersao.IsForeignKey = False
            colvarVersao.IsReadOnly = False
            schema.Columns.Add(colvarVersao)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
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

            ' Stored before registration, so Schema returns this same object from now on. The
            ' provider registration lets queries against D_Versao find the description.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Versao", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' Builds a SubSonic Query over D_Versao from the shared schema, building that schema first if
    ''' no instance or Schema read has done so.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_Versao")> _
    Public Property Pk_Versao() As Integer
        Get
            Return Me.GetColumnValue(Of Integer)(Columns.Pk_Versao)
        End Get
        Set(ByVal value As Integer)
            Me.SetColumnValue(Columns.Pk_Versao, value)
        End Set
    End Property


    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            Dim ret As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
            ' Returning Nothing from an Integer property yields 0, so a null FK_Escola reads as 0.
            ' Only Fk_EscolaHasValue tells it from a stored 0.
            If ret.HasValue Then Return ret.Value Else Return Nothing
        End Get
        Set(ByVal value As Integer)
            Me.SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores a database null. Setting True writes 0 only when the column is
            ' currently null, so an existing FK_Escola of 7 stays 7.
            Dim val As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
            If Not value Then
                Me.SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And Not val.HasValue Then
                Me.SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The property is named VersaoX but reads and writes the Versao column, through the name in
    ''' Columns.VersaoX.
    ''' </summary>
    <XmlAttribute("VersaoX")> _
    Public Property VersaoX() As String
        Get
            Return Me.GetColumnValue(Of String)(Columns.VersaoX)
        End Get
        Set(ByVal value As String)
            Me.SetColumnValue(Columns.VersaoX, value)
        End Set
    End Property


    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim ret As System.Nullable(Of DateTime) = Me.GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            ' A null CreatedOn reads as 1 January 1900, so check CreatedOnHasValue before treating
            ' that date as stored.
            If ret.HasValue Then Return ret.Value Else Return New DateTime(1900, 1, 1)
        End Get
        Set(ByVal value As DateTime)
            Me.SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If Me.GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same rules as Fk_EscolaHasValue, with 1 January 1900 as the placeholder
            ' written when True is set on a null column.
            Dim val As System.Nullable(Of DateTime) = Me.GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                Me.SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not val.HasValue Then
                Me.SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return Me.GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            Me.SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property


    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim ret As System.Nullable(Of DateTime) = Me.GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            ' A null ModifiedOn also reads as 1 January 1900.
            If ret.HasValue Then Return ret.Value Else Return New DateTime(1900, 1, 1)
        End Get
        Set(ByVal value As DateTime)
            Me.SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Mirrors CreatedOnHasValue for the ModifiedOn column: False writes null, and True fills only
    ''' a null column with 1 January 1900.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If Me.GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As System.Nullable(Of DateTime) = Me.GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                Me.SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not val.HasValue Then
                Me.SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return Me.GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            Me.SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region " ActiveRecord support "

    ''' <summary>
    ''' Builds and saves a new row in one call. The parameters aren't nullable, so FK_Escola,
    ''' CreatedOn and ModifiedOn are always written with a value, never null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varVersaoX As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New Versao()
        item.Fk_Escola = varFk_Escola
        item.VersaoX = varVersaoX
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Save gets the web request's user name when running inside ASP.NET, otherwise the name of
        ' the thread's current principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row keyed by varPk_Versao with the arguments, so any column
    ''' that should stay as it is must be passed its current value.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Versao As Integer, ByVal varFk_Escola As Integer, ByVal varVersaoX As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New Versao()
        item.Pk_Versao = varPk_Versao
        item.Fk_Escola = varFk_Escola
        item.VersaoX = varVersaoX
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' A fresh instance is marked new, and Save would insert it. Setting IsNew to False makes
        ' Save update the existing row with this Pk_Versao instead.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' The user name for the update is chosen the same way as in Insert.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each accessor returns a column by its position, so the indices 0 to 6 must follow the order
    ''' in which GetTableSchema adds the columns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VersaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property VersaoXColumn() As TableSchema.TableColumn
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
    ''' <summary>
    ''' The shared fields hold the database column names that the properties pass to GetColumnValue
    ''' and SetColumnValue, and that callers can pass to LoadByParam.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_Versao As String = "PK_Versao"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared VersaoX As String = "Versao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region
End Class
End Namespace
