' Maps one database table to a SubSonic active-record class, so rows can be loaded, edited and
' saved through typed properties. The shared GetTableSchema builds the column list once, stores it
' as BaseSchema and registers it with the named provider. Every constructor, the Schema property
' and CreateQuery go through it, so the schema exists before any record touches a column. Instance
' properties read and write row values by the names held in the Columns structure. Nullable
' columns map NULL to a fixed value and have a paired HasValue flag. The shared Insert and Update
' helpers fill a fresh instance from parameters and save it under the current identity name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Table: GuiasVencimentosLOG
''' Primary Key: PK_GuiaVencimentoLOG
''' </summary>

    <Serializable()> _
    Public Class GuiasVencimentosLOG
        Inherits ActiveRecord(Of GuiasVencimentosLOG)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an empty record for inserting. The schema is set up first because defaults and
        ''' column access work from it. SetDefaults then fills the column defaults, and MarkNew
        ''' flags the instance so that a later Save inserts a row rather than updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Alternative empty-record constructor. When useDatabaseDefaults is True, the defaults
        ''' come from ForceDefaults instead of SetDefaults. When it is False, no default step runs
        ''' at all. In both cases MarkNew leaves the record flagged as new, so Save inserts.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub


        ''' <summary>
        ''' Gives the constructors one shared call for applying column defaults; it adds no logic of
        ''' its own.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. Defaults are applied first, then
        ''' LoadByKey reads the row whose PK_GuiaVencimentoLOG matches keyID into this instance.
        ''' Unlike the two empty-record constructors, this one does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching columnName against columnValue through LoadByParam. Pass one of
        ''' the Columns structure strings, such as Columns.NumeroGuia, so the name matches a column
        ''' that GetTableSchema declared.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point used by every constructor and by Schema. It only delegates to
        ''' GetTableSchema, which does nothing once the schema has been built.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Returns the table schema. It builds the schema on first access if no instance has been
        ''' constructed yet, so CreateQuery and the typed column properties work without creating a
        ''' record first.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it, so this check is what
                ' triggers the lazy build.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the schema for the GuiasVencimentosLOG table in dbo on the provider
        ''' SubSonicProviderInovarPessoal. The order of the schema.Columns.Add calls is a contract:
        ''' the typed column properties further down fetch columns by position, 0 through 22.
        ''' Inserting, removing or reordering a column here shifts every later index, and those
        ''' properties would then return the wrong column.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Keeps the build to a single run. After the first run, later calls return without
            ' rebuilding the schema or registering it again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("GuiasVencimentosLOG", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' The column collection starts empty and is filled strictly in the order of the
                ' Add calls below, which fixes each column's index.
                schema.Columns = New TableSchema.TableColumnCollection()
                ' The schema name is set explicitly so the table is addressed as
                ' dbo.GuiasVencimentosLOG.
                schema.SchemaName = "dbo"

                ' Index 0, the identity key. It is the only column marked as primary key, and the
                ' Pk_GuiaVencimentoLOG property and Update rely on it to pick the row.
                Dim colvarPkGuiaVencimentoLOG As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkGuiaVencimentoLOG.ColumnName = "PK_GuiaVencimentoLOG"
                colvarPkGuiaVencimentoLOG.DataType = DbType.Int32
                colvarPkGuiaVencimentoLOG.MaxLength = 0
                ' AutoIncrement True means the database supplies this value on insert, which is
                ' why Insert takes no key parameter and never assigns it.
                colvarPkGuiaVencimentoLOG.AutoIncrement = True
                colvarPkGuiaVencimentoLOG.IsNullable = False
                colvarPkGuiaVencimentoLOG.IsPrimaryKey = True
                colvarPkGuiaVencimentoLOG.IsForeignKey = False
                colvarPkGuiaVencimentoLOG.IsReadOnly = False
                schema.Columns.Add(colvarPkGuiaVencimentoLOG)

                ' Index 1. AnsiString maps to non-Unicode text, and MaxLength records the declared
                ' size of 255 characters.
                Dim colvarTipoLog As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTipoLog.ColumnName = "TipoLog"
                colvarTipoLog.DataType = DbType.AnsiString
                colvarTipoLog.MaxLength = 255
                colvarTipoLog.AutoIncrement = False
                colvarTipoLog.IsNullable = True
                colvarTipoLog.IsPrimaryKey = False
                colvarTipoLog.IsForeignKey = False
                colvarTipoLog.IsReadOnly = False
                schema.Columns.Add(colvarTipoLog)

                ' Index 2, a nullable Int32. The matching property turns NULL into 0, and
                ' Fk_GuiaVencimentoHasValue tells the two apart.
                Dim colvarFk_GuiaVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_GuiaVencimento.ColumnName = "FK_GuiaVencimento"
                colvarFk_GuiaVencimento.DataType = DbType.Int32
                colvarFk_GuiaVencimento.MaxLength = 0
                colvarFk_GuiaVencimento.AutoIncrement = False
                colvarFk_GuiaVencimento.IsNullable = True
                colvarFk_GuiaVencimento.IsPrimaryKey = False
                colvarFk_GuiaVencimento.IsForeignKey = False
                colvarFk_GuiaVencimento.IsReadOnly = False
                schema.Columns.Add(colvarFk_GuiaVencimento)

                Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False
                schema.Columns.Add(colvarFk_Escola)

                ' Index 4, a nullable Int32. AnoCivil reads NULL as 0.
                Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoCivil.ColumnName = "AnoCivil"
                colvarAnoCivil.DataType = DbType.Int32
                colvarAnoCivil.MaxLength = 0
                colvarAnoCivil.AutoIncrement = False
                colvarAnoCivil.IsNullable = True
                colvarAnoCivil.IsPrimaryKey = False
                colvarAnoCivil.IsForeignKey = False
                colvarAnoCivil.IsReadOnly = False
                schema.Columns.Add(colvarAnoCivil)

                Dim colvarFonteFinanciamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFonteFinanciamento.ColumnName = "FonteFinanciamento"
                colvarFonteFinanciamento.DataType = DbType.Int32
                colvarFonteFinanciamento.MaxLength = 0
                colvarFonteFinanciamento.AutoIncrement = False
                colvarFonteFinanciamento.IsNullable = True
                colvarFonteFinanciamento.IsPrimaryKey = False
                colvarFonteFinanciamento.IsForeignKey = False
                colvarFonteFinanciamento.IsReadOnly = False
                schema.Columns.Add(colvarFonteFinanciamento)

                Dim colvarFk_Desconto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Desconto.ColumnName = "FK_Desconto"
                colvarFk_Desconto.DataType = DbType.Int32
                colvarFk_Desconto.MaxLength = 0
                colvarFk_Desconto.AutoIncrement = False
                colvarFk_Desconto.IsNullable = True
                colvarFk_Desconto.IsPrimaryKey = False
                colvarFk_Desconto.IsForeignKey = False
                colvarFk_Desconto.IsReadOnly = False
                schema.Columns.Add(colvarFk_Desconto)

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

                ' Index 8, a DateTime column. Its property returns New Date(1900, 1, 1) when the
                ' stored value is NULL.
                Dim colvarDataGuiaInical As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataGuiaInical.ColumnName = "DataGuiaInical"
                colvarDataGuiaInical.DataType = DbType.DateTime
                colvarDataGuiaInical.MaxLength = 0
                colvarDataGuiaInical.AutoIncrement = False
                colvarDataGuiaInical.IsNullable = True
                colvarDataGuiaInical.IsPrimaryKey = False
                colvarDataGuiaInical.IsForeignKey = False
                colvarDataGuiaInical.IsReadOnly = False
                schema.Columns.Add(colvarDataGuiaInical)

                Dim colvarNumeroGuiaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNumeroGuiaInicial.ColumnName = "NumeroGuiaInicial"
                colvarNumeroGuiaInicial.DataType = DbType.Int32
                colvarNumeroGuiaInicial.MaxLength = 0
                colvarNumeroGuiaInicial.AutoIncrement = False
                colvarNumeroGuiaInicial.IsNullable = True
                colvarNumeroGuiaInicial.IsPrimaryKey = False
                colvarNumeroGuiaInicial.IsForeignKey = False
                colvarNumeroGuiaInicial.IsReadOnly = False
                schema.Columns.Add(colvarNumeroGuiaInicial)

                ' Index 10, a Double amount. NULL reads back as 0.0 through ValorInicial.
                Dim colvarValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorInicial.ColumnName = "ValorInicial"
                colvarValorInicial.DataType = DbType.Double
                colvarValorInicial.MaxLength = 0
                colvarValorInicial.AutoIncrement = False
                colvarValorInicial.IsNullable = True
                colvarValorInicial.IsPrimaryKey = False
                colvarValorInicial.IsForeignKey = False
                colvarValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarValorInicial)

                ' Index 11. It is stored as AnsiString of up to 50 characters rather than as
                ' DateTime, so the DataPagamentoInicial property passes text through with no date
                ' parsing or formatting.
                Dim colvarDataPagamentoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataPagamentoInicial.ColumnName = "DataPagamentoInicial"
                colvarDataPagamentoInicial.DataType = DbType.AnsiString
                colvarDataPagamentoInicial.MaxLength = 50
                colvarDataPagamentoInicial.AutoIncrement = False
                colvarDataPagamentoInicial.IsNullable = True
                colvarDataPagamentoInicial.IsPrimaryKey = False
                colvarDataPagamentoInicial.IsForeignKey = False
                colvarDataPagamentoInicial.IsReadOnly = False
                schema.Columns.Add(colvarDataPagamentoInicial)

                Dim colvarDataGuia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataGuia.ColumnName = "DataGuia"
                colvarDataGuia.DataType = DbType.DateTime
                colvarDataGuia.MaxLength = 0
                colvarDataGuia.AutoIncrement = False
                colvarDataGuia.IsNullable = True
                colvarDataGuia.IsPrimaryKey = False
                colvarDataGuia.IsForeignKey = False
                colvarDataGuia.IsReadOnly = False
                schema.Columns.Add(colvarDataGuia)

                Dim colvarNumeroGuia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNumeroGuia.ColumnName = "NumeroGuia"
                colvarNumeroGuia.DataType = DbType.Int32
                colvarNumeroGuia.MaxLength = 0
                colvarNumeroGuia.AutoIncrement = False
                colvarNumeroGuia.IsNullable = True
                colvarNumeroGuia.IsPrimaryKey = False
                colvarNumeroGuia.IsForeignKey = False
                colvarNumeroGuia.IsReadOnly = False
                schema.Columns.Add(colvarNumeroGuia)

                Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValor.ColumnName = "Valor"
                colvarValor.DataType = DbType.Double
                colvarValor.MaxLength = 0
                colvarValor.AutoIncrement = False
                colvarValor.IsNullable = True
                colvarValor.IsPrimaryKey = False
                colvarValor.IsForeignKey = False
                colvarValor.IsReadOnly = False
                schema.Columns.Add(colvarValor)

                ' Index 15, text of up to 50 characters, treated the same way as
                ' DataPagamentoInicial.
                Dim colvarDataPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataPagamento.ColumnName = "DataPagamento"
                colvarDataPagamento.DataType = DbType.AnsiString
                colvarDataPagamento.MaxLength = 50
                colvarDataPagamento.AutoIncrement = False
                colvarDataPagamento.IsNullable = True
                colvarDataPagamento.IsPrimaryKey = False
                colvarDataPagamento.IsForeignKey = False
                colvarDataPagamento.IsReadOnly = False
                schema.Columns.Add(colvarDataPagamento)

                ' Index 16, a nullable Boolean. The RegistoManual property reads NULL as False.
                Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRegistoManual.ColumnName = "RegistoManual"
                colvarRegistoManual.DataType = DbType.Boolean
                colvarRegistoManual.MaxLength = 0
                colvarRegistoManual.AutoIncrement = False
                colvarRegistoManual.IsNullable = True
                colvarRegistoManual.IsPrimaryKey = False
                colvarRegistoManual.IsForeignKey = False
                colvarRegistoManual.IsReadOnly = False
                schema.Columns.Add(colvarRegistoManual)

                Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarUtilizador.ColumnName = "Utilizador"
                colvarUtilizador.DataType = DbType.AnsiString
                colvarUtilizador.MaxLength = 255
                colvarUtilizador.AutoIncrement = False
                colvarUtilizador.IsNullable = True
                colvarUtilizador.IsPrimaryKey = False
                colvarUtilizador.IsForeignKey = False
                colvarUtilizador.IsReadOnly = False
                schema.Columns.Add(colvarUtilizador)

                ' Indexes 18 to 21 are CreatedOn, CreatedBy, ModifiedOn and ModifiedBy. They are
                ' declared as ordinary nullable columns, and Insert and Update assign all four
                ' from their parameters.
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
                colvarCreatedBy.MaxLength = 255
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
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' Index 22, the last column added, which TipoRendimentoIRSColumn fetches.
                Dim colvarTipoRendimentoIRS As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTipoRendimentoIRS.ColumnName = "TipoRendimentoIRS"
                colvarTipoRendimentoIRS.DataType = DbType.AnsiString
                colvarTipoRendimentoIRS.MaxLength = 100
                colvarTipoRendimentoIRS.AutoIncrement = False
                colvarTipoRendimentoIRS.IsNullable = True
                colvarTipoRendimentoIRS.IsPrimaryKey = False
                colvarTipoRendimentoIRS.IsForeignKey = False
                colvarTipoRendimentoIRS.IsReadOnly = False
                schema.Columns.Add(colvarTipoRendimentoIRS)

                ' BaseSchema is assigned before provider registration, so from here on the Schema
                ' property sees a value and does not rebuild. Registering under the table name
                ' lets queries on that provider resolve this table.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("GuiasVencimentosLOG", schema)
            End If
        End Sub

