' Maps one row of the dbo.FicheiroINSSValoresLog table, reached through the
' SubSonicProviderInovarPessoal data provider, onto a SubSonic ActiveRecord object. GetTableSchema
' builds a 42-column description of the table and stores it in BaseSchema. Every constructor, the
' Schema property and CreateQuery reach that method before any row data is touched. Typed
' properties read and write values using the column-name keys held in the nested Columns
' structure. For a NULL numeric column they return 0, and for a NULL date column they return 1
' January 1900; each of the 31 nullable numeric and date columns also has a HasValue companion
' that tells NULL apart from a stored value. The shared Insert and Update methods copy a full
' argument list onto a fresh instance and save it under the current web or thread identity name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the FicheiroINSSValoresLog table.
''' </summary>
<Serializable()> _
Public Class FicheiroINSSValoresLog
    Inherits ActiveRecord(Of FicheiroINSSValoresLog)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Parameterless constructor for a new, unsaved row. SetSQLProps runs first so the table
    ''' description exists before SetDefaults fills column defaults. MarkNew then flags the object,
    ''' so a later Save inserts a row instead of updating one. The shared Insert method relies on
    ''' this constructor and on that insert behaviour.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Constructor for a new row that lets the caller choose how defaults are applied. If
    ''' useDatabaseDefaults is True, ForceDefaults is called. If it is False, neither ForceDefaults
    ''' nor SetDefaults runs, so the columns start without the defaults the parameterless
    ''' constructor would give them. In both cases MarkNew leaves the object flagged for insertion.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Private wrapper around SetDefaults. The parameterless constructor and both loading
    ''' constructors call it, so the default step is reached through one method.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key, PK_FicheiroINSSValorLog. Defaults are applied
    ''' before LoadByKey runs, so any column the load fills replaces its default. Unlike the two
    ''' new-row constructors, this one never calls MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching one column against a value. Pass one of the strings from the Columns
    ''' structure as columnName; for example, Columns.Fk_Pessoal holds "FK_Pessoal", which is the
    ''' name the schema declares. The steps run in the same order as in the key-based constructor:
    ''' schema first, then defaults, then the load.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first. It only forwards to GetTableSchema, whose
    ''' IsSchemaInitialized check makes calls after the first do nothing.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Shared access to the table description. When BaseSchema is still Nothing, as happens before
    ''' any instance has been constructed, the getter builds it on demand. This lets CreateQuery and
    ''' the typed column properties work without first creating an instance.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' This check is what lets shared callers reach the schema without constructing an
            ' instance. Removing it would make them return Nothing until some constructor had run.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the full column list and does nothing more once IsSchemaInitialized reports that a
    ''' schema is in place. The order of the Add calls below fixes each column's position, and the
    ''' Typed Columns properties read columns by those positions, 0 through 41.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table
            ' Binds the table to the SubSonicProviderInovarPessoal provider. The same provider
            ' name is used again when the finished schema is registered at the end, so the two
            ' names must stay identical.
            schema = New TableSchema.Table("FicheiroINSSValoresLog", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' The collection starts empty. Each Add below appends one column, so the first column
            ' added gets index 0 and the last gets index 41.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Queries built from this schema address the table in the dbo schema.
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkFicheiroINSSValorLog As New TableSchema.TableColumn(schema)
            colvarPkFicheiroINSSValorLog.ColumnName = "PK_FicheiroINSSValorLog"
            colvarPkFicheiroINSSValorLog.DataType = DbType.Int32
            colvarPkFicheiroINSSValorLog.MaxLength = 0
            ' Marking the key AutoIncrement means the value comes from the database. Update shows
            ' that an existing key value is set explicitly only when updating.
            colvarPkFicheiroINSSValorLog.AutoIncrement = True
            colvarPkFicheiroINSSValorLog.IsNullable = False
            colvarPkFicheiroINSSValorLog.IsPrimaryKey = True
            colvarPkFicheiroINSSValorLog.IsForeignKey = False
            colvarPkFicheiroINSSValorLog.IsReadOnly = False

            schema.Columns.Add(colvarPkFicheiroINSSValorLog)

            ' Index 1, TipoLog. It is a nullable AnsiString capped at 255 characters; AnsiString
            ' is the non-Unicode string type in System.Data.DbType.
            Dim colvarTipoLog As New TableSchema.TableColumn(schema)
            colvarTipoLog.ColumnName = "TipoLog"
            colvarTipoLog.DataType = DbType.AnsiString
            colvarTipoLog.MaxLength = 255
            colvarTipoLog.AutoIncrement = False
            colvarTipoLog.IsNullable = True
            colvarTipoLog.IsPrimaryKey = False
            colvarTipoLog.IsForeignKey = False
            colvarTipoLog.IsReadOnly = False

            schema.Columns.Add(colvarTipoLog)

            ' Index 2, FK_Escola. Despite the FK_ prefix, it is declared with IsForeignKey False,
            ' like FK_FicheiroINSS, FK_FicheiroINSSValores, FK_Vencimento and FK_Pessoal. The
            ' schema therefore records no relation to another table, and the ForeignKey Properties
            ' region further down stays empty.
            Dim colvarFkEscola As New TableSchema.TableColumn(schema)
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False

            schema.Columns.Add(colvarFkEscola)

            ' Index 3, Ano. It is a nullable Int32 with no range set in the schema, so any integer
            ' is accepted here.
            Dim colvarAno As New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False

            schema.Columns.Add(colvarAno)

            ' Index 4, Mes. It is also a plain nullable Int32; the schema places no bounds on it,
            ' so a value such as 13 is stored unchanged.
            Dim colvarMes As New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False

            schema.Columns.Add(colvarMes)

            ' Index 5, FK_FicheiroINSS. It is a nullable Int32 and is not marked as a foreign key.
            Dim colvarFkFicheiroINSS As New TableSchema.TableColumn(schema)
            colvarFkFicheiroINSS.ColumnName = "FK_FicheiroINSS"
            colvarFkFicheiroINSS.DataType = DbType.Int32
            colvarFkFicheiroINSS.MaxLength = 0
            colvarFkFicheiroINSS.AutoIncrement = False
            colvarFkFicheiroINSS.IsNullable = True
            colvarFkFicheiroINSS.IsPrimaryKey = False
            colvarFkFicheiroINSS.IsForeignKey = False
            colvarFkFicheiroINSS.IsReadOnly = False

            schema.Columns.Add(colvarFkFicheiroINSS)

            ' Index 6, FK_FicheiroINSSValores. Same declaration as the other FK_ columns: a
            ' nullable Int32 with IsForeignKey False.
            Dim colvarFkFicheiroINSSValores As New TableSchema.TableColumn(schema)
            colvarFkFicheiroINSSValores.ColumnName = "FK_FicheiroINSSValores"
            colvarFkFicheiroINSSValores.DataType = DbType.Int32
            colvarFkFicheiroINSSValores.MaxLength = 0
            colvarFkFicheiroINSSValores.AutoIncrement = False
            colvarFkFicheiroINSSValores.IsNullable = True
            colvarFkFicheiroINSSValores.IsPrimaryKey = False
            colvarFkFicheiroINSSValores.IsForeignKey = False
            colvarFkFicheiroINSSValores.IsReadOnly = False

            schema.Columns.Add(colvarFkFicheiroINSSValores)

            ' Index 7, FK_Vencimento, a nullable Int32.
            Dim colvarFkVencimento As New TableSchema.TableColumn(schema)
            colvarFkVencimento.ColumnName = "FK_Vencimento"
            colvarFkVencimento.DataType = DbType.Int32
            colvarFkVencimento.MaxLength = 0
            colvarFkVencimento.AutoIncrement = False
            colvarFkVencimento.IsNullable = True
            colvarFkVencimento.IsPrimaryKey = False
            colvarFkVencimento.IsForeignKey = False
            colvarFkVencimento.IsReadOnly = False

            schema.Columns.Add(colvarFkVencimento)

            ' Index 8, FK_Pessoal. It is the last of the seven Int32 columns that run from index 2
            ' to index 8.
            Dim colvarFkPessoal As New TableSchema.TableColumn(schema)
            colvarFkPessoal.ColumnName = "FK_Pessoal"
            colvarFkPessoal.DataType = DbType.Int32
            colvarFkPessoal.MaxLength = 0
            colvarFkPessoal.AutoIncrement = False
            colvarFkPessoal.IsNullable = True
            colvarFkPessoal.IsPrimaryKey = False
            colvarFkPessoal.IsForeignKey = False
            colvarFkPessoal.IsReadOnly = False

            schema.Columns.Add(colvarFkPessoal)

            ' Index 9, NomeBeneficiario. It is a nullable AnsiString of up to 255 characters.
            Dim colvarNomeBeneficiario As New TableSchema.TableColumn(schema)
            colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
            colvarNomeBeneficiario.DataType = DbType.AnsiString
            colvarNomeBeneficiario.MaxLength = 255
            colvarNomeBeneficiario.AutoIncrement = False
            colvarNomeBeneficiario.IsNullable = True
            colvarNomeBeneficiario.IsPrimaryKey = False
            colvarNomeBeneficiario.IsForeignKey = False
            colvarNomeBeneficiario.IsReadOnly = False

            schema.Columns.Add(colvarNomeBeneficiario)

            ' Index 10, NumeroProcesso. It is declared Int32, so it can hold only whole numbers
            ' without leading zeros.
            Dim colvarNumeroProcesso As New TableSchema.TableColumn(schema)
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            colvarNumeroProcesso.DataType = DbType.Int32
            colvarNumeroProcesso.MaxLength = 0
            colvarNumeroProcesso.AutoIncrement = False
            colvarNumeroProcesso.IsNullable = True
            colvarNumeroProcesso.IsPrimaryKey = False
            colvarNumeroProcesso.IsForeignKey = False
            colvarNumeroProcesso.IsReadOnly = False

            schema.Columns.Add(colvarNumeroProcesso)

            ' Index 11, NumeroINSS. Unlike NumeroProcesso it is an AnsiString of up to 255
            ' characters, so leading zeros and non-digit characters are kept as given.
            Dim colvarNumeroINSS As New TableSchema.TableColumn(schema)
            colvarNumeroINSS.ColumnName = "NumeroINSS"
            colvarNumeroINSS.DataType = DbType.AnsiString
            colvarNumeroINSS.MaxLength = 255
            colvarNumeroINSS.AutoIncrement = False
            colvarNumeroINSS.IsNullable = True
            colvarNumeroINSS.IsPrimaryKey = False
            colvarNumeroINSS.IsForeignKey = False
            colvarNumeroINSS.IsReadOnly = False

            schema.Columns.Add(colvarNumeroINSS)

            ' Index 12 opens the first group of seven columns with the Inicial suffix, which runs
            ' to index 18. NumeroDiasInicial is a Double, so fractional counts such as 1.5 can be
            ' stored.
            Dim colvarNumeroDiasInicial As New TableSchema.TableColumn(schema)
            colvarNumeroDiasInicial.ColumnName = "NumeroDiasInicial"
            colvarNumeroDiasInicial.DataType = DbType.Double
            colvarNumeroDiasInicial.MaxLength = 0
            colvarNumeroDiasInicial.AutoIncrement = False
            colvarNumeroDiasInicial.IsNullable = True
            colvarNumeroDiasInicial.IsPrimaryKey = False
            colvarNumeroDiasInicial.IsForeignKey = False
            colvarNumeroDiasInicial.IsReadOnly = False

            schema.Columns.Add(colvarNumeroDiasInicial)

            ' Index 13, ValorRemuneracaoInicial. It is a nullable Double, so amounts are held as
            ' binary floating point; a value such as 0.1 is stored only approximately.
            Dim colvarValorRemuneracaoInicial As New TableSchema.TableColumn(schema)
            colvarValorRemuneracaoInicial.ColumnName = "ValorRemuneracaoInicial"
            colvarValorRemuneracaoInicial.DataType = DbType.Double
            colvarValorRemuneracaoInicial.MaxLength = 0
            colvarValorRemuneracaoInicial.AutoIncrement = False
            colvarValorRemuneracaoInicial.IsNullable = True
            colvarValorRemuneracaoInicial.IsPrimaryKey = False
            colvarValorRemuneracaoInicial.IsForeignKey = False
            colvarValorRemuneracaoInicial.IsReadOnly = False

            schema.Columns.Add(colvarValorRemuneracaoInicial)

            ' Index 14, ValorComisaoBonusInicial, a nullable Double.
            Dim colvarValorComisaoBonusInicial As New TableSchema.TableColumn(schema)
            colvarValorComisaoBonusInicial.ColumnName = "ValorComisaoBonusInicial"
            colvarValorComisaoBonusInicial.DataType = DbType.Double
            colvarValorComisaoBonusInicial.MaxLength = 0
            colvarValorComisaoBonusInicial.AutoIncrement = False
            colvarValorComisaoBonusInicial.IsNullable = True
            colvarValorComisaoBonusInicial.IsPrimaryKey = False
            colvarValorComisaoBonusInicial.IsForeignKey = False
            colvarValorComisaoBonusInicial.IsReadOnly = False

            schema.Columns.Add(colvarValorComisaoBonusInicial)

            ' Index 15, ValorSubFeriasInicial, a nullable Double.
            Dim colvarValorSubFeriasInicial As New TableSchema.TableColumn(schema)
            colvarValorSubFeriasInicial.ColumnName = "ValorSubFeriasInicial"
            colvarValorSubFeriasInicial.DataType = DbType.Double
            colvarValorSubFeriasInicial.MaxLength = 0
            colvarValorSubFeriasInicial.AutoIncrement = False
            colvarValorSubFeriasInicial.IsNullable = True
            colvarValorSubFeriasInicial.IsPrimaryKey = False
            colvarValorSubFeriasInicial.IsForeignKey = False
            colvarValorSubFeriasInicial.IsReadOnly = False

            schema.Columns.Add(colvarValorSubFeriasInicial)

            ' Index 16, TipoEventoInicial. It is a nullable Int32 with no list of allowed values
            ' in the schema.
            Dim colvarTipoEventoInicial As New TableSchema.TableColumn(schema)
            colvarTipoEventoInicial.ColumnName = "TipoEventoInicial"
            colvarTipoEventoInicial.DataType = DbType.Int32
            colvarTipoEventoInicial.MaxLength = 0
            colvarTipoEventoInicial.AutoIncrement = False
            colvarTipoEventoInicial.IsNullable = True
            colvarTipoEventoInicial.IsPrimaryKey = False
            colvarTipoEventoInicial.IsForeignKey = False
            colvarTipoEventoInicial.IsReadOnly = False

            schema.Columns.Add(colvarTipoEventoInicial)

            ' Index 17, DataEventoInicial. It is a nullable DateTime; its property reads NULL as 1
            ' January 1900.
            Dim colvarDataEventoInicial As New TableSchema.TableColumn(schema)
            colvarDataEventoInicial.ColumnName = "DataEventoInicial"
            colvarDataEventoInicial.DataType = DbType.DateTime
            colvarDataEventoInicial.MaxLength = 0
            colvarDataEventoInicial.AutoIncrement = False
            colvarDataEventoInicial.IsNullable = True
            colvarDataEventoInicial.IsPrimaryKey = False
            colvarDataEventoInicial.IsForeignKey = False
            colvarDataEventoInicial.IsReadOnly = False

            schema.Columns.Add(colvarDataEventoInicial)

            ' Index 18, ObservacoesInicial. It is an AnsiString of up to 4000 characters, much
            ' larger than the 255 used for the other text columns.
            Dim colvarObservacoesInicial As New TableSchema.TableColumn(schema)
            colvarObservacoesInicial.ColumnName = "ObservacoesInicial"
            colvarObservacoesInicial.DataType = DbType.AnsiString
            colvarObservacoesInicial.MaxLength = 4000
            colvarObservacoesInicial.AutoIncrement = False
            colvarObservacoesInicial.IsNullable = True
            colvarObservacoesInicial.IsPrimaryKey = False
            colvarObservacoesInicial.IsForeignKey = False
            colvarObservacoesInicial.IsReadOnly = False

            schema.Columns.Add(colvarObservacoesInicial)

            ' Index 19, NumeroDias. It starts the second group of seven, which runs to index 25
            ' and repeats the types of indexes 12 to 18 without the Inicial suffix: four Doubles,
            ' then Int32, DateTime and a 4000-character AnsiString.
            Dim colvarNumeroDias As New TableSchema.TableColumn(schema)
            colvarNumeroDias.ColumnName = "NumeroDias"
            colvarNumeroDias.DataType = DbType.Double
            colvarNumeroDias.MaxLength = 0
            colvarNumeroDias.AutoIncrement = False
            colvarNumeroDias.IsNullable = True
            colvarNumeroDias.IsPrimaryKey = False
            colvarNumeroDias.IsForeignKey = False
            colvarNumeroDias.IsReadOnly = False

            schema.Columns.Add(colvarNumeroDias)

            ' Index 20, ValorRemuneracao. It is a nullable Double, the partner of index 13.
            Dim colvarValorRemuneracao As New TableSchema.TableColumn(schema)
            colvarValorRemuneracao.ColumnName = "ValorRemuneracao"
            colvarValorRemuneracao.DataType = DbType.Double
            colvarValorRemuneracao.MaxLength = 0
            colvarValorRemuneracao.AutoIncrement = False
            colvarValorRemuneracao.IsNullable = True
            colvarValorRemuneracao.IsPrimaryKey = False
            colvarValorRemuneracao.IsForeignKey = False
            colvarValorRemuneracao.IsReadOnly = False

            schema.Columns.Add(colvarValorRemuneracao)

            ' Index 21, ValorComisaoBonus, a nullable Double and the partner of index 14.
            Dim colvarValorComisaoBonus As New TableSchema.TableColumn(schema)
            colvarValorComisaoBonus.ColumnName = "ValorComisaoBonus"
            colvarValorComisaoBonus.DataType = DbType.Double
            colvarValorComisaoBonus.MaxLength = 0
            colvarValorComisaoBonus.AutoIncrement = False
            colvarValorComisaoBonus.IsNullable = True
            colvarValorComisaoBonus.IsPrimaryKey = False
            colvarValorComisaoBonus.IsForeignKey = False
            colvarValorComisaoBonus.IsReadOnly = False

            schema.Columns.Add(colvarValorComisaoBonus)

            ' Index 22, ValorSubFerias, a nullable Double and the partner of index 15.
            Dim colvarValorSubFerias As New TableSchema.TableColumn(schema)
            colvarValorSubFerias.ColumnName = "ValorSubFerias"
            colvarValorSubFerias.DataType = DbType.Double
            colvarValorSubFerias.MaxLength = 0
            colvarValorSubFerias.AutoIncrement = False
            colvarValorSubFerias.IsNullable = True
            colvarValorSubFerias.IsPrimaryKey = False
            colvarValorSubFerias.IsForeignKey = False
            colvarValorSubFerias.IsReadOnly = False

            schema.Columns.Add(colvarValorSubFerias)

            ' Index 23, TipoEvento, a nullable Int32 and the partner of index 16.
            Dim colvarTipoEvento As New TableSchema.TableColumn(schema)
            colvarTipoEvento.ColumnName = "TipoEvento"
            colvarTipoEvento.DataType = DbType.Int32
            colvarTipoEvento.MaxLength = 0
            colvarTipoEvento.AutoIncrement = False
            colvarTipoEvento.IsNullable = True
            colvarTipoEvento.IsPrimaryKey = False
            colvarTipoEvento.IsForeignKey = False
            colvarTipoEvento.IsReadOnly = False

            schema.Columns.Add(colvarTipoEvento)

            ' Index 24, DataEvento, a nullable DateTime and the partner of index 17.
            Dim colvarDataEvento As New TableSchema.TableColumn(schema)
            colvarDataEvento.ColumnName = "DataEvento"
            colvarDataEvento.DataType = DbType.DateTime
            colvarDataEvento.MaxLength = 0
            colvarDataEvento.AutoIncrement = False
            colvarDataEvento.IsNullable = True
            colvarDataEvento.IsPrimaryKey = False
            colvarDataEvento.IsForeignKey = False
            colvarDataEvento.IsReadOnly = False

            schema.Columns.Add(colvarDataEvento)

            ' Index 25, Observacoes. It is an AnsiString of up to 4000 characters, matching
            ' ObservacoesInicial.
            Dim colvarObservacoes As New TableSchema.TableColumn(schema)
            colvarObservacoes.ColumnName = "Observacoes"
            colvarObservacoes.DataType = DbType.AnsiString
            colvarObservacoes.MaxLength = 4000
            colvarObservacoes.AutoIncrement = False
            colvarObservacoes.IsNullable = True
            colvarObservacoes.IsPrimaryKey = False
            colvarObservacoes.IsForeignKey = False
            colvarObservacoes.IsReadOnly = False

            schema.Columns.Add(colvarObservacoes)

            ' Indexes 26 to 31 are the six audit columns: CreatedOn, CreatedBy, ModifiedOn,
            ' ModifiedBy, DeletedOn and DeletedBy. All six are nullable. The three DateTime
            ' columns alternate with AnsiString name columns.
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            schema.Columns.Add(colvarCreatedOn)

            ' Index 27, CreatedBy. Its limit is 250 characters, not the 255 used by TipoLog,
            ' NomeBeneficiario and NumeroINSS.
            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            schema.Columns.Add(colvarCreatedBy)

            ' Index 28, ModifiedOn, a nullable DateTime.
            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            schema.Columns.Add(colvarModifiedOn)

            ' Index 29, ModifiedBy, an AnsiString of up to 250 characters.
            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            ' Index 30, DeletedOn, a nullable DateTime. Its property reads NULL as 1 January 1900.
            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False

            schema.Columns.Add(colvarDeletedOn)

            ' Index 31, DeletedBy, an AnsiString of up to 250 characters.
            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schema.Columns.Add(colvarDeletedBy)

            ' Index 32, CategoriaInicial. It opens a second group with the Inicial suffix, placed
            ' after the audit columns, so these indexes do not follow on from the first Inicial
            ' group. Its limit is 250 characters.
            Dim colvarCategoriaInicial As New TableSchema.TableColumn(schema)
            colvarCategoriaInicial.ColumnName = "CategoriaInicial"
            colvarCategoriaInicial.DataType = DbType.AnsiString
            colvarCategoriaInicial.MaxLength = 250
            colvarCategoriaInicial.AutoIncrement = False
            colvarCategoriaInicial.IsNullable = True
            colvarCategoriaInicial.IsPrimaryKey = False
            colvarCategoriaInicial.IsForeignKey = False
            colvarCategoriaInicial.IsReadOnly = False

            schema.Columns.Add(colvarCategoriaInicial)

            ' Index 33, TaxaFuncionarioInicial. It is a nullable Double, so a rate can be stored
            ' with a fractional part.
            Dim colvarTaxaFuncionarioInicial As New TableSchema.TableColumn(schema)
            colvarTaxaFuncionarioInicial.ColumnName = "TaxaFuncionarioInicial"
            colvarTaxaFuncionarioInicial.DataType = DbType.Double
            colvarTaxaFuncionarioInicial.MaxLength = 0
            colvarTaxaFuncionarioInicial.AutoIncrement = False
            colvarTaxaFuncionarioInicial.IsNullable = True
            colvarTaxaFuncionarioInicial.IsPrimaryKey = False
            colvarTaxaFuncionarioInicial.IsForeignKey = False
            colvarTaxaFuncionarioInicial.IsReadOnly = False

            schema.Columns.Add(colvarTaxaFuncionarioInicial)

            ' Index 34, TaxaEntidadeInicial, a nullable Double.
            Dim colvarTaxaEntidadeInicial As New TableSchema.TableColumn(schema)
            colvarTaxaEntidadeInicial.ColumnName = "TaxaEntidadeInicial"
            colvarTaxaEntidadeInicial.DataType = DbType.Double
            colvarTaxaEntidadeInicial.MaxLength = 0
            colvarTaxaEntidadeInicial.AutoIncrement = False
            colvarTaxaEntidadeInicial.IsNullable = True
            colvarTaxaEntidadeInicial.IsPrimaryKey = False
            colvarTaxaEntidadeInicial.IsForeignKey = False
            colvarTaxaEntidadeInicial.IsReadOnly = False

            schema.Columns.Add(colvarTaxaEntidadeInicial)

            ' Index 35, ValorDescontoFuncInicial, a nullable Double.
            Dim colvarValorDescontoFuncInicial As New TableSchema.TableColumn(schema)
            colvarValorDescontoFuncInicial.ColumnName = "ValorDescontoFuncInicial"
            colvarValorDescontoFuncInicial.DataType = DbType.Double
            colvarValorDescontoFuncInicial.MaxLength = 0
            colvarValorDescontoFuncInicial.AutoIncrement = False
            colvarValorDescontoFuncInicial.IsNullable = True
            colvarValorDescontoFuncInicial.IsPrimaryKey = False
            colvarValorDescontoFuncInicial.IsForeignKey = False
            colvarValorDescontoFuncInicial.IsReadOnly = False

            schema.Columns.Add(colvarValorDescontoFuncInicial)

            ' Index 36, ValorDescontoEntInicial, a nullable Double.
            Dim colvarValorDescontoEntInicial As New TableSchema.TableColumn(schema)
            colvarValorDescontoEntInicial.ColumnName = "ValorDescontoEntInicial"
            colvarValorDescontoEntInicial.DataType = DbType.Double
            colvarValorDescontoEntInicial.MaxLength = 0
            colvarValorDescontoEntInicial.AutoIncrement = False
            colvarValorDescontoEntInicial.IsNullable = True
            colvarValorDescontoEntInicial.IsPrimaryKey = False
            colvarValorDescontoEntInicial.IsForeignKey = False
            colvarValorDescontoEntInicial.IsReadOnly = False

            schema.Columns.Add(colvarValorDescontoEntInicial)

            ' Index 37, Categoria. It starts the last group, indexes 37 to 41, which mirrors
            ' indexes 32 to 36 without the suffix: one 250-character AnsiString followed by four
            ' Doubles.
            Dim colvarCategoria As New TableSchema.TableColumn(schema)
            colvarCategoria.ColumnName = "Categoria"
            colvarCategoria.DataType = DbType.AnsiString
            colvarCategoria.MaxLength = 250
            colvarCategoria.AutoIncrement = False
            colvarCategoria.IsNullable = True
            colvarCategoria.IsPrimaryKey = False
            colvarCategoria.IsForeignKey = False
            colvarCategoria.IsReadOnly = False

            schema.Columns.Add(colvarCategoria)

            ' Index 38, TaxaFuncionario, a nullable Double and the partner of index 33.
            Dim colvarTaxaFuncionario As New TableSchema.TableColumn(schema)
            colvarTaxaFuncionario.ColumnName = "TaxaFuncionario"
            colvarTaxaFuncionario.DataType = DbType.Double
            colvarTaxaFuncionario.MaxLength = 0
            colvarTaxaFuncionario.AutoIncrement = False
            colvarTaxaFuncionario.IsNullable = True
            colvarTaxaFuncionario.IsPrimaryKey = False
            colvarTaxaFuncionario.IsForeignKey = False
            colvarTaxaFuncionario.IsReadOnly = False

            schema.Columns.Add(colvarTaxaFuncionario)

            ' Index 39, TaxaEntidade, a nullable Double and the partner of index 34.
            Dim colvarTaxaEntidade As New TableSchema.TableColumn(schema)
            colvarTaxaEntidade.ColumnName = "TaxaEntidade"
            colvarTaxaEntidade.DataType = DbType.Double
            colvarTaxaEntidade.MaxLength = 0
            colvarTaxaEntidade.AutoIncrement = False
            colvarTaxaEntidade.IsNullable = True
            colvarTaxaEntidade.IsPrimaryKey = False
            colvarTaxaEntidade.IsForeignKey = False
            colvarTaxaEntidade.IsReadOnly = False

            schema.Columns.Add(colvarTaxaEntidade)

            ' Index 40, ValorDescontoFuncionario, a nullable Double and the partner of index 35.
            Dim colvarValorDescontoFuncionario As New TableSchema.TableColumn(schema)
            colvarValorDescontoFuncionario.ColumnName = "ValorDescontoFuncionario"
            colvarValorDescontoFuncionario.DataType = DbType.Double
            colvarValorDescontoFuncionario.MaxLength = 0
            colvarValorDescontoFuncionario.AutoIncrement = False
            colvarValorDescontoFuncionario.IsNullable = True
            colvarValorDescontoFuncionario.IsPrimaryKey = False
            colvarValorDescontoFuncionario.IsForeignKey = False
            colvarValorDescontoFuncionario.IsReadOnly = False

            schema.Columns.Add(colvarValorDescontoFuncionario)

            ' Index 41, ValorDescontoEntidade, the final column. A column appended after it would
            ' take index 42 and would need its own typed accessor.
            Dim colvarValorDescontoEntidade As New TableSchema.TableColumn(schema)
            colvarValorDescontoEntidade.ColumnName = "ValorDescontoEntidade"
            colvarValorDescontoEntidade.DataType = DbType.Double
            colvarValorDescontoEntidade.MaxLength = 0
            colvarValorDescontoEntidade.AutoIncrement = False
            colvarValorDescontoEntidade.IsNullable = True
            colvarValorDescontoEntidade.IsPrimaryKey = False
            colvarValorDescontoEntidade.IsForeignKey = False
            colvarValorDescontoEntidade.IsReadOnly = False

            schema.Columns.Add(colvarValorDescontoEntidade)

            ' BaseSchema is filled before the provider registration, so the Schema getter's
            ' Nothing check sees the finished table. The registration key "FicheiroINSSValoresLog"
            ' matches the table name passed to the constructor above.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later 
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroINSSValoresLog", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query over this table. It goes through the Schema getter, so it can be
    ''' called before any instance exists.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The key column is read directly as Integer, with no Nothing check and no HasValue companion,
    ''' because the schema declares it not nullable. The setter is how Update points a fresh object
    ''' at an existing row.
    ''' </summary>
    <XmlAttribute("Pk_FicheiroINSSValorLog")> _
    Public Property Pk_FicheiroINSSValorLog() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroINSSValorLog)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_FicheiroINSSValorLog, value)
        End Set
    End Property
    ''' <summary>
    ''' Text columns are passed through as stored, without the substitute values the numeric and
    ''' date properties use. The setter does not check length, so only the database enforces the
    ''' 255-character limit.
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
    ''' The value is read as Nullable(Of Integer), and NULL is replaced by 0. A NULL column and a
    ''' stored 0 therefore both read as 0; Fk_EscolaHasValue tells them apart. The setter takes a
    ''' plain Integer, so writing 0 stores a real 0, never NULL.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            Return If(columnValue Is Nothing, 0, CType(columnValue, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML. Setting it to False writes Nothing, making the column
    ''' NULL. Setting it to True writes 0 only when the column is NULL and leaves any existing value
    ''' alone: a stored 15 stays 15.
    ''' </summary>
    <XmlIgnore()> _
     Public Property Fk_EscolaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same NULL-to-0 rule as Fk_Escola. For example, on a new object with a NULL year, Ano reads 0
    ''' and AnoHasValue reads False. After Ano = 2020, Ano reads 2020 and AnoHasValue reads True.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
            Return If(columnValue Is Nothing, 0, CType(columnValue, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    ''' <summary>
    ''' Continuing the example above: setting AnoHasValue to False clears the column, and Ano reads
    ''' 0 again. Setting AnoHasValue back to True then stores 0, not 2020, because the earlier value
    ''' was discarded when the column became NULL.
    ''' </summary>
    <XmlIgnore()> _
     Public Property AnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Ano) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' NULL reads as 0. Code that could also see a stored 0 must check MesHasValue to tell the two
    ''' cases apart. No range is enforced here.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            Return If(columnValue Is Nothing, 0, CType(columnValue, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    ''' <summary>
    ''' Because this flag is ignored by XmlSerializer while Mes is an XML attribute, a NULL month
    ''' serialises as Mes="0". Deserialising that calls the Mes setter with 0, so the column comes
    ''' back non-NULL. NULL is not preserved through an XML round trip for any column that has a
    ''' HasValue companion.
    ''' </summary>
    <XmlIgnore()> _
     Public Property MesHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Any integer is accepted. Nothing in this class checks that a matching row exists elsewhere,
    ''' since the schema marks the column as not a foreign key. NULL reads as 0.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroINSS")> _
    Public Property Fk_FicheiroINSS() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroINSS)
            Return If(columnValue Is Nothing, 0, CType(columnValue, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FicheiroINSS, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting this to False is the only way in this class to put NULL back into FK_FicheiroINSS.
    ''' The plain setter always stores an integer.
    ''' </summary>
    <XmlIgnore()> _
     Public Property Fk_FicheiroINSSHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroINSS) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_FicheiroINSS, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroINSS)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.Fk_FicheiroINSS, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable-integer pattern, bound to FK_FicheiroINSSValores at schema index 6.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroINSSValores")> _
    Public Property Fk_FicheiroINSSValores() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroINSSValores)
            Return If(columnValue Is Nothing, 0, CType(columnValue, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FicheiroINSSValores, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a non-NULL column is a no-op. Setting True on a NULL column stores 0.
    ''' </summary>
    <XmlIgnore()> _
     Public Property Fk_FicheiroINSSValoresHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroINSSValores) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_FicheiroINSSValores, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroINSSValores)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.Fk_FicheiroINSSValores, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reads FK_Vencimento, schema index 7, with 0 standing in for NULL.
    ''' </summary>
    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
            Return If(columnValue Is Nothing, 0, CType(columnValue, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property
    ''' <summary>
    ''' Getter returns False only when the stored value is Nothing. A stored 0 returns True.
    ''' </summary>
    <XmlIgnore()> _
     Public Property Fk_VencimentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reads FK_Pessoal, schema index 8, with 0 standing in for NULL. Insert and Update always
    ''' write it through this setter, so they store a number even when the argument is 0.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            Return If(columnValue Is Nothing, 0, CType(columnValue, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
    ''' <summary>
    ''' The companion flag for FK_Pessoal; it is ignored by XML serialisation like all the HasValue
    ''' flags.
    ''' </summary>
    <XmlIgnore()> _
     Public Property Fk_PessoalHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' String column capped at 255 characters. No substitute value is applied and the length is not
    ''' checked here.
    ''' </summary>
    <XmlAttribute("NomeBeneficiario")> _
    Public Property NomeBeneficiario() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeBeneficiario, value)
        End Set
    End Property
    ''' <summary>
    ''' Integer column with the same NULL-to-0 rule. Unlike NumeroINSS, it cannot keep leading
    ''' zeros.
    ''' </summary>
    <XmlAttribute("NumeroProcesso")> _
    Public Property NumeroProcesso() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso)
            Return If(columnValue Is Nothing, 0, CType(columnValue, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroProcesso, value)
        End Set
    End Property
    ''' <summary>
    ''' Distinguishes a NULL NumeroProcesso from a stored 0; the NumeroProcesso getter alone cannot.
    ''' </summary>
    <XmlIgnore()> _
     Public Property NumeroProcessoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NumeroProcesso, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.NumeroProcesso, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column with a 255-character limit. Values are returned as stored, so leading zeros
    ''' survive.
    ''' </summary>
    <XmlAttribute("NumeroINSS")> _
    Public Property NumeroINSS() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroINSS)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroINSS, value)
        End Set
    End Property
    ''' <summary>
    ''' The NULL substitute is written as CDbl(0) so that both branches of If are Double and the
    ''' result needs no conversion. A NULL reads as 0.0, while a stored 2.5 reads as 2.5.
    ''' </summary>
    <XmlAttribute("NumeroDiasInicial")> _
    Public Property NumeroDiasInicial() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.NumeroDiasInicial)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NumeroDiasInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' When set to True on a NULL column, this writes the literal 0 rather than CDbl(0). Existing
    ''' non-NULL values are left as they are.
    ''' </summary>
    <XmlIgnore()> _
     Public Property NumeroDiasInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.NumeroDiasInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NumeroDiasInicial, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.NumeroDiasInicial)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.NumeroDiasInicial, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Double column; NULL reads as 0.0, so a zero amount and a missing amount look identical
    ''' without the HasValue flag.
    ''' </summary>
    <XmlAttribute("ValorRemuneracaoInicial")> _
    Public Property ValorRemuneracaoInicial() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRemuneracaoInicial)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorRemuneracaoInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' Use this flag before treating ValorRemuneracaoInicial as an amount that was actually
    ''' recorded.
    ''' </summary>
    <XmlIgnore()> _
     Public Property ValorRemuneracaoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorRemuneracaoInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorRemuneracaoInicial, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRemuneracaoInicial)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.ValorRemuneracaoInicial, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 14, with 0.0 substituted for NULL.
    ''' </summary>
    <XmlAttribute("ValorComisaoBonusInicial")> _
    Public Property ValorComisaoBonusInicial() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorComisaoBonusInicial)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorComisaoBonusInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' The clear/set rules are the same as the other HasValue flags: False writes NULL, and True
    ''' writes 0 only over NULL.
    ''' </summary>
    <XmlIgnore()> _
     Public Property ValorComisaoBonusInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorComisaoBonusInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorComisaoBonusInicial, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorComisaoBonusInicial)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.ValorComisaoBonusInicial, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 15, with 0.0 substituted for NULL.
    ''' </summary>
    <XmlAttribute("ValorSubFeriasInicial")> _
    Public Property ValorSubFeriasInicial() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorSubFeriasInicial)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorSubFeriasInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for ValorSubFeriasInicial.
    ''' </summary>
    <XmlIgnore()> _
     Public Property ValorSubFeriasInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorSubFeriasInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorSubFeriasInicial, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorSubFeriasInicial)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.ValorSubFeriasInicial, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' An Integer column at schema index 16. NULL reads as 0, so 0 is not safe to use as a real
    ''' type code without checking TipoEventoInicialHasValue.
    ''' </summary>
    <XmlAttribute("TipoEventoInicial")> _
    Public Property TipoEventoInicial() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEventoInicial)
            Return If(columnValue Is Nothing, 0, CType(columnValue, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoEventoInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for TipoEventoInicial, with the same set and clear behaviour.
    ''' </summary>
    <XmlIgnore()> _
     Public Property TipoEventoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEventoInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TipoEventoInicial, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEventoInicial)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.TipoEventoInicial, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A NULL date reads as 1 January 1900, not as Date.MinValue. A row that truly stores
    ''' 1900-01-01 reads the same as NULL, so check DataEventoInicialHasValue.
    ''' </summary>
    <XmlAttribute("DataEventoInicial")> _
    Public Property DataEventoInicial() As Date
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.DataEventoInicial)
            Return If(columnValue Is Nothing, New Date(1900, 1, 1), CType(columnValue, Date))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DataEventoInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' For dates, setting True on a NULL column writes 1 January 1900, matching the getter's
    ''' substitute, rather than 0.
    ''' </summary>
    <XmlIgnore()> _
     Public Property DataEventoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.DataEventoInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DataEventoInicial, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.DataEventoInicial)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.DataEventoInicial, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column of up to 4000 characters, returned as stored.
    ''' </summary>
    <XmlAttribute("ObservacoesInicial")> _
    Public Property ObservacoesInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.ObservacoesInicial)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ObservacoesInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' The unsuffixed partner of NumeroDiasInicial, at schema index 19, with 0.0 for NULL.
    ''' </summary>
    <XmlAttribute("NumeroDias")> _
    Public Property NumeroDias() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.NumeroDias)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NumeroDias, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for NumeroDias.
    ''' </summary>
    <XmlIgnore()> _
     Public Property NumeroDiasHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.NumeroDias) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NumeroDias, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.NumeroDias)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.NumeroDias, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 20, with 0.0 for NULL.
    ''' </summary>
    <XmlAttribute("ValorRemuneracao")> _
    Public Property ValorRemuneracao() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRemuneracao)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorRemuneracao, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for ValorRemuneracao; False clears the column to NULL.
    ''' </summary>
    <XmlIgnore()> _
     Public Property ValorRemuneracaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorRemuneracao) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorRemuneracao, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRemuneracao)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.ValorRemuneracao, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 21, with 0.0 for NULL.
    ''' </summary>
    <XmlAttribute("ValorComisaoBonus")> _
    Public Property ValorComisaoBonus() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorComisaoBonus)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorComisaoBonus, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for ValorComisaoBonus.
    ''' </summary>
    <XmlIgnore()> _
     Public Property ValorComisaoBonusHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorComisaoBonus) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorComisaoBonus, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorComisaoBonus)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.ValorComisaoBonus, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 22, with 0.0 for NULL.
    ''' </summary>
    <XmlAttribute("ValorSubFerias")> _
    Public Property ValorSubFerias() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorSubFerias)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorSubFerias, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for ValorSubFerias.
    ''' </summary>
    <XmlIgnore()> _
     Public Property ValorSubFeriasHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorSubFerias) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorSubFerias, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorSubFerias)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.ValorSubFerias, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' An Integer column at schema index 23, with 0 for NULL.
    ''' </summary>
    <XmlAttribute("TipoEvento")> _
    Public Property TipoEvento() As Integer
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEvento)
            Return If(columnValue Is Nothing, 0, CType(columnValue, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoEvento, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for TipoEvento.
    ''' </summary>
    <XmlIgnore()> _
     Public Property TipoEventoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEvento) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TipoEvento, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEvento)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.TipoEvento, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A date column at schema index 24. NULL reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("DataEvento")> _
    Public Property DataEvento() As Date
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.DataEvento)
            Return If(columnValue Is Nothing, New Date(1900, 1, 1), CType(columnValue, Date))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DataEvento, value)
        End Set
    End Property
    ''' <summary>
    ''' True over NULL stores 1 January 1900; False clears the column.
    ''' </summary>
    <XmlIgnore()> _
     Public Property DataEventoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.DataEvento) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DataEvento, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.DataEvento)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.DataEvento, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column of up to 4000 characters, at schema index 25.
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
    ''' <summary>
    ''' Audit date at schema index 26. NULL reads as 1 January 1900. Insert and Update always write
    ''' the value they are given here.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            Return If(columnValue Is Nothing, New Date(1900, 1, 1), CType(columnValue, Date))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' The only way to leave CreatedOn NULL once a value has been set through the plain property.
    ''' </summary>
    <XmlIgnore()> _
     Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Audit name column, up to 250 characters, returned as stored.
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
    ''' Audit date at schema index 28, with the 1900-01-01 substitute for NULL.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            Return If(columnValue Is Nothing, New Date(1900, 1, 1), CType(columnValue, Date))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for ModifiedOn.
    ''' </summary>
    <XmlIgnore()> _
     Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Audit name column, up to 250 characters.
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
    ''' Because the getter never returns Nothing, any test of whether this date has been set must
    ''' use DeletedOnHasValue. A comparison against an empty date would always see a value.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            Return If(columnValue Is Nothing, New Date(1900, 1, 1), CType(columnValue, Date))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for DeletedOn. Setting it to False writes NULL.
    ''' </summary>
    <XmlIgnore()> _
     Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Audit name column, up to 250 characters, at schema index 31.
    ''' </summary>
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property
    ''' <summary>
    ''' Text column of up to 250 characters, at schema index 32.
    ''' </summary>
    <XmlAttribute("CategoriaInicial")> _
    Public Property CategoriaInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.CategoriaInicial)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CategoriaInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 33, with 0.0 for NULL. A rate of 0 and a missing rate read
    ''' the same.
    ''' </summary>
    <XmlAttribute("TaxaFuncionarioInicial")> _
    Public Property TaxaFuncionarioInicial() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFuncionarioInicial)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaFuncionarioInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for TaxaFuncionarioInicial.
    ''' </summary>
    <XmlIgnore()> _
     Public Property TaxaFuncionarioInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFuncionarioInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TaxaFuncionarioInicial, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFuncionarioInicial)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.TaxaFuncionarioInicial, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 34, with 0.0 for NULL.
    ''' </summary>
    <XmlAttribute("TaxaEntidadeInicial")> _
    Public Property TaxaEntidadeInicial() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEntidadeInicial)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaEntidadeInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for TaxaEntidadeInicial.
    ''' </summary>
    <XmlIgnore()> _
     Public Property TaxaEntidadeInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEntidadeInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TaxaEntidadeInicial, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEntidadeInicial)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.TaxaEntidadeInicial, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 35, with 0.0 for NULL.
    ''' </summary>
    <XmlAttribute("ValorDescontoFuncInicial")> _
    Public Property ValorDescontoFuncInicial() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoFuncInicial)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorDescontoFuncInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for ValorDescontoFuncInicial.
    ''' </summary>
    <XmlIgnore()> _
     Public Property ValorDescontoFuncInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoFuncInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorDescontoFuncInicial, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoFuncInicial)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.ValorDescontoFuncInicial, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 36, with 0.0 for NULL.
    ''' </summary>
    <XmlAttribute("ValorDescontoEntInicial")> _
    Public Property ValorDescontoEntInicial() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoEntInicial)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorDescontoEntInicial, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for ValorDescontoEntInicial.
    ''' </summary>
    <XmlIgnore()> _
     Public Property ValorDescontoEntInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoEntInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorDescontoEntInicial, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoEntInicial)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.ValorDescontoEntInicial, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column of up to 250 characters, at schema index 37.
    ''' </summary>
    <XmlAttribute("Categoria")> _
    Public Property Categoria() As String
        Get
            Return GetColumnValue(Of String)(Columns.Categoria)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Categoria, value)
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 38, with 0.0 for NULL.
    ''' </summary>
    <XmlAttribute("TaxaFuncionario")> _
    Public Property TaxaFuncionario() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFuncionario)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaFuncionario, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for TaxaFuncionario.
    ''' </summary>
    <XmlIgnore()> _
     Public Property TaxaFuncionarioHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFuncionario) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TaxaFuncionario, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFuncionario)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.TaxaFuncionario, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 39, with 0.0 for NULL.
    ''' </summary>
    <XmlAttribute("TaxaEntidade")> _
    Public Property TaxaEntidade() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEntidade)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaEntidade, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for TaxaEntidade.
    ''' </summary>
    <XmlIgnore()> _
     Public Property TaxaEntidadeHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEntidade) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TaxaEntidade, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEntidade)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.TaxaEntidade, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 40, with 0.0 for NULL.
    ''' </summary>
    <XmlAttribute("ValorDescontoFuncionario")> _
    Public Property ValorDescontoFuncionario() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoFuncionario)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorDescontoFuncionario, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for ValorDescontoFuncionario.
    ''' </summary>
    <XmlIgnore()> _
     Public Property ValorDescontoFuncionarioHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoFuncionario) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorDescontoFuncionario, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoFuncionario)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.ValorDescontoFuncionario, 0)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A Double column at schema index 41, the last one, with 0.0 for NULL.
    ''' </summary>
    <XmlAttribute("ValorDescontoEntidade")> _
    Public Property ValorDescontoEntidade() As Double
        Get
            Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoEntidade)
            Return If(columnValue Is Nothing, CDbl(0), CType(columnValue, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorDescontoEntidade, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for ValorDescontoEntidade, the last of the 31 HasValue flags.
    ''' </summary>
    <XmlIgnore()> _
     Public Property ValorDescontoEntidadeHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoEntidade) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorDescontoEntidade, Nothing)
            Else
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoEntidade)
                If value And (columnValue Is Nothing) Then
                    SetColumnValue(Columns.ValorDescontoEntidade, 0)
                End If
            End If
        End Set
    End Property

