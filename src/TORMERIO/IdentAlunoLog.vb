' Maps one row of the I_IdentAlunoLog table, reached through the SubSonicProviderIdentificacao
' provider, to a SubSonic ActiveRecord with typed properties. Every constructor and every shared
' accessor first calls SetSQLProps, which builds the table schema once and registers it with the
' provider. Property getters and setters read and write column values by the names in the Columns
' structure. Nullable integer and date columns come in pairs: a value property that turns null
' into 0 or 1/1/1900, and a HasValue property that reports or sets the real null. The shared
' Insert and Update methods build a record from arguments and save it under the current user's
' name.
Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Query
Imports SubSonic.DataService
Imports SubSonic.SqlFragment

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the I_IdentAlunoLog table.
    ''' </summary>
    <Serializable()> _
    Public Class IdentAlunoLog
        Inherits ActiveRecord(Of IdentAlunoLog)

#Region "Default Settings"

#Region "Constructors"

        ''' <summary>
        ''' Builds a blank record for insertion. The schema is ensured before any column value is
        ''' touched, defaults are applied, and MarkNew flags the record so that a later Save inserts
        ''' a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. Defaults come
        ''' only through ForceDefaults, and only when the flag is True. The record is still marked
        ''' new in both cases.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Kept apart from SetDefaults so that the loading constructors and the blank one apply
        ''' defaults the same way.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary-key value through LoadByKey. Defaults are applied
        ''' before the load runs.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row where columnName equals columnValue. The name should be one of the strings
        ''' in Columns so that it matches a schema column.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub


#End Region

        ''' <summary>
        ''' Every constructor and the Schema property call this shared entry point. After the first
        ''' call it costs little, because GetTableSchema skips its body once the schema is
        ''' initialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema lazily. Shared members such as CreateQuery and the typed column
        ''' properties can run before any instance exists, so the first of them to read Schema
        ''' builds it here.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

#End Region

