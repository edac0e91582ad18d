' Builds a SubSonic table schema for the product table once, registers it with the named provider,
' and exposes each of the twelve columns as a typed property that reads and writes through the
' ActiveRecord column store. Every constructor makes sure the schema exists before it sets
' defaults, loads a row or marks the record new. The shared Insert and Update methods build a
' fresh record from flat arguments for data-source binding and save it under the current web or
' thread identity. The typed column accessors read the schema by position, so they depend on the
' order in which GetTableSchema adds the columns.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Web


Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Active-record mapping for dbo.P_Produto through the "SubSonicProviderGallerex" provider.
    ''' Nullable int, bool and date columns appear as non-nullable properties, each paired with a
    ''' ...HasValue flag that tells a stored NULL apart from the fallback value.
    ''' </summary>
    <Serializable()> _
    Public Class Produto
        Inherits ActiveRecord(Of Produto)
        #Region ".ctors and Default Settings"

        ''' <summary>
        ''' Runs in a fixed order: the schema is built first, then column defaults are applied, then
        ''' MarkNew flags the record so that a later Save issues an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps
            InitSetDefaults
            MarkNew
        End Sub

        ''' <summary>
        ''' Unlike the default constructor, this one applies defaults only when asked, and then
        ''' through ForceDefaults instead of SetDefaults. With False, neither defaults call runs
        ''' before MarkNew.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew
        End Sub

        ''' <summary>
        ''' Kept as a separate step so the default, key and column-value constructors all share the
        ''' same defaults call after SetSQLProps.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. SetSQLProps runs first so BaseSchema is
        ''' set before LoadByKey needs it. This constructor does not call MarkNew.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps
            InitSetDefaults
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the record whose named column equals columnValue, after the schema and defaults
        ''' are in place, the same way as the key constructor.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps
            InitSetDefaults
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared, so the first constructor call or the first Schema read triggers the one-time
        ''' build. Later calls return at once because of the IsSchemaInitialized guard.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        #End Region

        #Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema lazily when BaseSchema is still Nothing. CreateQuery and every typed
        ''' column accessor go through this property, so they work even before any instance has been
        ''' created.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Adds the columns in a fixed order, index 0 for PK_Produto up to index 11 for CodigoCPV,
        ''' and the typed accessors below rely on those positions. Only PK_Produto is non-nullable
        ''' and auto-increment. Both FK_ columns are declared with IsForeignKey False, so the schema
        ''' carries no relation for them. MaxLength is 0 for non-string columns.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("P_Produto", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                ' The primary key is marked auto-increment, so the database assigns it on insert,
                ' which is why Insert below never sets Pk_Produto.
                Dim colvarPkProduto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPkProduto.ColumnName = "PK_Produto"
                colvarPkProduto.DataType = DbType.Int32
                colvarPkProduto.MaxLength = 0
                colvarPkProduto.AutoIncrement = True
                colvarPkProduto.IsNullable = False
                colvarPkProduto.IsPrimaryKey = True
                colvarPkProduto.IsForeignKey = False
                colvarPkProduto.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkProduto)
                Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkEscola.ColumnName = "FK_Escola"
                colvarFkEscola.DataType = DbType.Int32
                colvarFkEscola.MaxLength = 0
                colvarFkEscola.AutoIncrement = False
                colvarFkEscola.IsNullable = True
                colvarFkEscola.IsPrimaryKey = False
                colvarFkEscola.IsForeignKey = False
                colvarFkEscola.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkEscola)
                Dim colvarNomeProduto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNomeProduto.ColumnName = "NomeProduto"
                ' DbType.AnsiString is a non-Unicode string type. The limit here is 255
                ' characters, against 50 for the code and audit-name columns and 20 for CodigoCPV.
                colvarNomeProduto.DataType = DbType.AnsiString
                colvarNomeProduto.MaxLength = 255
                colvarNomeProduto.AutoIncrement = False
                colvarNomeProduto.IsNullable = True
                colvarNomeProduto.IsPrimaryKey = False
                colvarNomeProduto.IsForeignKey = False
                colvarNomeProduto.IsReadOnly = False
                schemaTable.Columns.Add(colvarNomeProduto)
                Dim colvarCodigo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCodigo.ColumnName = "Codigo"
                colvarCodigo.DataType = DbType.AnsiString
                colvarCodigo.MaxLength = 50
                colvarCodigo.AutoIncrement = False
                colvarCodigo.IsNullable = True
                colvarCodigo.IsPrimaryKey = False
                colvarCodigo.IsForeignKey = False
                colvarCodigo.IsReadOnly = False
                schemaTable.Columns.Add(colvarCodigo)
                Dim colvarApagado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarApagado.ColumnName = "Apagado"
                colvarApagado.DataType = DbType.Boolean
                colvarApagado.MaxLength = 0
                colvarApagado.AutoIncrement = False
                colvarApagado.IsNullable = True
                colvarApagado.IsPrimaryKey = False
                colvarApagado.IsForeignKey = False
                colvarApagado.IsReadOnly = False
                schemaTable.Columns.Add(colvarApagado)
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
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)
                Dim colvarFk_ProdutoOutroPrograma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_ProdutoOutroPrograma.ColumnName = "FK_ProdutoOutroPrograma"
                colvarFk_ProdutoOutroPrograma.DataType = DbType.Int32
                colvarFk_ProdutoOutroPrograma.MaxLength = 0
                colvarFk_ProdutoOutroPrograma.AutoIncrement = False
                colvarFk_ProdutoOutroPrograma.IsNullable = True
                colvarFk_ProdutoOutroPrograma.IsPrimaryKey = False
                colvarFk_ProdutoOutroPrograma.IsForeignKey = False
                colvarFk_ProdutoOutroPrograma.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_ProdutoOutroPrograma)
                Dim colvarCodigoInternoEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCodigoInternoEscola.ColumnName = "CodigoInternoEscola"
                colvarCodigoInternoEscola.DataType = DbType.AnsiString
                colvarCodigoInternoEscola.MaxLength = 50
                colvarCodigoInternoEscola.AutoIncrement = False
                colvarCodigoInternoEscola.IsNullable = True
                colvarCodigoInternoEscola.IsPrimaryKey = False
                colvarCodigoInternoEscola.IsForeignKey = False
                colvarCodigoInternoEscola.IsReadOnly = False
                schemaTable.Columns.Add(colvarCodigoInternoEscola)
                Dim colvarCodigoCPV As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCodigoCPV.ColumnName = "CodigoCPV"
                colvarCodigoCPV.DataType = DbType.AnsiString
                colvarCodigoCPV.MaxLength = 20
                colvarCodigoCPV.AutoIncrement = False
                colvarCodigoCPV.IsNullable = True
                colvarCodigoCPV.IsPrimaryKey = False
                colvarCodigoCPV.IsForeignKey = False
                colvarCodigoCPV.IsReadOnly = False
                schemaTable.Columns.Add(colvarCodigoCPV)
                ' BaseSchema is set before the provider registration, so Schema stops rebuilding
                ' from this point on. The provider entry under the table name lets queries that
                ' look up the table by name find this schema.
                BaseSchema = schemaTable
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("P_Produto", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Goes through Schema rather than BaseSchema, so a query created before any instance
        ''' exists still gets a built schema.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        #End Region

        #Region "Props"

        ''' <summary>
        ''' Read directly as Integer because the column is non-nullable. A new, unsaved record holds
        ''' whatever the defaults set until the database assigns the key.
        ''' </summary>
        <XmlAttribute("Pk_Produto")> _
        Public Property Pk_Produto As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Produto)
            End Get
            Set
                SetColumnValue(Columns.Pk_Produto, Value)
            End Set
        End Property

        ''' <summary>
        ''' A stored NULL reads as 0, so 0 and NULL look the same here, and Fk_EscolaHasValue is the
        ''' way to tell them apart. The setter always stores a non-null value, so clearing the
        ''' column needs Fk_EscolaHasValue = False.
        ''' </summary>
        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola As Integer
            Get
                Dim valueHasValue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Escola)
                If Not valueHasValue.HasValue Then
                    Return 0
                Else
                    Return valueHasValue.Value
                End If
            End Get
            Set
                SetColumnValue(Columns.Fk_Escola, Value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this to False writes NULL. Setting it to True writes 0 only when the column is
        ''' currently NULL. For example, a stored 7 stays 7, and a NULL becomes 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue As Boolean
            Get
                Return GetColumnValue(Of Int32?)(Columns.Fk_Escola).HasValue
            End Get
            Set
                Dim hasValue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Escola)

                If Value = False Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf Value = True And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Strings need no HasValue partner, because the column value is returned and stored as the
        ''' String itself.
        ''' </summary>
        <XmlAttribute("NomeProduto")> _
        Public Property NomeProduto As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeProduto)
            End Get
            Set
                SetColumnValue(Columns.NomeProduto, Value)
            End Set
        End Property

        <XmlAttribute("Codigo")> _
        Public Property Codigo As String
            Get
                Return GetColumnValue(Of String)(Columns.Codigo)
            End Get
            Set
                SetColumnValue(Columns.Codigo, Value)
            End Set
        End Property

        ''' <summary>
        ''' A stored NULL reads as False, so False and NULL cannot be told apart without
        ''' ApagadoHasValue.
        ''' </summary>
        <XmlAttribute("Apagado")> _
        Public Property Apagado As Boolean
            Get
                Dim valueHasValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.Apagado)
                If Not valueHasValue.HasValue Then
                    Return False
                Else
                    Return valueHasValue.Value
                End If
            End Get
            Set
                SetColumnValue(Columns.Apagado, Value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this to False writes NULL. Setting it to True writes False only if the column is
        ''' NULL, so an existing True or False is left as it is.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ApagadoHasValue As Boolean
            Get
                Return GetColumnValue(Of Boolean?)(Columns.Apagado).HasValue
            End Get
            Set
                Dim hasValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.Apagado)

                If Value = False Then
                    SetColumnValue(Columns.Apagado, Nothing)
                ElseIf Value = True And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Apagado, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A stored NULL reads as 1 January 1900, not DateTime.MinValue. Because the setter takes a
        ''' non-nullable DateTime, this property can never write NULL.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
                Dim value As DateTime
                Dim valueHasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

                If (Not valueHasValue.HasValue) Then
                    value = New DateTime(1900, 1, 1)
                Else
                    value = valueHasValue.Value
                End If

                Return value
            End Get
            Set
                SetColumnValue(Columns.CreatedOn, Value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this to False writes NULL. Setting it to True fills only a NULL column with 1
        ''' January 1900, the same value the getter returns for NULL, so reading the date gives the
        ''' same result before and after.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            End Get
            Set
                Dim hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

                If Value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf Value = True And Not hasValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' The schema caps this column at 50 characters.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set
                SetColumnValue(Columns.CreatedBy, Value)
            End Set
        End Property

        ''' <summary>
        ''' Follows the same NULL rule as CreatedOn: NULL reads as 1 January 1900, and the setter
        ''' always stores a concrete date.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
                Dim value As DateTime
                Dim valueHasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

                If (Not valueHasValue.HasValue) Then
                    value = New DateTime(1900, 1, 1)
                Else
                    value = valueHasValue.Value
                End If

                Return value
            End Get
            Set
                SetColumnValue(Columns.ModifiedOn, Value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this to False writes NULL. Setting it to True fills only a NULL column with the
        ''' same 1900 date that the getter returns for NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            End Get
            Set
                Dim hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

                If Value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf Value = True And Not hasValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' The schema caps this column at 50 characters, like CreatedBy.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set
                SetColumnValue(Columns.ModifiedBy, Value)
            End Set
        End Property

        ''' <summary>
        ''' A stored NULL reads as 0, as with Fk_Escola, so use Fk_ProdutoOutroProgramaHasValue to
        ''' tell the two apart.
        ''' </summary>
        <XmlAttribute("Fk_ProdutoOutroPrograma")> _
        Public Property Fk_ProdutoOutroPrograma As Integer
            Get
                Dim valueHasValue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_ProdutoOutroPrograma)
                If Not valueHasValue.HasValue Then
                    Return 0
                Else
                    Return valueHasValue.Value
                End If
            End Get
            Set
                SetColumnValue(Columns.Fk_ProdutoOutroPrograma, Value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this to False writes NULL. Setting it to True writes 0 only when the column is
        ''' NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProdutoOutroProgramaHasValue As Boolean
            Get
                Return GetColumnValue(Of Int32?)(Columns.Fk_ProdutoOutroPrograma).HasValue
            End Get
            Set
                Dim hasValue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_ProdutoOutroPrograma)

                If Value = False Then
                    SetColumnValue(Columns.Fk_ProdutoOutroPrograma, Nothing)
                ElseIf Value = True And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Fk_ProdutoOutroPrograma, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The schema caps this column at 50 characters.
        ''' </summary>
        <XmlAttribute("CodigoInternoEscola")> _
        Public Property CodigoInternoEscola As String
            Get
                Return GetColumnValue(Of String)(Columns.CodigoInternoEscola)
            End Get
            Set
                SetColumnValue(Columns.CodigoInternoEscola, Value)
            End Set
        End Property

        ''' <summary>
        ''' The schema caps this column at 20 characters, the shortest string column in the schema.
        ''' </summary>
        <XmlAttribute("CodigoCPV")> _
        Public Property CodigoCPV As String
            Get
                Return GetColumnValue(Of String)(Columns.CodigoCPV)
            End Get
            Set
                SetColumnValue(Columns.CodigoCPV, Value)
            End Set
        End Property

        #End Region

        #Region "ObjectDataSource support"

        ''' <summary>
        ''' Creates a new record and copies every non-key argument onto it. The integer, boolean and
        ''' date parameters are value types, so those nullable columns are always saved with a
        ''' value, never NULL. The key is left for the database to assign.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varNomeProduto As String, ByVal varCodigo As String, ByVal varApagado As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_ProdutoOutroPrograma As Integer, ByVal varCodigoInternoEscola As String, ByVal varCodigoCPV As String)
            Dim item As Produto = New Produto()
            item.Fk_Escola = varFk_Escola
            item.NomeProduto = varNomeProduto
            item.Codigo = varCodigo
            item.Apagado = varApagado
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Fk_ProdutoOutroPrograma = varFk_ProdutoOutroPrograma
            item.CodigoInternoEscola = varCodigoInternoEscola
            item.CodigoCPV = varCodigoCPV
            ' Under ASP.NET the web request's user name is passed to Save. Outside a request it
            ' falls back to the thread's principal.
            If Not HttpContext.Current Is Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds the record from the arguments instead of loading it, so every column, the key
        ''' included, is written from what the caller passes. As with Insert, the nullable integer,
        ''' boolean and date columns cannot be set to NULL through this method.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Produto As Integer, ByVal varFk_Escola As Integer, ByVal varNomeProduto As String, ByVal varCodigo As String, ByVal varApagado As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_ProdutoOutroPrograma As Integer, ByVal varCodigoInternoEscola As String, ByVal varCodigoCPV As String)
            Dim item As Produto = New Produto()
            item.Pk_Produto = varPk_Produto
            item.Fk_Escola = varFk_Escola
            item.NomeProduto = varNomeProduto
            item.Codigo = varCodigo
            item.Apagado = varApagado
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Fk_ProdutoOutroPrograma = varFk_ProdutoOutroPrograma
            item.CodigoInternoEscola = varCodigoInternoEscola
            item.CodigoCPV = varCodigoCPV
            ' This is required because the constructor called MarkNew. Without it, Save would
            ' insert a new row instead of updating the row with varPk_Produto.
            item.IsNew = False
            ' Resolves the saving user the same way as Insert: the request user first, then the
            ' thread principal.
            If Not HttpContext.Current Is Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        #End Region

        #Region "Typed Columns"

        ''' <summary>
        ''' Each typed column reads Schema.Columns by position, so 0 here must stay PK_Produto.
        ''' Reordering the Add calls in GetTableSchema would silently return the wrong column.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ProdutoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NomeProdutoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property ApagadoColumn() As TableSchema.TableColumn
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

        Public Shared ReadOnly Property Fk_ProdutoOutroProgramaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoInternoEscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoCPVColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        #End Region

        #Region "Columns Struct"
        ''' <summary>
        ''' These shared strings are the database column names passed to every GetColumnValue and
        ''' SetColumnValue call above. Each one must match a ColumnName given in GetTableSchema,
        ''' spelling included, as Pk_Produto does with "PK_Produto".
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Public Shared Pk_Produto As String = "PK_Produto"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared NomeProduto As String = "NomeProduto"
            Public Shared Codigo As String = "Codigo"
            Public Shared Apagado As String = "Apagado"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Fk_ProdutoOutroPrograma As String = "FK_ProdutoOutroPrograma"
            Public Shared CodigoInternoEscola As String = "CodigoInternoEscola"
            Public Shared CodigoCPV As String = "CodigoCPV"
        End Structure
        #End Region
    End Class
End Namespace
