Option Strict On
Option Explicit On
Option Infer On

Imports System
Imports System.Data
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
#Region "Table Structure"
''' <summary>
''' Table: FolhasVencimentosLOG
''' Primary Key: Pk_FolhasVencimentosLOG
''' </summary>

<Serializable()> _
Public Class FolhasVencimentosLOG
    Inherits ActiveRecord(Of FolhasVencimentosLOG)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record with the base-class defaults in place. Insert and Update both
    ''' start from this constructor and then assign the columns one by one, so in Insert the key
    ''' column is the only one still holding whatever SetDefaults left there.
    ''' </summary>
    Public Sub New()
        ' SetSQLProps runs first in every constructor, because applying defaults, loading a row
        ' and marking the object new all need the column list.
        SetSQLProps()
        ' Applies the base class's default values to the columns before the object is marked new.
        InitSetDefaults()
        ' MarkNew is the final step, so a later Save on this object inserts. Update reuses this
        ' constructor and then sets IsNew to False, and that assignment in Update is the only
        ' place in this class where an object built here is turned into an update.
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults False, no defaults are applied at all, unlike the parameterless
    ''' constructor. With True, ForceDefaults replaces SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        ' The flag chooses between ForceDefaults and no defaults at all. No branch of this
        ' constructor calls SetDefaults or InitSetDefaults.
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        ' MarkNew runs whatever the flag, so New(True) and New(False) both give an object that
        ' Save inserts rather than updates.
        MarkNew()
    End Sub

    ''' <summary>
    ''' The parameterless and loading constructors share this single path to the base-class
    ''' defaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        ' Three constructors call this helper: the parameterless one, the key one and the
        ' column-value one. New(Boolean) does not, so a change made here never affects that
        ' constructor.
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied first and then replaced by the loaded row's values, so any column the
    ''' load fills wins over its default.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' keyID is typed Object and reaches LoadByKey without conversion. The column it is matched
        ' against is the Int32 primary key PK_FolhasVencimentosLOG declared in GetTableSchema.
        SetSQLProps()
        InitSetDefaults()
        ' No MarkNew follows the load, unlike the parameterless constructor, so whether a later
        ' Save inserts or updates depends on the state LoadByKey leaves behind.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName is a database column name, one of the Columns strings. The lookup uses the value
    ''' given, and the loaded values overwrite the defaults set just before.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        ' Pass a field of the Columns structure rather than a literal so the name stays equal to
        ' the schema. For example, Columns.Fk_Escola supplies the upper-case database spelling
        ' FK_Escola.
        SetSQLProps()
        InitSetDefaults()
        ' As in the key constructor, MarkNew is not called, so the object's new-or-loaded state
        ' after construction is whatever LoadByParam leaves.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared so that Schema can build the table definition without an instance.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' The Schema property and all four constructors reach the table builder through this one
        ' call. Whichever runs first builds the definition, and every later call finds it already
        ' initialized and does nothing more.
        GetTableSchema()
    End Sub
#End Region

#Region "Schema Accessor"
    ''' <summary>
    ''' CreateQuery and the 38 typed column accessors all read the table through this shared
    ''' property, so none of them needs an instance or a prior constructor call.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Shared members such as CreateQuery and the typed column accessors can run before any
            ' instance is created, so the schema is built on first access here.
            If BaseSchema Is Nothing Then
                ' GetTableSchema assigns BaseSchema near its end, so after this call the Return
                ' below yields the built table instead of Nothing.
                SetSQLProps()
            End If
            ' Once BaseSchema is set, the guard above skips SetSQLProps, so every later read
            ' returns the same table definition without entering GetTableSchema again.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the definitions of all 38 columns in a fixed order and then publishes the table in
    ''' two places: BaseSchema, which serves this class's own accessors, and the named provider's
    ''' registry. Both steps name the provider SubSonicProviderInovarPessoal. If one string changed
    ''' without the other, the table would be registered with a different provider from the one it
    ''' was built for.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The schema is built only when the base class reports none yet. Every constructor reaches
        ' this method, so the guard stops repeated construction from rebuilding the column list
        ' and registering it again.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("FolhasVencimentosLOG", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' Columns are appended in the order of the Add calls below. That order fixes the index
            ' each typed accessor reads, from 0 for the key to 37 for Activ519Valor.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Generated SQL qualifies the table with the dbo schema.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_FolhasVencimentosLOG As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The database name is PK_FolhasVencimentosLOG, with upper-case PK_. The Columns
            ' structure repeats this spelling exactly.
            colvarPk_FolhasVencimentosLOG.ColumnName = "PK_FolhasVencimentosLOG"
            ' Int32 matches the Integer type of the Pk_FolhasVencimentosLOG property, which reads
            ' the value with GetColumnValue(Of Integer) and no Nullable wrapper.
            colvarPk_FolhasVencimentosLOG.DataType = DbType.Int32
            ' MaxLength is 0 on every Int32, Double, Boolean and DateTime column in this table.
            ' Only the eight AnsiString columns carry a length, either 255 or 50.
            colvarPk_FolhasVencimentosLOG.MaxLength = 0
            ' Auto-increment primary key. Insert never sets it, and the value exists only after
            ' the row is saved.
            colvarPk_FolhasVencimentosLOG.AutoIncrement = True
            ' This is the only non-nullable column. The other 37 accept NULL: the 29 numeric,
            ' Boolean and DateTime ones each get a HasValue property, and the eight String
            ' properties have none.
            colvarPk_FolhasVencimentosLOG.IsNullable = False
            ' This is the single primary key. LoadByKey in New(keyID) matches against it, and
            ' Update points Save at an existing row by assigning it.
            colvarPk_FolhasVencimentosLOG.IsPrimaryKey = True
            ' IsForeignKey is False on every column, the FK_ ones included, so the table
            ' definition records no relationship to other tables, and those columns are treated as
            ' plain integers.
            colvarPk_FolhasVencimentosLOG.IsForeignKey = False
            ' The column is left writable so the Pk_FolhasVencimentosLOG setter can assign it.
            ' Update depends on that assignment to choose the row it overwrites.
            colvarPk_FolhasVencimentosLOG.IsReadOnly = False
            ' As the first Add, this column sits at index 0, the position
            ' Pk_FolhasVencimentosLOGColumn returns.
            schema.Columns.Add(colvarPk_FolhasVencimentosLOG)

            ' After its Add this column is index 1. It is read through the TipoLog String
            ' property, which has no HasValue companion.
            Dim colvarTipoLog As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTipoLog.ColumnName = "TipoLog"
            ' AnsiString is non-Unicode text, so characters outside the database code page may not
            ' be kept as typed. This applies to every AnsiString column in this table.
            colvarTipoLog.DataType = DbType.AnsiString
            ' MaxLength 255 is schema metadata only. The setters below do not enforce it.
            colvarTipoLog.MaxLength = 255
            colvarTipoLog.AutoIncrement = False
            ' Nullable like every column after the key. The TipoLog getter passes on whatever
            ' GetColumnValue returns, with no fallback of its own.
            colvarTipoLog.IsNullable = True
            colvarTipoLog.IsPrimaryKey = False
            colvarTipoLog.IsForeignKey = False
            colvarTipoLog.IsReadOnly = False
            schema.Columns.Add(colvarTipoLog)

            Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Escola.ColumnName = "FK_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            colvarFk_Escola.IsNullable = True
            colvarFk_Escola.IsPrimaryKey = False
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False
            ' Index 2, read by Fk_EscolaColumn.
            schema.Columns.Add(colvarFk_Escola)

            ' Ano is stored as Int32, so a year such as 2021 is written and read as that number,
            ' and a NULL comes back as 0 through the Ano property.
            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            ' Index 3. Ano and Mes are adjacent, so AnoColumn and MesColumn read positions 3 and
            ' 4.
            schema.Columns.Add(colvarAno)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            ' Index 4, read by MesColumn.
            schema.Columns.Add(colvarMes)

            ' After its Add this column is index 5. Like every nullable Int32 column here, a NULL
            ' reads as 0 through its property.
            Dim colvarFonteFinanc As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFonteFinanc.ColumnName = "FonteFinanc"
            colvarFonteFinanc.DataType = DbType.Int32
            colvarFonteFinanc.MaxLength = 0
            colvarFonteFinanc.AutoIncrement = False
            colvarFonteFinanc.IsNullable = True
            colvarFonteFinanc.IsPrimaryKey = False
            colvarFonteFinanc.IsForeignKey = False
            colvarFonteFinanc.IsReadOnly = False
            schema.Columns.Add(colvarFonteFinanc)

            Dim colvarFk_FolhaVencimentos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_FolhaVencimentos.ColumnName = "FK_FolhaVencimentos"
            colvarFk_FolhaVencimentos.DataType = DbType.Int32
            colvarFk_FolhaVencimentos.MaxLength = 0
            colvarFk_FolhaVencimentos.AutoIncrement = False
            colvarFk_FolhaVencimentos.IsNullable = True
            colvarFk_FolhaVencimentos.IsPrimaryKey = False
            colvarFk_FolhaVencimentos.IsForeignKey = False
            colvarFk_FolhaVencimentos.IsReadOnly = False
            ' Index 6, read by Fk_FolhaVencimentosColumn.
            schema.Columns.Add(colvarFk_FolhaVencimentos)

            ' This is the only Boolean column, so FolhaUnicaHasValue is the only companion
            ' property built on Nullable(Of Boolean).
            Dim colvarFolhaUnica As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFolhaUnica.ColumnName = "FolhaUnica"
            colvarFolhaUnica.DataType = DbType.Boolean
            colvarFolhaUnica.MaxLength = 0
            colvarFolhaUnica.AutoIncrement = False
            colvarFolhaUnica.IsNullable = True
            colvarFolhaUnica.IsPrimaryKey = False
            colvarFolhaUnica.IsForeignKey = False
            colvarFolhaUnica.IsReadOnly = False
            ' Index 7, read by FolhaUnicaColumn.
            schema.Columns.Add(colvarFolhaUnica)

            Dim colvarFk_FolhaVencimentosDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_FolhaVencimentosDescricao.ColumnName = "FK_FolhaVencimentosDescricao"
            colvarFk_FolhaVencimentosDescricao.DataType = DbType.Int32
            colvarFk_FolhaVencimentosDescricao.MaxLength = 0
            colvarFk_FolhaVencimentosDescricao.AutoIncrement = False
            colvarFk_FolhaVencimentosDescricao.IsNullable = True
            colvarFk_FolhaVencimentosDescricao.IsPrimaryKey = False
            colvarFk_FolhaVencimentosDescricao.IsForeignKey = False
            colvarFk_FolhaVencimentosDescricao.IsReadOnly = False
            ' Index 8, read by Fk_FolhaVencimentosDescricaoColumn.
            schema.Columns.Add(colvarFk_FolhaVencimentosDescricao)

            Dim colvarFk_Vinculo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Vinculo.ColumnName = "FK_Vinculo"
            colvarFk_Vinculo.DataType = DbType.Int32
            colvarFk_Vinculo.MaxLength = 0
            colvarFk_Vinculo.AutoIncrement = False
            colvarFk_Vinculo.IsNullable = True
            colvarFk_Vinculo.IsPrimaryKey = False
            colvarFk_Vinculo.IsForeignKey = False
            colvarFk_Vinculo.IsReadOnly = False
            ' Index 9, read by Fk_VinculoColumn.
            schema.Columns.Add(colvarFk_Vinculo)

            Dim colvarDescricaoVinculo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDescricaoVinculo.ColumnName = "DescricaoVinculo"
            colvarDescricaoVinculo.DataType = DbType.AnsiString
            colvarDescricaoVinculo.MaxLength = 255
            colvarDescricaoVinculo.AutoIncrement = False
            colvarDescricaoVinculo.IsNullable = True
            colvarDescricaoVinculo.IsPrimaryKey = False
            colvarDescricaoVinculo.IsForeignKey = False
            colvarDescricaoVinculo.IsReadOnly = False
            ' Index 10: a 255-character AnsiString placed directly after the FK_Vinculo integer at
            ' index 9.
            schema.Columns.Add(colvarDescricaoVinculo)

            Dim colvarNumeroFolhaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroFolhaInicial.ColumnName = "NumeroFolhaInicial"
            colvarNumeroFolhaInicial.DataType = DbType.Int32
            colvarNumeroFolhaInicial.MaxLength = 0
            colvarNumeroFolhaInicial.AutoIncrement = False
            colvarNumeroFolhaInicial.IsNullable = True
            colvarNumeroFolhaInicial.IsPrimaryKey = False
            colvarNumeroFolhaInicial.IsForeignKey = False
            colvarNumeroFolhaInicial.IsReadOnly = False
            ' Index 11. NumeroFolhaInicial at 11 and NumeroFolha at 13 are both Int32, with the
            ' text column DataPagamentoInicial between them at 12.
            schema.Columns.Add(colvarNumeroFolhaInicial)

            Dim colvarDataPagamentoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataPagamentoInicial.ColumnName = "DataPagamentoInicial"
            ' Payment dates are stored as text of up to 50 characters. Ordering or range filters
            ' on this column in SQL compare strings, not calendar dates.
            colvarDataPagamentoInicial.DataType = DbType.AnsiString
            ' The two payment-date columns are the only ones limited to 50 characters. Every other
            ' text column in this table declares 255.
            colvarDataPagamentoInicial.MaxLength = 50
            colvarDataPagamentoInicial.AutoIncrement = False
            colvarDataPagamentoInicial.IsNullable = True
            colvarDataPagamentoInicial.IsPrimaryKey = False
            colvarDataPagamentoInicial.IsForeignKey = False
            colvarDataPagamentoInicial.IsReadOnly = False
            ' Index 12, read by DataPagamentoInicialColumn.
            schema.Columns.Add(colvarDataPagamentoInicial)

            Dim colvarNumeroFolha As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroFolha.ColumnName = "NumeroFolha"
            colvarNumeroFolha.DataType = DbType.Int32
            colvarNumeroFolha.MaxLength = 0
            colvarNumeroFolha.AutoIncrement = False
            colvarNumeroFolha.IsNullable = True
            colvarNumeroFolha.IsPrimaryKey = False
            colvarNumeroFolha.IsForeignKey = False
            colvarNumeroFolha.IsReadOnly = False
            ' Index 13, read by NumeroFolhaColumn.
            schema.Columns.Add(colvarNumeroFolha)

            Dim colvarDataPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataPagamento.ColumnName = "DataPagamento"
            ' Same text representation as DataPagamentoInicial, so both payment dates need the
            ' same formatting to be comparable.
            colvarDataPagamento.DataType = DbType.AnsiString
            colvarDataPagamento.MaxLength = 50
            colvarDataPagamento.AutoIncrement = False
            colvarDataPagamento.IsNullable = True
            colvarDataPagamento.IsPrimaryKey = False
            colvarDataPagamento.IsForeignKey = False
            colvarDataPagamento.IsReadOnly = False
            ' Index 14, read by DataPagamentoColumn.
            schema.Columns.Add(colvarDataPagamento)

            Dim colvarFk_Rubrica As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Rubrica.ColumnName = "FK_Rubrica"
            colvarFk_Rubrica.DataType = DbType.Int32
            colvarFk_Rubrica.MaxLength = 0
            colvarFk_Rubrica.AutoIncrement = False
            colvarFk_Rubrica.IsNullable = True
            colvarFk_Rubrica.IsPrimaryKey = False
            colvarFk_Rubrica.IsForeignKey = False
            colvarFk_Rubrica.IsReadOnly = False
            ' Index 15, read by Fk_RubricaColumn.
            schema.Columns.Add(colvarFk_Rubrica)

            Dim colvarDescricaoRubrica As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDescricaoRubrica.ColumnName = "DescricaoRubrica"
            colvarDescricaoRubrica.DataType = DbType.AnsiString
            colvarDescricaoRubrica.MaxLength = 255
            colvarDescricaoRubrica.AutoIncrement = False
            colvarDescricaoRubrica.IsNullable = True
            colvarDescricaoRubrica.IsPrimaryKey = False
            colvarDescricaoRubrica.IsForeignKey = False
            colvarDescricaoRubrica.IsReadOnly = False
            ' Index 16, the last column before the block of Double amounts begins.
            schema.Columns.Add(colvarDescricaoRubrica)

            ' This is the first of six ValorInicial amounts, numbered 190, 191, 192, 197, 198 and
            ' 199. They take indices 17 to 22 in that order.
            Dim colvarActiv190ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv190ValorInicial.ColumnName = "Activ190ValorInicial"
            ' Amounts are Double, so decimal values such as 0.1 are not held exactly. Totals over
            ' many log rows can show small rounding differences.
            colvarActiv190ValorInicial.DataType = DbType.Double
            colvarActiv190ValorInicial.MaxLength = 0
            colvarActiv190ValorInicial.AutoIncrement = False
            colvarActiv190ValorInicial.IsNullable = True
            colvarActiv190ValorInicial.IsPrimaryKey = False
            colvarActiv190ValorInicial.IsForeignKey = False
            colvarActiv190ValorInicial.IsReadOnly = False
            ' Index 17, read by Activ190ValorInicialColumn.
            schema.Columns.Add(colvarActiv190ValorInicial)

            Dim colvarActiv191ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv191ValorInicial.ColumnName = "Activ191ValorInicial"
            colvarActiv191ValorInicial.DataType = DbType.Double
            colvarActiv191ValorInicial.MaxLength = 0
            colvarActiv191ValorInicial.AutoIncrement = False
            colvarActiv191ValorInicial.IsNullable = True
            colvarActiv191ValorInicial.IsPrimaryKey = False
            colvarActiv191ValorInicial.IsForeignKey = False
            colvarActiv191ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarActiv191ValorInicial)

            Dim colvarActiv192ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv192ValorInicial.ColumnName = "Activ192ValorInicial"
            colvarActiv192ValorInicial.DataType = DbType.Double
            colvarActiv192ValorInicial.MaxLength = 0
            colvarActiv192ValorInicial.AutoIncrement = False
            colvarActiv192ValorInicial.IsNullable = True
            colvarActiv192ValorInicial.IsPrimaryKey = False
            colvarActiv192ValorInicial.IsForeignKey = False
            colvarActiv192ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarActiv192ValorInicial)

            Dim colvarActiv197ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv197ValorInicial.ColumnName = "Activ197ValorInicial"
            colvarActiv197ValorInicial.DataType = DbType.Double
            colvarActiv197ValorInicial.MaxLength = 0
            colvarActiv197ValorInicial.AutoIncrement = False
            colvarActiv197ValorInicial.IsNullable = True
            colvarActiv197ValorInicial.IsPrimaryKey = False
            colvarActiv197ValorInicial.IsForeignKey = False
            colvarActiv197ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarActiv197ValorInicial)

            Dim colvarActiv198ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv198ValorInicial.ColumnName = "Activ198ValorInicial"
            colvarActiv198ValorInicial.DataType = DbType.Double
            colvarActiv198ValorInicial.MaxLength = 0
            colvarActiv198ValorInicial.AutoIncrement = False
            colvarActiv198ValorInicial.IsNullable = True
            colvarActiv198ValorInicial.IsPrimaryKey = False
            colvarActiv198ValorInicial.IsForeignKey = False
            colvarActiv198ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarActiv198ValorInicial)

            Dim colvarActiv199ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv199ValorInicial.ColumnName = "Activ199ValorInicial"
            colvarActiv199ValorInicial.DataType = DbType.Double
            colvarActiv199ValorInicial.MaxLength = 0
            colvarActiv199ValorInicial.AutoIncrement = False
            colvarActiv199ValorInicial.IsNullable = True
            colvarActiv199ValorInicial.IsPrimaryKey = False
            colvarActiv199ValorInicial.IsForeignKey = False
            colvarActiv199ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarActiv199ValorInicial)

            ' This is the first of six Valor amounts at indices 23 to 28. Each carries the same
            ' number as the ValorInicial column six positions earlier: 17 with 23, 18 with 24, and
            ' so on.
            Dim colvarActiv190Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv190Valor.ColumnName = "Activ190Valor"
            colvarActiv190Valor.DataType = DbType.Double
            colvarActiv190Valor.MaxLength = 0
            colvarActiv190Valor.AutoIncrement = False
            colvarActiv190Valor.IsNullable = True
            colvarActiv190Valor.IsPrimaryKey = False
            colvarActiv190Valor.IsForeignKey = False
            colvarActiv190Valor.IsReadOnly = False
            ' Index 23, read by Activ190ValorColumn.
            schema.Columns.Add(colvarActiv190Valor)

            Dim colvarActiv191Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv191Valor.ColumnName = "Activ191Valor"
            colvarActiv191Valor.DataType = DbType.Double
            colvarActiv191Valor.MaxLength = 0
            colvarActiv191Valor.AutoIncrement = False
            colvarActiv191Valor.IsNullable = True
            colvarActiv191Valor.IsPrimaryKey = False
            colvarActiv191Valor.IsForeignKey = False
            colvarActiv191Valor.IsReadOnly = False
            schema.Columns.Add(colvarActiv191Valor)

            Dim colvarActiv192Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv192Valor.ColumnName = "Activ192Valor"
            colvarActiv192Valor.DataType = DbType.Double
            colvarActiv192Valor.MaxLength = 0
            colvarActiv192Valor.AutoIncrement = False
            colvarActiv192Valor.IsNullable = True
            colvarActiv192Valor.IsPrimaryKey = False
            colvarActiv192Valor.IsForeignKey = False
            colvarActiv192Valor.IsReadOnly = False
            schema.Columns.Add(colvarActiv192Valor)

            Dim colvarActiv197Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv197Valor.ColumnName = "Activ197Valor"
            colvarActiv197Valor.DataType = DbType.Double
            colvarActiv197Valor.MaxLength = 0
            colvarActiv197Valor.AutoIncrement = False
            colvarActiv197Valor.IsNullable = True
            colvarActiv197Valor.IsPrimaryKey = False
            colvarActiv197Valor.IsForeignKey = False
            colvarActiv197Valor.IsReadOnly = False
            schema.Columns.Add(colvarActiv197Valor)

            Dim colvarActiv198Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv198Valor.ColumnName = "Activ198Valor"
            colvarActiv198Valor.DataType = DbType.Double
            colvarActiv198Valor.MaxLength = 0
            colvarActiv198Valor.AutoIncrement = False
            colvarActiv198Valor.IsNullable = True
            colvarActiv198Valor.IsPrimaryKey = False
            colvarActiv198Valor.IsForeignKey = False
            colvarActiv198Valor.IsReadOnly = False
            schema.Columns.Add(colvarActiv198Valor)

            Dim colvarActiv199Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv199Valor.ColumnName = "Activ199Valor"
            colvarActiv199Valor.DataType = DbType.Double
            colvarActiv199Valor.MaxLength = 0
            colvarActiv199Valor.AutoIncrement = False
            colvarActiv199Valor.IsNullable = True
            colvarActiv199Valor.IsPrimaryKey = False
            colvarActiv199Valor.IsForeignKey = False
            colvarActiv199Valor.IsReadOnly = False
            schema.Columns.Add(colvarActiv199Valor)

            ' Index 29 once added: a 255-character text column that Insert and Update fill only
            ' from their varUtilizador argument.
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

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' One of only two DateTime columns in the table; the other is ModifiedOn. CreatedOn,
            ' CreatedBy, ModifiedOn and ModifiedBy take indices 30 to 33 in that order,
            ' alternating DateTime and text.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            ' Index 30, read by CreatedOnColumn.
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

            ' Index 32 once added, read by ModifiedOnColumn.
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
            ' Index 33. The four columns added after this one are again Double amounts.
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarActiv957ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv957ValorInicial.ColumnName = "Activ957ValorInicial"
            colvarActiv957ValorInicial.DataType = DbType.Double
            colvarActiv957ValorInicial.MaxLength = 0
            colvarActiv957ValorInicial.AutoIncrement = False
            colvarActiv957ValorInicial.IsNullable = True
            colvarActiv957ValorInicial.IsPrimaryKey = False
            colvarActiv957ValorInicial.IsForeignKey = False
            colvarActiv957ValorInicial.IsReadOnly = False
            ' Index 34, read by Activ957ValorInicialColumn.
            schema.Columns.Add(colvarActiv957ValorInicial)

            Dim colvarActiv957Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv957Valor.ColumnName = "Activ957Valor"
            colvarActiv957Valor.DataType = DbType.Double
            colvarActiv957Valor.MaxLength = 0
            colvarActiv957Valor.AutoIncrement = False
            colvarActiv957Valor.IsNullable = True
            colvarActiv957Valor.IsPrimaryKey = False
            colvarActiv957Valor.IsForeignKey = False
            colvarActiv957Valor.IsReadOnly = False
            ' Index 35, read by Activ957ValorColumn.
            schema.Columns.Add(colvarActiv957Valor)

            Dim colvarActiv519ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv519ValorInicial.ColumnName = "Activ519ValorInicial"
            colvarActiv519ValorInicial.DataType = DbType.Double
            colvarActiv519ValorInicial.MaxLength = 0
            colvarActiv519ValorInicial.AutoIncrement = False
            colvarActiv519ValorInicial.IsNullable = True
            colvarActiv519ValorInicial.IsPrimaryKey = False
            colvarActiv519ValorInicial.IsForeignKey = False
            colvarActiv519ValorInicial.IsReadOnly = False
            ' Index 36, read by Activ519ValorInicialColumn.
            schema.Columns.Add(colvarActiv519ValorInicial)

            Dim colvarActiv519Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActiv519Valor.ColumnName = "Activ519Valor"
            colvarActiv519Valor.DataType = DbType.Double
            colvarActiv519Valor.MaxLength = 0
            colvarActiv519Valor.AutoIncrement = False
            colvarActiv519Valor.IsNullable = True
            colvarActiv519Valor.IsPrimaryKey = False
            colvarActiv519Valor.IsForeignKey = False
            colvarActiv519Valor.IsReadOnly = False
            ' Index 37 is the last position. A new column appended after this one would get index
            ' 38 and leave every existing typed accessor pointing at the same column.
            schema.Columns.Add(colvarActiv519Valor)


            ' BaseSchema is assigned before the schema is registered with the provider. From here
            ' on, Schema and the typed column accessors return this table definition.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FolhasVencimentosLOG", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Each call constructs a separate Query over the shared table definition, so two callers never
    ''' share one Query instance.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Reading Schema builds and registers the table definition first if needed, so the query
        ' always targets the columns declared in GetTableSchema.
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' XML attribute names follow the property names, not the database column names, so serialized
    ''' output uses the Pk_ and Fk_ spelling.
    ''' </summary>
    <XmlAttribute("Pk_FolhasVencimentosLOG")> _
    Public Property Pk_FolhasVencimentosLOG() As Integer
        Get
            ' The primary key is read as a plain Integer without a null check. It is declared
            ' non-nullable, so a loaded row always has it, and a new unsaved object reads whatever
            ' default the base class gives it.
            Return GetColumnValue(Of Integer)(Columns.Pk_FolhasVencimentosLOG)
        End Get
        Set(ByVal value As Integer)
            ' Assigning the key only changes the value held in memory. No row is read, so the
            ' other properties keep whatever they held before.
            SetColumnValue(Columns.Pk_FolhasVencimentosLOG, value)
        End Set
    End Property

    <XmlAttribute("TipoLog")> _
    Public Property TipoLog() As String
        Get
            ' Unlike the numeric properties, this getter has no If fallback, so handling a missing
            ' text value is left to the caller.
            Return GetColumnValue(Of String)(Columns.TipoLog)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoLog, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' A NULL column reads as 0, the same as a stored 0. Use Fk_EscolaHasValue to tell them
            ' apart. Every nullable Integer and Double property below follows this pattern.
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            ' Example: FK_Escola NULL makes tmpValue.HasValue False, so the getter returns 0.
            ' FK_Escola holding 14 returns 14.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            ' The setter takes a plain Integer, so it always stores a value. The only way back to
            ' NULL is Fk_EscolaHasValue = False.
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
    ''' <summary>
    ''' Marked XmlIgnore, so serialized XML carries only the defaulted Fk_Escola value. After an XML
    ''' round trip, a NULL comes back as 0 and this flag reads True. The same holds for every
    ''' HasValue property.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            ' True only when the column holds a value. A stored 0 counts as a value, and NULL does
            ' not.
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes NULL. Setting True keeps an existing value and turns only a
            ' NULL into 0.
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If Not value Then
                ' Passing Nothing clears the column, so the getter's HasValue test then returns
                ' False and Fk_Escola reads 0.
                SetColumnValue(Columns.Fk_Escola, Nothing)
            Else
                ' In this Else branch value is always True, so the test depends only on whether
                ' the column is currently NULL.
                If value And Not tmpValue.HasValue Then
                    ' Example: with the column NULL, Fk_EscolaHasValue = True stores 0, and the
                    ' two properties then read 0 and True. With the column holding 7, the same
                    ' assignment changes nothing and Fk_Escola stays 7.
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
            ' Example: Ano NULL reads 0 with AnoHasValue False. Ano stored as 2021 reads 2021 with
            ' AnoHasValue True.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            ' There is no range check, so any Integer, negative or zero included, is stored as
            ' given.
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Ano).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            ' Assigning Mes = 0 is not the same as clearing it: the column then holds 0 and
            ' MesHasValue reads True.
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Mes).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("FonteFinanc")> _
    Public Property FonteFinanc() As Integer
        Get
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.FonteFinanc)
            ' This uses the same NULL-to-0 mapping as Fk_Escola. In SQL, a filter FonteFinanc = 0
            ' does not match rows where the column is NULL, even though both kinds of row read as
            ' 0 here.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            ' Like the other nullable Integer setters, this stores the Integer given, so
            ' FonteFinanc = 0 makes FonteFinancHasValue read True.
            SetColumnValue(Columns.FonteFinanc, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property FonteFinancHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.FonteFinanc).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.FonteFinanc)
            If Not value Then
                SetColumnValue(Columns.FonteFinanc, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.FonteFinanc, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_FolhaVencimentos")> _
    Public Property Fk_FolhaVencimentos() As Integer
        Get
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentos)
            ' A row with no FK_FolhaVencimentos reads 0 here. Code that uses this value to find
            ' another record must check Fk_FolhaVencimentosHasValue first, or it will look up with
            ' key 0.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FolhaVencimentos, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_FolhaVencimentosHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentos).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentos)
            If Not value Then
                SetColumnValue(Columns.Fk_FolhaVencimentos, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Fk_FolhaVencimentos, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("FolhaUnica")> _
    Public Property FolhaUnica() As Boolean
        Get
            Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FolhaUnica)
            ' A NULL FolhaUnica reads as False, indistinguishable from a stored False without
            ' FolhaUnicaHasValue.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(False, Boolean))
        End Get
        Set(ByVal value As Boolean)
            ' Stores True or False as given. No argument value maps to NULL, so a caller that
            ' means "unknown" must set FolhaUnicaHasValue = False afterwards.
            SetColumnValue(Columns.FolhaUnica, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property FolhaUnicaHasValue() As Boolean
        Get
            ' Reads True for a stored False as well as a stored True. Only NULL gives False.
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.FolhaUnica).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FolhaUnica)
            If Not value Then
                SetColumnValue(Columns.FolhaUnica, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    ' Marking FolhaUnica as present on a NULL column stores False. An existing
                    ' True or False is left untouched.
                    SetColumnValue(Columns.FolhaUnica, False)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_FolhaVencimentosDescricao")> _
    Public Property Fk_FolhaVencimentosDescricao() As Integer
        Get
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentosDescricao)
            ' Same NULL-to-0 rule as Fk_FolhaVencimentos. The two are independent columns, so one
            ' may be NULL while the other holds a value.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FolhaVencimentosDescricao, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_FolhaVencimentosDescricaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentosDescricao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentosDescricao)
            If Not value Then
                SetColumnValue(Columns.Fk_FolhaVencimentosDescricao, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Fk_FolhaVencimentosDescricao, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Vinculo")> _
    Public Property Fk_Vinculo() As Integer
        Get
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vinculo)
            ' Example: FK_Vinculo NULL next to a stored DescricaoVinculo text reads as Fk_Vinculo
            ' 0 beside a non-empty description. Nothing in this class keeps the pair consistent.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Vinculo, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_VinculoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vinculo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vinculo)
            If Not value Then
                SetColumnValue(Columns.Fk_Vinculo, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Fk_Vinculo, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("DescricaoVinculo")> _
    Public Property DescricaoVinculo() As String
        Get
            ' Returned as GetColumnValue gives it, with no trimming and no fallback.
            Return GetColumnValue(Of String)(Columns.DescricaoVinculo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoVinculo, value)
        End Set
    End Property

    <XmlAttribute("NumeroFolhaInicial")> _
    Public Property NumeroFolhaInicial() As Integer
        Get
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFolhaInicial)
            ' Example: NumeroFolhaInicial NULL and NumeroFolha 3 read as 0 and 3. Comparing the
            ' two without the HasValue checks treats the missing initial number as 0.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroFolhaInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property NumeroFolhaInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFolhaInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFolhaInicial)
            If Not value Then
                SetColumnValue(Columns.NumeroFolhaInicial, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.NumeroFolhaInicial, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("DataPagamentoInicial")> _
    Public Property DataPagamentoInicial() As String
        Get
            ' No conversion to DateTime happens here. Callers parse the text themselves, using the
            ' same format it was written in.
            Return GetColumnValue(Of String)(Columns.DataPagamentoInicial)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DataPagamentoInicial, value)
        End Set
    End Property

    <XmlAttribute("NumeroFolha")> _
    Public Property NumeroFolha() As Integer
        Get
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFolha)
            ' Example: NumeroFolha stored as 4 reads 4 with NumeroFolhaHasValue True. The same row
            ' with NULL reads 0 and False.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroFolha, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property NumeroFolhaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFolha).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFolha)
            If Not value Then
                SetColumnValue(Columns.NumeroFolha, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.NumeroFolha, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("DataPagamento")> _
    Public Property DataPagamento() As String
        Get
            ' Same text handling as DataPagamentoInicial: the stored string, unparsed.
            Return GetColumnValue(Of String)(Columns.DataPagamento)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DataPagamento, value)
        End Set
    End Property

    <XmlAttribute("Fk_Rubrica")> _
    Public Property Fk_Rubrica() As Integer
        Get
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Rubrica)
            ' Fk_Rubrica reads 0 for NULL. DescricaoRubrica is a separate text column and is not
            ' derived from this value anywhere in this class.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Rubrica, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_RubricaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Rubrica).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Rubrica)
            If Not value Then
                SetColumnValue(Columns.Fk_Rubrica, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Fk_Rubrica, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("DescricaoRubrica")> _
    Public Property DescricaoRubrica() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoRubrica)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoRubrica, value)
        End Set
    End Property

    <XmlAttribute("Activ190ValorInicial")> _
    Public Property Activ190ValorInicial() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ190ValorInicial)
            ' Example: a NULL Activ190ValorInicial reads 0.0, so summing this property over rows
            ' counts a missing amount as zero. Filter on Activ190ValorInicialHasValue to sum only
            ' the stored amounts.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            ' The setter passes the Double on as given; this class does no rounding to a fixed
            ' number of decimals.
            SetColumnValue(Columns.Activ190ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ190ValorInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ190ValorInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ190ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Activ190ValorInicial, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    ' After this call the amount reads 0 and its HasValue flag reads True, so the
                    ' column now holds a real zero rather than NULL.
                    SetColumnValue(Columns.Activ190ValorInicial, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ191ValorInicial")> _
    Public Property Activ191ValorInicial() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ191ValorInicial)
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ191ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ191ValorInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ191ValorInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ191ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Activ191ValorInicial, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ191ValorInicial, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ192ValorInicial")> _
    Public Property Activ192ValorInicial() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ192ValorInicial)
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ192ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ192ValorInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ192ValorInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ192ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Activ192ValorInicial, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ192ValorInicial, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ197ValorInicial")> _
    Public Property Activ197ValorInicial() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ197ValorInicial)
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ197ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ197ValorInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ197ValorInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ197ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Activ197ValorInicial, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ197ValorInicial, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ198ValorInicial")> _
    Public Property Activ198ValorInicial() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ198ValorInicial)
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ198ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ198ValorInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ198ValorInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ198ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Activ198ValorInicial, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ198ValorInicial, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ199ValorInicial")> _
    Public Property Activ199ValorInicial() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ199ValorInicial)
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ199ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ199ValorInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ199ValorInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ199ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Activ199ValorInicial, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ199ValorInicial, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ190Valor")> _
    Public Property Activ190Valor() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ190Valor)
            ' Example: a NULL Activ190ValorInicial beside a stored Activ190Valor of 50 reads as 0
            ' and 50, which looks like a change from 0 even though the initial amount was never
            ' stored.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ190Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ190ValorHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ190Valor).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ190Valor)
            If Not value Then
                SetColumnValue(Columns.Activ190Valor, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ190Valor, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ191Valor")> _
    Public Property Activ191Valor() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ191Valor)
            ' Same reading rule as Activ190Valor. Each of the twelve Activ190 to Activ199
            ' properties is independent, so a row may hold some amounts and leave others NULL.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ191Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ191ValorHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ191Valor).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ191Valor)
            If Not value Then
                SetColumnValue(Columns.Activ191Valor, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ191Valor, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ192Valor")> _
    Public Property Activ192Valor() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ192Valor)
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ192Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ192ValorHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ192Valor).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ192Valor)
            If Not value Then
                SetColumnValue(Columns.Activ192Valor, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ192Valor, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ197Valor")> _
    Public Property Activ197Valor() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ197Valor)
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ197Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ197ValorHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ197Valor).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ197Valor)
            If Not value Then
                SetColumnValue(Columns.Activ197Valor, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ197Valor, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ198Valor")> _
    Public Property Activ198Valor() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ198Valor)
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ198Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ198ValorHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ198Valor).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ198Valor)
            If Not value Then
                SetColumnValue(Columns.Activ198Valor, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ198Valor, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ199Valor")> _
    Public Property Activ199Valor() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ199Valor)
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ199Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ199ValorHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ199Valor).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ199Valor)
            If Not value Then
                SetColumnValue(Columns.Activ199Valor, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ199Valor, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Utilizador")> _
    Public Property Utilizador() As String
        Get
            ' Returns the stored text. The user name that Insert and Update hand to Save is never
            ' copied into this property by this class.
            Return GetColumnValue(Of String)(Columns.Utilizador)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Utilizador, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' A NULL CreatedOn reads as the fixed fallback DateTime built here, not as
            ' DateTime.MinValue. Code that tests for a missing creation time must compare against
            ' this same value or use CreatedOnHasValue.
            Return If(tmpValue.HasValue, tmpValue.Value, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            ' The setter passes the DateTime on as given, including its time part.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' True whenever any DateTime is stored, including the fallback value written through
            ' CreatedOnHasValue = True.
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    ' Setting CreatedOnHasValue to True on a NULL column stores the same fallback
                    ' DateTime. From then on it reads back as a real value and is saved to the
                    ' database.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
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
            Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            ' A NULL ModifiedOn uses the same fallback DateTime as CreatedOn. Comparing the two on
            ' a never-modified row can therefore show them equal.
            Return If(tmpValue.HasValue, tmpValue.Value, New DateTime(1900, 1, 1))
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
            Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    ' Same as CreatedOnHasValue: a NULL ModifiedOn becomes the fallback DateTime
                    ' and from then on counts as a real modification time.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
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

    <XmlAttribute("Activ957ValorInicial")> _
    Public Property Activ957ValorInicial() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ957ValorInicial)
            ' Read exactly like the Activ190 to Activ199 amounts, even though its column sits at
            ' index 34 rather than inside that block.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ957ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ957ValorInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ957ValorInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ957ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Activ957ValorInicial, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ957ValorInicial, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ957Valor")> _
    Public Property Activ957Valor() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ957Valor)
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ957Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ957ValorHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ957Valor).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ957Valor)
            If Not value Then
                SetColumnValue(Columns.Activ957Valor, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ957Valor, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ519ValorInicial")> _
    Public Property Activ519ValorInicial() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ519ValorInicial)
            ' Example: Activ519ValorInicial NULL and Activ519Valor 20.5 read as 0.0 and 20.5,
            ' while their HasValue properties read False and True.
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ519ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ519ValorInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ519ValorInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ519ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Activ519ValorInicial, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.Activ519ValorInicial, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activ519Valor")> _
    Public Property Activ519Valor() As Double
        Get
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ519Valor)
            Return If(tmpValue.HasValue, tmpValue.Value, CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ519Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ519ValorHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Activ519Valor).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ519Valor)
            If Not value Then
                SetColumnValue(Columns.Activ519Valor, Nothing)
            Else
                If value And Not tmpValue.HasValue Then
                    ' This is the last HasValue setter. All 29 share this shape and differ only in
                    ' the column and the fill value for NULL: 0, False, or the fallback DateTime.
                    SetColumnValue(Columns.Activ519Valor, 0)
                End If
            End If
        End Set
    End Property

#End Region

#Region "Inserts and Updates"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varTipoLog As String, ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFonteFinanc As Integer, ByVal varFk_FolhaVencimentos As Integer, ByVal varFolhaUnica As Boolean, ByVal varFk_FolhaVencimentosDescricao As Integer, ByVal varFk_Vinculo As Integer, ByVal varDescricaoVinculo As String, ByVal varNumeroFolhaInicial As Integer, ByVal varDataPagamentoInicial As String, ByVal varNumeroFolha As Integer, ByVal varDataPagamento As String, ByVal varFk_Rubrica As Integer, ByVal varDescricaoRubrica As String, ByVal varActiv190ValorInicial As Double, ByVal varActiv191ValorInicial As Double, ByVal varActiv192ValorInicial As Double, ByVal varActiv197ValorInicial As Double, ByVal varActiv198ValorInicial As Double, ByVal varActiv199ValorInicial As Double, ByVal varActiv190Valor As Double, ByVal varActiv191Valor As Double, ByVal varActiv192Valor As Double, ByVal varActiv197Valor As Double, ByVal varActiv198Valor As Double, ByVal varActiv199Valor As Double, ByVal varUtilizador As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varActiv957ValorInicial As Double, ByVal varActiv957Valor As Double, ByVal varActiv519ValorInicial As Double, ByVal varActiv519Valor As Double)
        ' The parameterless constructor applies defaults and marks the object new, so Save
        ' inserts. The auto-increment primary key is not assigned here; the database supplies it.
        Dim item As New FolhasVencimentosLOG()

        ' Strings are stored as given. They are not trimmed or checked against the 255-character
        ' MaxLength declared in the schema.
        item.TipoLog = varTipoLog

        ' The parameters are non-nullable Integer, Double, Boolean and DateTime values. Insert and
        ' Update can therefore never leave these columns NULL: an absent value arrives as 0, False
        ' or whatever DateTime the caller passed. To keep a NULL, construct the object directly
        ' and clear the matching HasValue property before saving.
        item.Fk_Escola = varFk_Escola

        ' Ano and Mes arrive unchecked, so Insert stores, for example, Mes = 13 or Ano = 0 exactly
        ' as passed.
        item.Ano = varAno

        item.Mes = varMes

        item.FonteFinanc = varFonteFinanc

        item.Fk_FolhaVencimentos = varFk_FolhaVencimentos

        ' varFolhaUnica is a plain Boolean, so the object always holds True or False here, never a
        ' cleared value.
        item.FolhaUnica = varFolhaUnica

        item.Fk_FolhaVencimentosDescricao = varFk_FolhaVencimentosDescricao

        item.Fk_Vinculo = varFk_Vinculo

        ' DescricaoVinculo is copied as text, not looked up from FK_Vinculo, so the two can
        ' disagree if the caller passes mismatched values.
        item.DescricaoVinculo = varDescricaoVinculo

        item.NumeroFolhaInicial = varNumeroFolhaInicial

        ' DataPagamentoInicial is a text column of at most 50 characters, not a date. No format is
        ' applied or checked here, so the caller decides how the date is written.
        item.DataPagamentoInicial = varDataPagamentoInicial

        ' NumeroFolha is stored alongside NumeroFolhaInicial, and nothing here relates or compares
        ' the two.
        item.NumeroFolha = varNumeroFolha

        item.DataPagamento = varDataPagamento

        item.Fk_Rubrica = varFk_Rubrica

        item.DescricaoRubrica = varDescricaoRubrica

        ' The ValorInicial amounts are assigned first and the Valor amounts after them, in the
        ' same order as the parameter list and schema indices 17 to 28.
        item.Activ190ValorInicial = varActiv190ValorInicial

        item.Activ191ValorInicial = varActiv191ValorInicial

        item.Activ192ValorInicial = varActiv192ValorInicial

        item.Activ197ValorInicial = varActiv197ValorInicial

        item.Activ198ValorInicial = varActiv198ValorInicial

        item.Activ199ValorInicial = varActiv199ValorInicial

        ' The 190 Valor amount is assigned separately from its ValorInicial, so Insert can record
        ' two different values for them, for example 100.0 and 80.0.
        item.Activ190Valor = varActiv190Valor

        item.Activ191Valor = varActiv191Valor

        item.Activ192Valor = varActiv192Valor

        item.Activ197Valor = varActiv197Valor

        item.Activ198Valor = varActiv198Valor

        item.Activ199Valor = varActiv199Valor

        ' Utilizador is set only from varUtilizador. The identity name resolved below goes to
        ' Save, not into this property.
        item.Utilizador = varUtilizador

        ' CreatedOn and ModifiedOn come from the caller as plain DateTime values. Passing an
        ' uninitialised DateTime stores DateTime.MinValue rather than NULL.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' The Activ957 and Activ519 amounts come last in the parameter list, matching their place
        ' at the end of the schema.
        item.Activ957ValorInicial = varActiv957ValorInicial

        item.Activ957Valor = varActiv957Valor

        item.Activ519ValorInicial = varActiv519ValorInicial

        ' Every column except the key has now been assigned from an argument, so none of the
        ' values set by SetDefaults in the constructor remains on those columns.
        item.Activ519Valor = varActiv519Valor

        ' Inside a web request, the authenticated request user names the change. Otherwise the
        ' thread's principal is used, for example in a batch job or a test. Either way, the name
        ' is handed to Save as the acting user.
        If HttpContext.Current IsNot Nothing Then
            ' No Try block surrounds Save here, so any exception Save throws reaches the caller of
            ' Insert.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' Without an HttpContext, the name depends on whatever principal the calling thread
            ' carries. A caller that has not set one gets the process default identity's name.
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FolhasVencimentosLOG As Integer, ByVal varTipoLog As String, ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFonteFinanc As Integer, ByVal varFk_FolhaVencimentos As Integer, ByVal varFolhaUnica As Boolean, ByVal varFk_FolhaVencimentosDescricao As Integer, ByVal varFk_Vinculo As Integer, ByVal varDescricaoVinculo As String, ByVal varNumeroFolhaInicial As Integer, ByVal varDataPagamentoInicial As String, ByVal varNumeroFolha As Integer, ByVal varDataPagamento As String, ByVal varFk_Rubrica As Integer, ByVal varDescricaoRubrica As String, ByVal varActiv190ValorInicial As Double, ByVal varActiv191ValorInicial As Double, ByVal varActiv192ValorInicial As Double, ByVal varActiv197ValorInicial As Double, ByVal varActiv198ValorInicial As Double, ByVal varActiv199ValorInicial As Double, ByVal varActiv190Valor As Double, ByVal varActiv191Valor As Double, ByVal varActiv192Valor As Double, ByVal varActiv197Valor As Double, ByVal varActiv198Valor As Double, ByVal varActiv199Valor As Double, ByVal varUtilizador As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varActiv957ValorInicial As Double, ByVal varActiv957Valor As Double, ByVal varActiv519ValorInicial As Double, ByVal varActiv519Valor As Double)
        ' No row is read before the assignments below. The object starts with the base-class
        ' defaults, and its final content comes entirely from the arguments.
        Dim item As New FolhasVencimentosLOG()

        ' This value alone decides which existing row the update targets. Nothing here checks that
        ' the row exists or belongs to the school, year or month passed in.
        item.Pk_FolhasVencimentosLOG = varPk_FolhasVencimentosLOG

        item.TipoLog = varTipoLog

        ' varFk_Escola is a plain Integer, so after this line the object holds a value for
        ' FK_Escola. Update offers no way to express NULL for this or any other numeric column.
        item.Fk_Escola = varFk_Escola

        item.Ano = varAno

        item.Mes = varMes

        item.FonteFinanc = varFonteFinanc

        item.Fk_FolhaVencimentos = varFk_FolhaVencimentos

        ' As in Insert, FolhaUnica always holds True or False after this assignment.
        item.FolhaUnica = varFolhaUnica

        item.Fk_FolhaVencimentosDescricao = varFk_FolhaVencimentosDescricao

        item.Fk_Vinculo = varFk_Vinculo

        item.DescricaoVinculo = varDescricaoVinculo

        item.NumeroFolhaInicial = varNumeroFolhaInicial

        ' The date texts are assigned as passed. Nothing checks that they parse as dates or fit
        ' within 50 characters.
        item.DataPagamentoInicial = varDataPagamentoInicial

        item.NumeroFolha = varNumeroFolha

        item.DataPagamento = varDataPagamento

        item.Fk_Rubrica = varFk_Rubrica

        item.DescricaoRubrica = varDescricaoRubrica

        ' Amounts are copied as Double values, so a 0 passed here is a stored 0, not an absent
        ' amount.
        item.Activ190ValorInicial = varActiv190ValorInicial

        item.Activ191ValorInicial = varActiv191ValorInicial

        item.Activ192ValorInicial = varActiv192ValorInicial

        item.Activ197ValorInicial = varActiv197ValorInicial

        item.Activ198ValorInicial = varActiv198ValorInicial

        item.Activ199ValorInicial = varActiv199ValorInicial

        item.Activ190Valor = varActiv190Valor

        item.Activ191Valor = varActiv191Valor

        item.Activ192Valor = varActiv192Valor

        item.Activ197Valor = varActiv197Valor

        item.Activ198Valor = varActiv198Valor

        item.Activ199Valor = varActiv199Valor

        ' As in Insert, Utilizador comes only from its argument.
        item.Utilizador = varUtilizador

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Activ957ValorInicial = varActiv957ValorInicial

        item.Activ957Valor = varActiv957Valor

        item.Activ519ValorInicial = varActiv519ValorInicial

        ' This is the last of the 37 assignments after the key, so every property of the object
        ' now comes from an argument.
        item.Activ519Valor = varActiv519Valor

        ' Update builds a fresh object rather than loading the row, and the constructor has
        ' already marked it new. Clearing IsNew makes Save write to the row selected by the
        ' primary key set above. Without this line, Save would insert a second entry. Every column
        ' is overwritten from the arguments, so callers must pass the current values of fields
        ' they do not mean to change, including CreatedOn and CreatedBy.
        item.IsNew = False

        ' Same user resolution as Insert, so an update is attributed the same way as an insert
        ' made in the same context.
        If HttpContext.Current IsNot Nothing Then
            ' The name passed to Save is taken at save time, so an update made for another user is
            ' recorded under the current request user.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' There is no error handling around Save here, and no count of affected rows is
            ' examined, so this method returns no information about how many rows changed.
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_FolhasVencimentosLOGColumn() As TableSchema.TableColumn
        Get
            ' The typed column accessors read by position, so indices 0 to 37 must follow the
            ' order in which GetTableSchema adds the columns. Inserting or moving a column
            ' anywhere but the end shifts every accessor after it, and they would then silently
            ' return the wrong column.
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1: the same TableColumn that the TipoLog Add call placed second.
    ''' </summary>
    Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    ''' <summary>
    ''' Returns the TableColumn object, which carries the type, length and nullability, whereas
    ''' Columns.Fk_Escola holds only the name string.
    ''' </summary>
    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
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

    Public Shared ReadOnly Property FonteFinancColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FolhaVencimentosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    ''' <summary>
    ''' FolhaUnicaColumn is the only typed accessor whose column reports DataType Boolean.
    ''' </summary>
    Public Shared ReadOnly Property FolhaUnicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FolhaVencimentosDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VinculoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoVinculoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroFolhaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    ''' <summary>
    ''' Index 12 carries MaxLength 50. DataPagamentoColumn at index 14 is the only other column with
    ''' that limit.
    ''' </summary>
    Public Shared ReadOnly Property DataPagamentoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroFolhaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property DataPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_RubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoRubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    ''' <summary>
    ''' Indices 17 to 22 here and 23 to 28 below follow the numbering 190, 191, 192, 197, 198, 199
    ''' twice, with the ValorInicial group first.
    ''' </summary>
    Public Shared ReadOnly Property Activ190ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property Activ191ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property Activ192ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property Activ197ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property Activ198ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property Activ199ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    ''' <summary>
    ''' Index 23 starts the Valor group. Its number matches Activ190ValorInicialColumn six positions
    ''' earlier.
    ''' </summary>
    Public Shared ReadOnly Property Activ190ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property Activ191ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property Activ192ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property Activ197ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property Activ198ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property Activ199ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    ''' <summary>
    ''' Index 29 is the first of the five text and DateTime columns that sit before the trailing
    ''' amounts.
    ''' </summary>
    Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    ''' <summary>
    ''' Index 30. CreatedOnColumn and ModifiedOnColumn at index 32 are the two accessors whose
    ''' DataType is DateTime.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 33 is the last column that is not a Double amount.
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property Activ957ValorInicialColumn() As TableSchema.TableColumn
        Get
            ' The Activ957 and Activ519 columns are added after ModifiedBy in GetTableSchema, so
            ' they sit at positions 34 to 37, apart from the other Activ columns at 17 to 28. Keep
            ' these indices in step with that order.
            Return Schema.Columns(34)
        End Get
    End Property

    ''' <summary>
    ''' Index 35, the Activ957 Valor column that directly follows its ValorInicial at 34.
    ''' </summary>
    Public Shared ReadOnly Property Activ957ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property Activ519ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property

    ''' <summary>
    ''' Index 37 is the highest position. Schema.Columns holds 38 entries, so an index of 38 here
    ''' would be out of range.
    ''' </summary>
    Public Shared ReadOnly Property Activ519ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column-name constants for queries and for the property accessors. A renamed column has to
    ''' change here and in GetTableSchema together.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a structure to declare at least one instance field. All the column
        ''' names are Shared, so this field exists only to let the structure compile.
        ''' </summary>
        Public x As Integer
        ''' <summary>
        ''' Each string must equal the ColumnName given in GetTableSchema, because every property
        ''' getter and setter looks its column up by these values. The database names use upper-case
        ''' PK_ and FK_ prefixes, while the property names use Pk_ and Fk_.
        ''' </summary>
        Public Shared Pk_FolhasVencimentosLOG As String = "PK_FolhasVencimentosLOG"
        ''' <summary>
        ''' These are Shared fields, not Const values, so each string could be reassigned at run
        ''' time. A reassignment would change the column that every accessor using that field looks
        ''' up.
        ''' </summary>
        Public Shared TipoLog As String = "TipoLog"
        ''' <summary>
        ''' FK_Escola is the first of five FK_-prefixed names: FK_Escola, FK_FolhaVencimentos,
        ''' FK_FolhaVencimentosDescricao, FK_Vinculo and FK_Rubrica.
        ''' </summary>
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Ano As String = "Ano"
        ''' <summary>
        ''' Mes and Ano are plain integers with no range check anywhere in this class. A month of 0
        ''' is exactly what a NULL column reads as.
        ''' </summary>
        Public Shared Mes As String = "Mes"
        Public Shared FonteFinanc As String = "FonteFinanc"
        Public Shared Fk_FolhaVencimentos As String = "FK_FolhaVencimentos"
        ''' <summary>
        ''' Both the Boolean FolhaUnica property and FolhaUnicaHasValue use this name, so they read
        ''' and write the same column.
        ''' </summary>
        Public Shared FolhaUnica As String = "FolhaUnica"
        Public Shared Fk_FolhaVencimentosDescricao As String = "FK_FolhaVencimentosDescricao"
        Public Shared Fk_Vinculo As String = "FK_Vinculo"
        Public Shared DescricaoVinculo As String = "DescricaoVinculo"
        Public Shared NumeroFolhaInicial As String = "NumeroFolhaInicial"
        ''' <summary>
        ''' Only the DataPagamentoInicial property uses this name. DataPagamentoInicialColumn reads
        ''' by index instead.
        ''' </summary>
        Public Shared DataPagamentoInicial As String = "DataPagamentoInicial"
        Public Shared NumeroFolha As String = "NumeroFolha"
        Public Shared DataPagamento As String = "DataPagamento"
        Public Shared Fk_Rubrica As String = "FK_Rubrica"
        Public Shared DescricaoRubrica As String = "DescricaoRubrica"
        ''' <summary>
        ''' The twelve Activ190 to Activ199 names here match the column names in GetTableSchema
        ''' character for character. Each is used by one value property and its HasValue companion.
        ''' </summary>
        Public Shared Activ190ValorInicial As String = "Activ190ValorInicial"
        Public Shared Activ191ValorInicial As String = "Activ191ValorInicial"
        Public Shared Activ192ValorInicial As String = "Activ192ValorInicial"
        Public Shared Activ197ValorInicial As String = "Activ197ValorInicial"
        Public Shared Activ198ValorInicial As String = "Activ198ValorInicial"
        Public Shared Activ199ValorInicial As String = "Activ199ValorInicial"
        Public Shared Activ190Valor As String = "Activ190Valor"
        ''' <summary>
        ''' The Activ190 to Activ199 names skip 193 to 196. The schema, the properties and the index
        ''' positions all follow this exact list.
        ''' </summary>
        Public Shared Activ191Valor As String = "Activ191Valor"
        Public Shared Activ192Valor As String = "Activ192Valor"
        Public Shared Activ197Valor As String = "Activ197Valor"
        Public Shared Activ198Valor As String = "Activ198Valor"
        Public Shared Activ199Valor As String = "Activ199Valor"
        ''' <summary>
        ''' Utilizador, CreatedBy and ModifiedBy are the three 255-character text columns that sit
        ''' between the two amount blocks.
        ''' </summary>
        Public Shared Utilizador As String = "Utilizador"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Activ957ValorInicial As String = "Activ957ValorInicial"
        Public Shared Activ957Valor As String = "Activ957Valor"
        Public Shared Activ519ValorInicial As String = "Activ519ValorInicial"
        ''' <summary>
        ''' This is the last name; its column is index 37. Properties look columns up by these
        ''' strings and typed accessors by schema index, so the order of the fields in this
        ''' structure does not affect either.
        ''' </summary>
        Public Shared Activ519Valor As String = "Activ519Valor"
    End Structure
#End Region

End Class
#End Region
End Namespace
