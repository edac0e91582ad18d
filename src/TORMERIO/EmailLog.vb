' Maps rows of the E_EmailLog table, reached through the SubSonicProviderIdentificacao provider,
' onto a SubSonic ActiveRecord, one logged e-mail per instance. GetTableSchema builds the table
' description once, stores it as the shared base schema and registers it with the provider. The
' constructors, the Schema property and CreateQuery all go through it before any row work. Typed
' properties read and write columns by the names in the Columns structure. Nullable value columns
' get a HasValue companion that exposes or clears the stored null. The shared Insert and Update
' fill a fresh instance and save it under the current web or thread user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
<Serializable()> _
Partial Public Class EmailLog
    Inherits SubSonic.ActiveRecord(Of EmailLog)
#Region "Default Settings"
    ''' <summary>
    ''' Set default values according to SQL. Used in constructor.
    ''' </summary>
    Private Sub InitSetDefaults()
        ' SetDefaults comes from the ActiveRecord base. This wrapper is called by the
        ' parameterless, key and column-value constructors. The Boolean constructor skips it and
        ' uses ForceDefaults instead.
        SetDefaults()
    End Sub 'InitSetDefaults
#End Region
#Region "Constructors"
    ''' <summary>
    ''' Creates an unsaved row. The schema is ensured first so the defaulting step that follows has
    ''' the column list to work from. MarkNew then flags the instance so that a later Save takes the
    ''' insert path.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Constructor overload
    ''' </summary>
    ''' <param name="useDatabaseDefaults">Should you use database defined defaults when autocreating?</param>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' Unlike the parameterless constructor, this one never calls InitSetDefaults. With False,
        ' no defaults are applied at all. With True, the database defined defaults are taken
        ' through ForceDefaults.
        SetSQLProps()
        If useDatabaseDefaults Then ForceDefaults()
        ' MarkNew runs whatever the flag is, so both variants of this constructor produce an
        ' unsaved row.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its PK_EmailLog value. Defaults are applied before the load, so any
    ''' column the load fills replaces them. This constructor does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching one column against a value. columnName should be a string from the
    ''' Columns structure, such as Columns.EmailPara, so that it equals a ColumnName registered in
    ''' GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