#Region "Schema Accessor"
        ''' <summary>
        ''' Describes I_IdentAlunoLog column by column. The order of the Columns.Add calls fixes the
        ''' indexes that the Typed Columns properties read. Inserting, removing or reordering a
        ''' column here shifts every later index there.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaDef As New TableSchema.Table("I_IdentAlunoLog", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' Starts from an empty collection, so the twelve Add calls below fully determine
                ' the column list.
                schemaDef.Columns = New TableSchema.TableColumnCollection()
                schemaDef.SchemaName = "dbo"
                'columns

                Dim colvarPkIdentAlunoLog As New TableSchema.TableColumn(schemaDef)
                ' The key is auto-increment and not nullable, so the database assigns it when a
                ' row is inserted. Insert never sets it, and Update must supply it.
                colvarPkIdentAlunoLog.ColumnName = "PK_IdentAlunoLog"
                colvarPkIdentAlunoLog.DataType = DbType.Int32
                colvarPkIdentAlunoLog.MaxLength = 0
                colvarPkIdentAlunoLog.AutoIncrement = True
                colvarPkIdentAlunoLog.IsNullable = False
                colvarPkIdentAlunoLog.IsPrimaryKey = True
                colvarPkIdentAlunoLog.IsForeignKey = False
                colvarPkIdentAlunoLog.IsReadOnly = False

                schemaDef.Columns.Add(colvarPkIdentAlunoLog)

                Dim colvarFkIdentAluno As New TableSchema.TableColumn(schemaDef)
                ' FK_IdentAluno is nullable and is not flagged as a foreign key, so no relation
                ' metadata is attached. Because it is nullable, its property reads the value
                ' through Nullable(Of Integer).
                colvarFkIdentAluno.ColumnName = "FK_IdentAluno"
                colvarFkIdentAluno.DataType = DbType.Int32
                colvarFkIdentAluno.MaxLength = 0
                colvarFkIdentAluno.AutoIncrement = False
                colvarFkIdentAluno.IsNullable = True
                colvarFkIdentAluno.IsPrimaryKey = False
                colvarFkIdentAluno.IsForeignKey = False
                colvarFkIdentAluno.IsReadOnly = False

                schemaDef.Columns.Add(colvarFkIdentAluno)

                Dim colvarData As New TableSchema.TableColumn(schemaDef)
                ' Data is a nullable DateTime. The Data property maps its null to 1/1/1900.
                colvarData.ColumnName = "Data"
                colvarData.DataType = DbType.DateTime
                colvarData.MaxLength = 0
                colvarData.AutoIncrement = False
                colvarData.IsNullable = True
                colvarData.IsPrimaryKey = False
                colvarData.IsForeignKey = False
                colvarData.IsReadOnly = False

                schemaDef.Columns.Add(colvarData)

                Dim colvarIDUtilizador As New TableSchema.TableColumn(schemaDef)
                ' IDUtilizador is a nullable Int32 and follows the same 0-for-null pattern as
                ' FK_IdentAluno.
                colvarIDUtilizador.ColumnName = "IDUtilizador"
                colvarIDUtilizador.DataType = DbType.Int32
                colvarIDUtilizador.MaxLength = 0
                colvarIDUtilizador.AutoIncrement = False
                colvarIDUtilizador.IsNullable = True
                colvarIDUtilizador.IsPrimaryKey = False
                colvarIDUtilizador.IsForeignKey = False
                colvarIDUtilizador.IsReadOnly = False

                schemaDef.Columns.Add(colvarIDUtilizador)

                Dim colvarIp As New TableSchema.TableColumn(schemaDef)
                ' IP is a non-Unicode string capped at 500 characters. The CreatedBy, ModifiedBy
                ' and DeletedBy columns below use a 250 cap.
                colvarIp.ColumnName = "IP"
                colvarIp.DataType = DbType.AnsiString
                colvarIp.MaxLength = 500
                colvarIp.AutoIncrement = False
                colvarIp.IsNullable = True
                colvarIp.IsPrimaryKey = False
                colvarIp.IsForeignKey = False
                colvarIp.IsReadOnly = False

                schemaDef.Columns.Add(colvarIp)

                Dim colvarAlteracoes As New TableSchema.TableColumn(schemaDef)
                ' Alteracoes uses a different length marker from the capped text columns.
                colvarAlteracoes.ColumnName = "Alteracoes"
                colvarAlteracoes.DataType = DbType.AnsiString
                colvarAlteracoes.MaxLength = -1
                colvarAlteracoes.AutoIncrement = False
                colvarAlteracoes.IsNullable = True
                colvarAlteracoes.IsPrimaryKey = False
                colvarAlteracoes.IsForeignKey = False
                colvarAlteracoes.IsReadOnly = False

                schemaDef.Columns.Add(colvarAlteracoes)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaDef)
                ' The six Created, Modified and Deleted columns that follow are all nullable and
                ' pair a DateTime with a 250-character AnsiString.
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                schemaDef.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schemaDef)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                schemaDef.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schemaDef)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                schemaDef.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schemaDef)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schemaDef.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As New TableSchema.TableColumn(schemaDef)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False

                schemaDef.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As New TableSchema.TableColumn(schemaDef)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False

                schemaDef.Columns.Add(colvarDeletedBy)


                ' Publishes the finished definition to the shared BaseSchema that Schema returns.
                ' It is then registered with the provider under the table name so that
                ' provider-level queries can resolve I_IdentAlunoLog.
                BaseSchema = schemaDef
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("I_IdentAlunoLog", schemaDef)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Goes through Schema rather than BaseSchema, so a query can be built before any record
        ''' has been constructed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Table Struct"
        ''' <summary>
        ''' These strings are the keys passed to GetColumnValue and SetColumnValue, so each must
        ''' match a ColumnName in GetTableSchema exactly. For example, Ip maps to "IP" and
        ''' Pk_IdentAlunoLog maps to "PK_IdentAlunoLog".
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member. This field meets
            ''' that rule, since all the names are Shared.
            ''' </summary>
            Dim x As Integer

            Public Shared Pk_IdentAlunoLog As String = "PK_IdentAlunoLog"
            Public Shared Fk_IdentAluno As String = "FK_IdentAluno"
            Public Shared Data As String = "Data"
            Public Shared IDUtilizador As String = "IDUtilizador"
            Public Shared Ip As String = "IP"
            Public Shared Alteracoes As String = "Alteracoes"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"

        End Structure

#End Region

#Region "Properties"

        ''' <summary>
        ''' The key is read as a plain Integer because the column is not nullable. Update relies on
        ''' setting it by hand to target an existing row.
        ''' </summary>
        <XmlAttribute("Pk_IdentAlunoLog")> _
        Public Property Pk_IdentAlunoLog() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_IdentAlunoLog)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_IdentAlunoLog, value)
            End Set
        End Property


        <XmlAttribute("Fk_IdentAluno")> _
        Public Property Fk_IdentAluno() As Integer
            Get
                ' A null FK_IdentAluno comes back as 0, which cannot be told apart from a stored
                ' 0. Callers that care must check Fk_IdentAlunoHasValue.
                Dim value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_IdentAluno)
                If Not value.HasValue Then Return 0
                Return value.Value
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_IdentAluno, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting this to False stores null. Setting it to True fills 0 only when the column is
        ''' currently null and leaves an existing value alone. For example, null becomes 0, while 42
        ''' stays 42.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_IdentAlunoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_IdentAluno).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_IdentAluno)
                If Not value Then
                    SetColumnValue(Columns.Fk_IdentAluno, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.Fk_IdentAluno, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Data")> _
        Public Property Data() As DateTime
            Get
                Dim value As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data)
                ' 1/1/1900 stands in for a null date. The same sentinel is used by CreatedOn,
                ' ModifiedOn and DeletedOn.
                If Not value.HasValue Then Return #1/1/1900#
                Return value.Value
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.Data, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DataHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.Data).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data)
                If Not value Then
                    SetColumnValue(Columns.Data, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    ' Fills the same 1/1/1900 that the Data getter returns for null, so reading
                    ' Data gives the same result before and after this call. Only DataHasValue
                    ' changes.
                    SetColumnValue(Columns.Data, #1/1/1900#)
                End If
            End Set
        End Property

        <XmlAttribute("IDUtilizador")> _
        Public Property IDUtilizador() As Integer
            Get
                ' A null IDUtilizador reads as 0. IDUtilizadorHasValue distinguishes a null from a
                ' stored 0.
                Dim value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDUtilizador)
                If Not value.HasValue Then Return 0
                Return value.Value
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDUtilizador, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IDUtilizadorHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDUtilizador).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' The same tri-state logic as Fk_IdentAlunoHasValue: False clears the value, True
                ' fills 0 only over a null.
                Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDUtilizador)
                If Not value Then
                    SetColumnValue(Columns.IDUtilizador, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.IDUtilizador, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Ip")> _
        Public Property Ip() As String
            Get
                ' Text columns have no HasValue partner, and no sentinel is substituted. The
                ' getter returns whatever GetColumnValue yields for the column.
                Return GetColumnValue(Of String)(Columns.Ip)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Ip, value)
            End Set
        End Property


        <XmlAttribute("Alteracoes")> _
        Public Property Alteracoes() As String
            Get
                Return GetColumnValue(Of String)(Columns.Alteracoes)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Alteracoes, value)
            End Set
        End Property


        ''' <summary>
        ''' The date properties from here on repeat the Data pattern: null reads as 1/1/1900, and
        ''' the HasValue partner exposes or restores the null.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim value As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value.HasValue Then Return #1/1/1900#
                Return value.Value
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Clearing CreatedOn stores null. Re-enabling it over a null stores 1/1/1900, not
                ' the current time.
                Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, #1/1/1900#)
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
                Dim value As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value.HasValue Then Return #1/1/1900#
                Return value.Value
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, #1/1/1900#)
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
                Dim value As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value.HasValue Then Return #1/1/1900#
                Return value.Value
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.DeletedOn, #1/1/1900#)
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

