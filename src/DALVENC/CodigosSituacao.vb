' Maps the CodigosSituacao table of the SubSonicProviderVencimentosP provider to an ActiveRecord
' type with an auto-increment ID and five editable columns. Each constructor first calls
' SetSQLProps, which builds the column schema once, keeps it in BaseSchema and registers it with
' the provider; the constructor then either marks a new row or loads an existing one. Typed
' properties read and write values through the names held in the Columns structure, and the shared
' Insert and Update helpers fill an instance and save it under the current web or thread user
' name. The column accessor properties index the schema by position, so they depend on the order
' in which GetTableSchema adds columns.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALVENC


    ''' <summary>
    ''' This is an ActiveRecord class which wraps the CodigosSituacao table.
    ''' </summary>
    <Serializable()> _
    Public Class CodigosSituacao
        Inherits ActiveRecord(Of CodigosSituacao)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved row: applies the class defaults and marks it new, so a later Save
        ''' inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults entirely; with True it applies ForceDefaults instead, and with False
        ''' no defaults are applied here. Either way the row is marked new.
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
        ''' Sets defaults, then loads the row whose primary key equals keyID through LoadByKey;
        ''' unlike the parameterless constructor, MarkNew is not called here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by an arbitrary column, e.g. New CodigosSituacao("Codigo", "X1") looks up the row
        ''' whose Codigo column equals "X1" through LoadByParam.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this before touching columns, because the property accessors and
        ''' the positional Columns(i) lookups need the schema to exist.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema lazily, so shared callers such as CreateQuery or IdColumn work
                ' even before any instance has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' The guard lets the build run only while the schema is uninitialised, so repeated
            ' constructor calls reuse the same column collection instead of registering it again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("CodigosSituacao", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' ID is an auto-increment primary key, which is why Insert never assigns it while
                ' Update must.
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                schema.Columns.Add(colvarId)

                Dim colvarCodigo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodigo.ColumnName = "Codigo"
                ' AnsiString with MaxLength 10 describes a non-Unicode text column of at most 10
                ' characters; Descricao and Tipo follow the same pattern with 255 and 50.
                colvarCodigo.DataType = DbType.AnsiString
                colvarCodigo.MaxLength = 10
                colvarCodigo.AutoIncrement = False
                colvarCodigo.IsNullable = True
                colvarCodigo.IsPrimaryKey = False
                colvarCodigo.IsForeignKey = False
                colvarCodigo.IsReadOnly = False
                schema.Columns.Add(colvarCodigo)

                Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 255
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schema.Columns.Add(colvarDescricao)

                Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTipo.ColumnName = "Tipo"
                colvarTipo.DataType = DbType.AnsiString
                colvarTipo.MaxLength = 50
                colvarTipo.AutoIncrement = False
                colvarTipo.IsNullable = True
                colvarTipo.IsPrimaryKey = False
                colvarTipo.IsForeignKey = False
                colvarTipo.IsReadOnly = False
                schema.Columns.Add(colvarTipo)

                Dim colvarFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFixo.ColumnName = "Fixo"
                colvarFixo.DataType = DbType.Boolean
                colvarFixo.MaxLength = 0
                colvarFixo.AutoIncrement = False
                colvarFixo.IsNullable = True
                colvarFixo.IsPrimaryKey = False
                colvarFixo.IsForeignKey = False
                colvarFixo.IsReadOnly = False
                schema.Columns.Add(colvarFixo)

                Dim colvarRetroactivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRetroactivo.ColumnName = "Retroactivo"
                colvarRetroactivo.DataType = DbType.Boolean
                colvarRetroactivo.MaxLength = 0
                colvarRetroactivo.AutoIncrement = False
                colvarRetroactivo.IsNullable = True
                colvarRetroactivo.IsPrimaryKey = False
                colvarRetroactivo.IsForeignKey = False
                colvarRetroactivo.IsReadOnly = False
                schema.Columns.Add(colvarRetroactivo)

                ' BaseSchema is assigned before registration, so the Schema property sees a
                ' non-null value from here on.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("CodigosSituacao", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query bound to this table; going through Schema ensures the schema is built
        ''' first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' XmlAttribute makes each column serialize as an attribute named after it when the record
        ''' is XML-serialized.
        ''' </summary>
        <XmlAttribute("Id")> _
        Public Property Id() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

        <XmlAttribute("Codigo")> _
        Public Property Codigo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Codigo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Codigo, value)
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

        <XmlAttribute("Tipo")> _
        Public Property Tipo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Tipo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Tipo, value)
            End Set
        End Property

        <XmlAttribute("Fixo")> _
        Public Property Fixo() As Boolean
            Get
                ' A NULL Fixo column reads as False, so this getter cannot tell NULL from False;
                ' FixoHasValue makes that distinction.
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Fixo)
                If result Is Nothing Then
                    Return False
                End If
                Return result.Value
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Fixo, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML so only the Boolean value of Fixo is serialized.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FixoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Fixo) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False clears the column to NULL; setting True only turns a NULL into
                ' False and leaves an existing value untouched, e.g. NULL becomes False while True
                ' stays True.
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Fixo)
                If Not value Then
                    SetColumnValue(Columns.Fixo, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Fixo, False)
                End If
            End Set
        End Property

        <XmlAttribute("Retroactivo")> _
        Public Property Retroactivo() As Boolean
            Get
                ' Same NULL-as-False rule as Fixo; use RetroactivoHasValue to detect NULL.
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Retroactivo)
                If result Is Nothing Then
                    Return False
                End If
                Return result.Value
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Retroactivo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RetroactivoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Retroactivo) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Mirrors FixoHasValue: False writes NULL, and True replaces only a NULL with
                ' False.
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Retroactivo)
                If Not value Then
                    SetColumnValue(Columns.Retroactivo, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Retroactivo, False)
                End If
            End Set
        End Property

