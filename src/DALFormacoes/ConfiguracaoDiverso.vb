' Maps one row of the FM_ConfiguracaoDiversos table, registered under the
' SubSonicProviderFModulares provider, onto a SubSonic ActiveRecord. Every constructor first
' builds the shared table schema. It then either prepares a new record or loads an existing row.
' The Schema property can also build the schema lazily without an instance. Typed properties read
' and write column values through the Columns name strings, and each nullable flag column is
' exposed as a Boolean plus a HasValue companion. The shared Insert and Update helpers fill a
' fresh instance from their arguments and save it under the current web or thread user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALFormacoes

'''<summary>
''' Record class for the FM_ConfiguracaoDiversos table
''' </summary>
<Serializable()> _
Public Class ConfiguracaoDiverso
    Inherits ActiveRecord(Of ConfiguracaoDiverso)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Starts a record meant for insertion: the schema comes first, then the class's default column
    ''' values, then the new-row mark that MarkNew applies before any Save.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults True, ForceDefaults runs instead of SetDefaults; with False no
    ''' default step runs at all. In both cases the object is still marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub


    ''' <summary>
    ''' Constructors that want the standard defaults go through here; it only forwards to
    ''' SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key, Pk_ConfiguracaoDiversos, equals keyID. Defaults are applied
    ''' before LoadByKey, so the loaded values are written after them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any single column; pass one of the Columns strings as columnName so the name is one
    ''' the schema declares, e.g. New ConfiguracaoDiverso(Columns.AnoLectivo, 2010).
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Declared Overloads Shared so calls from this class build this table's schema. Each of the
    ''' four constructors calls it first, and Schema calls it while BaseSchema is still Nothing.
    ''' </summary>
    Protected Overloads Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Because this accessor builds the schema on first read, shared members such as CreateQuery
    ''' and the typed column properties work before any instance has been constructed.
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
    ''' The column list is built only while IsSchemaInitialized is False, so repeated constructor
    ''' calls reuse the shared schema. Columns are added in a fixed order that the typed column
    ''' properties index by position, so inserting or reordering a column here shifts every index
    ''' after it.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("FM_ConfiguracaoDiversos", TableType.Table, DataService.GetInstance("SubSonicProviderFModulares"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkConfiguracaoDiversos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The identity column is AutoIncrement and the primary key, so the database supplies
            ' its value on insert. LoadByKey and Update identify the row by this column.
            colvarPkConfiguracaoDiversos.ColumnName = "Pk_ConfiguracaoDiversos"
            colvarPkConfiguracaoDiversos.DataType = System.Data.DbType.Int32
            colvarPkConfiguracaoDiversos.MaxLength = 0
            colvarPkConfiguracaoDiversos.AutoIncrement = True
            colvarPkConfiguracaoDiversos.IsNullable = False
            colvarPkConfiguracaoDiversos.IsPrimaryKey = True
            colvarPkConfiguracaoDiversos.IsForeignKey = False
            colvarPkConfiguracaoDiversos.IsReadOnly = False
            schema.Columns.Add(colvarPkConfiguracaoDiversos)

            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = System.Data.DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = False
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            ' DefaultSetting holds the SQL Server default expression as declared on the table;
            ' ((0)) is the constant zero, and AnoLectivoActivo below uses the same default.
            colvarAnoLectivo.DefaultSetting = "((0))"
            schema.Columns.Add(colvarAnoLectivo)

            Dim colvarAnoLectivoActivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivoActivo.ColumnName = "AnoLectivoActivo"
            colvarAnoLectivoActivo.DataType = System.Data.DbType.Int32
            colvarAnoLectivoActivo.MaxLength = 0
            colvarAnoLectivoActivo.AutoIncrement = False
            colvarAnoLectivoActivo.IsNullable = False
            colvarAnoLectivoActivo.IsPrimaryKey = False
            colvarAnoLectivoActivo.IsForeignKey = False
            colvarAnoLectivoActivo.IsReadOnly = False
            colvarAnoLectivoActivo.DefaultSetting = "((0))"
            schema.Columns.Add(colvarAnoLectivoActivo)

            Dim colvarSumariosRegistoDiario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSumariosRegistoDiario.ColumnName = "SumariosRegistoDiario"
            ' The four flag columns starting here are nullable bits. Their properties therefore
            ' read them as Boolean? and each has a separate HasValue property.
            colvarSumariosRegistoDiario.DataType = System.Data.DbType.Boolean
            colvarSumariosRegistoDiario.MaxLength = 0
            colvarSumariosRegistoDiario.AutoIncrement = False
            colvarSumariosRegistoDiario.IsNullable = True
            colvarSumariosRegistoDiario.IsPrimaryKey = False
            colvarSumariosRegistoDiario.IsForeignKey = False
            colvarSumariosRegistoDiario.IsReadOnly = False
            schema.Columns.Add(colvarSumariosRegistoDiario)

            Dim colvarUsaProgramaWinga As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarUsaProgramaWinga.ColumnName = "UsaProgramaWinga"
            colvarUsaProgramaWinga.DataType = System.Data.DbType.Boolean
            colvarUsaProgramaWinga.MaxLength = 0
            colvarUsaProgramaWinga.AutoIncrement = False
            colvarUsaProgramaWinga.IsNullable = True
            colvarUsaProgramaWinga.IsPrimaryKey = False
            colvarUsaProgramaWinga.IsForeignKey = False
            colvarUsaProgramaWinga.IsReadOnly = False
            schema.Columns.Add(colvarUsaProgramaWinga)

            Dim colvarUsaProgramaGestReq As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarUsaProgramaGestReq.ColumnName = "UsaProgramaGestReq"
            colvarUsaProgramaGestReq.DataType = System.Data.DbType.Boolean
            colvarUsaProgramaGestReq.MaxLength = 0
            colvarUsaProgramaGestReq.AutoIncrement = False
            colvarUsaProgramaGestReq.IsNullable = True
            colvarUsaProgramaGestReq.IsPrimaryKey = False
            colvarUsaProgramaGestReq.IsForeignKey = False
            colvarUsaProgramaGestReq.IsReadOnly = False
            schema.Columns.Add(colvarUsaProgramaGestReq)

            Dim colvarUsaProgramaGestReqP As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarUsaProgramaGestReqP.ColumnName = "UsaProgramaGestReqP"
            colvarUsaProgramaGestReqP.DataType = System.Data.DbType.Boolean
            colvarUsaProgramaGestReqP.MaxLength = 0
            colvarUsaProgramaGestReqP.AutoIncrement = False
            colvarUsaProgramaGestReqP.IsNullable = True
            colvarUsaProgramaGestReqP.IsPrimaryKey = False
            colvarUsaProgramaGestReqP.IsForeignKey = False
            colvarUsaProgramaGestReqP.IsReadOnly = False
            schema.Columns.Add(colvarUsaProgramaGestReqP)

            Dim colvarServidorSMTP As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarServidorSMTP.ColumnName = "ServidorSMTP"
            ' AnsiString is a non-Unicode string, here up to 200 characters. The three SMTP
            ' columns are declared non-nullable with no DefaultSetting, unlike the audit date
            ' columns further down.
            colvarServidorSMTP.DataType = System.Data.DbType.AnsiString
            colvarServidorSMTP.MaxLength = 200
            colvarServidorSMTP.AutoIncrement = False
            colvarServidorSMTP.IsNullable = False
            colvarServidorSMTP.IsPrimaryKey = False
            colvarServidorSMTP.IsForeignKey = False
            colvarServidorSMTP.IsReadOnly = False
            schema.Columns.Add(colvarServidorSMTP)

            Dim colvarLoginSMTP As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLoginSMTP.ColumnName = "LoginSMTP"
            colvarLoginSMTP.DataType = System.Data.DbType.AnsiString
            colvarLoginSMTP.MaxLength = 200
            colvarLoginSMTP.AutoIncrement = False
            colvarLoginSMTP.IsNullable = False
            colvarLoginSMTP.IsPrimaryKey = False
            colvarLoginSMTP.IsForeignKey = False
            colvarLoginSMTP.IsReadOnly = False
            schema.Columns.Add(colvarLoginSMTP)

            Dim colvarPasswordSMTP As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPasswordSMTP.ColumnName = "PasswordSMTP"
            colvarPasswordSMTP.DataType = System.Data.DbType.AnsiString
            colvarPasswordSMTP.MaxLength = 200
            colvarPasswordSMTP.AutoIncrement = False
            colvarPasswordSMTP.IsNullable = False
            colvarPasswordSMTP.IsPrimaryKey = False
            colvarPasswordSMTP.IsForeignKey = False
            colvarPasswordSMTP.IsReadOnly = False
            schema.Columns.Add(colvarPasswordSMTP)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = System.Data.DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = False
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            ' getdate() is SQL Server's current date-time function; it is the declared default for
            ' both CreatedOn and ModifiedOn.
            colvarCreatedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = System.Data.DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = False
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            colvarModifiedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarModifiedOn)

            ' CreatedBy and ModifiedBy are the only string columns declared nullable, with a
            ' 255-character limit.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = System.Data.DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = System.Data.DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' BaseSchema is the shared value that the Schema property returns and checks for
            ' Nothing.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderFModulares").AddSchema("FM_ConfiguracaoDiversos", schema)
        End If
    End Sub

    ''' <summary>
    ''' Reading Schema here builds the schema first if needed, so the returned Query always has the
    ''' table definition behind it.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Each column property forwards to GetColumnValue or SetColumnValue with a Columns string, and
    ''' that string must equal the ColumnName declared in GetTableSchema. XmlAttribute serializes
    ''' the value as an attribute of the same name.
    ''' </summary>
    <XmlAttribute("Pk_ConfiguracaoDiversos")> _
    Public Property Pk_ConfiguracaoDiversos() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ConfiguracaoDiversos)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ConfiguracaoDiversos, value)
        End Set
    End Property

    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property

    <XmlAttribute("AnoLectivoActivo")> _
    Public Property AnoLectivoActivo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.AnoLectivoActivo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivoActivo, value)
        End Set
    End Property

    <XmlAttribute("SumariosRegistoDiario")> _
    Public Property SumariosRegistoDiario() As Boolean
        Get
            ' A database NULL comes back as an empty Boolean? and is reported as False, so False
            ' here can mean either NULL or a stored False. Read SumariosRegistoDiarioHasValue to
            ' tell them apart.
            Dim colvalue As Boolean? = GetColumnValue(Of Boolean?)(Columns.SumariosRegistoDiario)
            If Not colvalue.HasValue Then
                Return False
            Else
                Return colvalue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' This setter always stores a non-null True or False, so after any assignment through
            ' it the HasValue companion reads True.
            SetColumnValue(Columns.SumariosRegistoDiario, value)
        End Set
    End Property
    ''' <summary>
    ''' XmlIgnore keeps this derived flag out of serialization, since its value is inferred from the
    ''' column itself.
    ''' </summary>
    <XmlIgnore()> _
    Public Property SumariosRegistoDiarioHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.SumariosRegistoDiario) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears the column to NULL. Setting True only fills a NULL with False
            ' and leaves a stored value alone. Trace: with the column NULL, setting True stores
            ' False, so the getter returns False and HasValue returns True. With the column
            ' already True, setting True leaves it True.
            Dim colvalue = GetColumnValue(Of Boolean?)(Columns.SumariosRegistoDiario)
            If Not value Then
                SetColumnValue(Columns.SumariosRegistoDiario, Nothing)
            Else
                ' In this branch value is already True, so only the Is Nothing test decides
                ' whether False is written.
                If value And colvalue Is Nothing Then
                    SetColumnValue(Columns.SumariosRegistoDiario, False)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same pattern as SumariosRegistoDiario: NULL reads as False and a HasValue
    ''' companion follows. UsaProgramaGestReq and UsaProgramaGestReqP below work the same way.
    ''' </summary>
    <XmlAttribute("UsaProgramaWinga")> _
    Public Property UsaProgramaWinga() As Boolean
        Get
            Dim colvalue As Boolean? = GetColumnValue(Of Boolean?)(Columns.UsaProgramaWinga)
            If Not colvalue.HasValue Then
                Return False
            Else
                Return colvalue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.UsaProgramaWinga, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property UsaProgramaWingaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.UsaProgramaWinga) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue = GetColumnValue(Of Boolean?)(Columns.UsaProgramaWinga)
            If Not value Then
                SetColumnValue(Columns.UsaProgramaWinga, Nothing)
            Else
                If value And colvalue Is Nothing Then
                    SetColumnValue(Columns.UsaProgramaWinga, False)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("UsaProgramaGestReq")> _
    Public Property UsaProgramaGestReq() As Boolean
        Get
            Dim colvalue As Boolean? = GetColumnValue(Of Boolean?)(Columns.UsaProgramaGestReq)
            If Not colvalue.HasValue Then
                Return False
            Else
                Return colvalue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.UsaProgramaGestReq, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property UsaProgramaGestReqHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.UsaProgramaGestReq) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue = GetColumnValue(Of Boolean?)(Columns.UsaProgramaGestReq)
            If Not value Then
                SetColumnValue(Columns.UsaProgramaGestReq, Nothing)
            Else
                If value And colvalue Is Nothing Then
                    SetColumnValue(Columns.UsaProgramaGestReq, False)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("UsaProgramaGestReqP")> _
    Public Property UsaProgramaGestReqP() As Boolean
        Get
            Dim colvalue As Boolean? = GetColumnValue(Of Boolean?)(Columns.UsaProgramaGestReqP)
            If Not colvalue.HasValue Then
                Return False
            Else
                Return colvalue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.UsaProgramaGestReqP, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property UsaProgramaGestReqPHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.UsaProgramaGestReqP) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue = GetColumnValue(Of Boolean?)(Columns.UsaProgramaGestReqP)
            If Not value Then
                SetColumnValue(Columns.UsaProgramaGestReqP, Nothing)
            Else
                If value And colvalue Is Nothing Then
                    SetColumnValue(Columns.UsaProgramaGestReqP, False)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The string is passed through as given; nothing here checks it against the 200-character
    ''' MaxLength.
    ''' </summary>
    <XmlAttribute("ServidorSMTP")> _
    Public Property ServidorSMTP() As String
        Get
            Return GetColumnValue(Of String)(Columns.ServidorSMTP)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ServidorSMTP, value)
        End Set
    End Property

    <XmlAttribute("LoginSMTP")> _
    Public Property LoginSMTP() As String
        Get
            Return GetColumnValue(Of String)(Columns.LoginSMTP)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LoginSMTP, value)
        End Set
    End Property

    <XmlAttribute("PasswordSMTP")> _
    Public Property PasswordSMTP() As String
        Get
            Return GetColumnValue(Of String)(Columns.PasswordSMTP)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.PasswordSMTP, value)
        End Set
    End Property

    ''' <summary>
    ''' Declared non-nullable with a getdate() default in the schema; CreatedOn and ModifiedOn are
    ''' exposed as plain DateTime, not as nullable values.
    ''' </summary>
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

    '''<summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varAnoLectivo As Integer, ByVal varAnoLectivoActivo As Integer, ByVal varSumariosRegistoDiario As Boolean, ByVal varUsaProgramaWinga As Boolean, ByVal varUsaProgramaGestReq As Boolean, ByVal varUsaProgramaGestReqP As Boolean, ByVal varServidorSMTP As String, ByVal varLoginSMTP As String, ByVal varPasswordSMTP As String, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
        ' The parameterless constructor applies defaults and marks the item new, so the
        ' assignments below override those defaults. Pk_ConfiguracaoDiversos is left unset because
        ' the database generates it.
        Dim item As New ConfiguracaoDiverso()

        item.AnoLectivo = varAnoLectivo

        item.AnoLectivoActivo = varAnoLectivoActivo

        ' Assigning a plain Boolean makes each flag column non-null, so rows written through
        ' Insert never hold NULL in them; clearing a flag to NULL needs the HasValue properties on
        ' an instance.
        item.SumariosRegistoDiario = varSumariosRegistoDiario

        item.UsaProgramaWinga = varUsaProgramaWinga

        item.UsaProgramaGestReq = varUsaProgramaGestReq

        item.UsaProgramaGestReqP = varUsaProgramaGestReqP

        item.ServidorSMTP = varServidorSMTP

        item.LoginSMTP = varLoginSMTP

        item.PasswordSMTP = varPasswordSMTP

        ' CreatedOn and ModifiedOn take the caller's values; the assignments replace whatever the
        ' defaults step put there.
        item.CreatedOn = varCreatedOn

        item.ModifiedOn = varModifiedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedBy = varModifiedBy

        ' Inside an ASP.NET request the web user's name is passed to Save. Outside a request, the
        ' current thread principal's name is used instead.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    '''<summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ConfiguracaoDiversos As Integer, ByVal varAnoLectivo As Integer, ByVal varAnoLectivoActivo As Integer, ByVal varSumariosRegistoDiario As Boolean, ByVal varUsaProgramaWinga As Boolean, ByVal varUsaProgramaGestReq As Boolean, ByVal varUsaProgramaGestReqP As Boolean, ByVal varServidorSMTP As String, ByVal varLoginSMTP As String, ByVal varPasswordSMTP As String, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
        ' Nothing is read from the database first, so every column value comes from the arguments,
        ' including CreatedOn and CreatedBy, which the caller must supply again.
        Dim item As New ConfiguracaoDiverso()

        item.Pk_ConfiguracaoDiversos = varPk_ConfiguracaoDiversos

        item.AnoLectivo = varAnoLectivo

        item.AnoLectivoActivo = varAnoLectivoActivo

        item.SumariosRegistoDiario = varSumariosRegistoDiario

        item.UsaProgramaWinga = varUsaProgramaWinga

        item.UsaProgramaGestReq = varUsaProgramaGestReq

        item.UsaProgramaGestReqP = varUsaProgramaGestReqP

        item.ServidorSMTP = varServidorSMTP

        item.LoginSMTP = varLoginSMTP

        item.PasswordSMTP = varPasswordSMTP

        item.CreatedOn = varCreatedOn

        item.ModifiedOn = varModifiedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew after the constructor's MarkNew makes Save treat the object as the
        ' existing row identified by varPk_ConfiguracaoDiversos, rather than as a new one.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Typed Columns"

    ''' <summary>
    ''' These are positional lookups: index 0 is the first column added in GetTableSchema, and each
    ''' index here must follow that Add order. For example, ModifiedByColumn's 13 is the fourteenth
    ''' and last Add.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ConfiguracaoDiversosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoActivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property SumariosRegistoDiarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property UsaProgramaWingaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property UsaProgramaGestReqColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property UsaProgramaGestReqPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ServidorSMTPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property LoginSMTPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property PasswordSMTPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column-name strings used by the properties and by the column-based constructor;
    ''' each equals the ColumnName set in GetTableSchema. They are shared fields, so assigning one
    ''' at run time would change every later lookup that uses it.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_ConfiguracaoDiversos As String = "Pk_ConfiguracaoDiversos"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared AnoLectivoActivo As String = "AnoLectivoActivo"
        Public Shared SumariosRegistoDiario As String = "SumariosRegistoDiario"
        Public Shared UsaProgramaWinga As String = "UsaProgramaWinga"
        Public Shared UsaProgramaGestReq As String = "UsaProgramaGestReq"
        Public Shared UsaProgramaGestReqP As String = "UsaProgramaGestReqP"
        Public Shared ServidorSMTP As String = "ServidorSMTP"
        Public Shared LoginSMTP As String = "LoginSMTP"
        Public Shared PasswordSMTP As String = "PasswordSMTP"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region
End Class
End Namespace
