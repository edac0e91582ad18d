' Maps one row of the M_Encargo table in the dbo schema to a SubSonic ActiveRecord object with 42
' columns, each read and written through a typed property. Every constructor first builds the
' shared table definition and registers it with the SubSonicProviderGallerex provider. It then
' either prepares a new row or loads an existing one by key or by a column value. Getters fetch
' values through GetColumnValue using the names in the Columns structure, turning nulls into 0,
' 0.0, False or 1 January 1900; paired HasValue properties expose and control the null state.
' Shared Insert and Update methods fill a fresh object from one argument per column and save it
' under the current web or thread user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' Active record class for the M_Encargo table.
''' </summary>
<Serializable()> _
Public Class Encargo
    Inherits ActiveRecord(Of Encargo)
#Region "Default Settings"
    ''' <summary>
    ''' Prepares a row that does not yet exist in M_Encargo. SetSQLProps runs first so the shared
    ''' table definition is in place before InitSetDefaults touches any column. MarkNew runs last so
    ''' the object ends up flagged as new whatever the defaults set. Insert builds its object
    ''' through this constructor and never assigns Pk_Encargo, leaving that value to the database
    ''' because the column is declared auto-increment.
    ''' </summary>
    Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' A second way to start a new row, which bypasses InitSetDefaults. Passing True calls
    ''' ForceDefaults; passing False applies no defaults at all, so columns start without the values
    ''' the parameterless constructor would give them. Either way MarkNew is called afterwards, so a
    ''' later Save treats the object as an insert, as with the parameterless constructor.
    ''' </summary>
    Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    ''' <summary>
    ''' Private wrapper around the inherited SetDefaults, called by three of the four constructors;
    ''' the Boolean constructor does not call it. Keeping the call in one place means a change to
    ''' how defaults are applied reaches the parameterless, key and column-value constructors
    ''' together.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing M_Encargo row through LoadByKey, passing keyID unchanged, normally the
    ''' PK_Encargo integer. Defaults are set before the load, so values read from the row come after
    ''' them in order. MarkNew is not called here, unlike the two constructors for new rows. The
    ''' schema is built first so the load has the table definition and its single primary key column
    ''' available.
    ''' </summary>
    Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching one column instead of the key, through LoadByParam. columnName
    ''' should be one of the Columns constants, for example Encargo.Columns.NumeroFatura, so that it
    ''' matches a ColumnName declared in GetTableSchema. As in the key constructor, defaults go in
    ''' first and the load follows, and the object is not explicitly marked new.
    ''' </summary>
    Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first by every constructor, and by Schema whenever BaseSchema is still Nothing. It
    ''' only delegates to GetTableSchema, whose IsSchemaInitialized test turns the call into a no-op
    ''' once the definition exists. After the first construction, calling it again on each new
    ''' object therefore costs a single test.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Shared accessor for the table definition, used by CreateQuery and by every typed Column
    ''' property below. It builds the definition on demand, so these shared members work even before
    ''' any Encargo instance has been created.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema is assigned only at the end of GetTableSchema, so Nothing here means the
            ' definition has not yet been built through that path. SetSQLProps then builds it, and
            ' the Return below hands back the new object.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Declares the M_Encargo table column by column and stores the result in BaseSchema. The order
    ''' of the Columns.Add calls fixes each column's position in Schema.Columns, and the typed
    ''' Column properties read by position. PK_Encargo is 0, FK_Escola is 1, and so on up to
    ''' ValorTotalComIvaInicial at 41, for 42 columns. Inserting, removing or moving an Add shifts
    ''' every later index, so those properties must be renumbered along with it.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Guards against repeated work. SetSQLProps runs from every constructor, so without this
        ' test the whole definition would be rebuilt and registered with the provider again for
        ' each new object.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tableDef As TableSchema.Table = New TableSchema.Table("M_Encargo", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' Starts with an empty column collection; everything the class knows about the table's
            ' columns comes from the Add calls that follow.
            tableDef.Columns = New TableSchema.TableColumnCollection()
            tableDef.SchemaName = "dbo"
            'columns

            Dim colvarPkEncargo As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            ' PK_Encargo is the only column declared primary key, auto-increment and non-nullable;
            ' every other column below is nullable. That is why the Pk_Encargo property reads a
            ' plain Integer, while the other numeric, date and Boolean properties read Nullable
            ' values and replace nulls with substitutes.
            colvarPkEncargo.ColumnName = "PK_Encargo"
            colvarPkEncargo.DataType = DbType.Int32
            ' MaxLength stays 0 for numeric, date and Boolean columns. Only the AnsiString columns
            ' carry a length: 100 for CodigoRequisicao, CodigoRDF and NumeroFatura; 50 for
            ' CreatedBy and ModifiedBy; 500 for Observacoes; 10 for Atividade and FF; 255 for
            ' ClEconomica and DescrClEconomica.
            colvarPkEncargo.MaxLength = 0
            colvarPkEncargo.AutoIncrement = True
            colvarPkEncargo.IsNullable = False
            colvarPkEncargo.IsPrimaryKey = True
            colvarPkEncargo.IsForeignKey = False
            colvarPkEncargo.IsReadOnly = False
            tableDef.Columns.Add(colvarPkEncargo)

            Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            ' FK_Escola and the other FK_-prefixed columns are declared as plain nullable Int32
            ' columns, each with IsForeignKey set to False. The schema built here therefore
            ' records no link from them to any other table.
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            tableDef.Columns.Add(colvarFkEscola)

            Dim colvarFkSetor As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarFkSetor.ColumnName = "FK_Setor"
            colvarFkSetor.DataType = DbType.Int32
            colvarFkSetor.MaxLength = 0
            colvarFkSetor.AutoIncrement = False
            colvarFkSetor.IsNullable = True
            colvarFkSetor.IsPrimaryKey = False
            colvarFkSetor.IsForeignKey = False
            colvarFkSetor.IsReadOnly = False
            tableDef.Columns.Add(colvarFkSetor)

            Dim colvarAnoEconomico As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarAnoEconomico.ColumnName = "AnoEconomico"
            colvarAnoEconomico.DataType = DbType.Int32
            colvarAnoEconomico.MaxLength = 0
            colvarAnoEconomico.AutoIncrement = False
            colvarAnoEconomico.IsNullable = True
            colvarAnoEconomico.IsPrimaryKey = False
            colvarAnoEconomico.IsForeignKey = False
            colvarAnoEconomico.IsReadOnly = False
            tableDef.Columns.Add(colvarAnoEconomico)

            Dim colvarNumeroRequisicao As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarNumeroRequisicao.ColumnName = "NumeroRequisicao"
            colvarNumeroRequisicao.DataType = DbType.Int32
            colvarNumeroRequisicao.MaxLength = 0
            colvarNumeroRequisicao.AutoIncrement = False
            colvarNumeroRequisicao.IsNullable = True
            colvarNumeroRequisicao.IsPrimaryKey = False
            colvarNumeroRequisicao.IsForeignKey = False
            colvarNumeroRequisicao.IsReadOnly = False
            tableDef.Columns.Add(colvarNumeroRequisicao)

            Dim colvarCodigoRequisicao As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarCodigoRequisicao.ColumnName = "CodigoRequisicao"
            ' CodigoRequisicao is the first AnsiString column. Its property returns the stored
            ' String directly, Nothing when the column is null, with no substitute value as the
            ' numeric properties have.
            colvarCodigoRequisicao.DataType = DbType.AnsiString
            colvarCodigoRequisicao.MaxLength = 100
            colvarCodigoRequisicao.AutoIncrement = False
            colvarCodigoRequisicao.IsNullable = True
            colvarCodigoRequisicao.IsPrimaryKey = False
            colvarCodigoRequisicao.IsForeignKey = False
            colvarCodigoRequisicao.IsReadOnly = False
            tableDef.Columns.Add(colvarCodigoRequisicao)

            Dim colvarNumeroRDF As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarNumeroRDF.ColumnName = "NumeroRDF"
            colvarNumeroRDF.DataType = DbType.Int32
            colvarNumeroRDF.MaxLength = 0
            colvarNumeroRDF.AutoIncrement = False
            colvarNumeroRDF.IsNullable = True
            colvarNumeroRDF.IsPrimaryKey = False
            colvarNumeroRDF.IsForeignKey = False
            colvarNumeroRDF.IsReadOnly = False
            tableDef.Columns.Add(colvarNumeroRDF)

            Dim colvarCodigoRDF As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarCodigoRDF.ColumnName = "CodigoRDF"
            colvarCodigoRDF.DataType = DbType.AnsiString
            colvarCodigoRDF.MaxLength = 100
            colvarCodigoRDF.AutoIncrement = False
            colvarCodigoRDF.IsNullable = True
            colvarCodigoRDF.IsPrimaryKey = False
            colvarCodigoRDF.IsForeignKey = False
            colvarCodigoRDF.IsReadOnly = False
            tableDef.Columns.Add(colvarCodigoRDF)

            Dim colvarDataRequisicao As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataRequisicao.ColumnName = "DataRequisicao"
            ' DateTime columns such as DataRequisicao are nullable. Their properties report a null
            ' as 1 January 1900, so a stored 1 January 1900 cannot be told from a missing value
            ' without the matching HasValue property.
            colvarDataRequisicao.DataType = DbType.DateTime
            colvarDataRequisicao.MaxLength = 0
            colvarDataRequisicao.AutoIncrement = False
            colvarDataRequisicao.IsNullable = True
            colvarDataRequisicao.IsPrimaryKey = False
            colvarDataRequisicao.IsForeignKey = False
            colvarDataRequisicao.IsReadOnly = False
            tableDef.Columns.Add(colvarDataRequisicao)

            Dim colvarDataRDF As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataRDF.ColumnName = "DataRDF"
            colvarDataRDF.DataType = DbType.DateTime
            colvarDataRDF.MaxLength = 0
            colvarDataRDF.AutoIncrement = False
            colvarDataRDF.IsNullable = True
            colvarDataRDF.IsPrimaryKey = False
            colvarDataRDF.IsForeignKey = False
            colvarDataRDF.IsReadOnly = False
            tableDef.Columns.Add(colvarDataRDF)

            Dim colvarFkFornecedor As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarFkFornecedor.ColumnName = "FK_Fornecedor"
            colvarFkFornecedor.DataType = DbType.Int32
            colvarFkFornecedor.MaxLength = 0
            colvarFkFornecedor.AutoIncrement = False
            colvarFkFornecedor.IsNullable = True
            colvarFkFornecedor.IsPrimaryKey = False
            colvarFkFornecedor.IsForeignKey = False
            colvarFkFornecedor.IsReadOnly = False
            tableDef.Columns.Add(colvarFkFornecedor)

            Dim colvarFkFolhaCofreMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarFkFolhaCofreMovimento.ColumnName = "FK_FolhaCofreMovimento"
            colvarFkFolhaCofreMovimento.DataType = DbType.Int32
            colvarFkFolhaCofreMovimento.MaxLength = 0
            colvarFkFolhaCofreMovimento.AutoIncrement = False
            colvarFkFolhaCofreMovimento.IsNullable = True
            colvarFkFolhaCofreMovimento.IsPrimaryKey = False
            colvarFkFolhaCofreMovimento.IsForeignKey = False
            colvarFkFolhaCofreMovimento.IsReadOnly = False
            tableDef.Columns.Add(colvarFkFolhaCofreMovimento)

            Dim colvarNumeroFatura As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarNumeroFatura.ColumnName = "NumeroFatura"
            colvarNumeroFatura.DataType = DbType.AnsiString
            colvarNumeroFatura.MaxLength = 100
            colvarNumeroFatura.AutoIncrement = False
            colvarNumeroFatura.IsNullable = True
            colvarNumeroFatura.IsPrimaryKey = False
            colvarNumeroFatura.IsForeignKey = False
            colvarNumeroFatura.IsReadOnly = False
            tableDef.Columns.Add(colvarNumeroFatura)

            Dim colvarDataFatura As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataFatura.ColumnName = "DataFatura"
            colvarDataFatura.DataType = DbType.DateTime
            colvarDataFatura.MaxLength = 0
            colvarDataFatura.AutoIncrement = False
            colvarDataFatura.IsNullable = True
            colvarDataFatura.IsPrimaryKey = False
            colvarDataFatura.IsForeignKey = False
            colvarDataFatura.IsReadOnly = False
            tableDef.Columns.Add(colvarDataFatura)

            Dim colvarDataPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataPagamento.ColumnName = "DataPagamento"
            colvarDataPagamento.DataType = DbType.DateTime
            colvarDataPagamento.MaxLength = 0
            colvarDataPagamento.AutoIncrement = False
            colvarDataPagamento.IsNullable = True
            colvarDataPagamento.IsPrimaryKey = False
            colvarDataPagamento.IsForeignKey = False
            colvarDataPagamento.IsReadOnly = False
            tableDef.Columns.Add(colvarDataPagamento)

            Dim colvarFkFormaPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarFkFormaPagamento.ColumnName = "FK_FormaPagamento"
            colvarFkFormaPagamento.DataType = DbType.Int32
            colvarFkFormaPagamento.MaxLength = 0
            colvarFkFormaPagamento.AutoIncrement = False
            colvarFkFormaPagamento.IsNullable = True
            colvarFkFormaPagamento.IsPrimaryKey = False
            colvarFkFormaPagamento.IsForeignKey = False
            colvarFkFormaPagamento.IsReadOnly = False
            tableDef.Columns.Add(colvarFkFormaPagamento)

            Dim colvarValorTotalSemIva As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarValorTotalSemIva.ColumnName = "ValorTotalSemIva"
            ' ValorTotalSemIva, ValorTotalIva and ValorTotalComIva are three independent Double
            ' columns. Nothing in this class derives one from the others. For example, setting
            ' ValorTotalSemIva to 100.0 and ValorTotalIva to 23.0 leaves ValorTotalComIva at
            ' whatever it already held until it is set itself.
            colvarValorTotalSemIva.DataType = DbType.Double
            colvarValorTotalSemIva.MaxLength = 0
            colvarValorTotalSemIva.AutoIncrement = False
            colvarValorTotalSemIva.IsNullable = True
            colvarValorTotalSemIva.IsPrimaryKey = False
            colvarValorTotalSemIva.IsForeignKey = False
            colvarValorTotalSemIva.IsReadOnly = False
            tableDef.Columns.Add(colvarValorTotalSemIva)

            Dim colvarValorTotalIva As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarValorTotalIva.ColumnName = "ValorTotalIva"
            colvarValorTotalIva.DataType = DbType.Double
            colvarValorTotalIva.MaxLength = 0
            colvarValorTotalIva.AutoIncrement = False
            colvarValorTotalIva.IsNullable = True
            colvarValorTotalIva.IsPrimaryKey = False
            colvarValorTotalIva.IsForeignKey = False
            colvarValorTotalIva.IsReadOnly = False
            tableDef.Columns.Add(colvarValorTotalIva)

            Dim colvarValorTotalComIva As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarValorTotalComIva.ColumnName = "ValorTotalComIva"
            colvarValorTotalComIva.DataType = DbType.Double
            colvarValorTotalComIva.MaxLength = 0
            colvarValorTotalComIva.AutoIncrement = False
            colvarValorTotalComIva.IsNullable = True
            colvarValorTotalComIva.IsPrimaryKey = False
            colvarValorTotalComIva.IsForeignKey = False
            colvarValorTotalComIva.IsReadOnly = False
            tableDef.Columns.Add(colvarValorTotalComIva)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are ordinary nullable columns in
            ' this definition. In the code shown, Insert and Update assign all four from their
            ' arguments before saving, so they hold whatever the caller passes.
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tableDef.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tableDef.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tableDef.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tableDef.Columns.Add(colvarModifiedBy)

            Dim colvarFkFolhaCofre As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            ' This column is spelled Fk_FolhaCofre, unlike the FK_ prefix used by the others, and
            ' the Columns constant repeats that spelling exactly. It is a separate column from
            ' FK_FolhaCofreMovimento: it sits at index 23, while FK_FolhaCofreMovimento sits at
            ' index 11.
            colvarFkFolhaCofre.ColumnName = "Fk_FolhaCofre"
            colvarFkFolhaCofre.DataType = DbType.Int32
            colvarFkFolhaCofre.MaxLength = 0
            colvarFkFolhaCofre.AutoIncrement = False
            colvarFkFolhaCofre.IsNullable = True
            colvarFkFolhaCofre.IsPrimaryKey = False
            colvarFkFolhaCofre.IsForeignKey = False
            colvarFkFolhaCofre.IsReadOnly = False
            tableDef.Columns.Add(colvarFkFolhaCofre)

            Dim colvarNumeroDeCompromisso As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarNumeroDeCompromisso.ColumnName = "NumeroDeCompromisso"
            colvarNumeroDeCompromisso.DataType = DbType.Int32
            colvarNumeroDeCompromisso.MaxLength = 0
            colvarNumeroDeCompromisso.AutoIncrement = False
            colvarNumeroDeCompromisso.IsNullable = True
            colvarNumeroDeCompromisso.IsPrimaryKey = False
            colvarNumeroDeCompromisso.IsForeignKey = False
            colvarNumeroDeCompromisso.IsReadOnly = False
            tableDef.Columns.Add(colvarNumeroDeCompromisso)

            Dim colvarDataDeCompromisso As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataDeCompromisso.ColumnName = "DataDeCompromisso"
            colvarDataDeCompromisso.DataType = DbType.DateTime
            colvarDataDeCompromisso.MaxLength = 0
            colvarDataDeCompromisso.AutoIncrement = False
            colvarDataDeCompromisso.IsNullable = True
            colvarDataDeCompromisso.IsPrimaryKey = False
            colvarDataDeCompromisso.IsForeignKey = False
            colvarDataDeCompromisso.IsReadOnly = False
            tableDef.Columns.Add(colvarDataDeCompromisso)

            Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarObservacoes.ColumnName = "Observacoes"
            colvarObservacoes.DataType = DbType.AnsiString
            ' Observacoes allows 500 characters, the longest string column in the table; the
            ' property that writes it does no length check of its own.
            colvarObservacoes.MaxLength = 500
            colvarObservacoes.AutoIncrement = False
            colvarObservacoes.IsNullable = True
            colvarObservacoes.IsPrimaryKey = False
            colvarObservacoes.IsForeignKey = False
            colvarObservacoes.IsReadOnly = False
            tableDef.Columns.Add(colvarObservacoes)

            Dim colvarAtividade As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarAtividade.ColumnName = "Atividade"
            colvarAtividade.DataType = DbType.AnsiString
            colvarAtividade.MaxLength = 10
            colvarAtividade.AutoIncrement = False
            colvarAtividade.IsNullable = True
            colvarAtividade.IsPrimaryKey = False
            colvarAtividade.IsForeignKey = False
            colvarAtividade.IsReadOnly = False
            tableDef.Columns.Add(colvarAtividade)

            Dim colvarFf As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            ' The column is named FF in the table, while the constant, the property and its XML
            ' attribute all use the spelling Ff.
            colvarFf.ColumnName = "FF"
            colvarFf.DataType = DbType.AnsiString
            colvarFf.MaxLength = 10
            colvarFf.AutoIncrement = False
            colvarFf.IsNullable = True
            colvarFf.IsPrimaryKey = False
            colvarFf.IsForeignKey = False
            colvarFf.IsReadOnly = False
            tableDef.Columns.Add(colvarFf)

            Dim colvarClEconomica As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarClEconomica.ColumnName = "ClEconomica"
            colvarClEconomica.DataType = DbType.AnsiString
            colvarClEconomica.MaxLength = 255
            colvarClEconomica.AutoIncrement = False
            colvarClEconomica.IsNullable = True
            colvarClEconomica.IsPrimaryKey = False
            colvarClEconomica.IsForeignKey = False
            colvarClEconomica.IsReadOnly = False
            tableDef.Columns.Add(colvarClEconomica)

            Dim colvarFkClEconomica As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarFkClEconomica.ColumnName = "FK_ClEconomica"
            colvarFkClEconomica.DataType = DbType.Int32
            colvarFkClEconomica.MaxLength = 0
            colvarFkClEconomica.AutoIncrement = False
            colvarFkClEconomica.IsNullable = True
            colvarFkClEconomica.IsPrimaryKey = False
            colvarFkClEconomica.IsForeignKey = False
            colvarFkClEconomica.IsReadOnly = False
            tableDef.Columns.Add(colvarFkClEconomica)

            Dim colvarDescrClEconomica As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDescrClEconomica.ColumnName = "DescrClEconomica"
            colvarDescrClEconomica.DataType = DbType.AnsiString
            colvarDescrClEconomica.MaxLength = 255
            colvarDescrClEconomica.AutoIncrement = False
            colvarDescrClEconomica.IsNullable = True
            colvarDescrClEconomica.IsPrimaryKey = False
            colvarDescrClEconomica.IsForeignKey = False
            colvarDescrClEconomica.IsReadOnly = False
            tableDef.Columns.Add(colvarDescrClEconomica)

            Dim colvarDataAutorizacaoPagam As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataAutorizacaoPagam.ColumnName = "DataAutorizacaoPagam"
            colvarDataAutorizacaoPagam.DataType = DbType.DateTime
            colvarDataAutorizacaoPagam.MaxLength = 0
            colvarDataAutorizacaoPagam.AutoIncrement = False
            colvarDataAutorizacaoPagam.IsNullable = True
            colvarDataAutorizacaoPagam.IsPrimaryKey = False
            colvarDataAutorizacaoPagam.IsForeignKey = False
            colvarDataAutorizacaoPagam.IsReadOnly = False
            tableDef.Columns.Add(colvarDataAutorizacaoPagam)

            Dim colvarNumAutorizacao As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarNumAutorizacao.ColumnName = "NumAutorizacao"
            colvarNumAutorizacao.DataType = DbType.Int32
            colvarNumAutorizacao.MaxLength = 0
            colvarNumAutorizacao.AutoIncrement = False
            colvarNumAutorizacao.IsNullable = True
            colvarNumAutorizacao.IsPrimaryKey = False
            colvarNumAutorizacao.IsForeignKey = False
            colvarNumAutorizacao.IsReadOnly = False
            tableDef.Columns.Add(colvarNumAutorizacao)

            Dim colvarFkRubricaColuna6 As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarFkRubricaColuna6.ColumnName = "FK_RubricaColuna6"
            colvarFkRubricaColuna6.DataType = DbType.Int32
            colvarFkRubricaColuna6.MaxLength = 0
            colvarFkRubricaColuna6.AutoIncrement = False
            colvarFkRubricaColuna6.IsNullable = True
            colvarFkRubricaColuna6.IsPrimaryKey = False
            colvarFkRubricaColuna6.IsForeignKey = False
            colvarFkRubricaColuna6.IsReadOnly = False
            tableDef.Columns.Add(colvarFkRubricaColuna6)

            Dim colvarExtraOrcamental As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarExtraOrcamental.ColumnName = "ExtraOrcamental"
            ' ExtraOrcamental is the only Boolean column. Its property turns a null into False, so
            ' ExtraOrcamentalHasValue is needed to tell a stored False from no value.
            colvarExtraOrcamental.DataType = DbType.Boolean
            colvarExtraOrcamental.MaxLength = 0
            colvarExtraOrcamental.AutoIncrement = False
            colvarExtraOrcamental.IsNullable = True
            colvarExtraOrcamental.IsPrimaryKey = False
            colvarExtraOrcamental.IsForeignKey = False
            colvarExtraOrcamental.IsReadOnly = False
            tableDef.Columns.Add(colvarExtraOrcamental)

            Dim colvarFkFolio As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarFkFolio.ColumnName = "FK_Folio"
            colvarFkFolio.DataType = DbType.Int32
            colvarFkFolio.MaxLength = 0
            colvarFkFolio.AutoIncrement = False
            colvarFkFolio.IsNullable = True
            colvarFkFolio.IsPrimaryKey = False
            colvarFkFolio.IsForeignKey = False
            colvarFkFolio.IsReadOnly = False
            tableDef.Columns.Add(colvarFkFolio)

            Dim colvarFkEncargoEstornado As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarFkEncargoEstornado.ColumnName = "FK_EncargoEstornado"
            colvarFkEncargoEstornado.DataType = DbType.Int32
            colvarFkEncargoEstornado.MaxLength = 0
            colvarFkEncargoEstornado.AutoIncrement = False
            colvarFkEncargoEstornado.IsNullable = True
            colvarFkEncargoEstornado.IsPrimaryKey = False
            colvarFkEncargoEstornado.IsForeignKey = False
            colvarFkEncargoEstornado.IsReadOnly = False
            tableDef.Columns.Add(colvarFkEncargoEstornado)

            Dim colvarNumExtraO As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarNumExtraO.ColumnName = "NumExtraO"
            colvarNumExtraO.DataType = DbType.Int32
            colvarNumExtraO.MaxLength = 0
            colvarNumExtraO.AutoIncrement = False
            colvarNumExtraO.IsNullable = True
            colvarNumExtraO.IsPrimaryKey = False
            colvarNumExtraO.IsForeignKey = False
            colvarNumExtraO.IsReadOnly = False
            tableDef.Columns.Add(colvarNumExtraO)

            Dim colvarValorTotalSemIvaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarValorTotalSemIvaInicial.ColumnName = "ValorTotalSemIvaInicial"
            ' The three Inicial columns repeat the Double layout of ValorTotalSemIva,
            ' ValorTotalIva and ValorTotalComIva as separate columns. Nothing here copies values
            ' between the two sets; each column changes only when its own property is set.
            colvarValorTotalSemIvaInicial.DataType = DbType.Double
            colvarValorTotalSemIvaInicial.MaxLength = 0
            colvarValorTotalSemIvaInicial.AutoIncrement = False
            colvarValorTotalSemIvaInicial.IsNullable = True
            colvarValorTotalSemIvaInicial.IsPrimaryKey = False
            colvarValorTotalSemIvaInicial.IsForeignKey = False
            colvarValorTotalSemIvaInicial.IsReadOnly = False
            tableDef.Columns.Add(colvarValorTotalSemIvaInicial)

            Dim colvarValorTotalIvaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarValorTotalIvaInicial.ColumnName = "ValorTotalIvaInicial"
            colvarValorTotalIvaInicial.DataType = DbType.Double
            colvarValorTotalIvaInicial.MaxLength = 0
            colvarValorTotalIvaInicial.AutoIncrement = False
            colvarValorTotalIvaInicial.IsNullable = True
            colvarValorTotalIvaInicial.IsPrimaryKey = False
            colvarValorTotalIvaInicial.IsForeignKey = False
            colvarValorTotalIvaInicial.IsReadOnly = False
            tableDef.Columns.Add(colvarValorTotalIvaInicial)

            Dim colvarValorTotalComIvaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarValorTotalComIvaInicial.ColumnName = "ValorTotalComIvaInicial"
            colvarValorTotalComIvaInicial.DataType = DbType.Double
            colvarValorTotalComIvaInicial.MaxLength = 0
            colvarValorTotalComIvaInicial.AutoIncrement = False
            colvarValorTotalComIvaInicial.IsNullable = True
            colvarValorTotalComIvaInicial.IsPrimaryKey = False
            colvarValorTotalComIvaInicial.IsForeignKey = False
            colvarValorTotalComIvaInicial.IsReadOnly = False
            tableDef.Columns.Add(colvarValorTotalComIvaInicial)

            ' Assigned only after all 42 columns are in place. From here on the Schema property
            ' returns this definition instead of calling SetSQLProps again.
            BaseSchema = tableDef
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("M_Encargo", tableDef)
        End If

    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic Query over this table. Reading Schema builds the definition if it is
    ''' missing, so this works before any Encargo has been constructed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names used by every property getter and setter, so each string must equal a
    ''' ColumnName declared in GetTableSchema, including the spellings Fk_FolhaCofre and FF. The
    ''' members are Shared, so they are read as Encargo.Columns.NumeroFatura without an instance.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance member; x exists for
        ''' that and is not read anywhere in this class.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' The member names use the Pk_ and Fk_ spellings of the properties, while the values keep
        ''' the database spelling; for example, Fk_Escola holds FK_Escola.
        ''' </summary>
        Public Shared Pk_Encargo As String = "PK_Encargo"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Fk_Setor As String = "FK_Setor"
        Public Shared AnoEconomico As String = "AnoEconomico"
        Public Shared NumeroRequisicao As String = "NumeroRequisicao"
        Public Shared CodigoRequisicao As String = "CodigoRequisicao"
        Public Shared NumeroRDF As String = "NumeroRDF"
        Public Shared CodigoRDF As String = "CodigoRDF"
        Public Shared DataRequisicao As String = "DataRequisicao"
        Public Shared DataRDF As String = "DataRDF"
        Public Shared Fk_Fornecedor As String = "FK_Fornecedor"
        Public Shared Fk_FolhaCofreMovimento As String = "FK_FolhaCofreMovimento"
        Public Shared NumeroFatura As String = "NumeroFatura"
        Public Shared DataFatura As String = "DataFatura"
        Public Shared DataPagamento As String = "DataPagamento"
        Public Shared Fk_FormaPagamento As String = "FK_FormaPagamento"
        Public Shared ValorTotalSemIva As String = "ValorTotalSemIva"
        Public Shared ValorTotalIva As String = "ValorTotalIva"
        Public Shared ValorTotalComIva As String = "ValorTotalComIva"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Fk_FolhaCofre As String = "Fk_FolhaCofre"
        Public Shared NumeroDeCompromisso As String = "NumeroDeCompromisso"
        Public Shared DataDeCompromisso As String = "DataDeCompromisso"
        Public Shared Observacoes As String = "Observacoes"
        Public Shared Atividade As String = "Atividade"
        Public Shared Ff As String = "FF"
        Public Shared ClEconomica As String = "ClEconomica"
        Public Shared Fk_ClEconomica As String = "FK_ClEconomica"
        Public Shared DescrClEconomica As String = "DescrClEconomica"
        Public Shared DataAutorizacaoPagam As String = "DataAutorizacaoPagam"
        Public Shared NumAutorizacao As String = "NumAutorizacao"
        Public Shared Fk_RubricaColuna6 As String = "FK_RubricaColuna6"
        Public Shared ExtraOrcamental As String = "ExtraOrcamental"
        Public Shared Fk_Folio As String = "FK_Folio"
        Public Shared Fk_EncargoEstornado As String = "FK_EncargoEstornado"
        Public Shared NumExtraO As String = "NumExtraO"
        Public Shared ValorTotalSemIvaInicial As String = "ValorTotalSemIvaInicial"
        Public Shared ValorTotalIvaInicial As String = "ValorTotalIvaInicial"
        Public Shared ValorTotalComIvaInicial As String = "ValorTotalComIvaInicial"
    End Structure
#End Region

#Region "Properties"
    ''' <summary>
    ''' Primary key accessor. It reads a plain Integer rather than a Nullable because PK_Encargo is
    ''' the one non-nullable column. Update assigns it before saving to tie the object to an
    ''' existing row; Insert leaves it unset. As with the other data properties, XmlAttribute makes
    ''' it serialize as an attribute with the property's name.
    ''' </summary>
    <XmlAttribute("Pk_Encargo")> _
    Public Property Pk_Encargo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Encargo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Encargo, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable integer pattern shared by the Int32 properties below. The getter reads a
    ''' Nullable(Of Integer) and returns 0 when the column is null, and the setter always stores a
    ''' real number. A row with FK_Escola null and one with FK_Escola 0 both read as 0 here;
    ''' Fk_EscolaHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' Reading as Nullable(Of Integer) lets the getter test for a null column before
            ' choosing what to return.
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If columnValue Is Nothing Then
                Return 0
            Else
                ' columnValue is known to hold a value here, so the return hands back its Integer
                ' content.
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            ' This setter cannot store a null: assigning 0 writes a real 0. To clear the column,
            ' set Fk_EscolaHasValue to False instead.
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' HasValue companion, excluded from XML serialization by XmlIgnore, so only the value itself
    ''' appears as an attribute. The getter is True exactly when the stored value is not null,
    ''' whatever Fk_Escola returns.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first so that setting True can leave an existing number
            ' alone.
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            ' False clears the column whatever it held. Afterwards Fk_Escola reads 0 and
            ' Fk_EscolaHasValue reads False.
            If (Not value) Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                ' Reached only when True is assigned while the column is null. The column then
                ' gets 0; if it already holds 7, setting True leaves 7 in place. The And is
                ' evaluated in full, but value is always True on this branch, so only the null
                ' test decides.
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 2 in the schema. As with Fk_Escola, a null FK_Setor reads as 0 here and the setter can
    ''' only write a number.
    ''' </summary>
    <XmlAttribute("Fk_Setor")> _
    Public Property Fk_Setor() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Setor)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Setor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_SetorHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Setor) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Setor)
            If (Not value) Then
                ' After this assignment Fk_Setor reads 0, even if it held 12 before, because the
                ' getter maps the new null to 0.
                SetColumnValue(Columns.Fk_Setor, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.Fk_Setor, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' AnoEconomico is a plain Int32 with no range check in this class. A result of 0 means either
    ''' a null column or a stored 0.
    ''' </summary>
    <XmlAttribute("AnoEconomico")> _
    Public Property AnoEconomico() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoEconomico, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoEconomicoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico)
            If (Not value) Then
                SetColumnValue(Columns.AnoEconomico, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                ' Setting AnoEconomicoHasValue to True on a null column stores 0, not any
                ' particular year; the property then reads 0 with HasValue True.
                SetColumnValue(Columns.AnoEconomico, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NumeroRequisicao")> _
    Public Property NumeroRequisicao() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroRequisicao)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroRequisicao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeroRequisicaoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroRequisicao) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroRequisicao)
            If (Not value) Then
                SetColumnValue(Columns.NumeroRequisicao, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.NumeroRequisicao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue companion. The getter returns Nothing for a null and the
    ''' setter accepts Nothing, so null is handled directly. The schema gives CodigoRequisicao a
    ''' length of 100, which this property does not check before storing.
    ''' </summary>
    <XmlAttribute("CodigoRequisicao")> _
    Public Property CodigoRequisicao() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoRequisicao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoRequisicao, value)
        End Set
    End Property

    ''' <summary>
    ''' NumeroRDF is an Int32 column separate from the string CodigoRDF; nothing here keeps the two
    ''' in step.
    ''' </summary>
    <XmlAttribute("NumeroRDF")> _
    Public Property NumeroRDF() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroRDF)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroRDF, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeroRDFHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroRDF) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroRDF)
            If (Not value) Then
                SetColumnValue(Columns.NumeroRDF, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.NumeroRDF, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CodigoRDF, like CodigoRequisicao, is an AnsiString of length 100 handled as a plain String
    ''' with no substitute for null.
    ''' </summary>
    <XmlAttribute("CodigoRDF")> _
    Public Property CodigoRDF() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoRDF)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoRDF, value)
        End Set
    End Property

    ''' <summary>
    ''' Date pattern used by the DateTime properties: a null column reads as 1 January 1900, and
    ''' DataRequisicaoHasValue separates a real 1 January 1900 from a null.
    ''' </summary>
    <XmlAttribute("DataRequisicao")> _
    Public Property DataRequisicao() As DateTime
        Get
            Dim resultNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRequisicao)
            If (resultNullable Is Nothing) Then
                ' The substitute date is built on each call with no time part, so it compares
                ' equal to New DateTime(1900, 1, 1).
                Return New DateTime(1900, 1, 1)
            Else
                Return resultNullable
            End If
        End Get
        Set(ByVal value As DateTime)
            ' The setter stores whatever date it receives, including the substitute. Reading a
            ' null DataRequisicao and writing the result back therefore turns the null into a
            ' stored 1 January 1900.
            SetColumnValue(Columns.DataRequisicao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataRequisicaoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRequisicao) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRequisicao)
            If (Not value) Then
                SetColumnValue(Columns.DataRequisicao, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                ' Turning HasValue on for a null date stores the same 1 January 1900 that the
                ' getter uses as its substitute. DataRequisicao reads the same date before and
                ' after, while DataRequisicaoHasValue changes from False to True.
                SetColumnValue(Columns.DataRequisicao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 9 in the schema; follows the same date pattern, reading 1 January 1900 when null.
    ''' </summary>
    <XmlAttribute("DataRDF")> _
    Public Property DataRDF() As DateTime
        Get
            Dim resultNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRDF)
            If (resultNullable Is Nothing) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return resultNullable
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataRDF, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataRDFHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRDF) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRDF)
            If (Not value) Then
                ' Clearing writes Nothing, after which DataRDF reads 1 January 1900 and
                ' DataRDFHasValue reads False.
                SetColumnValue(Columns.DataRDF, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.DataRDF, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable integer pattern as Fk_Escola. A null FK_Fornecedor reads as 0, and passing 0
    ''' to Insert or Update writes a stored 0, not a null.
    ''' </summary>
    <XmlAttribute("Fk_Fornecedor")> _
    Public Property Fk_Fornecedor() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Fornecedor)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Fornecedor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_FornecedorHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Fornecedor) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Fornecedor)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Fornecedor, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.Fk_Fornecedor, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 11 in the schema. It is distinct from Fk_FolhaCofre at index 23, though both follow
    ''' the same nullable integer pattern.
    ''' </summary>
    <XmlAttribute("Fk_FolhaCofreMovimento")> _
    Public Property Fk_FolhaCofreMovimento() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaCofreMovimento)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FolhaCofreMovimento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_FolhaCofreMovimentoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaCofreMovimento) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaCofreMovimento)
            If (Not value) Then
                SetColumnValue(Columns.Fk_FolhaCofreMovimento, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.Fk_FolhaCofreMovimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NumeroFatura is a String column, unlike the Int32 Numero columns, so its text is kept
    ''' exactly as given, including leading zeros or letters.
    ''' </summary>
    <XmlAttribute("NumeroFatura")> _
    Public Property NumeroFatura() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroFatura)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroFatura, value)
        End Set
    End Property

    ''' <summary>
    ''' Index 13; a null DataFatura reads as 1 January 1900 like the other dates.
    ''' </summary>
    <XmlAttribute("DataFatura")> _
    Public Property DataFatura() As DateTime
        Get
            Dim resultNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFatura)
            If (resultNullable Is Nothing) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return resultNullable
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataFatura, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataFaturaHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFatura) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFatura)
            If (Not value) Then
                SetColumnValue(Columns.DataFatura, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.DataFatura, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 14; same date pattern, with DataPagamentoHasValue as the only reliable null test.
    ''' </summary>
    <XmlAttribute("DataPagamento")> _
    Public Property DataPagamento() As DateTime
        Get
            Dim resultNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPagamento)
            If (resultNullable Is Nothing) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return resultNullable
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataPagamento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataPagamentoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPagamento) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPagamento)
            If (Not value) Then
                SetColumnValue(Columns.DataPagamento, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.DataPagamento, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 15 in the schema; a null reads as 0 through the shared nullable integer pattern.
    ''' </summary>
    <XmlAttribute("Fk_FormaPagamento")> _
    Public Property Fk_FormaPagamento() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FormaPagamento)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FormaPagamento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_FormaPagamentoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FormaPagamento) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FormaPagamento)
            If (Not value) Then
                SetColumnValue(Columns.Fk_FormaPagamento, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.Fk_FormaPagamento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Double pattern: a null reads as 0.0, so a zero amount and a missing amount look the same
    ''' until ValorTotalSemIvaHasValue is checked.
    ''' </summary>
    <XmlAttribute("ValorTotalSemIva")> _
    Public Property ValorTotalSemIva() As Double
        Get
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalSemIva)
            If columnValue Is Nothing Then
                Return 0.0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTotalSemIva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorTotalSemIvaHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalSemIva) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalSemIva)
            If (Not value) Then
                SetColumnValue(Columns.ValorTotalSemIva, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                ' Setting HasValue to True on a null amount fills it with zero, after which
                ' ValorTotalSemIva reads 0.0 and ValorTotalSemIvaHasValue reads True.
                SetColumnValue(Columns.ValorTotalSemIva, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorTotalIva")> _
    Public Property ValorTotalIva() As Double
        Get
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalIva)
            If columnValue Is Nothing Then
                Return 0.0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTotalIva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorTotalIvaHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalIva) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalIva)
            If (Not value) Then
                SetColumnValue(Columns.ValorTotalIva, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.ValorTotalIva, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of the other two totals; as with them, a null reads as 0.0.
    ''' </summary>
    <XmlAttribute("ValorTotalComIva")> _
    Public Property ValorTotalComIva() As Double
        Get
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalComIva)
            If columnValue Is Nothing Then
                Return 0.0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTotalComIva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorTotalComIvaHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalComIva) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalComIva)
            If (Not value) Then
                SetColumnValue(Columns.ValorTotalComIva, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.ValorTotalComIva, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreatedOn follows the date pattern, so a row without it reads as 1 January 1900. Insert and
    ''' Update always pass a DateTime for it, so after either call the column holds the caller's
    ''' date, even when that date is the substitute.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim resultNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If (resultNullable Is Nothing) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return resultNullable
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If (Not value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain string with a schema length of 50. In the code shown it is filled only from the
    ''' caller's arguments to Insert and Update, separately from the user name passed to Save.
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
    ''' Index 21; same date pattern as CreatedOn, with its own HasValue companion below.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim resultNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If (resultNullable Is Nothing) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return resultNullable
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If (Not value) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String with a schema length of 50, handled like CreatedBy with no null substitute.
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
    ''' Reads the column spelled Fk_FolhaCofre through Columns.Fk_FolhaCofre. Changing the
    ''' constant's value or the schema's ColumnName on its own would break the match between them.
    ''' </summary>
    <XmlAttribute("Fk_FolhaCofre")> _
    Public Property Fk_FolhaCofre() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaCofre)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FolhaCofre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_FolhaCofreHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaCofre) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaCofre)
            If (Not value) Then
                SetColumnValue(Columns.Fk_FolhaCofre, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.Fk_FolhaCofre, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 24; a null NumeroDeCompromisso reads as 0 through the nullable integer pattern.
    ''' </summary>
    <XmlAttribute("NumeroDeCompromisso")> _
    Public Property NumeroDeCompromisso() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroDeCompromisso)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroDeCompromisso, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeroDeCompromissoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroDeCompromisso) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroDeCompromisso)
            If (Not value) Then
                SetColumnValue(Columns.NumeroDeCompromisso, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.NumeroDeCompromisso, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 25; the date pattern applies, with 1 January 1900 standing in for null.
    ''' </summary>
    <XmlAttribute("DataDeCompromisso")> _
    Public Property DataDeCompromisso() As DateTime
        Get
            Dim resultNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDeCompromisso)
            If (resultNullable Is Nothing) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return resultNullable
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataDeCompromisso, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataDeCompromissoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDeCompromisso) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDeCompromisso)
            If (Not value) Then
                SetColumnValue(Columns.DataDeCompromisso, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.DataDeCompromisso, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Up to 500 characters in the schema; Nothing reads back as Nothing.
    ''' </summary>
    <XmlAttribute("Observacoes")> _
    Public Property Observacoes() As String
        Get
            Return GetColumnValue(Of String)(Columns.Observacoes)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Observacoes, value)
        End Set
    End Property

    <XmlAttribute("Atividade")> _
    Public Property Atividade() As String
        Get
            Return GetColumnValue(Of String)(Columns.Atividade)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Atividade, value)
        End Set
    End Property

    ''' <summary>
    ''' Property for the column named FF; the XML attribute uses the property spelling Ff.
    ''' </summary>
    <XmlAttribute("Ff")> _
    Public Property Ff() As String
        Get
            Return GetColumnValue(Of String)(Columns.Ff)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Ff, value)
        End Set
    End Property

    ''' <summary>
    ''' ClEconomica and DescrClEconomica are String columns stored alongside the integer
    ''' Fk_ClEconomica. Each of the three is set on its own; nothing here keeps them consistent with
    ''' one another.
    ''' </summary>
    <XmlAttribute("ClEconomica")> _
    Public Property ClEconomica() As String
        Get
            Return GetColumnValue(Of String)(Columns.ClEconomica)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ClEconomica, value)
        End Set
    End Property

    ''' <summary>
    ''' Index 30; nullable integer pattern, so a missing value reads as 0.
    ''' </summary>
    <XmlAttribute("Fk_ClEconomica")> _
    Public Property Fk_ClEconomica() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ClEconomica)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ClEconomica, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_ClEconomicaHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ClEconomica) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ClEconomica)
            If (Not value) Then
                SetColumnValue(Columns.Fk_ClEconomica, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.Fk_ClEconomica, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String with a schema length of 255, read and written without any substitute for null.
    ''' </summary>
    <XmlAttribute("DescrClEconomica")> _
    Public Property DescrClEconomica() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescrClEconomica)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescrClEconomica, value)
        End Set
    End Property

    ''' <summary>
    ''' Index 32; same date pattern, reading 1 January 1900 when the column is null.
    ''' </summary>
    <XmlAttribute("DataAutorizacaoPagam")> _
    Public Property DataAutorizacaoPagam() As DateTime
        Get
            Dim resultNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataAutorizacaoPagam)
            If (resultNullable Is Nothing) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return resultNullable
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataAutorizacaoPagam, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataAutorizacaoPagamHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataAutorizacaoPagam) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataAutorizacaoPagam)
            If (Not value) Then
                SetColumnValue(Columns.DataAutorizacaoPagam, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.DataAutorizacaoPagam, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 33; nullable integer pattern with NumAutorizacaoHasValue as its null test.
    ''' </summary>
    <XmlAttribute("NumAutorizacao")> _
    Public Property NumAutorizacao() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumAutorizacao)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumAutorizacao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumAutorizacaoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.NumAutorizacao) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumAutorizacao)
            If (Not value) Then
                SetColumnValue(Columns.NumAutorizacao, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.NumAutorizacao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 34; nullable integer pattern like the other FK_ columns.
    ''' </summary>
    <XmlAttribute("Fk_RubricaColuna6")> _
    Public Property Fk_RubricaColuna6() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RubricaColuna6)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_RubricaColuna6, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_RubricaColuna6HasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RubricaColuna6) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RubricaColuna6)
            If (Not value) Then
                SetColumnValue(Columns.Fk_RubricaColuna6, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.Fk_RubricaColuna6, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Boolean form of the nullable pattern: null reads as False. A row where the column is null
    ''' and one where it holds False both return False here, so ExtraOrcamentalHasValue is the only
    ''' way to tell them apart.
    ''' </summary>
    <XmlAttribute("ExtraOrcamental")> _
    Public Property ExtraOrcamental() As Boolean
        Get
            Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExtraOrcamental)
            If columnValue Is Nothing Then
                Return False
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.ExtraOrcamental, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ExtraOrcamentalHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Boolean))(Columns.ExtraOrcamental) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExtraOrcamental)
            If (Not value) Then
                SetColumnValue(Columns.ExtraOrcamental, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                ' Turning HasValue on for a null column stores False, so ExtraOrcamental still
                ' reads False but the column is no longer null.
                SetColumnValue(Columns.ExtraOrcamental, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 36; a null FK_Folio reads as 0.
    ''' </summary>
    <XmlAttribute("Fk_Folio")> _
    Public Property Fk_Folio() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Folio)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Folio, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_FolioHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Folio) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Folio)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Folio, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.Fk_Folio, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 37; nullable integer pattern, returning 0 both for a null and for a stored 0.
    ''' </summary>
    <XmlAttribute("Fk_EncargoEstornado")> _
    Public Property Fk_EncargoEstornado() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EncargoEstornado)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_EncargoEstornado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_EncargoEstornadoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EncargoEstornado) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EncargoEstornado)
            If (Not value) Then
                SetColumnValue(Columns.Fk_EncargoEstornado, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.Fk_EncargoEstornado, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 38; same nullable integer handling as the other Int32 columns.
    ''' </summary>
    <XmlAttribute("NumExtraO")> _
    Public Property NumExtraO() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumExtraO)
            If columnValue Is Nothing Then
                Return 0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumExtraO, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumExtraOHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.NumExtraO) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumExtraO)
            If (Not value) Then
                SetColumnValue(Columns.NumExtraO, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.NumExtraO, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' First of the three Inicial amounts, each a nullable Double that reads as 0.0 when null. They
    ''' are kept separate from the columns without the suffix.
    ''' </summary>
    <XmlAttribute("ValorTotalSemIvaInicial")> _
    Public Property ValorTotalSemIvaInicial() As Double
        Get
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalSemIvaInicial)
            If columnValue Is Nothing Then
                Return 0.0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTotalSemIvaInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorTotalSemIvaInicialHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalSemIvaInicial) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalSemIvaInicial)
            If (Not value) Then
                SetColumnValue(Columns.ValorTotalSemIvaInicial, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.ValorTotalSemIvaInicial, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 40; Double pattern, independent of ValorTotalIva.
    ''' </summary>
    <XmlAttribute("ValorTotalIvaInicial")> _
    Public Property ValorTotalIvaInicial() As Double
        Get
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalIvaInicial)
            If columnValue Is Nothing Then
                Return 0.0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTotalIvaInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorTotalIvaInicialHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalIvaInicial) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalIvaInicial)
            If (Not value) Then
                SetColumnValue(Columns.ValorTotalIvaInicial, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.ValorTotalIvaInicial, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last data property, mapped to index 41, the final column added in GetTableSchema.
    ''' </summary>
    <XmlAttribute("ValorTotalComIvaInicial")> _
    Public Property ValorTotalComIvaInicial() As Double
        Get
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalComIvaInicial)
            If columnValue Is Nothing Then
                Return 0.0
            Else
                Return columnValue
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTotalComIvaInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorTotalComIvaInicialHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalComIvaInicial) Is Nothing) Then Return False Else Return True

        End Get
        Set(ByVal value As Boolean)
            Dim testedValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalComIvaInicial)
            If (Not value) Then
                ' Clearing writes Nothing, after which ValorTotalComIvaInicial reads 0.0 and its
                ' HasValue reads False.
                SetColumnValue(Columns.ValorTotalComIvaInicial, Nothing)
            ElseIf (value And (testedValue Is Nothing)) Then
                SetColumnValue(Columns.ValorTotalComIvaInicial, 0)
            End If
        End Set
    End Property


#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Typed column accessor. It returns the schema column at a fixed position instead of looking
    ''' it up by name, so the index must match the order of Columns.Add in GetTableSchema; index 0
    ''' is PK_Encargo. Reading Schema builds the definition on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EncargoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 matches FK_Escola, the second Add call; each accessor in this region follows the
    ''' same rule that position equals Add order.
    ''' </summary>
    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_SetorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AnoEconomicoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroRequisicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoRequisicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroRDFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoRDFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property DataRequisicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property DataRDFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FornecedorColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is FK_Fornecedor, the eleventh column added.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FolhaCofreMovimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroFaturaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property DataFaturaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property DataPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FormaPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property ValorTotalSemIvaColumn() As TableSchema.TableColumn
        Get
            ' Index 16 is ValorTotalSemIva, the first of the three Double totals at positions 16
            ' to 18.
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property ValorTotalIvaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property ValorTotalComIvaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    ''' <summary>
    ''' Index 19 is CreatedOn, the first of the four columns at positions 19 to 22.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    ''' <summary>
    ''' Index 23 is the column spelled Fk_FolhaCofre; the accessor name uses the property spelling.
    ''' </summary>
    Public Shared ReadOnly Property Fk_FolhaCofreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDeCompromissoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property DataDeCompromissoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property AtividadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property FfColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property ClEconomicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ClEconomicaColumn() As TableSchema.TableColumn
        Get
            ' Index 30 is FK_ClEconomica, between the string columns ClEconomica at 29 and
            ' DescrClEconomica at 31.
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property DescrClEconomicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property DataAutorizacaoPagamColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property NumAutorizacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_RubricaColuna6Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    ''' <summary>
    ''' Index 35 is ExtraOrcamental, the only Boolean column.
    ''' </summary>
    Public Shared ReadOnly Property ExtraOrcamentalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FolioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EncargoEstornadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property

    Public Shared ReadOnly Property NumExtraOColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property

    Public Shared ReadOnly Property ValorTotalSemIvaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property

    Public Shared ReadOnly Property ValorTotalIvaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property

    ''' <summary>
    ''' Index 41 is the last column added, ValorTotalComIvaInicial. A column appended to
    ''' GetTableSchema would take index 42 and need an accessor of its own.
    ''' </summary>
    Public Shared ReadOnly Property ValorTotalComIvaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property

#End Region

#Region "Insert and Update"
    ''' <summary>
    ''' Creates and saves a new row in one call, taking one argument per column except PK_Encargo,
    ''' which the database assigns. The numeric, date and Boolean parameters are non-nullable and
    ''' every one is assigned, so none of those columns can be left null here: passing 0 stores 0.
    ''' String arguments may be Nothing, which stores null. The generated key is not returned to the
    ''' caller.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varFk_Setor As Integer, ByVal varAnoEconomico As Integer, ByVal varNumeroRequisicao As Integer, ByVal varCodigoRequisicao As String, ByVal varNumeroRDF As Integer, ByVal varCodigoRDF As String, ByVal varDataRequisicao As DateTime, ByVal varDataRDF As DateTime, ByVal varFk_Fornecedor As Integer, ByVal varFk_FolhaCofreMovimento As Integer, ByVal varNumeroFatura As String, ByVal varDataFatura As DateTime, ByVal varDataPagamento As DateTime, ByVal varFk_FormaPagamento As Integer, ByVal varValorTotalSemIva As Double, ByVal varValorTotalIva As Double, ByVal varValorTotalComIva As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_FolhaCofre As Integer, ByVal varNumeroDeCompromisso As Integer, ByVal varDataDeCompromisso As DateTime, ByVal varObservacoes As String, ByVal varAtividade As String, ByVal varFf As String, ByVal varClEconomica As String, ByVal varFk_ClEconomica As Integer, ByVal varDescrClEconomica As String, ByVal varDataAutorizacaoPagam As DateTime, ByVal varNumAutorizacao As Integer, ByVal varFk_RubricaColuna6 As Integer, ByVal varExtraOrcamental As Boolean, ByVal varFk_Folio As Integer, ByVal varFk_EncargoEstornado As Integer, ByVal varNumExtraO As Integer, ByVal varValorTotalSemIvaInicial As Double, ByVal varValorTotalIvaInicial As Double, ByVal varValorTotalComIvaInicial As Double)
        ' The parameterless constructor applies defaults and marks the object new, so the Save at
        ' the end inserts a row.
        Dim item As New Encargo()

        ' Each assignment goes through the public setter and so through SetColumnValue with the
        ' Columns names; the order of assignments does not matter because nothing is saved until
        ' the end.
        item.Fk_Escola = varFk_Escola

        item.Fk_Setor = varFk_Setor

        item.AnoEconomico = varAnoEconomico

        item.NumeroRequisicao = varNumeroRequisicao

        item.CodigoRequisicao = varCodigoRequisicao

        item.NumeroRDF = varNumeroRDF

        item.CodigoRDF = varCodigoRDF

        ' Dates arrive as plain DateTime, so the only way to express a missing date is to pass a
        ' value such as 1 January 1900, which is then stored as a real date.
        item.DataRequisicao = varDataRequisicao

        item.DataRDF = varDataRDF

        item.Fk_Fornecedor = varFk_Fornecedor

        item.Fk_FolhaCofreMovimento = varFk_FolhaCofreMovimento

        item.NumeroFatura = varNumeroFatura

        item.DataFatura = varDataFatura

        item.DataPagamento = varDataPagamento

        item.Fk_FormaPagamento = varFk_FormaPagamento

        ' Each of the three totals is stored as given, with no check that one relates to the
        ' others.
        item.ValorTotalSemIva = varValorTotalSemIva

        item.ValorTotalIva = varValorTotalIva

        item.ValorTotalComIva = varValorTotalComIva

        ' CreatedOn is taken from the caller rather than computed here.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Fk_FolhaCofre = varFk_FolhaCofre

        item.NumeroDeCompromisso = varNumeroDeCompromisso

        item.DataDeCompromisso = varDataDeCompromisso

        item.Observacoes = varObservacoes

        item.Atividade = varAtividade

        item.Ff = varFf

        item.ClEconomica = varClEconomica

        item.Fk_ClEconomica = varFk_ClEconomica

        item.DescrClEconomica = varDescrClEconomica

        item.DataAutorizacaoPagam = varDataAutorizacaoPagam

        item.NumAutorizacao = varNumAutorizacao

        item.Fk_RubricaColuna6 = varFk_RubricaColuna6

        ' ExtraOrcamental is written as the given Boolean; False stores False, not null.
        item.ExtraOrcamental = varExtraOrcamental

        item.Fk_Folio = varFk_Folio

        item.Fk_EncargoEstornado = varFk_EncargoEstornado

        item.NumExtraO = varNumExtraO

        item.ValorTotalSemIvaInicial = varValorTotalSemIvaInicial

        item.ValorTotalIvaInicial = varValorTotalIvaInicial

        item.ValorTotalComIvaInicial = varValorTotalComIvaInicial

        ' The user name passed to Save comes from the web request when one exists and from the
        ' thread's principal otherwise, so the same method runs inside or outside a web request.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Outside a web request, the name comes from Thread.CurrentPrincipal, whatever
            ' principal the calling thread carries.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the existing row identified by varPk_Encargo with the supplied values, without
    ''' reading it first. Every column is assigned from an argument, including CreatedOn and
    ''' CreatedBy, so a caller that wants to keep them must pass the current values back in. Only
    ''' string columns can be set back to null here, by passing Nothing.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Encargo As Integer, ByVal varFk_Escola As Integer, ByVal varFk_Setor As Integer, ByVal varAnoEconomico As Integer, ByVal varNumeroRequisicao As Integer, ByVal varCodigoRequisicao As String, ByVal varNumeroRDF As Integer, ByVal varCodigoRDF As String, ByVal varDataRequisicao As DateTime, ByVal varDataRDF As DateTime, ByVal varFk_Fornecedor As Integer, ByVal varFk_FolhaCofreMovimento As Integer, ByVal varNumeroFatura As String, ByVal varDataFatura As DateTime, ByVal varDataPagamento As DateTime, ByVal varFk_FormaPagamento As Integer, ByVal varValorTotalSemIva As Double, ByVal varValorTotalIva As Double, ByVal varValorTotalComIva As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_FolhaCofre As Integer, ByVal varNumeroDeCompromisso As Integer, ByVal varDataDeCompromisso As DateTime, ByVal varObservacoes As String, ByVal varAtividade As String, ByVal varFf As String, ByVal varClEconomica As String, ByVal varFk_ClEconomica As Integer, ByVal varDescrClEconomica As String, ByVal varDataAutorizacaoPagam As DateTime, ByVal varNumAutorizacao As Integer, ByVal varFk_RubricaColuna6 As Integer, ByVal varExtraOrcamental As Boolean, ByVal varFk_Folio As Integer, ByVal varFk_EncargoEstornado As Integer, ByVal varNumExtraO As Integer, ByVal varValorTotalSemIvaInicial As Double, ByVal varValorTotalIvaInicial As Double, ByVal varValorTotalComIvaInicial As Double)
        ' A new object is built instead of loading the row. Every column is then assigned below,
        ' so none of its defaults and nothing from the stored row remains unless passed in.
        Dim item As New Encargo()

        ' Setting the key ties this object to the existing row with that PK_Encargo value.
        item.Pk_Encargo = varPk_Encargo

        item.Fk_Escola = varFk_Escola

        item.Fk_Setor = varFk_Setor

        item.AnoEconomico = varAnoEconomico

        item.NumeroRequisicao = varNumeroRequisicao

        item.CodigoRequisicao = varCodigoRequisicao

        item.NumeroRDF = varNumeroRDF

        item.CodigoRDF = varCodigoRDF

        item.DataRequisicao = varDataRequisicao

        item.DataRDF = varDataRDF

        item.Fk_Fornecedor = varFk_Fornecedor

        item.Fk_FolhaCofreMovimento = varFk_FolhaCofreMovimento

        item.NumeroFatura = varNumeroFatura

        item.DataFatura = varDataFatura

        item.DataPagamento = varDataPagamento

        item.Fk_FormaPagamento = varFk_FormaPagamento

        ' The totals are replaced with the given Doubles; a null total cannot be restored through
        ' this method.
        item.ValorTotalSemIva = varValorTotalSemIva

        item.ValorTotalIva = varValorTotalIva

        item.ValorTotalComIva = varValorTotalComIva

        ' CreatedOn and CreatedBy are overwritten like any other column on update.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Fk_FolhaCofre = varFk_FolhaCofre

        item.NumeroDeCompromisso = varNumeroDeCompromisso

        item.DataDeCompromisso = varDataDeCompromisso

        item.Observacoes = varObservacoes

        item.Atividade = varAtividade

        item.Ff = varFf

        item.ClEconomica = varClEconomica

        item.Fk_ClEconomica = varFk_ClEconomica

        item.DescrClEconomica = varDescrClEconomica

        item.DataAutorizacaoPagam = varDataAutorizacaoPagam

        item.NumAutorizacao = varNumAutorizacao

        item.Fk_RubricaColuna6 = varFk_RubricaColuna6

        item.ExtraOrcamental = varExtraOrcamental

        item.Fk_Folio = varFk_Folio

        item.Fk_EncargoEstornado = varFk_EncargoEstornado

        item.NumExtraO = varNumExtraO

        item.ValorTotalSemIvaInicial = varValorTotalSemIvaInicial

        item.ValorTotalIvaInicial = varValorTotalIvaInicial

        ' Last assignment before the object's state is switched from new to existing.
        item.ValorTotalComIvaInicial = varValorTotalComIvaInicial

        ' The constructor marked the object new. Setting IsNew to False makes Save update the row
        ' with the key above instead of inserting another row; without this line Update would
        ' behave like Insert.
        item.IsNew = False

        ' Same choice of user name as in Insert: the web request's user first, the thread
        ' principal otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region


End Class
End Namespace