#End Region


        '''<summary>
        '''Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Insert(ByVal varCodigo As String, ByVal varDescricao As String, ByVal varTipo As String, ByVal varFixo As Boolean, ByVal varRetroactivo As Boolean)
            ' ID is left unset because the column auto-increments; Fixo and Retroactivo are always
            ' written as non-null Booleans here.
            Dim item As New CodigosSituacao()
            item.Codigo = varCodigo
            item.Descricao = varDescricao
            item.Tipo = varTipo
            item.Fixo = varFixo
            item.Retroactivo = varRetroactivo
            ' Save receives the user name from the web request when one exists, otherwise from the
            ' current thread's principal.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        '''<summary>
        '''Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Update(ByVal varId As Integer, ByVal varCodigo As String, ByVal varDescricao As String, ByVal varTipo As String, ByVal varFixo As Boolean, ByVal varRetroactivo As Boolean)
            ' Builds a detached instance instead of loading the stored row, so every column is
            ' taken from the arguments and none from the database.
            Dim item As New CodigosSituacao()
            item.Id = varId
            item.Codigo = varCodigo
            item.Descricao = varDescricao
            item.Tipo = varTipo
            item.Fixo = varFixo
            item.Retroactivo = varRetroactivo

            ' Clearing IsNew after the constructor's MarkNew makes Save update the row identified
            ' by varId instead of inserting a new one.
            item.IsNew = False
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#Region "Columns Struct"
        ''' <summary>
        ''' These accessors return schema columns by position, matching the Add order in
        ''' GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property FixoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property RetroactivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        ''' <summary>
        ''' Holds the column names passed to GetColumnValue and SetColumnValue; each must match a
        ''' ColumnName set in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer
            Public Shared Id As String = "ID"
            Public Shared Codigo As String = "Codigo"
            Public Shared Descricao As String = "Descricao"
            Public Shared Tipo As String = "Tipo"
            Public Shared Fixo As String = "Fixo"
            Public Shared Retroactivo As String = "Retroactivo"
        End Structure

#End Region
    End Class
End Namespace
