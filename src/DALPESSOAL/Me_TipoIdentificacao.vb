' Maps the ME_TipoIdentificacao table, which has an auto-increment key, a nullable integer Cod and
' a Descricao of up to 255 ANSI characters, to an ActiveRecord object. Each constructor first
' makes sure the shared table schema is built and registered with the named data provider. It then
' either marks the object as new or loads a row by key or by a column value. Typed properties read
' and write column values through the base class by the names held in Columns, and the shared
' Insert and Update helpers build a record from plain arguments and save it. The Typed Columns
' accessors rely on the order in which GetTableSchema adds the columns.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the ME_TipoIdentificacao table.
    ''' </summary>
    <Serializable()> _
    Public Class Me_TipoIdentificacao
        Inherits ActiveRecord(Of Me_TipoIdentificacao)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record with the class defaults applied; MarkNew runs last so the
        ''' record counts as new however the defaults were set.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults entirely: with True, ForceDefaults is applied instead, and with False
        ''' the new record starts with no defaults at all.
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
        ''' Defaults are set before LoadByKey, so the values read for the row whose primary key
        ''' equals keyID overwrite them.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName must be a database column name, such as the strings in Columns, because
        ''' LoadByParam works against the schema rather than the property names.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Called at the top of every constructor and by Schema, so the schema exists before any
        ''' column value is read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema on demand while BaseSchema is still Nothing, so CreateQuery and the
        ''' typed column accessors work before any instance has been created.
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
        ''' Does its work only while IsSchemaInitialized is false. It creates the table description
        ''' in the dbo schema, adds the three columns in a fixed order, stores the result in the
        ''' shared BaseSchema and registers it with the provider under the table name.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("ME_TipoIdentificacao", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns
                Dim colvarPk_Me_TipoIdentificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPk_Me_TipoIdentificacao.ColumnName = "PK_ME_TipoIdentificacao"
                colvarPk_Me_TipoIdentificacao.DataType = DbType.Int32
                colvarPk_Me_TipoIdentificacao.MaxLength = 0
                ' The key value comes from the database, which is why Insert never sets it.
                colvarPk_Me_TipoIdentificacao.AutoIncrement = True
                colvarPk_Me_TipoIdentificacao.IsNullable = False
                colvarPk_Me_TipoIdentificacao.IsPrimaryKey = True
                colvarPk_Me_TipoIdentificacao.IsForeignKey = False
                colvarPk_Me_TipoIdentificacao.IsReadOnly = False
                schemaTable.Columns.Add(colvarPk_Me_TipoIdentificacao)

                Dim colvarCod As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCod.ColumnName = "Cod"
                colvarCod.DataType = DbType.Int32
                colvarCod.MaxLength = 0
                colvarCod.AutoIncrement = False
                colvarCod.IsNullable = True
                colvarCod.IsPrimaryKey = False
                colvarCod.IsForeignKey = False
                colvarCod.IsReadOnly = False
                schemaTable.Columns.Add(colvarCod)

                Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 255
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescricao)

                ' BaseSchema is shared by every instance of this class, so this one description
                ' serves all of them.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderFenneZa").AddSchema("ME_TipoIdentificacao", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Goes through Schema rather than BaseSchema, so a query can be started before the schema
        ''' has been built.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_Me_TipoIdentificacao")> _
        Public Property Pk_Me_TipoIdentificacao() As Integer
            Get
                ' Read as a plain Integer because the key column is not nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_Me_TipoIdentificacao)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Me_TipoIdentificacao, value)
            End Set
        End Property

        <XmlAttribute("Cod")> _
        Public Property Cod() As Integer
            Get
                ' A NULL Cod reads as 0, so a stored 0 and a NULL look the same here. Example: a
                ' row with Cod NULL gives Cod = 0 and CodHasValue = False.
                Return If(GetColumnValue(Of Integer?)(Columns.Cod), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Cod, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CodHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Cod).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Setting False stores NULL. Setting True stores 0 only when the column is NULL
                ' and leaves an existing value such as 7 as it is.
                Dim hasval As Integer? = GetColumnValue(Of Integer?)(Columns.Cod)
                If Not value Then
                    SetColumnValue(Columns.Cod, Nothing)
                Else
                    If value And Not hasval.HasValue Then
                        SetColumnValue(Columns.Cod, 0)
                    End If
                End If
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

#End Region

#Region "Insert Methods"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varCod As Integer, ByVal varDescricao As String)
            ' The key is left unset because the column is auto-increment.
            Dim item As Me_TipoIdentificacao = New Me_TipoIdentificacao()

            item.Cod = varCod

            item.Descricao = varDescricao

            ' Inside a web request Save gets the signed-in user's name; otherwise it gets the name
            ' of the thread's current principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Me_TipoIdentificacao As Integer, ByVal varCod As Integer, ByVal varDescricao As String)
            ' Builds the record from the arguments alone; the existing row is not loaded first.
            Dim item As Me_TipoIdentificacao = New Me_TipoIdentificacao()

            item.Pk_Me_TipoIdentificacao = varPk_Me_TipoIdentificacao

            item.Cod = varCod

            item.Descricao = varDescricao

            ' Clearing IsNew makes Save treat the record as the existing row identified by
            ' varPk_Me_TipoIdentificacao rather than as a new one.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Typed Columns"

        Public Shared ReadOnly Property Pk_Me_TipoIdentificacaoColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is the key because GetTableSchema adds it first; reordering the Add
                ' calls there changes what each of these accessors returns.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property CodColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the database column names used by the property accessors; the key's name keeps the
        ''' table's casing, PK_ME_TipoIdentificacao, which differs from the property name.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member and shared fields
            ''' do not count, so this field exists only to satisfy that rule.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_Me_TipoIdentificacao As String = "PK_ME_TipoIdentificacao"
            Public Shared Cod As String = "Cod"
            Public Shared Descricao As String = "Descricao"
        End Structure

#End Region

    End Class
End Namespace