#End Region

#Region "Query Builder"

        ''' <summary>
        ''' Starts a SubSonic Query over this table. Going through Schema ensures the column list is
        ''' built before the query uses it.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Primary key property. The column is non-nullable, so it is read directly as Integer with
        ''' no NULL mapping. Update sets it to choose which row the save writes to.
        ''' </summary>
        <XmlAttribute("Pk_GuiaVencimentoLOG")> _
        Public Property Pk_GuiaVencimentoLOG() As Integer
            Get
                ' Columns.Pk_GuiaVencimentoLOG supplies the exact column name string, and that
                ' name is what GetColumnValue looks up.
                Return GetColumnValue(Of Integer)(Columns.Pk_GuiaVencimentoLOG)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_GuiaVencimentoLOG, value)
            End Set
        End Property
        
        
        ''' <summary>
        ''' String properties have no HasValue partner. The value passes to and from the column
        ''' unchanged, with no replacement value for NULL.
        ''' </summary>
        <XmlAttribute("TipoLog")> _
        Public Property TipoLog() As String
            Get
                Return GetColumnValue(Of String)(Columns.TipoLog)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoLog, value)
            End Set
        End Property
        
        
        ''' <summary>
        ''' Nullable integer exposed as a plain Integer. For example, a row with FK_GuiaVencimento
        ''' NULL and a row with FK_GuiaVencimento 0 both read 0 here; only Fk_GuiaVencimentoHasValue
        ''' tells them apart.
        ''' </summary>
        <XmlAttribute("Fk_GuiaVencimento")> _
        Public Property Fk_GuiaVencimento() As Integer
            Get
                ' The column is read as Nullable(Of Integer) so that a NULL arrives as an empty
                ' nullable. It then maps to 0 below instead of failing the conversion to Integer.
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GuiaVencimento)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' This setter always stores a value, even 0. The only way to clear the column to
                ' NULL is Fk_GuiaVencimentoHasValue = False.
                SetColumnValue(Columns.Fk_GuiaVencimento, value)
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML serialization because it is derived from the
        ''' Fk_GuiaVencimento column rather than stored on its own.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_GuiaVencimentoHasValue() As Boolean
            Get
                ' True exactly when the column currently holds a non-NULL value.
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GuiaVencimento) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes NULL. Setting True on a NULL column writes 0, so the flag
                ' then reads True. Setting True on a column that already has a value leaves it
                ' unchanged. Trace: the column is NULL, set True, the column becomes 0 and
                ' Fk_GuiaVencimento reads 0. Set True again and it stays 0.
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GuiaVencimento)
                ' The False branch runs regardless of the current value, so clearing works whether
                ' or not the column already held a value.
                If Not value Then
                    SetColumnValue(Columns.Fk_GuiaVencimento, Nothing)
                ElseIf value And val Is Nothing Then
                    ' 0 is the same value the getter reports for NULL, so after this line the
                    ' getter's result is unchanged and only the flag flips to True.
                    SetColumnValue(Columns.Fk_GuiaVencimento, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same NULL-to-0 and HasValue pattern as Fk_GuiaVencimento, applied to FK_Escola.
        ''' </summary>
        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' NULL-to-0 pattern. A NULL AnoCivil reads as 0, so code that needs to know whether a year
        ''' was recorded must check AnoCivilHasValue rather than test the returned number.
        ''' </summary>
        <XmlAttribute("AnoCivil")> _
        Public Property AnoCivil() As Integer
            Get
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoCivil, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property AnoCivilHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
                If Not value Then
                    SetColumnValue(Columns.AnoCivil, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.AnoCivil, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' NULL-to-0 pattern for FonteFinanciamento, with FonteFinanciamentoHasValue as its flag.
        ''' </summary>
        <XmlAttribute("FonteFinanciamento")> _
        Public Property FonteFinanciamento() As Integer
            Get
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.FonteFinanciamento)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.FonteFinanciamento, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property FonteFinanciamentoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.FonteFinanciamento) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.FonteFinanciamento)
                If Not value Then
                    SetColumnValue(Columns.FonteFinanciamento, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.FonteFinanciamento, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' NULL-to-0 pattern for FK_Desconto, with Fk_DescontoHasValue as its flag.
        ''' </summary>
        <XmlAttribute("Fk_Desconto")> _
        Public Property Fk_Desconto() As Integer
            Get
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Desconto)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Desconto, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_DescontoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Desconto) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Desconto)
                If Not value Then
                    SetColumnValue(Columns.Fk_Desconto, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.Fk_Desconto, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Free-text column declared with a 255-character size in the schema.
        ''' </summary>
        <XmlAttribute("Descricao")> _
        Public Property Descricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property
        
        
        ''' <summary>
        ''' Date properties map NULL to New Date(1900, 1, 1) instead of to 0. Without
        ''' DataGuiaInicalHasValue, a caller cannot tell a NULL column from one that actually stores
        ''' that date.
        ''' </summary>
        <XmlAttribute("DataGuiaInical")> _
        Public Property DataGuiaInical() As Date
            Get
                ' Unlike the integer getters, this one tests val Is Nothing. The effect on a
                ' Nullable(Of DateTime) is the same as testing HasValue.
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataGuiaInical)
                If val Is Nothing Then
                    Return New Date(1900, 1, 1)
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DataGuiaInical, value)
            End Set
        End Property
        ''' <summary>
        ''' HasValue flag for a date column, kept out of XML like the other flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataGuiaInicalHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DataGuiaInical) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting True on a NULL column writes the same fixed date that the getter already
                ' returns for NULL, so DataGuiaInical reads the same before and after and only the
                ' flag changes.
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataGuiaInical)
                If Not value Then
                    SetColumnValue(Columns.DataGuiaInical, Nothing)
                ElseIf value And val Is Nothing Then
                    ' This date is the same expression the getter uses, which keeps the getter and
                    ' the flag setter consistent.
                    SetColumnValue(Columns.DataGuiaInical, New Date(1900, 1, 1))
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' NULL-to-0 pattern for NumeroGuiaInicial, with NumeroGuiaInicialHasValue as its flag.
        ''' </summary>
        <XmlAttribute("NumeroGuiaInicial")> _
        Public Property NumeroGuiaInicial() As Integer
            Get
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroGuiaInicial)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroGuiaInicial, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property NumeroGuiaInicialHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroGuiaInicial) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroGuiaInicial)
                If Not value Then
                    SetColumnValue(Columns.NumeroGuiaInicial, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.NumeroGuiaInicial, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Double version of the pattern: NULL reads as 0.0, and setting ValorInicialHasValue True
        ''' on a NULL column stores 0.
        ''' </summary>
        <XmlAttribute("ValorInicial")> _
        Public Property ValorInicial() As Double
            Get
                ' The column is read as Nullable(Of Double) so that NULL does not fail the
                ' conversion to Double.
                Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.ValorInicial)
                If Not val.HasValue Then
                    Return 0.0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorInicial, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Flag for ValorInicial: False writes NULL, and True writes 0 only when the column is
        ''' NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorInicialHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorInicial) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.ValorInicial)
                If Not value Then
                    SetColumnValue(Columns.ValorInicial, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.ValorInicial, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Text rather than a date, so whatever format callers write is stored as given, within the
        ''' 50-character column size.
        ''' </summary>
        <XmlAttribute("DataPagamentoInicial")> _
        Public Property DataPagamentoInicial() As String
            Get
                Return GetColumnValue(Of String)(Columns.DataPagamentoInicial)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DataPagamentoInicial, value)
            End Set
        End Property
        
        
        ''' <summary>
        ''' Same fixed-date mapping for NULL as DataGuiaInical.
        ''' </summary>
        <XmlAttribute("DataGuia")> _
        Public Property DataGuia() As Date
            Get
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataGuia)
                If val Is Nothing Then
                    Return New Date(1900, 1, 1)
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DataGuia, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True on a NULL DataGuia writes the fixed date; a column that already has a value
        ''' is left unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataGuiaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DataGuia) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataGuia)
                If Not value Then
                    SetColumnValue(Columns.DataGuia, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.DataGuia, New Date(1900, 1, 1))
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' NULL-to-0 pattern for NumeroGuia.
        ''' </summary>
        <XmlAttribute("NumeroGuia")> _
        Public Property NumeroGuia() As Integer
            Get
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroGuia)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroGuia, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property NumeroGuiaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroGuia) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroGuia)
                If Not value Then
                    SetColumnValue(Columns.NumeroGuia, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.NumeroGuia, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Double NULL-to-0.0 pattern for Valor, with ValorHasValue as its flag.
        ''' </summary>
        <XmlAttribute("Valor")> _
        Public Property Valor() As Double
            Get
                Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
                If Not val.HasValue Then
                    Return 0.0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Valor, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property ValorHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Valor) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
                If Not value Then
                    SetColumnValue(Columns.Valor, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.Valor, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Text column of up to 50 characters, passed through without conversion like
        ''' DataPagamentoInicial.
        ''' </summary>
        <XmlAttribute("DataPagamento")> _
        Public Property DataPagamento() As String
            Get
                Return GetColumnValue(Of String)(Columns.DataPagamento)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DataPagamento, value)
            End Set
        End Property
        
        
        ''' <summary>
        ''' Boolean version of the pattern: NULL reads as False. A False from this getter may mean a
        ''' stored False or no value, and RegistoManualHasValue separates the two.
        ''' </summary>
        <XmlAttribute("RegistoManual")> _
        Public Property RegistoManual() As Boolean
            Get
                ' The column is read as Nullable(Of Boolean) so that NULL can be detected before
                ' it is mapped to False.
                Dim val = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
                If Not val.HasValue Then
                    Return False
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.RegistoManual, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property RegistoManualHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
                If Not value Then
                    SetColumnValue(Columns.RegistoManual, Nothing)
                ElseIf value And val Is Nothing Then
                    ' Writing False keeps the getter's result unchanged, as with the other flags;
                    ' only RegistoManualHasValue turns True.
                    SetColumnValue(Columns.RegistoManual, False)
                End If
            End Set
        End Property
        ''' <summary>
        ''' A column filled from a parameter by Insert and Update. It is separate from the identity
        ''' name those methods pass to Save.
        ''' </summary>
        <XmlAttribute("Utilizador")> _
        Public Property Utilizador() As String
            Get
                Return GetColumnValue(Of String)(Columns.Utilizador)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Utilizador, value)
            End Set
        End Property
        
        
        ''' <summary>
        ''' NULL reads as New Date(1900, 1, 1), like the other date properties.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If val Is Nothing Then
                    Return New Date(1900, 1, 1)
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text column. Insert and Update fill it from varCreatedBy.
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
        ''' Same fixed-date mapping for NULL as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If val Is Nothing Then
                    Return New Date(1900, 1, 1)
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text column. Insert and Update fill it from varModifiedBy.
        ''' </summary>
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
        ''' Text column declared with a 100-character size in the schema.
        ''' </summary>
        <XmlAttribute("TipoRendimentoIRS")> _
        Public Property TipoRendimentoIRS() As String
            Get
                Return GetColumnValue(Of String)(Columns.TipoRendimentoIRS)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoRendimentoIRS, value)
            End Set
        End Property
        