#Region "Shared Insert"
        ''' <summary>
        ''' All parameters are non-nullable, so every nullable column receives a concrete value. A
        ''' caller with no date must still pass one, and it is written as given. For example,
        ''' passing 0 for varIDUtilizador stores 0, not null. The key is left for the database to
        ''' assign.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_IdentAluno As Integer, ByVal varData As DateTime, ByVal varIDUtilizador As Integer, ByVal varIp As String, ByVal varAlteracoes As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New IdentAlunoLog()

            item.Fk_IdentAluno = varFk_IdentAluno

            item.Data = varData

            item.IDUtilizador = varIDUtilizador

            item.Ip = varIp

            item.Alteracoes = varAlteracoes

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' Inside a web request the saving user is the request's identity. Otherwise
            ' (HttpContext.Current is Nothing, as in a service or test) the thread principal's
            ' identity name is used.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Shared Update"
        ''' <summary>
        ''' Performs no load. It builds a record from the arguments and forces it to address the row
        ''' whose key is varPk_IdentAlunoLog. Every column is overwritten, so a caller must pass the
        ''' current values of any column it does not intend to change.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_IdentAlunoLog As Integer, ByVal varFk_IdentAluno As Integer, ByVal varData As DateTime, ByVal varIDUtilizador As Integer, ByVal varIp As String, ByVal varAlteracoes As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New IdentAlunoLog()

            item.Pk_IdentAlunoLog = varPk_IdentAlunoLog

            item.Fk_IdentAluno = varFk_IdentAluno

            item.Data = varData

            item.IDUtilizador = varIDUtilizador

            item.Ip = varIp

            item.Alteracoes = varAlteracoes

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' New() marked the record as new. Without resetting IsNew, Save would insert another
            ' row instead of updating the one identified by the key set above.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Index 0 is the first column added in GetTableSchema. Each property below relies on that
        ''' Add order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_IdentAlunoLogColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_IdentAlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property IDUtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property IpColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        ''' <summary>
        ''' Index 5 is Alteracoes, the sixth column added. If a column were inserted before it, this
        ''' would silently return a different column.
        ''' </summary>
        Public Shared ReadOnly Property AlteracoesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 11 is the twelfth and last column added. The collection holds no entry
                ' past it.
                Return Schema.Columns(11)
            End Get
        End Property

#End Region

    End Class

End Namespace
