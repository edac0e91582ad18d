' Maps one row of the R_RelacaoNecessidadesProdutos table onto a SubSonic active record. A shared
' routine builds the table's column schema once and registers it with the data provider, and each
' instance reads and writes its values through the base class by column name. Typed properties
' wrap every column and turn a database NULL into 0, False or a fixed fallback date on read. A
' companion HasValue property tells a real value from NULL and can set or clear it. Shared Insert
' and Update methods copy their arguments into a fresh record and save it under the current user's
' name. The Columns structure holds the names every property uses, and the typed column accessors
' pick columns by their position in the schema, so names and add order must stay aligned with
' GetTableSchema.
Imports System
Imports System.Threading
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Every constructor calls SetSQLProps first, so the shared schema exists before defaults are
    ''' applied or a row is loaded. The constructors then differ only in how the record's starting
    ''' values are set.
    ''' </summary>
    <Serializable()> _
    Public Class RelacaoNecessidadesProduto
        Inherits ActiveRecord(Of RelacaoNecessidadesProduto)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Blank record for a new row: defaults are applied and the record is then marked new, so a
        ''' later Save inserts instead of updating.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Lets the caller pick the default source. True applies the base class's ForceDefaults;
        ''' False leaves the columns unset. SetDefaults is not called on either path, unlike the
        ''' parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Used by the parameterless, key and column constructors; the Boolean constructor bypasses
        ''' it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key value. Defaults are set first, so when a row is
        ''' found its values replace them. MarkNew is not called here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by any single column, for example New(Columns.Fk_Produto, 12) to look up by
        ''' FK_Produto. Pass a name from Columns so it matches the schema exactly.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Shared entry point that the constructors and Schema use to make sure the table schema is
        ''' built; it only forwards to GetTableSchema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Lazy accessor: the first read while BaseSchema is still Nothing builds the schema. This
        ''' lets CreateQuery and the typed column properties work before any instance has been
        ''' constructed.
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
        ''' Builds the column list at most once. When the base class reports the schema as already
        ''' initialized, the whole block is skipped, so repeated constructor calls reuse one schema.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("R_RelacaoNecessidadesProdutos", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' Starts from an empty collection, so the adds below fully define the column list
                ' and the index of each column.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                Dim colvarPk_RelacaoNecessidadeProduto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_RelacaoNecessidadeProduto.ColumnName = "PK_RelacaoNecessidadeProduto"
                colvarPk_RelacaoNecessidadeProduto.DataType = DbType.Int32
                colvarPk_RelacaoNecessidadeProduto.MaxLength = 0
                ' The key is AutoIncrement, so the database supplies it on insert. Insert never
                ' sets it, while Update must pass it to name the row to change.
                colvarPk_RelacaoNecessidadeProduto.AutoIncrement = True
                colvarPk_RelacaoNecessidadeProduto.IsNullable = False
                colvarPk_RelacaoNecessidadeProduto.IsPrimaryKey = True
                colvarPk_RelacaoNecessidadeProduto.IsForeignKey = False
                colvarPk_RelacaoNecessidadeProduto.IsReadOnly = False
                schema.Columns.Add(colvarPk_RelacaoNecessidadeProduto)

                ' Index 1. This column and the other link columns are nullable Int32, which is why
                ' their properties read through Nullable(Of Integer) and fall back to 0.
                Dim colvarFk_RelacaoNecessidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_RelacaoNecessidade.ColumnName = "FK_RelacaoNecessidade"
                colvarFk_RelacaoNecessidade.DataType = DbType.Int32
                colvarFk_RelacaoNecessidade.MaxLength = 0
                colvarFk_RelacaoNecessidade.AutoIncrement = False
                colvarFk_RelacaoNecessidade.IsNullable = True
                colvarFk_RelacaoNecessidade.IsPrimaryKey = False
                colvarFk_RelacaoNecessidade.IsForeignKey = False
                colvarFk_RelacaoNecessidade.IsReadOnly = False
                schema.Columns.Add(colvarFk_RelacaoNecessidade)

                Dim colvarFk_Produto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Produto.ColumnName = "FK_Produto"
                colvarFk_Produto.DataType = DbType.Int32
                colvarFk_Produto.MaxLength = 0
                colvarFk_Produto.AutoIncrement = False
                colvarFk_Produto.IsNullable = True
                colvarFk_Produto.IsPrimaryKey = False
                colvarFk_Produto.IsForeignKey = False
                colvarFk_Produto.IsReadOnly = False
                schema.Columns.Add(colvarFk_Produto)

                Dim colvarFk_Requisicao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Requisicao.ColumnName = "FK_Requisicao"
                colvarFk_Requisicao.DataType = DbType.Int32
                colvarFk_Requisicao.MaxLength = 0
                colvarFk_Requisicao.AutoIncrement = False
                colvarFk_Requisicao.IsNullable = True
                colvarFk_Requisicao.IsPrimaryKey = False
                colvarFk_Requisicao.IsForeignKey = False
                colvarFk_Requisicao.IsReadOnly = False
                schema.Columns.Add(colvarFk_Requisicao)

                Dim colvarFk_Rdf As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Rdf.ColumnName = "FK_RDF"
                colvarFk_Rdf.DataType = DbType.Int32
                colvarFk_Rdf.MaxLength = 0
                colvarFk_Rdf.AutoIncrement = False
                colvarFk_Rdf.IsNullable = True
                colvarFk_Rdf.IsPrimaryKey = False
                colvarFk_Rdf.IsForeignKey = False
                colvarFk_Rdf.IsReadOnly = False
                schema.Columns.Add(colvarFk_Rdf)

                ' Index 5 and the first Double column; Stock, ValorUnitario and later
                ' ValorTotalComIva follow the same shape. MaxLength stays 0 for every non-string
                ' column here.
                Dim colvarQuantidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarQuantidade.ColumnName = "Quantidade"
                colvarQuantidade.DataType = DbType.Double
                colvarQuantidade.MaxLength = 0
                colvarQuantidade.AutoIncrement = False
                colvarQuantidade.IsNullable = True
                colvarQuantidade.IsPrimaryKey = False
                colvarQuantidade.IsForeignKey = False
                colvarQuantidade.IsReadOnly = False
                schema.Columns.Add(colvarQuantidade)

                Dim colvarStock As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarStock.ColumnName = "Stock"
                colvarStock.DataType = DbType.Double
                colvarStock.MaxLength = 0
                colvarStock.AutoIncrement = False
                colvarStock.IsNullable = True
                colvarStock.IsPrimaryKey = False
                colvarStock.IsForeignKey = False
                colvarStock.IsReadOnly = False
                schema.Columns.Add(colvarStock)

                Dim colvarValorUnitario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorUnitario.ColumnName = "ValorUnitario"
                colvarValorUnitario.DataType = DbType.Double
                colvarValorUnitario.MaxLength = 0
                colvarValorUnitario.AutoIncrement = False
                colvarValorUnitario.IsNullable = True
                colvarValorUnitario.IsPrimaryKey = False
                colvarValorUnitario.IsForeignKey = False
                colvarValorUnitario.IsReadOnly = False
                schema.Columns.Add(colvarValorUnitario)

                ' Indexes 8 and 9 are nullable Booleans; through their properties a NULL reads
                ' back as False.
                Dim colvarCabimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCabimento.ColumnName = "Cabimento"
                colvarCabimento.DataType = DbType.Boolean
                colvarCabimento.MaxLength = 0
                colvarCabimento.AutoIncrement = False
                colvarCabimento.IsNullable = True
                colvarCabimento.IsPrimaryKey = False
                colvarCabimento.IsForeignKey = False
                colvarCabimento.IsReadOnly = False
                schema.Columns.Add(colvarCabimento)

                Dim colvarAutorizacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAutorizacao.ColumnName = "Autorizacao"
                colvarAutorizacao.DataType = DbType.Boolean
                colvarAutorizacao.MaxLength = 0
                colvarAutorizacao.AutoIncrement = False
                colvarAutorizacao.IsNullable = True
                colvarAutorizacao.IsPrimaryKey = False
                colvarAutorizacao.IsForeignKey = False
                colvarAutorizacao.IsReadOnly = False
                schema.Columns.Add(colvarAutorizacao)

                ' Indexes 10 to 13 are the audit columns: two DateTime columns and two AnsiString
                ' columns.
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
                colvarCreatedBy.DataType = DbType.AnsiString
                ' A length of 50 is declared only for the two AnsiString columns; every other
                ' column keeps 0.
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

                ' Indexes 14 and 15 follow the audit columns. A new column appended after this one
                ' would take index 16 and leave the existing typed accessors unchanged.
                Dim colvarFk_Iva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Iva.ColumnName = "FK_Iva"
                colvarFk_Iva.DataType = DbType.Int32
                colvarFk_Iva.MaxLength = 0
                colvarFk_Iva.AutoIncrement = False
                colvarFk_Iva.IsNullable = True
                colvarFk_Iva.IsPrimaryKey = False
                colvarFk_Iva.IsForeignKey = False
                colvarFk_Iva.IsReadOnly = False
                schema.Columns.Add(colvarFk_Iva)

                Dim colvarValorTotalComIva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorTotalComIva.ColumnName = "ValorTotalComIva"
                colvarValorTotalComIva.DataType = DbType.Double
                colvarValorTotalComIva.MaxLength = 0
                colvarValorTotalComIva.AutoIncrement = False
                colvarValorTotalComIva.IsNullable = True
                colvarValorTotalComIva.IsPrimaryKey = False
                colvarValorTotalComIva.IsForeignKey = False
                colvarValorTotalComIva.IsReadOnly = False
                schema.Columns.Add(colvarValorTotalComIva)

                ' Storing the finished schema in BaseSchema is what stops the Schema property from
                ' rebuilding it. Registering it with the provider afterwards makes the table
                ' available for later queries under that name.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("R_RelacaoNecessidadesProdutos", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a SubSonic Query over this table; reading Schema here triggers the schema build
        ''' if nothing else has done so yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' The key is read as a plain Integer with no NULL fallback, matching its declaration as
        ''' not nullable.
        ''' </summary>
        <XmlAttribute("Pk_RelacaoNecessidadeProduto")> _
        Public Property Pk_RelacaoNecessidadeProduto() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_RelacaoNecessidadeProduto)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_RelacaoNecessidadeProduto, value)
            End Set
        End Property

        ''' <summary>
        ''' Pattern used for every nullable column below. The getter maps NULL to the type's
        ''' default, here 0. The setter always stores a concrete value, so NULL can only be written
        ''' through the matching HasValue property.
        ''' </summary>
        <XmlAttribute("Fk_RelacaoNecessidade")> _
        Public Property Fk_RelacaoNecessidade() As Integer
            Get
                ' Example: a row whose FK_RelacaoNecessidade is NULL leaves propValue empty and
                ' the property returns 0, the same as a stored 0. Fk_RelacaoNecessidadeHasValue
                ' tells the two apart.
                Dim propValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RelacaoNecessidade)
                If Not propValue.HasValue Then
                    Return 0
                Else
                    Return propValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_RelacaoNecessidade, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion flag, excluded from XML serialization. Reading it gives True whenever the
        ''' column holds any value, 0 included.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_RelacaoNecessidadeHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RelacaoNecessidade) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes NULL. Setting True writes 0 only if the column was NULL and
                ' leaves an existing value alone; for example, True on a column holding 7 keeps 7.
                Dim hasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RelacaoNecessidade)
                If Not value Then
                    SetColumnValue(Columns.Fk_RelacaoNecessidade, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Fk_RelacaoNecessidade, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same NULL-to-0 read and HasValue pairing as Fk_RelacaoNecessidade, applied to
        ''' FK_Produto.
        ''' </summary>
        <XmlAttribute("Fk_Produto")> _
        Public Property Fk_Produto() As Integer
            Get
                Dim propValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Produto)
                If Not propValue.HasValue Then
                    Return 0
                Else
                    Return propValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Produto, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_ProdutoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Produto) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim hasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Produto)
                If Not value Then
                    SetColumnValue(Columns.Fk_Produto, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Fk_Produto, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Requisicao")> _
        Public Property Fk_Requisicao() As Integer
            Get
                Dim propValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Requisicao)
                If Not propValue.HasValue Then
                    Return 0
                Else
                    Return propValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Requisicao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_RequisicaoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Requisicao) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim hasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Requisicao)
                If Not value Then
                    SetColumnValue(Columns.Fk_Requisicao, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Fk_Requisicao, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The property name differs from the column name FK_RDF by more than the prefix. The
        ''' mapping goes through Columns.Fk_Rdf, so only that string has to match the schema.
        ''' </summary>
        <XmlAttribute("Fk_Rdf")> _
        Public Property Fk_Rdf() As Integer
            Get
                Dim propValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rdf)
                If Not propValue.HasValue Then
                    Return 0
                Else
                    Return propValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Rdf, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_RdfHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rdf) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim hasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rdf)
                If Not value Then
                    SetColumnValue(Columns.Fk_Rdf, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Fk_Rdf, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double variant of the pattern: NULL reads as 0.0R, so an empty quantity and a zero
        ''' quantity look the same unless QuantidadeHasValue is checked.
        ''' </summary>
        <XmlAttribute("Quantidade")> _
        Public Property Quantidade() As Double
            Get
                Dim propValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Quantidade)
                If Not propValue.HasValue Then
                    Return 0.0R
                Else
                    Return propValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Quantidade, value)
            End Set
        End Property

        ''' <summary>
        ''' Because this flag is XmlIgnore while Quantidade is an XmlAttribute, serialized output
        ''' carries 0 for a NULL quantity with nothing marking it as NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property QuantidadeHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.Quantidade) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim hasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Quantidade)
                If Not value Then
                    SetColumnValue(Columns.Quantidade, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    ' Turning the flag on for an empty column stores 0, which the getter returns
                    ' as 0.0 with QuantidadeHasValue now True.
                    SetColumnValue(Columns.Quantidade, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Stock")> _
        Public Property Stock() As Double
            Get
                Dim propValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Stock)
                If Not propValue.HasValue Then
                    Return 0.0R
                Else
                    Return propValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Stock, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property StockHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.Stock) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim hasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Stock)
                If Not value Then
                    SetColumnValue(Columns.Stock, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Stock, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Unit value is stored independently. ValorTotalComIva at index 15 is a separate stored
        ''' column, and nothing in this class computes it from ValorUnitario, Quantidade or FK_Iva.
        ''' </summary>
        <XmlAttribute("ValorUnitario")> _
        Public Property ValorUnitario() As Double
            Get
                Dim propValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorUnitario)
                If Not propValue.HasValue Then
                    Return 0.0R
                Else
                    Return propValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorUnitario, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorUnitarioHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorUnitario) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim hasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorUnitario)
                If Not value Then
                    SetColumnValue(Columns.ValorUnitario, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.ValorUnitario, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Boolean variant: NULL reads as False, so an unset flag and a false flag look alike
        ''' through this property. CabimentoHasValue separates them.
        ''' </summary>
        <XmlAttribute("Cabimento")> _
        Public Property Cabimento() As Boolean
            Get
                Dim propValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Cabimento)
                If Not propValue.HasValue Then
                    Return False
                Else
                    Return propValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Cabimento, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CabimentoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Cabimento) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim hasValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Cabimento)
                If Not value Then
                    SetColumnValue(Columns.Cabimento, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    ' Marking an unset flag as present stores False, not True, so Cabimento still
                    ' reads False afterwards.
                    SetColumnValue(Columns.Cabimento, False)
                End If
            End Set
        End Property

        <XmlAttribute("Autorizacao")> _
        Public Property Autorizacao() As Boolean
            Get
                Dim propValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Autorizacao)
                If Not propValue.HasValue Then
                    Return False
                Else
                    Return propValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Autorizacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AutorizacaoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Autorizacao) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim hasValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Autorizacao)
                If Not value Then
                    SetColumnValue(Columns.Autorizacao, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Autorizacao, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' DateTime variant: a NULL column reads as a fixed fallback date built here, not as
        ''' DateTime.MinValue. CreatedOnHasValue distinguishes that fallback from a stored value.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim _value As DateTime
                Dim _hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not _hasValue.HasValue Then
                    _value = New DateTime(1900, 1, 1)
                Else
                    _value = _hasValue.Value
                End If
                Return _value
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim hasValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    ' Stores the same fallback date that the getter substitutes for NULL, so
                    ' turning the flag on does not change what CreatedOn returns.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns get no default substitution and no HasValue companion. A NULL column
        ''' comes back as whatever GetColumnValue(Of String) yields.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same fixed fallback date as CreatedOn when the column is NULL, paired with
        ''' ModifiedOnHasValue below.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim _value As DateTime
                Dim _hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not _hasValue.HasValue Then
                    _value = New DateTime(1900, 1, 1)
                Else
                    _value = _hasValue.Value
                End If
                Return _value
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim hasValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not hasValue.HasValue Then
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

        ''' <summary>
        ''' FK_Iva follows the Integer pattern and reads 0 for NULL.
        ''' </summary>
        <XmlAttribute("Fk_Iva")> _
        Public Property Fk_Iva() As Integer
            Get
                Dim propValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Iva)
                If Not propValue.HasValue Then
                    Return 0
                Else
                    Return propValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Iva, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_IvaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Iva) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim hasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Iva)
                If Not value Then
                    SetColumnValue(Columns.Fk_Iva, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Fk_Iva, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored total as a nullable Double, read as 0.0 when NULL.
        ''' </summary>
        <XmlAttribute("ValorTotalComIva")> _
        Public Property ValorTotalComIva() As Double
            Get
                Dim propValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorTotalComIva)
                If Not propValue.HasValue Then
                    Return 0.0R
                Else
                    Return propValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorTotalComIva, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorTotalComIvaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorTotalComIva) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim hasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorTotalComIva)
                If Not value Then
                    SetColumnValue(Columns.ValorTotalComIva, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.ValorTotalComIva, 0)
                End If
            End Set
        End Property

#End Region

#Region "ObjectDataSource support"

        ''' <summary>
        ''' ObjectDataSource insert method. Each argument passes through a property setter, so every
        ''' nullable column gets a concrete value and none can be stored as NULL this way. For
        ''' example, passing 0 for varFk_Iva stores 0, not NULL.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_RelacaoNecessidade As Integer, ByVal varFk_Produto As Integer, ByVal varFk_Requisicao As Integer, ByVal varFk_Rdf As Integer, ByVal varQuantidade As Double, ByVal varStock As Double, ByVal varValorUnitario As Double, ByVal varCabimento As Boolean, ByVal varAutorizacao As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_Iva As Integer, ByVal varValorTotalComIva As Double)
            ' The parameterless constructor marks the record new, so Save inserts it. The
            ' auto-increment key is left for the database to assign.
            Dim item As RelacaoNecessidadesProduto = New RelacaoNecessidadesProduto()
            item.Fk_RelacaoNecessidade = varFk_RelacaoNecessidade
            item.Fk_Produto = varFk_Produto
            item.Fk_Requisicao = varFk_Requisicao
            item.Fk_Rdf = varFk_Rdf
            item.Quantidade = varQuantidade
            item.Stock = varStock
            item.ValorUnitario = varValorUnitario
            item.Cabimento = varCabimento
            item.Autorizacao = varAutorizacao
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Fk_Iva = varFk_Iva
            item.ValorTotalComIva = varValorTotalComIva
            ' Save receives a user name: the identity of the current web request when running
            ' under ASP.NET, otherwise the principal attached to the current thread.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' ObjectDataSource update method. The row is not read from the database first, so every
        ''' column, CreatedOn and CreatedBy included, is written from the arguments given.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_RelacaoNecessidadeProduto As Integer, ByVal varFk_RelacaoNecessidade As Integer, ByVal varFk_Produto As Integer, ByVal varFk_Requisicao As Integer, ByVal varFk_Rdf As Integer, ByVal varQuantidade As Double, ByVal varStock As Double, ByVal varValorUnitario As Double, ByVal varCabimento As Boolean, ByVal varAutorizacao As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_Iva As Integer, ByVal varValorTotalComIva As Double)
            Dim item As RelacaoNecessidadesProduto = New RelacaoNecessidadesProduto()
            ' The key argument identifies which existing row the save targets.
            item.Pk_RelacaoNecessidadeProduto = varPk_RelacaoNecessidadeProduto
            item.Fk_RelacaoNecessidade = varFk_RelacaoNecessidade
            item.Fk_Produto = varFk_Produto
            item.Fk_Requisicao = varFk_Requisicao
            item.Fk_Rdf = varFk_Rdf
            item.Quantidade = varQuantidade
            item.Stock = varStock
            item.ValorUnitario = varValorUnitario
            item.Cabimento = varCabimento
            item.Autorizacao = varAutorizacao
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Fk_Iva = varFk_Iva
            item.ValorTotalComIva = varValorTotalComIva
            ' Clearing IsNew, after the parameterless constructor marked the record new, makes
            ' Save treat it as an existing row and update it instead of inserting.
            item.IsNew = False
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Typed accessors return schema columns by position, and each read of Schema builds the
        ''' schema if needed. Each index must match the order of Columns.Add in GetTableSchema:
        ''' index 0 is the key and index 15 is ValorTotalComIva. Inserting a column mid-list would
        ''' shift every later accessor.
        ''' </summary>
        Public Shared ReadOnly Property Pk_RelacaoNecessidadeProdutoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_RelacaoNecessidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProdutoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_RequisicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_RdfColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property QuantidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property StockColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ValorUnitarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property CabimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property AutorizacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        ''' <summary>
        ''' From index 10 come the four audit columns, then FK_Iva at 14 and ValorTotalComIva at 15.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_IvaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ValorTotalComIvaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Column-name strings used by every property and by the Insert and Update path. Each must
        ''' equal the ColumnName given in GetTableSchema, because values are looked up by these
        ''' names.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A VB Structure must declare at least one instance member, and every name below is
            ''' Shared, so this field satisfies that rule.
            ''' </summary>
            Dim x As Integer

            Public Shared Pk_RelacaoNecessidadeProduto As String = "PK_RelacaoNecessidadeProduto"
            Public Shared Fk_RelacaoNecessidade As String = "FK_RelacaoNecessidade"
            Public Shared Fk_Produto As String = "FK_Produto"
            Public Shared Fk_Requisicao As String = "FK_Requisicao"
            Public Shared Fk_Rdf As String = "FK_RDF"
            Public Shared Quantidade As String = "Quantidade"
            Public Shared Stock As String = "Stock"
            Public Shared ValorUnitario As String = "ValorUnitario"
            Public Shared Cabimento As String = "Cabimento"
            Public Shared Autorizacao As String = "Autorizacao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            ''' <summary>
            ''' Column names here keep the database's casing, for example FK_Iva and FK_RDF, while
            ''' the member names use the Fk_ prefix.
            ''' </summary>
            Public Shared Fk_Iva As String = "FK_Iva"
            Public Shared ValorTotalComIva As String = "ValorTotalComIva"
        End Structure

#End Region

    End Class

End Namespace