#End Region

#Region "Inserted"

        ''' <summary>
        ''' Inserts one row from parameters, so the caller does not build an instance. Every
        ''' nullable column is written through its setter, so none is left NULL: passing 0 for
        ''' varFk_Escola stores 0, not NULL. The key is not a parameter because the column is
        ''' auto-increment. As a Sub it returns nothing, so callers do not get the new key back.
        ''' </summary>
        Public Shared Sub Insert(ByVal varTipoLog As String, ByVal varFk_GuiaVencimento As Integer, ByVal varFk_Escola As Integer, ByVal varAnoCivil As Integer, ByVal varFonteFinanciamento As Integer, ByVal varFk_Desconto As Integer, ByVal varDescricao As String, ByVal varDataGuiaInical As Date, ByVal varNumeroGuiaInicial As Integer, ByVal varValorInicial As Double, ByVal varDataPagamentoInicial As String, ByVal varDataGuia As Date, ByVal varNumeroGuia As Integer, ByVal varValor As Double, ByVal varDataPagamento As String, ByVal varRegistoManual As Boolean, ByVal varUtilizador As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varTipoRendimentoIRS As String)
            ' The default constructor marks the instance as new, so Save inserts.
            Dim item As New GuiasVencimentosLOG()

            item.TipoLog = varTipoLog

            ' The Integer setter always stores a value, so this column can never come out of
            ' Insert as NULL.
            item.Fk_GuiaVencimento = varFk_GuiaVencimento

            item.Fk_Escola = varFk_Escola

            item.AnoCivil = varAnoCivil

            item.FonteFinanciamento = varFonteFinanciamento

            item.Fk_Desconto = varFk_Desconto

            item.Descricao = varDescricao

            ' Date parameters are stored as given; nothing here converts them to NULL.
            item.DataGuiaInical = varDataGuiaInical

            item.NumeroGuiaInicial = varNumeroGuiaInicial

            item.ValorInicial = varValorInicial

            item.DataPagamentoInicial = varDataPagamentoInicial

            item.DataGuia = varDataGuia

            item.NumeroGuia = varNumeroGuia

            item.Valor = varValor

            item.DataPagamento = varDataPagamento

            ' The Boolean parameter is stored as-is, so RegistoManualHasValue is True after the
            ' save.
            item.RegistoManual = varRegistoManual

            item.Utilizador = varUtilizador

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.TipoRendimentoIRS = varTipoRendimentoIRS


            ' Picks the user name for Save. Inside a web request it uses the request user's
            ' identity name; otherwise it uses the current thread principal's, so the method works
            ' from both web and non-web code.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Used when no HttpContext exists, for example in code running outside a web
                ' request.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Updated"

        ''' <summary>
        ''' Overwrites the row identified by varPk_GuiaVencimentoLOG with the given values. No row
        ''' is read first, and every column, including CreatedOn and CreatedBy, is replaced by the
        ''' parameters. Callers must therefore pass the current values for any column they do not
        ''' mean to change. As in Insert, nullable columns receive the parameter values and are
        ''' never set to NULL here.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_GuiaVencimentoLOG As Integer, ByVal varTipoLog As String, ByVal varFk_GuiaVencimento As Integer, ByVal varFk_Escola As Integer, ByVal varAnoCivil As Integer, ByVal varFonteFinanciamento As Integer, ByVal varFk_Desconto As Integer, ByVal varDescricao As String, ByVal varDataGuiaInical As Date, ByVal varNumeroGuiaInicial As Integer, ByVal varValorInicial As Double, ByVal varDataPagamentoInicial As String, ByVal varDataGuia As Date, ByVal varNumeroGuia As Integer, ByVal varValor As Double, ByVal varDataPagamento As String, ByVal varRegistoManual As Boolean, ByVal varUtilizador As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varTipoRendimentoIRS As String)
            ' The default constructor marks the record as new; that flag is reversed before
            ' saving.
            Dim item As New GuiasVencimentosLOG()

            ' The key set here decides which row the save targets.
            item.Pk_GuiaVencimentoLOG = varPk_GuiaVencimentoLOG

            item.TipoLog = varTipoLog

            item.Fk_GuiaVencimento = varFk_GuiaVencimento

            item.Fk_Escola = varFk_Escola

            item.AnoCivil = varAnoCivil

            item.FonteFinanciamento = varFonteFinanciamento

            item.Fk_Desconto = varFk_Desconto

            item.Descricao = varDescricao

            item.DataGuiaInical = varDataGuiaInical

            item.NumeroGuiaInicial = varNumeroGuiaInicial

            item.ValorInicial = varValorInicial

            item.DataPagamentoInicial = varDataPagamentoInicial

            item.DataGuia = varDataGuia

            item.NumeroGuia = varNumeroGuia

            item.Valor = varValor

            item.DataPagamento = varDataPagamento

            item.RegistoManual = varRegistoManual

            item.Utilizador = varUtilizador

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.TipoRendimentoIRS = varTipoRendimentoIRS

            ' Must happen before Save. Without it the instance would still be marked new, and Save
            ' would attempt an insert instead of an update.
            item.IsNew = False

            ' Same identity choice as in Insert for the user name passed to Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region
        
