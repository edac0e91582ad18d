' Maps the D_Log table of the SubSonicProviderEnsinoBasico data provider to an ActiveRecord entity
' that holds an IP, a type, a description, a creation date and author, and an optional binary file
' with its name. GetTableSchema builds a shared table schema once, stores it in BaseSchema and
' registers it with the provider. The constructors, Schema, CreateQuery and the typed column
' accessors all go through that schema. Instance properties read and write values by the names in
' Columns, and the shared Insert and Update helpers fill a fresh record and save it under the
' current user's name.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_Log table.
    ''' </summary>
    <Serializable()> _
    Partial Public Class Log
        Inherits ActiveRecord(Of Log)
#Region "Default Settings"
        ''' <summary>
        ''' Applies SetDefaults. The parameterless, key and column-value constructors call this, but
        ''' the Boolean constructor does not.
        ''' </summary>
        Private Sub InitSetDefaults()
            Me.SetDefaults()
        End Sub

        ''' <summary>
        ''' Builds an empty record and marks it new, so that a later Save inserts a row rather than
        ''' updating one. Every constructor calls SetSQLProps first, so the shared schema exists
        ''' before any column is touched.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        ''' <summary>
        ''' With True, ForceDefaults is applied; with False, no defaults step runs at all. Either
        ''' way the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_Log equals keyID. Unlike the other constructors this one does not
        ''' call MarkNew, so LoadByKey decides whether the record counts as new or existing.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads through LoadByParam by matching columnName against columnValue. columnName should
        ''' be a database column name such as Columns.Ip, which holds "IP".
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub
#End Region
        ''' <summary>
        ''' Shared entry point used by the constructors and by Schema. It only delegates to
        ''' GetTableSchema, which does nothing once the schema is initialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema on demand while BaseSchema is still Nothing, so that static callers
        ''' such as CreateQuery and the typed column properties work before any instance exists.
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
        ''' Columns are added in a fixed order: PK_Log, IP, Tipo, Descricao, CreatedOn, CreatedBy,
        ''' Ficheiro, NomeFicheiro. The typed column properties at the end read them by position 0
        ''' to 7, so adding or reordering a column here must be mirrored there.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As New TableSchema.Table("D_Log", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPk_Log As New TableSchema.TableColumn(schemaTable)
                ' The key is auto-increment and non-null, so the database assigns it on insert and
                ' a new record leaves Pk_Log unset.
                colvarPk_Log.ColumnName = "PK_Log"
                colvarPk_Log.DataType = DbType.Int32
                colvarPk_Log.MaxLength = 0
                colvarPk_Log.AutoIncrement = True
                colvarPk_Log.IsNullable = False
                colvarPk_Log.IsPrimaryKey = True
                colvarPk_Log.IsForeignKey = False
                colvarPk_Log.IsReadOnly = False
                schemaTable.Columns.Add(colvarPk_Log)

                Dim colvarIp As New TableSchema.TableColumn(schemaTable)
                colvarIp.ColumnName = "IP"
                colvarIp.DataType = DbType.AnsiString
                colvarIp.MaxLength = 50
                colvarIp.AutoIncrement = False
                colvarIp.IsNullable = True
                colvarIp.IsPrimaryKey = False
                colvarIp.IsForeignKey = False
                colvarIp.IsReadOnly = False
                schemaTable.Columns.Add(colvarIp)

                Dim colvarTipo As New TableSchema.TableColumn(schemaTable)
                colvarTipo.ColumnName = "Tipo"
                colvarTipo.DataType = DbType.AnsiString
                colvarTipo.MaxLength = 250
                colvarTipo.AutoIncrement = False
                colvarTipo.IsNullable = True
                colvarTipo.IsPrimaryKey = False
                colvarTipo.IsForeignKey = False
                colvarTipo.IsReadOnly = False
                schemaTable.Columns.Add(colvarTipo)

                Dim colvarDescricao As New TableSchema.TableColumn(schemaTable)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                ' A MaxLength of Integer.MaxValue marks unbounded text here; Ficheiro uses the
                ' same value for unbounded binary.
                colvarDescricao.MaxLength = Integer.MaxValue
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescricao)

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

                Dim colvarFicheiro As New TableSchema.TableColumn(schemaTable)
                colvarFicheiro.ColumnName = "Ficheiro"
                colvarFicheiro.DataType = DbType.Binary
                colvarFicheiro.MaxLength = Integer.MaxValue
                colvarFicheiro.AutoIncrement = False
                colvarFicheiro.IsNullable = True
                colvarFicheiro.IsPrimaryKey = False
                colvarFicheiro.IsForeignKey = False
                colvarFicheiro.IsReadOnly = False
                schemaTable.Columns.Add(colvarFicheiro)

                Dim colvarNomeFicheiro As New TableSchema.TableColumn(schemaTable)
                colvarNomeFicheiro.ColumnName = "NomeFicheiro"
                colvarNomeFicheiro.DataType = DbType.AnsiString
                colvarNomeFicheiro.MaxLength = 255
                colvarNomeFicheiro.AutoIncrement = False
                colvarNomeFicheiro.IsNullable = True
                colvarNomeFicheiro.IsPrimaryKey = False
                colvarNomeFicheiro.IsForeignKey = False
                colvarNomeFicheiro.IsReadOnly = False
                schemaTable.Columns.Add(colvarNomeFicheiro)
                ' BaseSchema is assigned before the provider registration, so later Schema calls
                ' return it directly instead of rebuilding.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_Log", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Starts a query over D_Log. Going through Schema means the query works even if no Log
        ''' instance has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        <XmlAttribute("Pk_Log")> _
        Public Property Pk_Log() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Log)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Log, value)
            End Set
        End Property

        <XmlAttribute("Ip")> _
        Public Property Ip() As String
            Get
                Return GetColumnValue(Of String)(Columns.Ip)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Ip, value)
            End Set
        End Property

        <XmlAttribute("Tipo")> _
        Public Property Tipo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Tipo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Tipo, value)
            End Set
        End Property

        <XmlAttribute("Descricao")> _
        Public Property Descricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null CreatedOn is returned as 1 January 1900 rather than Nothing, so through
                ' this property a null cannot be told apart from that date; CreatedOnHasValue
                ' makes the distinction.
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not temp.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Reading gives True when the stored CreatedOn is not null. Setting False clears the
        ''' column to Nothing. Setting True fills in 1 January 1900 only when the column is null, so
        ''' a record that already holds a date keeps it.
        ''' </summary>
        <XmlIgnore()>
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If temp Is Nothing Then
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

        <XmlAttribute("Ficheiro")> _
        Public Property Ficheiro() As Byte()
            Get
                Return GetColumnValue(Of Byte())(Columns.Ficheiro)
            End Get
            Set(ByVal value As Byte())
                SetColumnValue(Columns.Ficheiro, value)
            End Set
        End Property

        <XmlAttribute("NomeFicheiro")> _
        Public Property NomeFicheiro() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeFicheiro)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeFicheiro, value)
            End Set
        End Property

        ''' <summary>
        ''' Creates a new record, copies every column except the auto-increment key, and saves it.
        ''' The name passed to Save comes from the current web request's user inside ASP.NET,
        ''' otherwise from the thread's current principal.
        ''' </summary>
        Public Shared Sub Insert(ByVal varIp As String, ByVal varTipo As String, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varFicheiro As Byte(), ByVal varNomeFicheiro As String)
            Dim item As New Log()

            item.Ip = varIp

            item.Tipo = varTipo

            item.Descricao = varDescricao

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.Ficheiro = varFicheiro

            item.NomeFicheiro = varNomeFicheiro

            ' HttpContext.Current is Nothing outside a web request, for example in a service or a
            ' test, hence the fallback to the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites every column of the row keyed by varPk_Log without loading it first. A
        ''' Nothing string or byte array passed in is set as that column's value, so callers must
        ''' pass the full row.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Log As Integer, ByVal varIp As String, ByVal varTipo As String, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varFicheiro As Byte(), ByVal varNomeFicheiro As String)
            Dim item As New Log()

            item.Pk_Log = varPk_Log

            item.Ip = varIp

            item.Tipo = varTipo

            item.Descricao = varDescricao

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.Ficheiro = varFicheiro

            item.NomeFicheiro = varNomeFicheiro

            ' Without this line, the MarkNew in the constructor would make Save insert a new row
            ' instead of updating the existing one.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#Region "Columns Struct"
        ''' <summary>
        ''' Database column names used by the properties and by LoadByParam. Some differ in case
        ''' from the property names, for example Pk_Log holds "PK_Log" and Ip holds "IP". The
        ''' instance field x is not a column.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Public Shared Pk_Log As String = "PK_Log"
            Public Shared Ip As String = "IP"
            Public Shared Tipo As String = "Tipo"
            Public Shared Descricao As String = "Descricao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared Ficheiro As String = "Ficheiro"
            Public Shared NomeFicheiro As String = "NomeFicheiro"
        End Structure

#End Region
#Region "Typed Columns"

        ''' <summary>
        ''' Reads by position in the list built in GetTableSchema, where index 0 is PK_Log.
        ''' </summary>
        Public Shared ReadOnly Property Pk_LogColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property IpColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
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

        Public Shared ReadOnly Property FicheiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        ''' <summary>
        ''' Index 7 is the last column added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

#End Region

    End Class
End Namespace