#End Region


    'no foreign key tables defined (0)

#Region "ForeignKey Properties"

#End Region

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Creates a new row from one argument per column except the identity key. The parameterless
    ''' constructor applies defaults and marks the object new. Integer, Double and Date arguments
    ''' are value types that go through the plain setters, so every numeric and date column is
    ''' written non-NULL; passing 0 for varFk_Escola stores 0. Only the ten string columns can end
    ''' up NULL through this method.
    ''' </summary>
    Public Shared Sub Insert(ByVal varTipoLog As String, ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFk_FicheiroINSS As Integer, ByVal varFk_FicheiroINSSValores As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeBeneficiario As String, ByVal varNumeroProcesso As Integer, ByVal varNumeroINSS As String, ByVal varNumeroDiasInicial As Double, ByVal varValorRemuneracaoInicial As Double, ByVal varValorComisaoBonusInicial As Double, ByVal varValorSubFeriasInicial As Double, ByVal varTipoEventoInicial As Integer, ByVal varDataEventoInicial As Date, ByVal varObservacoesInicial As String, ByVal varNumeroDias As Double, ByVal varValorRemuneracao As Double, ByVal varValorComisaoBonus As Double, ByVal varValorSubFerias As Double, ByVal varTipoEvento As Integer, ByVal varDataEvento As Date, ByVal varObservacoes As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String, ByVal varCategoriaInicial As String, ByVal varTaxaFuncionarioInicial As Double, ByVal varTaxaEntidadeInicial As Double, ByVal varValorDescontoFuncInicial As Double, ByVal varValorDescontoEntInicial As Double, ByVal varCategoria As String, ByVal varTaxaFuncionario As Double, ByVal varTaxaEntidade As Double, ByVal varValorDescontoFuncionario As Double, ByVal varValorDescontoEntidade As Double)
        ' A fresh instance is marked new, which makes Save below take the insert path.
        Dim item As FicheiroINSSValoresLog = New FicheiroINSSValoresLog()
        item.TipoLog = varTipoLog
        item.Fk_Escola = varFk_Escola
        item.Ano = varAno
        item.Mes = varMes
        item.Fk_FicheiroINSS = varFk_FicheiroINSS
        item.Fk_FicheiroINSSValores = varFk_FicheiroINSSValores
        item.Fk_Vencimento = varFk_Vencimento
        item.Fk_Pessoal = varFk_Pessoal
        item.NomeBeneficiario = varNomeBeneficiario
        item.NumeroProcesso = varNumeroProcesso
        item.NumeroINSS = varNumeroINSS
        item.NumeroDiasInicial = varNumeroDiasInicial
        item.ValorRemuneracaoInicial = varValorRemuneracaoInicial
        item.ValorComisaoBonusInicial = varValorComisaoBonusInicial
        item.ValorSubFeriasInicial = varValorSubFeriasInicial
        item.TipoEventoInicial = varTipoEventoInicial
        item.DataEventoInicial = varDataEventoInicial
        item.ObservacoesInicial = varObservacoesInicial
        item.NumeroDias = varNumeroDias
        item.ValorRemuneracao = varValorRemuneracao
        item.ValorComisaoBonus = varValorComisaoBonus
        item.ValorSubFerias = varValorSubFerias
        item.TipoEvento = varTipoEvento
        item.DataEvento = varDataEvento
        item.Observacoes = varObservacoes
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.CategoriaInicial = varCategoriaInicial
        item.TaxaFuncionarioInicial = varTaxaFuncionarioInicial
        item.TaxaEntidadeInicial = varTaxaEntidadeInicial
        item.ValorDescontoFuncInicial = varValorDescontoFuncInicial
        item.ValorDescontoEntInicial = varValorDescontoEntInicial
        item.Categoria = varCategoria
        item.TaxaFuncionario = varTaxaFuncionario
        item.TaxaEntidade = varTaxaEntidade
        item.ValorDescontoFuncionario = varValorDescontoFuncionario
        item.ValorDescontoEntidade = varValorDescontoEntidade
        ' Chooses the user name passed to Save. HttpContext.Current is non-Nothing only while an
        ' ASP.NET request is being handled, and then the request user's identity name is used.
        ' Otherwise the current thread principal's identity name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes a full set of values over an existing row identified by varPk_FicheiroINSSValorLog.
    ''' The row is never loaded first, so every column value comes from the arguments. As in Insert,
    ''' numeric and date columns receive non-NULL values.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FicheiroINSSValorLog As Integer, ByVal varTipoLog As String, ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFk_FicheiroINSS As Integer, ByVal varFk_FicheiroINSSValores As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeBeneficiario As String, ByVal varNumeroProcesso As Integer, ByVal varNumeroINSS As String, ByVal varNumeroDiasInicial As Double, ByVal varValorRemuneracaoInicial As Double, ByVal varValorComisaoBonusInicial As Double, ByVal varValorSubFeriasInicial As Double, ByVal varTipoEventoInicial As Integer, ByVal varDataEventoInicial As Date, ByVal varObservacoesInicial As String, ByVal varNumeroDias As Double, ByVal varValorRemuneracao As Double, ByVal varValorComisaoBonus As Double, ByVal varValorSubFerias As Double, ByVal varTipoEvento As Integer, ByVal varDataEvento As Date, ByVal varObservacoes As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String, ByVal varCategoriaInicial As String, ByVal varTaxaFuncionarioInicial As Double, ByVal varTaxaEntidadeInicial As Double, ByVal varValorDescontoFuncInicial As Double, ByVal varValorDescontoEntInicial As Double, ByVal varCategoria As String, ByVal varTaxaFuncionario As Double, ByVal varTaxaEntidade As Double, ByVal varValorDescontoFuncionario As Double, ByVal varValorDescontoEntidade As Double)
        Dim item As FicheiroINSSValoresLog = New FicheiroINSSValoresLog()
        ' Setting the key is what ties this fresh object to the stored row that Save should
        ' change.
        item.Pk_FicheiroINSSValorLog = varPk_FicheiroINSSValorLog
        item.TipoLog = varTipoLog
        item.Fk_Escola = varFk_Escola
        item.Ano = varAno
        item.Mes = varMes
        item.Fk_FicheiroINSS = varFk_FicheiroINSS
        item.Fk_FicheiroINSSValores = varFk_FicheiroINSSValores
        item.Fk_Vencimento = varFk_Vencimento
        item.Fk_Pessoal = varFk_Pessoal
        item.NomeBeneficiario = varNomeBeneficiario
        item.NumeroProcesso = varNumeroProcesso
        item.NumeroINSS = varNumeroINSS
        item.NumeroDiasInicial = varNumeroDiasInicial
        item.ValorRemuneracaoInicial = varValorRemuneracaoInicial
        item.ValorComisaoBonusInicial = varValorComisaoBonusInicial
        item.ValorSubFeriasInicial = varValorSubFeriasInicial
        item.TipoEventoInicial = varTipoEventoInicial
        item.DataEventoInicial = varDataEventoInicial
        item.ObservacoesInicial = varObservacoesInicial
        item.NumeroDias = varNumeroDias
        item.ValorRemuneracao = varValorRemuneracao
        item.ValorComisaoBonus = varValorComisaoBonus
        item.ValorSubFerias = varValorSubFerias
        item.TipoEvento = varTipoEvento
        item.DataEvento = varDataEvento
        item.Observacoes = varObservacoes
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.CategoriaInicial = varCategoriaInicial
        item.TaxaFuncionarioInicial = varTaxaFuncionarioInicial
        item.TaxaEntidadeInicial = varTaxaEntidadeInicial
        item.ValorDescontoFuncInicial = varValorDescontoFuncInicial
        item.ValorDescontoEntInicial = varValorDescontoEntInicial
        item.Categoria = varCategoria
        item.TaxaFuncionario = varTaxaFuncionario
        item.TaxaEntidade = varTaxaEntidade
        item.ValorDescontoFuncionario = varValorDescontoFuncionario
        item.ValorDescontoEntidade = varValorDescontoEntidade
        ' The constructor marked the object new. Without resetting IsNew, Save would take the
        ' insert path instead of updating the row with the given key.
        item.IsNew = False
        ' Uses the same user-name choice as Insert: the request user under ASP.NET, otherwise the
        ' thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column accessor returns a column by its position in Schema.Columns, so the index
    ''' must match the order of Add calls in GetTableSchema. Reordering those calls would make these
    ''' accessors return the wrong columns. Each one goes through the Schema getter, so it builds
    ''' the schema on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FicheiroINSSValorLogColumn() As TableSchema.TableColumn
        Get
            ' Position 0 is the identity key, the first column added.
            Return Schema.Columns(0)
        End Get
    End Property
    Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
        Get
            ' Position 1 is TipoLog.
            Return Schema.Columns(1)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            ' Positions 2 to 8 are the seven nullable Int32 columns, starting with FK_Escola.
            Return Schema.Columns(2)
        End Get
    End Property
    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_FicheiroINSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_FicheiroINSSValoresColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
        Get
            ' Position 9 is the first text column after the Int32 block.
            Return Schema.Columns(9)
        End Get
    End Property
    Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    Public Shared ReadOnly Property NumeroINSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    Public Shared ReadOnly Property NumeroDiasInicialColumn() As TableSchema.TableColumn
        Get
            ' Position 12 opens the first Inicial group, which runs to position 18.
            Return Schema.Columns(12)
        End Get
    End Property
    Public Shared ReadOnly Property ValorRemuneracaoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    Public Shared ReadOnly Property ValorComisaoBonusInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    Public Shared ReadOnly Property ValorSubFeriasInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    Public Shared ReadOnly Property TipoEventoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    Public Shared ReadOnly Property DataEventoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    Public Shared ReadOnly Property ObservacoesInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    Public Shared ReadOnly Property NumeroDiasColumn() As TableSchema.TableColumn
        Get
            ' Position 19 opens the unsuffixed group, which mirrors positions 12 to 18.
            Return Schema.Columns(19)
        End Get
    End Property
    Public Shared ReadOnly Property ValorRemuneracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    Public Shared ReadOnly Property ValorComisaoBonusColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    Public Shared ReadOnly Property ValorSubFeriasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    Public Shared ReadOnly Property TipoEventoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    Public Shared ReadOnly Property DataEventoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property
    Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Positions 26 to 31 are the audit columns, in the order CreatedOn, CreatedBy,
            ' ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
            Return Schema.Columns(26)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property
    Public Shared ReadOnly Property CategoriaInicialColumn() As TableSchema.TableColumn
        Get
            ' Position 32 opens the second Inicial group, which comes after the audit columns.
            Return Schema.Columns(32)
        End Get
    End Property
    Public Shared ReadOnly Property TaxaFuncionarioInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property
    Public Shared ReadOnly Property TaxaEntidadeInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property
    Public Shared ReadOnly Property ValorDescontoFuncInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property
    Public Shared ReadOnly Property ValorDescontoEntInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property
    Public Shared ReadOnly Property CategoriaColumn() As TableSchema.TableColumn
        Get
            ' Position 37 opens the last group, which mirrors positions 32 to 36.
            Return Schema.Columns(37)
        End Get
    End Property
    Public Shared ReadOnly Property TaxaFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property
    Public Shared ReadOnly Property TaxaEntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property
    Public Shared ReadOnly Property ValorDescontoFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property
    Public Shared ReadOnly Property ValorDescontoEntidadeColumn() As TableSchema.TableColumn
        Get
            ' Position 41 is the final column; the schema holds 42 columns at indexes 0 to 41.
            Return Schema.Columns(41)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Holds the column-name keys that every property passes to GetColumnValue and SetColumnValue,
    ''' and that callers can pass to the column-and-value constructor. Each string must equal the
    ''' ColumnName declared in GetTableSchema, including case as written there, such as "PK_" and
    ''' "FK_".
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance member, and Shared
        ''' fields do not count, so this field is there to make the declaration valid.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Property names use "Pk_" while the stored key uses "PK_", matching the schema's
        ''' spelling.
        ''' </summary>
        Public Shared Pk_FicheiroINSSValorLog As String = "PK_FicheiroINSSValorLog"
        Public Shared TipoLog As String = "TipoLog"
        ''' <summary>
        ''' "FK_Escola" in upper case, as declared for index 2.
        ''' </summary>
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared Fk_FicheiroINSS As String = "FK_FicheiroINSS"
        Public Shared Fk_FicheiroINSSValores As String = "FK_FicheiroINSSValores"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared NomeBeneficiario As String = "NomeBeneficiario"
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        Public Shared NumeroINSS As String = "NumeroINSS"
        ''' <summary>
        ''' From here the keys cover the Inicial and unsuffixed column pairs and the audit columns,
        ''' in schema order.
        ''' </summary>
        Public Shared NumeroDiasInicial As String = "NumeroDiasInicial"
        Public Shared ValorRemuneracaoInicial As String = "ValorRemuneracaoInicial"
        Public Shared ValorComisaoBonusInicial As String = "ValorComisaoBonusInicial"
        Public Shared ValorSubFeriasInicial As String = "ValorSubFeriasInicial"
        Public Shared TipoEventoInicial As String = "TipoEventoInicial"
        Public Shared DataEventoInicial As String = "DataEventoInicial"
        Public Shared ObservacoesInicial As String = "ObservacoesInicial"
        Public Shared NumeroDias As String = "NumeroDias"
        Public Shared ValorRemuneracao As String = "ValorRemuneracao"
        Public Shared ValorComisaoBonus As String = "ValorComisaoBonus"
        Public Shared ValorSubFerias As String = "ValorSubFerias"
        Public Shared TipoEvento As String = "TipoEvento"
        Public Shared DataEvento As String = "DataEvento"
        Public Shared Observacoes As String = "Observacoes"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared CategoriaInicial As String = "CategoriaInicial"
        Public Shared TaxaFuncionarioInicial As String = "TaxaFuncionarioInicial"
        Public Shared TaxaEntidadeInicial As String = "TaxaEntidadeInicial"
        Public Shared ValorDescontoFuncInicial As String = "ValorDescontoFuncInicial"
        Public Shared ValorDescontoEntInicial As String = "ValorDescontoEntInicial"
        Public Shared Categoria As String = "Categoria"
        Public Shared TaxaFuncionario As String = "TaxaFuncionario"
        Public Shared TaxaEntidade As String = "TaxaEntidade"
        Public Shared ValorDescontoFuncionario As String = "ValorDescontoFuncionario"
        ''' <summary>
        ''' The last key, matching the column at index 41.
        ''' </summary>
        Public Shared ValorDescontoEntidade As String = "ValorDescontoEntidade"

    End Structure

#End Region
End Class
End Namespace