#Region "Typed Columns"
        ''' <summary>
        ''' The typed column accessors return schema columns by position, so each index must match
        ''' the Add order in GetTableSchema: 0 is PK_GuiaVencimentoLOG, 1 is TipoLog, and so on up
        ''' to 22 for TipoRendimentoIRS.
        ''' </summary>
        Public Shared ReadOnly Property Pk_GuiaVencimentoLOGColumn() As TableSchema.TableColumn
            Get
                ' Going through Schema rather than BaseSchema builds the schema first if it does
                ' not exist yet.
                Return Schema.Columns(0)
            End Get
        End Property
        
        ''' <summary>
        ''' Index 1 matches TipoLog, the second Add call.
        ''' </summary>
        Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_GuiaVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property FonteFinanciamentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_DescontoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        ''' <summary>
        ''' Index 8 is DataGuiaInical. It comes after the key, TipoLog, the four Int32 columns at
        ''' indexes 2 to 5, FK_Desconto at 6 and Descricao at 7.
        ''' </summary>
        Public Shared ReadOnly Property DataGuiaInicalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumeroGuiaInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
        Public Shared ReadOnly Property DataPagamentoInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        Public Shared ReadOnly Property DataGuiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumeroGuiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
        Public Shared ReadOnly Property DataPagamentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        
        ''' <summary>
        ''' Index 16 matches RegistoManual, the seventeenth Add call.
        ''' </summary>
        Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property
        
        Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property
        
        ''' <summary>
        ''' Index 22 is the highest position, because GetTableSchema adds 23 columns.
        ''' </summary>
        Public Shared ReadOnly Property TipoRendimentoIRSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property
        
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column name strings used by every property getter and setter. Each value must
        ''' equal the ColumnName given in GetTableSchema. Some field names differ in letter case
        ''' from their values; for example, Fk_Escola holds FK_Escola, and it is the value that
        ''' reaches the data layer.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            ''' <summary>
            ''' These are Shared fields, not constants, so they can be reassigned at run time. If
            ''' one were reassigned, every property using it would address the new name.
            ''' </summary>
            Public Shared Pk_GuiaVencimentoLOG As String = "PK_GuiaVencimentoLOG"
            Public Shared TipoLog As String = "TipoLog"
            ''' <summary>
            ''' The field is spelled Fk_ but holds FK_GuiaVencimento, matching the schema's
            ''' ColumnName exactly.
            ''' </summary>
            Public Shared Fk_GuiaVencimento As String = "FK_GuiaVencimento"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared AnoCivil As String = "AnoCivil"
            Public Shared FonteFinanciamento As String = "FonteFinanciamento"
            Public Shared Fk_Desconto As String = "FK_Desconto"
            Public Shared Descricao As String = "Descricao"
            Public Shared DataGuiaInical As String = "DataGuiaInical"
            Public Shared NumeroGuiaInicial As String = "NumeroGuiaInicial"
            Public Shared ValorInicial As String = "ValorInicial"
            Public Shared DataPagamentoInicial As String = "DataPagamentoInicial"
            Public Shared DataGuia As String = "DataGuia"
            Public Shared NumeroGuia As String = "NumeroGuia"
            Public Shared Valor As String = "Valor"
            Public Shared DataPagamento As String = "DataPagamento"
            Public Shared RegistoManual As String = "RegistoManual"
            Public Shared Utilizador As String = "Utilizador"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared TipoRendimentoIRS As String = "TipoRendimentoIRS"

        End Structure
#End Region

    End Class

End Namespace