#End Region
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Shared entry point that every constructor calls first. It only delegates to GetTableSchema,
    ''' whose guard decides whether any building happens.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access. Shared helpers such as CreateQuery and the XxxColumn
    ''' properties therefore work before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' Every constructor reaches this method. The base class IsSchemaInitialized check decides
        ' whether the table is built and registered again.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("E_EmailLog", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            ' The table object is bound to the SubSonicProviderIdentificacao provider when
            ' created, and is registered under that same provider name after the columns are
            ' added. If the provider name changes, both strings must change together.
            schemaTable.Columns = New TableSchema.TableColumnCollection
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_EmailLog As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Columns are added in a fixed order, and that order is a contract. The XxxColumn
            ' properties read them back by index, so PK_EmailLog, added first, is
            ' Schema.Columns(0). Inserting, removing or reordering a column here shifts every
            ' later index.
            colvarPk_EmailLog.ColumnName = "PK_EmailLog"
            colvarPk_EmailLog.DataType = DbType.Int32
            colvarPk_EmailLog.MaxLength = 0
            ' AutoIncrement together with IsPrimaryKey marks this as the database-generated key.
            ' Insert never assigns it. Update assigns it to choose which row is written.
            colvarPk_EmailLog.AutoIncrement = True
            colvarPk_EmailLog.IsNullable = False
            colvarPk_EmailLog.IsPrimaryKey = True
            colvarPk_EmailLog.IsForeignKey = False
            colvarPk_EmailLog.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_EmailLog)

            Dim colvarEmailDe As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEmailDe.ColumnName = "EmailDe"
            ' AnsiString declares a non-Unicode string type, and it is used for every text column
            ' in this table.
            colvarEmailDe.DataType = DbType.AnsiString
            ' The 255 limit is shared by EmailDe, EmailDeAlias, EmailResponderPara,
            ' EmailResponderParaAlias, Assunto and EnviadoDe. EmailPara, EmailCC, EmailBCC and
            ' MensagemErro allow 500. CreatedBy, ModifiedBy and DeletedBy allow 250.
            colvarEmailDe.MaxLength = 255
            colvarEmailDe.AutoIncrement = False
            colvarEmailDe.IsNullable = True
            colvarEmailDe.IsPrimaryKey = False
            colvarEmailDe.IsForeignKey = False
            colvarEmailDe.IsReadOnly = False
            schemaTable.Columns.Add(colvarEmailDe)

            Dim colvarEmailDeAlias As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEmailDeAlias.ColumnName = "EmailDeAlias"
            colvarEmailDeAlias.DataType = DbType.AnsiString
            colvarEmailDeAlias.MaxLength = 255
            colvarEmailDeAlias.AutoIncrement = False
            colvarEmailDeAlias.IsNullable = True
            colvarEmailDeAlias.IsPrimaryKey = False
            colvarEmailDeAlias.IsForeignKey = False
            colvarEmailDeAlias.IsReadOnly = False
            schemaTable.Columns.Add(colvarEmailDeAlias)

            Dim colvarEmailResponderPara As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEmailResponderPara.ColumnName = "EmailResponderPara"
            colvarEmailResponderPara.DataType = DbType.AnsiString
            colvarEmailResponderPara.MaxLength = 255
            colvarEmailResponderPara.AutoIncrement = False
            colvarEmailResponderPara.IsNullable = True
            colvarEmailResponderPara.IsPrimaryKey = False
            colvarEmailResponderPara.IsForeignKey = False
            colvarEmailResponderPara.IsReadOnly = False
            schemaTable.Columns.Add(colvarEmailResponderPara)

            Dim colvarEmailResponderParaAlias As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEmailResponderParaAlias.ColumnName = "EmailResponderParaAlias"
            colvarEmailResponderParaAlias.DataType = DbType.AnsiString
            colvarEmailResponderParaAlias.MaxLength = 255
            colvarEmailResponderParaAlias.AutoIncrement = False
            colvarEmailResponderParaAlias.IsNullable = True
            colvarEmailResponderParaAlias.IsPrimaryKey = False
            colvarEmailResponderParaAlias.IsForeignKey = False
            colvarEmailResponderParaAlias.IsReadOnly = False
            schemaTable.Columns.Add(colvarEmailResponderParaAlias)

            Dim colvarEmailPara As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEmailPara.ColumnName = "EmailPara"
            colvarEmailPara.DataType = DbType.AnsiString
            colvarEmailPara.MaxLength = 500
            colvarEmailPara.AutoIncrement = False
            colvarEmailPara.IsNullable = True
            colvarEmailPara.IsPrimaryKey = False
            colvarEmailPara.IsForeignKey = False
            colvarEmailPara.IsReadOnly = False
            schemaTable.Columns.Add(colvarEmailPara)

            Dim colvarEmailCC As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEmailCC.ColumnName = "EmailCC"
            colvarEmailCC.DataType = DbType.AnsiString
            colvarEmailCC.MaxLength = 500
            colvarEmailCC.AutoIncrement = False
            colvarEmailCC.IsNullable = True
            colvarEmailCC.IsPrimaryKey = False
            colvarEmailCC.IsForeignKey = False
            colvarEmailCC.IsReadOnly = False
            schemaTable.Columns.Add(colvarEmailCC)

            Dim colvarEmailBCC As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEmailBCC.ColumnName = "EmailBCC"
            colvarEmailBCC.DataType = DbType.AnsiString
            colvarEmailBCC.MaxLength = 500
            colvarEmailBCC.AutoIncrement = False
            colvarEmailBCC.IsNullable = True
            colvarEmailBCC.IsPrimaryKey = False
            colvarEmailBCC.IsForeignKey = False
            colvarEmailBCC.IsReadOnly = False
            schemaTable.Columns.Add(colvarEmailBCC)

            Dim colvarAssunto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAssunto.ColumnName = "Assunto"
            colvarAssunto.DataType = DbType.AnsiString
            colvarAssunto.MaxLength = 255
            colvarAssunto.AutoIncrement = False
            colvarAssunto.IsNullable = True
            colvarAssunto.IsPrimaryKey = False
            colvarAssunto.IsForeignKey = False
            colvarAssunto.IsReadOnly = False
            schemaTable.Columns.Add(colvarAssunto)

            Dim colvarTextoEmail As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTextoEmail.ColumnName = "TextoEmail"
            colvarTextoEmail.DataType = DbType.AnsiString
            ' MaxLength here is Integer.MaxValue, the largest value the property can hold, instead
            ' of a fixed width like the other text columns. DadosExtra uses the same setting.
            colvarTextoEmail.MaxLength = 2147483647
            colvarTextoEmail.AutoIncrement = False
            colvarTextoEmail.IsNullable = True
            colvarTextoEmail.IsPrimaryKey = False
            colvarTextoEmail.IsForeignKey = False
            colvarTextoEmail.IsReadOnly = False
            schemaTable.Columns.Add(colvarTextoEmail)

            Dim colvarEnvioComSucesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEnvioComSucesso.ColumnName = "EnvioComSucesso"
            ' The nullable value columns are EnvioComSucesso, NumeroTentativas, UltimaDataEnvio,
            ' FK_Utilizador and the three On dates. Each has a HasValue companion property, so
            ' callers can tell a stored null from the substitute value its getter returns.
            colvarEnvioComSucesso.DataType = DbType.Boolean
            colvarEnvioComSucesso.MaxLength = 0
            colvarEnvioComSucesso.AutoIncrement = False
            colvarEnvioComSucesso.IsNullable = True
            colvarEnvioComSucesso.IsPrimaryKey = False
            colvarEnvioComSucesso.IsForeignKey = False
            colvarEnvioComSucesso.IsReadOnly = False
            schemaTable.Columns.Add(colvarEnvioComSucesso)

            Dim colvarMensagemErro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMensagemErro.ColumnName = "MensagemErro"
            colvarMensagemErro.DataType = DbType.AnsiString
            colvarMensagemErro.MaxLength = 500
            colvarMensagemErro.AutoIncrement = False
            colvarMensagemErro.IsNullable = True
            colvarMensagemErro.IsPrimaryKey = False
            colvarMensagemErro.IsForeignKey = False
            colvarMensagemErro.IsReadOnly = False
            schemaTable.Columns.Add(colvarMensagemErro)

            Dim colvarNumeroTentativas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroTentativas.ColumnName = "NumeroTentativas"
            colvarNumeroTentativas.DataType = DbType.Int32
            colvarNumeroTentativas.MaxLength = 0
            colvarNumeroTentativas.AutoIncrement = False
            colvarNumeroTentativas.IsNullable = True
            colvarNumeroTentativas.IsPrimaryKey = False
            colvarNumeroTentativas.IsForeignKey = False
            colvarNumeroTentativas.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroTentativas)

            Dim colvarUltimaDataEnvio As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarUltimaDataEnvio.ColumnName = "UltimaDataEnvio"
            colvarUltimaDataEnvio.DataType = DbType.DateTime
            colvarUltimaDataEnvio.MaxLength = 0
            colvarUltimaDataEnvio.AutoIncrement = False
            colvarUltimaDataEnvio.IsNullable = True
            colvarUltimaDataEnvio.IsPrimaryKey = False
            colvarUltimaDataEnvio.IsForeignKey = False
            colvarUltimaDataEnvio.IsReadOnly = False
            schemaTable.Columns.Add(colvarUltimaDataEnvio)

            Dim colvarEnviadoDe As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEnviadoDe.ColumnName = "EnviadoDe"
            colvarEnviadoDe.DataType = DbType.AnsiString
            colvarEnviadoDe.MaxLength = 255
            colvarEnviadoDe.AutoIncrement = False
            colvarEnviadoDe.IsNullable = True
            colvarEnviadoDe.IsPrimaryKey = False
            colvarEnviadoDe.IsForeignKey = False
            colvarEnviadoDe.IsReadOnly = False
            schemaTable.Columns.Add(colvarEnviadoDe)

            Dim colvarFk_Utilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The column is spelled FK_Utilizador, and Columns.Fk_Utilizador holds that exact
            ' spelling. The property accessors look the column up by that string.
            colvarFk_Utilizador.ColumnName = "FK_Utilizador"
            colvarFk_Utilizador.DataType = DbType.Int32
            colvarFk_Utilizador.MaxLength = 0
            colvarFk_Utilizador.AutoIncrement = False
            colvarFk_Utilizador.IsNullable = True
            colvarFk_Utilizador.IsPrimaryKey = False
            colvarFk_Utilizador.IsForeignKey = False
            colvarFk_Utilizador.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Utilizador)

            Dim colvarDadosExtra As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDadosExtra.ColumnName = "DadosExtra"
            colvarDadosExtra.DataType = DbType.AnsiString
            colvarDadosExtra.MaxLength = 2147483647
            colvarDadosExtra.AutoIncrement = False
            colvarDadosExtra.IsNullable = True
            colvarDadosExtra.IsPrimaryKey = False
            colvarDadosExtra.IsForeignKey = False
            colvarDadosExtra.IsReadOnly = False
            schemaTable.Columns.Add(colvarDadosExtra)

            ' The six audit columns close the list at indexes 17 through 22. Like every column
            ' except the key, they allow null.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedBy)

            ' BaseSchema is set only once all 23 columns are in place. The same table object is
            ' then registered with the provider, so queries can resolve E_EmailLog by name.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("E_EmailLog", schemaTable)

        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query over this table. Reading Schema here builds the table description
    ''' first if nothing else has.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The key column is marked AutoIncrement in the schema, so setting this property matters
    ''' mainly to Update, which uses it to pick the row.
    ''' </summary>
    <XmlAttribute("Pk_EmailLog")> _
    Public Property Pk_EmailLog() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_EmailLog)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_EmailLog, value)
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue companion. The value is handed straight to GetColumnValue or
    ''' SetColumnValue under the name held in Columns.
    ''' </summary>
    <XmlAttribute("EmailDe")> _
    Public Property EmailDe() As String
        Get
            Return GetColumnValue(Of String)(Columns.EmailDe)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailDe, value)
        End Set
    End Property

    <XmlAttribute("EmailDeAlias")> _
    Public Property EmailDeAlias() As String
        Get
            Return GetColumnValue(Of String)(Columns.EmailDeAlias)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailDeAlias, value)
        End Set
    End Property

    <XmlAttribute("EmailResponderPara")> _
    Public Property EmailResponderPara() As String
        Get
            Return GetColumnValue(Of String)(Columns.EmailResponderPara)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailResponderPara, value)
        End Set
    End Property

    <XmlAttribute("EmailResponderParaAlias")> _
    Public Property EmailResponderParaAlias() As String
        Get
            Return GetColumnValue(Of String)(Columns.EmailResponderParaAlias)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailResponderParaAlias, value)
        End Set
    End Property

    <XmlAttribute("EmailPara")> _
    Public Property EmailPara() As String
        Get
            Return GetColumnValue(Of String)(Columns.EmailPara)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailPara, value)
        End Set
    End Property

    <XmlAttribute("EmailCC")> _
    Public Property EmailCC() As String
        Get
            Return GetColumnValue(Of String)(Columns.EmailCC)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailCC, value)
        End Set
    End Property

    <XmlAttribute("EmailBCC")> _
    Public Property EmailBCC() As String
        Get
            Return GetColumnValue(Of String)(Columns.EmailBCC)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailBCC, value)
        End Set
    End Property

    <XmlAttribute("Assunto")> _
    Public Property Assunto() As String
        Get
            Return GetColumnValue(Of String)(Columns.Assunto)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Assunto, value)
        End Set
    End Property

    <XmlAttribute("TextoEmail")> _
    Public Property TextoEmail() As String
        Get
            Return GetColumnValue(Of String)(Columns.TextoEmail)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TextoEmail, value)
        End Set
    End Property

    <XmlAttribute("EnvioComSucesso")> _
    Public Property EnvioComSucesso() As Boolean
        Get
            ' A null EnvioComSucesso reads as False. False from this getter therefore cannot
            ' distinguish a stored False from a flag that was never set; EnvioComSucessoHasValue
            ' separates the two.
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso) Is Nothing Then
                Return False
            Else
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso)
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.EnvioComSucesso, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property EnvioComSucessoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' When the column is null, True stores the placeholder False and False keeps it null.
            ' When a value is stored, True changes nothing and False clears it to null. Example:
            ' on a null flag, setting HasValue True leaves a stored False and HasValue True.
            ' Setting HasValue False afterwards returns the column to null.
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso) Is Nothing Then
                If value = True Then SetColumnValue(Columns.EnvioComSucesso, False) Else SetColumnValue(Columns.EnvioComSucesso, Nothing)
            Else
                If value = False Then SetColumnValue(Columns.EnvioComSucesso, Nothing)
            End If
        End Set
    End Property

    <XmlAttribute("MensagemErro")> _
    Public Property MensagemErro() As String
        Get
            Return GetColumnValue(Of String)(Columns.MensagemErro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MensagemErro, value)
        End Set
    End Property

    <XmlAttribute("NumeroTentativas")> _
    Public Property NumeroTentativas() As Integer
        Get
            ' A null count reads as 0, the same as a stored 0. NumeroTentativasHasValue tells the
            ' two apart.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroTentativas) Is Nothing Then
                Return 0
            Else
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroTentativas)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroTentativas, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property NumeroTentativasHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroTentativas) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same rule as EnvioComSucessoHasValue, with 0 as the placeholder. For a
            ' null count, True writes 0 and False leaves it null. For a stored count of 3, True
            ' keeps 3 and False clears it.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroTentativas) Is Nothing Then
                If value = True Then SetColumnValue(Columns.NumeroTentativas, 0) Else SetColumnValue(Columns.NumeroTentativas, Nothing)
            Else
                If value = False Then SetColumnValue(Columns.NumeroTentativas, Nothing)
            End If
        End Set
    End Property

    <XmlAttribute("UltimaDataEnvio")> _
    Public Property UltimaDataEnvio() As DateTime
        Get
            ' A null date reads as the fixed placeholder built here, not DateTime.MinValue, so
            ' that value doubles as the no-value marker. UltimaDataEnvioHasValue separates a
            ' stored placeholder from a real null.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.UltimaDataEnvio) Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.UltimaDataEnvio)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.UltimaDataEnvio, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property UltimaDataEnvioHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.UltimaDataEnvio) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.UltimaDataEnvio) Is Nothing Then
                ' For a null date, True stores the same placeholder the getter returns and False
                ' keeps null. Once a date is stored, only False has an effect, clearing it.
                If value = True Then SetColumnValue(Columns.UltimaDataEnvio, New DateTime(1900, 1, 1)) Else SetColumnValue(Columns.UltimaDataEnvio, Nothing)
            Else
                If value = False Then SetColumnValue(Columns.UltimaDataEnvio, Nothing)
            End If
        End Set
    End Property

    <XmlAttribute("EnviadoDe")> _
    Public Property EnviadoDe() As String
        Get
            Return GetColumnValue(Of String)(Columns.EnviadoDe)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EnviadoDe, value)
        End Set
    End Property

    <XmlAttribute("Fk_Utilizador")> _
    Public Property Fk_Utilizador() As Integer
        Get
            ' A null reads as 0, so 0 means either no stored value or a stored 0. Check
            ' Fk_UtilizadorHasValue before treating the number as a key.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Utilizador) Is Nothing Then
                Return 0
            Else
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Utilizador)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Utilizador, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_UtilizadorHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Utilizador) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Utilizador) Is Nothing Then
                If value = True Then SetColumnValue(Columns.Fk_Utilizador, 0) Else SetColumnValue(Columns.Fk_Utilizador, Nothing)
            Else
                If value = False Then SetColumnValue(Columns.Fk_Utilizador, Nothing)
            End If
        End Set
    End Property

    <XmlAttribute("DadosExtra")> _
    Public Property DadosExtra() As String
        Get
            Return GetColumnValue(Of String)(Columns.DadosExtra)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DadosExtra, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' Uses the same placeholder as UltimaDataEnvio for a null CreatedOn. Compare through
            ' CreatedOnHasValue rather than against the placeholder date.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                ' Setting CreatedOnHasValue True on a null column writes the placeholder. A later
                ' Save therefore stores that date as if it were real.
                If value = True Then SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1)) Else SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value = False Then SetColumnValue(Columns.CreatedOn, Nothing)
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
            ' A null ModifiedOn reads as the placeholder date. ModifiedOnHasValue False is the
            ' only way in this class to put it back to null.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                If value = True Then SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1)) Else SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value = False Then SetColumnValue(Columns.ModifiedOn, Nothing)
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' A null DeletedOn reads as the placeholder date. Test DeletedOnHasValue, not a date
            ' comparison, to decide whether the row carries a deletion time.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
                If value = True Then SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1)) Else SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If value = False Then SetColumnValue(Columns.DeletedOn, Nothing)
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Inserts y Update"

    ''' <summary>
    ''' Creates and saves a new row in one call. Every argument is written, so the nullable Boolean,
    ''' Integer and DateTime columns always receive a concrete value here and none of them ends up
    ''' null. To store a null, build an instance, set the matching HasValue property to False, and
    ''' save it directly.
    ''' </summary>
    Public Overloads Shared Sub Insert(ByVal varEmailDe As String, ByVal varEmailDeAlias As String, ByVal varEmailResponderPara As String, ByVal varEmailResponderParaAlias As String, ByVal varEmailPara As String, ByVal varEmailCC As String, ByVal varEmailBCC As String, ByVal varAssunto As String, ByVal varTextoEmail As String, ByVal varEnvioComSucesso As Boolean, ByVal varMensagemErro As String, ByVal varNumeroTentativas As Integer, ByVal varUltimaDataEnvio As DateTime, ByVal varEnviadoDe As String, ByVal varFk_Utilizador As Integer, ByVal varDadosExtra As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' The parameterless constructor marks the instance new, so the Save below inserts. Its
        ' defaults are overwritten by the assignments that follow.
        Dim item As New EmailLog()
        With item
            .EmailDe = varEmailDe
            .EmailDeAlias = varEmailDeAlias
            .EmailResponderPara = varEmailResponderPara
            .EmailResponderParaAlias = varEmailResponderParaAlias
            .EmailPara = varEmailPara
            .EmailCC = varEmailCC
            .EmailBCC = varEmailBCC
            .Assunto = varAssunto
            .TextoEmail = varTextoEmail
            .EnvioComSucesso = varEnvioComSucesso
            .MensagemErro = varMensagemErro
            .NumeroTentativas = varNumeroTentativas
            .UltimaDataEnvio = varUltimaDataEnvio
            .EnviadoDe = varEnviadoDe
            .Fk_Utilizador = varFk_Utilizador
            .DadosExtra = varDadosExtra
            .CreatedOn = varCreatedOn
            .CreatedBy = varCreatedBy
            .ModifiedOn = varModifiedOn
            .ModifiedBy = varModifiedBy
            .DeletedOn = varDeletedOn
            .DeletedBy = varDeletedBy

            ' Inside a web request, the request user's name is passed to Save. Otherwise the
            ' current thread principal's name is passed.
            If Not System.Web.HttpContext.Current Is Nothing Then
                .Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                .Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes every column of the row whose key is varPk_EmailLog without reading the row first.
    ''' Any column that should not change must be passed with its current value; default or blank
    ''' arguments replace stored data. Nullable columns receive concrete values exactly as in
    ''' Insert.
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal varPk_EmailLog As Integer, ByVal varEmailDe As String, ByVal varEmailDeAlias As String, ByVal varEmailResponderPara As String, ByVal varEmailResponderParaAlias As String, ByVal varEmailPara As String, ByVal varEmailCC As String, ByVal varEmailBCC As String, ByVal varAssunto As String, ByVal varTextoEmail As String, ByVal varEnvioComSucesso As Boolean, ByVal varMensagemErro As String, ByVal varNumeroTentativas As Integer, ByVal varUltimaDataEnvio As DateTime, ByVal varEnviadoDe As String, ByVal varFk_Utilizador As Integer, ByVal varDadosExtra As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' Starts from a new instance, which the constructor marks new. IsNew is reset below so
        ' that Save issues an update keyed by Pk_EmailLog instead of an insert.
        Dim item As New EmailLog()
        With item
            .Pk_EmailLog = varPk_EmailLog
            .EmailDe = varEmailDe
            .EmailDeAlias = varEmailDeAlias
            .EmailResponderPara = varEmailResponderPara
            .EmailResponderParaAlias = varEmailResponderParaAlias
            .EmailPara = varEmailPara
            .EmailCC = varEmailCC
            .EmailBCC = varEmailBCC
            .Assunto = varAssunto
            .TextoEmail = varTextoEmail
            .EnvioComSucesso = varEnvioComSucesso
            .MensagemErro = varMensagemErro
            .NumeroTentativas = varNumeroTentativas
            .UltimaDataEnvio = varUltimaDataEnvio
            .EnviadoDe = varEnviadoDe
            .Fk_Utilizador = varFk_Utilizador
            .DadosExtra = varDadosExtra
            .CreatedOn = varCreatedOn
            .CreatedBy = varCreatedBy
            .ModifiedOn = varModifiedOn
            .ModifiedBy = varModifiedBy
            .DeletedOn = varDeletedOn
            .DeletedBy = varDeletedBy

            ' Must come after the key is assigned and before Save; while IsNew stays True, the
            ' save takes the insert path.
            .IsNew = False
            If Not System.Web.HttpContext.Current Is Nothing Then
                .Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                .Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End With

    End Sub
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Index 0 is PK_EmailLog because it is the first column added in GetTableSchema. Every
    ''' XxxColumn property relies on that order. For example, EnvioComSucessoColumn reads index 10,
    ''' the eleventh column added.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EmailLogColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property EmailDeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property EmailDeAliasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property EmailResponderParaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property EmailResponderParaAliasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property EmailParaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property EmailCCColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property EmailBCCColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property AssuntoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property TextoEmailColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property EnvioComSucessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property MensagemErroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroTentativasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property UltimaDataEnvioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property EnviadoDeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_UtilizadorColumn() As TableSchema.TableColumn
        Get
            ' Index 15 follows EnviadoDe at 14, matching the order in which FK_Utilizador is added
            ' to the schema.
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property DadosExtraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 22 is DeletedBy, the last of the 23 columns. A column appended after it in
            ' GetTableSchema would take index 23.
            Return Schema.Columns(22)
        End Get
    End Property

    ''' <summary>
    ''' Holds the column names as shared strings for the property accessors and for callers building
    ''' queries or using the column-value constructor. Each value must exactly equal a ColumnName in
    ''' GetTableSchema. For example, the field Pk_EmailLog carries PK_EmailLog and Fk_Utilizador
    ''' carries FK_Utilizador.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance member, and this
        ''' field meets that rule. Nothing in this class reads it.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_EmailLog As String = "PK_EmailLog"
        Public Shared EmailDe As String = "EmailDe"
        Public Shared EmailDeAlias As String = "EmailDeAlias"
        Public Shared EmailResponderPara As String = "EmailResponderPara"
        Public Shared EmailResponderParaAlias As String = "EmailResponderParaAlias"
        Public Shared EmailPara As String = "EmailPara"
        Public Shared EmailCC As String = "EmailCC"
        Public Shared EmailBCC As String = "EmailBCC"
        Public Shared Assunto As String = "Assunto"
        Public Shared TextoEmail As String = "TextoEmail"
        Public Shared EnvioComSucesso As String = "EnvioComSucesso"
        Public Shared MensagemErro As String = "MensagemErro"
        Public Shared NumeroTentativas As String = "NumeroTentativas"
        Public Shared UltimaDataEnvio As String = "UltimaDataEnvio"
        Public Shared EnviadoDe As String = "EnviadoDe"
        Public Shared Fk_Utilizador As String = "FK_Utilizador"
        Public Shared DadosExtra As String = "DadosExtra"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"


    End Structure

#End Region
End Class
End Namespace
