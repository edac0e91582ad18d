Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Maps one row of the dbo table FicheiroCGAValoresLOG, reached through the
''' SubSonicProviderInovarPessoal provider, onto an ActiveRecord object whose values are read and
''' written by database column name. GetTableSchema builds the 53-column description once, stores it
''' in BaseSchema and registers it with the provider. Every constructor, Schema, CreateQuery and the
''' typed column accessors go through that build first. Nullable numeric and date columns appear as
''' plain values that turn null into 0 or a fixed fallback date, each paired with a HasValue flag
''' that can read or clear the null. The shared Insert and Update fill a fresh record from their
''' arguments and save it under the current user's name.
''' </summary>
<Serializable()> _
Public Class FicheiroCGAValoresLOG
        Inherits ActiveRecord(Of FicheiroCGAValoresLOG) 
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Blank record meant for inserting. Every constructor calls SetSQLProps first so the shared
    ''' schema exists before any column is set, defaulted or loaded.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        ' InitSetDefaults applies the per-column defaults here, before MarkNew. The record that
        ' Insert later fills therefore already holds a value in any column it does not assign.
        ' Insert assigns every column except the auto-increment key, so for that caller the
        ' defaults matter mostly for the key.
        InitSetDefaults()
        ' Insert relies on the flag set here: it builds its record with this constructor and then
        ' calls Save without touching IsNew. Update builds its record through this same
        ' constructor, which is why it has to reset the flag itself before saving.
        MarkNew()
    End Sub

    ''' <summary>
    ''' With False, neither SetDefaults nor ForceDefaults runs, so columns start unset. With True,
    ''' ForceDefaults is used in place of SetDefaults. Both paths end marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ' ForceDefaults is reached only on the True path. This constructor never calls
            ' InitSetDefaults, so SetDefaults does not run here under either flag value.
            ForceDefaults()
        End If
        ' Because this constructor also ends with MarkNew, a record built with it is inserted on
        ' Save. A caller that means to write over an existing row has to clear IsNew first, as
        ' Update does with its own record.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Three of the four constructors call this, always directly after SetSQLProps; the Boolean
    ''' constructor is the one that skips it. Because the defaulting happens in one place, a change
    ''' to how new or loaded records are defaulted is made here once rather than in each
    ''' constructor.
    ''' </summary>
    Private Sub InitSetDefaults()
		SetDefaults
    End Sub

    ''' <summary>
    ''' Loads one row by primary key value. Unlike the first two constructors, this one never calls
    ''' MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' LoadByKey runs after InitSetDefaults, so it starts from a defaulted record rather than
        ' an empty one. No MarkNew follows, so whether a later Save inserts or updates is left to
        ' what LoadByKey sets on the record.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching one column to a value. Use the database names held in Columns, e.g.
    ''' Columns.Fk_Pessoal, which is "FK_Pessoal". The property names differ in case for the FK_ and
    ''' PK_ columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' columnName is not checked here; it goes straight to LoadByParam together with the value.
        ' As with the key constructor, no MarkNew follows the load, so the new flag is whatever
        ' the load leaves behind.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Safe to call from every constructor, because GetTableSchema builds and registers the schema
    ''' only while IsSchemaInitialized is False.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' Shared, so the Schema getter can call it with no instance. Each call simply forwards to
        ' GetTableSchema, which decides whether any work is needed, so calling it many times costs
        ' only the test inside that method.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema accessor"

    ''' <summary>
    ''' Builds the schema on first use, so static callers such as CreateQuery and the typed column
    ''' accessors work before any record has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' GetTableSchema assigns BaseSchema just before registering the schema with the
            ' provider. Nothing here therefore means the build has not yet happened, and the call
            ' below performs it.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            ' After the build this returns the very object that was registered with the provider.
            ' Schema, CreateQuery and the typed column accessors therefore all share one table
            ' description, and each Columns(n) they read comes from the same list.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table description that every property, query and save relies on. The order of the
    ''' Columns.Add calls below fixes the positions the typed column accessors read.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' When IsSchemaInitialized is already True the whole body is skipped. After the first
        ' build, the many calls from constructors and from Schema cost only this test.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("FicheiroCGAValoresLOG", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' Columns starts as an empty collection. The first Add below lands at index 0 and each
            ' later Add takes the next index, and the typed column accessors count from here.
            ' Example: the tenth Add, NumeroCGA, ends up at index 9.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' SchemaName sets dbo as the owner the table is qualified with, alongside the table
            ' name FicheiroCGAValoresLOG given to the constructor above.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_FicheiroCGAValorLOG As New TableSchema.TableColumn(schema)
            ' The primary key is the only column that is not nullable. AutoIncrement means Insert
            ' never sets it.
            colvarPk_FicheiroCGAValorLOG.ColumnName = "PK_FicheiroCGAValorLOG"
            colvarPk_FicheiroCGAValorLOG.DataType = DbType.Int32
            ' MaxLength is 0 for every Int32, Double and DateTime column in this method. Only the
            ' AnsiString columns give a length, and that length is either 255 or 50.
            colvarPk_FicheiroCGAValorLOG.MaxLength = 0
            colvarPk_FicheiroCGAValorLOG.AutoIncrement = True
            colvarPk_FicheiroCGAValorLOG.IsNullable = False
            ' This is the only column flagged IsPrimaryKey. It is also the column Update sets to
            ' say which row Save writes over, and the column the key constructor loads by.
            colvarPk_FicheiroCGAValorLOG.IsPrimaryKey = True
            colvarPk_FicheiroCGAValorLOG.IsForeignKey = False
            colvarPk_FicheiroCGAValorLOG.IsReadOnly = False
            ' Being added first puts the key at index 0, the position Pk_FicheiroCGAValorLOGColumn
            ' returns. Any column added before this line would push the key to index 1 and break
            ' that accessor.
            schema.Columns.Add(colvarPk_FicheiroCGAValorLOG)

            Dim colvarTipoLog As New TableSchema.TableColumn(schema)
            colvarTipoLog.ColumnName = "TipoLog"
            ' AnsiString columns are sent as non-Unicode strings. This one is capped at 255
            ' characters.
            colvarTipoLog.DataType = DbType.AnsiString
            colvarTipoLog.MaxLength = 255
            colvarTipoLog.AutoIncrement = False
            ' From this column on, every column is declared nullable. For that reason the
            ' properties for value types read through Nullable and have a HasValue partner, while
            ' the string properties return what GetColumnValue gives without a fallback.
            colvarTipoLog.IsNullable = True
            colvarTipoLog.IsPrimaryKey = False
            colvarTipoLog.IsForeignKey = False
            colvarTipoLog.IsReadOnly = False
            ' TipoLog becomes index 1, the position TipoLogColumn reads.
            schema.Columns.Add(colvarTipoLog)

            ' Although named FK_, this column is flagged IsForeignKey = False. The same is true of
            ' FK_FicheiroCGA, FK_FicheiroCGAValores and FK_Pessoal, so the schema declares no
            ' relations.
            Dim colvarFk_Escola As New TableSchema.TableColumn(schema)
            colvarFk_Escola.ColumnName = "FK_Escola"
            ' The Int32 declared here matches the Int32? read in the Fk_Escola property and the
            ' Int32 parameter of its setter. Changing the DataType alone would leave the schema
            ' and the property disagreeing about the column's type.
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            colvarFk_Escola.IsNullable = True
            colvarFk_Escola.IsPrimaryKey = False
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False
            ' Index 2, returned by Fk_EscolaColumn.
            schema.Columns.Add(colvarFk_Escola)

            Dim colvarAno As New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            ' Ano and Mes are plain Int32 columns with no range declared, so the schema itself
            ' accepts any integer for either, including 0 and negative numbers.
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            ' Ano lands at index 3, and Mes, added next, at index 4.
            schema.Columns.Add(colvarAno)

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

            Dim colvarFk_FicheiroCGA As New TableSchema.TableColumn(schema)
            colvarFk_FicheiroCGA.ColumnName = "FK_FicheiroCGA"
            ' FK_FicheiroCGA and FK_FicheiroCGAValores are declared alike: Int32, nullable, not
            ' part of the key and not flagged as foreign.
            colvarFk_FicheiroCGA.DataType = DbType.Int32
            colvarFk_FicheiroCGA.MaxLength = 0
            colvarFk_FicheiroCGA.AutoIncrement = False
            colvarFk_FicheiroCGA.IsNullable = True
            colvarFk_FicheiroCGA.IsPrimaryKey = False
            colvarFk_FicheiroCGA.IsForeignKey = False
            colvarFk_FicheiroCGA.IsReadOnly = False
            ' FK_FicheiroCGA sits at index 5, with FK_FicheiroCGAValores at 6 and FK_Pessoal at 7
            ' right after it.
            schema.Columns.Add(colvarFk_FicheiroCGA)

            Dim colvarFk_FicheiroCGAValores As New TableSchema.TableColumn(schema)
            colvarFk_FicheiroCGAValores.ColumnName = "FK_FicheiroCGAValores"
            colvarFk_FicheiroCGAValores.DataType = DbType.Int32
            colvarFk_FicheiroCGAValores.MaxLength = 0
            colvarFk_FicheiroCGAValores.AutoIncrement = False
            colvarFk_FicheiroCGAValores.IsNullable = True
            colvarFk_FicheiroCGAValores.IsPrimaryKey = False
            colvarFk_FicheiroCGAValores.IsForeignKey = False
            colvarFk_FicheiroCGAValores.IsReadOnly = False
            schema.Columns.Add(colvarFk_FicheiroCGAValores)

            Dim colvarFk_Pessoal As New TableSchema.TableColumn(schema)
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = False
            colvarFk_Pessoal.IsNullable = True
            colvarFk_Pessoal.IsPrimaryKey = False
            colvarFk_Pessoal.IsForeignKey = False
            colvarFk_Pessoal.IsReadOnly = False
            schema.Columns.Add(colvarFk_Pessoal)

            Dim colvarNomeBeneficiario As New TableSchema.TableColumn(schema)
            colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
            ' NomeBeneficiario is AnsiString of at most 255 characters. TipoLog, both
            ' CategoriaProfissonal columns, Utilizador, CreatedBy and ModifiedBy have the same
            ' limit.
            colvarNomeBeneficiario.DataType = DbType.AnsiString
            colvarNomeBeneficiario.MaxLength = 255
            colvarNomeBeneficiario.AutoIncrement = False
            colvarNomeBeneficiario.IsNullable = True
            colvarNomeBeneficiario.IsPrimaryKey = False
            colvarNomeBeneficiario.IsForeignKey = False
            colvarNomeBeneficiario.IsReadOnly = False
            ' Index 8, read by NomeBeneficiarioColumn.
            schema.Columns.Add(colvarNomeBeneficiario)

            ' NumeroCGA, CodigoSituacaoInicial and CodigoSituacao are capped at 50 characters. The
            ' other text columns allow 255.
            Dim colvarNumeroCGA As New TableSchema.TableColumn(schema)
            colvarNumeroCGA.ColumnName = "NumeroCGA"
            colvarNumeroCGA.DataType = DbType.AnsiString
            ' Example: a NumeroCGA of 51 characters exceeds this MaxLength of 50, while the same
            ' text would fit the 255 declared for NomeBeneficiario.
            colvarNumeroCGA.MaxLength = 50
            colvarNumeroCGA.AutoIncrement = False
            colvarNumeroCGA.IsNullable = True
            colvarNumeroCGA.IsPrimaryKey = False
            colvarNumeroCGA.IsForeignKey = False
            colvarNumeroCGA.IsReadOnly = False
            ' Index 9. The Inicial block begins with the next Add.
            schema.Columns.Add(colvarNumeroCGA)

            ' The Inicial columns run from here to ContribuicaoInicial, at indexes 10 to 25. Their
            ' counterparts without the suffix follow in the same order at indexes 26 to 41.
            Dim colvarCodigoSituacaoInicial As New TableSchema.TableColumn(schema)
            colvarCodigoSituacaoInicial.ColumnName = "CodigoSituacaoInicial"
            ' Each Inicial column keeps the DataType and MaxLength of its counterpart without the
            ' suffix. For example, CodigoSituacaoInicial and CodigoSituacao are both AnsiString of
            ' 50.
            colvarCodigoSituacaoInicial.DataType = DbType.AnsiString
            colvarCodigoSituacaoInicial.MaxLength = 50
            colvarCodigoSituacaoInicial.AutoIncrement = False
            colvarCodigoSituacaoInicial.IsNullable = True
            colvarCodigoSituacaoInicial.IsPrimaryKey = False
            colvarCodigoSituacaoInicial.IsForeignKey = False
            colvarCodigoSituacaoInicial.IsReadOnly = False
            schema.Columns.Add(colvarCodigoSituacaoInicial)

            ' A null in this DateTime column reads back through DataEfeitoInicial as 1 January
            ' 1900.
            Dim colvarDataEfeitoInicial As New TableSchema.TableColumn(schema)
            colvarDataEfeitoInicial.ColumnName = "DataEfeitoInicial"
            ' DbType.DateTime matches the DateTime? read in the DataEfeitoInicial property. All
            ' five date columns in this schema use this same type.
            colvarDataEfeitoInicial.DataType = DbType.DateTime
            colvarDataEfeitoInicial.MaxLength = 0
            colvarDataEfeitoInicial.AutoIncrement = False
            colvarDataEfeitoInicial.IsNullable = True
            colvarDataEfeitoInicial.IsPrimaryKey = False
            colvarDataEfeitoInicial.IsForeignKey = False
            colvarDataEfeitoInicial.IsReadOnly = False
            ' Index 11, read by DataEfeitoInicialColumn.
            schema.Columns.Add(colvarDataEfeitoInicial)

            Dim colvarMovimentoInicial As New TableSchema.TableColumn(schema)
            colvarMovimentoInicial.ColumnName = "MovimentoInicial"
            ' MovimentoInicial is the only Int32 in the Inicial block. Every other numeric column
            ' in that block is Double, so its property reads through Int32? where its neighbours
            ' use Double?.
            colvarMovimentoInicial.DataType = DbType.Int32
            colvarMovimentoInicial.MaxLength = 0
            colvarMovimentoInicial.AutoIncrement = False
            colvarMovimentoInicial.IsNullable = True
            colvarMovimentoInicial.IsPrimaryKey = False
            colvarMovimentoInicial.IsForeignKey = False
            colvarMovimentoInicial.IsReadOnly = False
            ' Index 12.
            schema.Columns.Add(colvarMovimentoInicial)

            ' NumeroDias and the two Horario columns are Double, so fractional values such as 0.5
            ' are kept as is.
            Dim colvarNumeroDiasInicial As New TableSchema.TableColumn(schema)
            colvarNumeroDiasInicial.ColumnName = "NumeroDiasInicial"
            colvarNumeroDiasInicial.DataType = DbType.Double
            colvarNumeroDiasInicial.MaxLength = 0
            colvarNumeroDiasInicial.AutoIncrement = False
            colvarNumeroDiasInicial.IsNullable = True
            colvarNumeroDiasInicial.IsPrimaryKey = False
            colvarNumeroDiasInicial.IsForeignKey = False
            colvarNumeroDiasInicial.IsReadOnly = False
            ' NumeroDiasInicial takes index 13. The two Horario Inicial columns follow at 14 and
            ' 15.
            schema.Columns.Add(colvarNumeroDiasInicial)

            Dim colvarHorarioParcialInicial As New TableSchema.TableColumn(schema)
            colvarHorarioParcialInicial.ColumnName = "HorarioParcialInicial"
            colvarHorarioParcialInicial.DataType = DbType.Double
            colvarHorarioParcialInicial.MaxLength = 0
            colvarHorarioParcialInicial.AutoIncrement = False
            colvarHorarioParcialInicial.IsNullable = True
            colvarHorarioParcialInicial.IsPrimaryKey = False
            colvarHorarioParcialInicial.IsForeignKey = False
            colvarHorarioParcialInicial.IsReadOnly = False
            schema.Columns.Add(colvarHorarioParcialInicial)

            Dim colvarHorarioCompletoInicial As New TableSchema.TableColumn(schema)
            colvarHorarioCompletoInicial.ColumnName = "HorarioCompletoInicial"
            colvarHorarioCompletoInicial.DataType = DbType.Double
            colvarHorarioCompletoInicial.MaxLength = 0
            colvarHorarioCompletoInicial.AutoIncrement = False
            colvarHorarioCompletoInicial.IsNullable = True
            colvarHorarioCompletoInicial.IsPrimaryKey = False
            colvarHorarioCompletoInicial.IsForeignKey = False
            colvarHorarioCompletoInicial.IsReadOnly = False
            schema.Columns.Add(colvarHorarioCompletoInicial)

            Dim colvarCategoriaProfissonalInicial As New TableSchema.TableColumn(schema)
            ' The name CategoriaProfissonalInicial appears identically here, in the Columns
            ' structure and on the property. Renaming it only here, or only in the Columns field,
            ' separates the property from this column.
            colvarCategoriaProfissonalInicial.ColumnName = "CategoriaProfissonalInicial"
            colvarCategoriaProfissonalInicial.DataType = DbType.AnsiString
            colvarCategoriaProfissonalInicial.MaxLength = 255
            colvarCategoriaProfissonalInicial.AutoIncrement = False
            colvarCategoriaProfissonalInicial.IsNullable = True
            colvarCategoriaProfissonalInicial.IsPrimaryKey = False
            colvarCategoriaProfissonalInicial.IsForeignKey = False
            colvarCategoriaProfissonalInicial.IsReadOnly = False
            ' Index 16, the last text column in the Inicial block. Every column from here to index
            ' 25 is Double.
            schema.Columns.Add(colvarCategoriaProfissonalInicial)

            Dim colvarRemuneracao111ValorInicial As New TableSchema.TableColumn(schema)
            colvarRemuneracao111ValorInicial.ColumnName = "Remuneracao111ValorInicial"
            ' The nine Double columns from here to ContribuicaoInicial form three groups of
            ' Remuneracao, Quota and Contribuicao: the 111 group, the 242 group and the unnumbered
            ' group. The 123 group is not part of this block.
            colvarRemuneracao111ValorInicial.DataType = DbType.Double
            colvarRemuneracao111ValorInicial.MaxLength = 0
            colvarRemuneracao111ValorInicial.AutoIncrement = False
            colvarRemuneracao111ValorInicial.IsNullable = True
            colvarRemuneracao111ValorInicial.IsPrimaryKey = False
            colvarRemuneracao111ValorInicial.IsForeignKey = False
            colvarRemuneracao111ValorInicial.IsReadOnly = False
            ' Remuneracao111ValorInicial takes index 17. Quota111ValorInicial and
            ' Contribuicao111ValorInicial follow at 18 and 19.
            schema.Columns.Add(colvarRemuneracao111ValorInicial)

            Dim colvarQuota111ValorInicial As New TableSchema.TableColumn(schema)
            colvarQuota111ValorInicial.ColumnName = "Quota111ValorInicial"
            colvarQuota111ValorInicial.DataType = DbType.Double
            colvarQuota111ValorInicial.MaxLength = 0
            colvarQuota111ValorInicial.AutoIncrement = False
            colvarQuota111ValorInicial.IsNullable = True
            colvarQuota111ValorInicial.IsPrimaryKey = False
            colvarQuota111ValorInicial.IsForeignKey = False
            colvarQuota111ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarQuota111ValorInicial)

            Dim colvarContribuicao111ValorInicial As New TableSchema.TableColumn(schema)
            colvarContribuicao111ValorInicial.ColumnName = "Contribuicao111ValorInicial"
            colvarContribuicao111ValorInicial.DataType = DbType.Double
            colvarContribuicao111ValorInicial.MaxLength = 0
            colvarContribuicao111ValorInicial.AutoIncrement = False
            colvarContribuicao111ValorInicial.IsNullable = True
            colvarContribuicao111ValorInicial.IsPrimaryKey = False
            colvarContribuicao111ValorInicial.IsForeignKey = False
            colvarContribuicao111ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarContribuicao111ValorInicial)

            Dim colvarRemuneracao242ValorInicial As New TableSchema.TableColumn(schema)
            colvarRemuneracao242ValorInicial.ColumnName = "Remuneracao242ValorInicial"
            colvarRemuneracao242ValorInicial.DataType = DbType.Double
            colvarRemuneracao242ValorInicial.MaxLength = 0
            colvarRemuneracao242ValorInicial.AutoIncrement = False
            colvarRemuneracao242ValorInicial.IsNullable = True
            colvarRemuneracao242ValorInicial.IsPrimaryKey = False
            colvarRemuneracao242ValorInicial.IsForeignKey = False
            colvarRemuneracao242ValorInicial.IsReadOnly = False
            ' The 242 Inicial group runs from index 20 to 22, in the same Remuneracao, Quota,
            ' Contribuicao order as the 111 group.
            schema.Columns.Add(colvarRemuneracao242ValorInicial)

            Dim colvarQuota242ValorInicial As New TableSchema.TableColumn(schema)
            colvarQuota242ValorInicial.ColumnName = "Quota242ValorInicial"
            colvarQuota242ValorInicial.DataType = DbType.Double
            colvarQuota242ValorInicial.MaxLength = 0
            colvarQuota242ValorInicial.AutoIncrement = False
            colvarQuota242ValorInicial.IsNullable = True
            colvarQuota242ValorInicial.IsPrimaryKey = False
            colvarQuota242ValorInicial.IsForeignKey = False
            colvarQuota242ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarQuota242ValorInicial)

            Dim colvarContribuicao242ValorInicial As New TableSchema.TableColumn(schema)
            colvarContribuicao242ValorInicial.ColumnName = "Contribuicao242ValorInicial"
            colvarContribuicao242ValorInicial.DataType = DbType.Double
            colvarContribuicao242ValorInicial.MaxLength = 0
            colvarContribuicao242ValorInicial.AutoIncrement = False
            colvarContribuicao242ValorInicial.IsNullable = True
            colvarContribuicao242ValorInicial.IsPrimaryKey = False
            colvarContribuicao242ValorInicial.IsForeignKey = False
            colvarContribuicao242ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarContribuicao242ValorInicial)

            ' RemuneracaoInicial, QuotaInicial and ContribuicaoInicial carry no number and take
            ' indexes 23 to 25.
            Dim colvarRemuneracaoInicial As New TableSchema.TableColumn(schema)
            colvarRemuneracaoInicial.ColumnName = "RemuneracaoInicial"
            colvarRemuneracaoInicial.DataType = DbType.Double
            colvarRemuneracaoInicial.MaxLength = 0
            colvarRemuneracaoInicial.AutoIncrement = False
            colvarRemuneracaoInicial.IsNullable = True
            colvarRemuneracaoInicial.IsPrimaryKey = False
            colvarRemuneracaoInicial.IsForeignKey = False
            colvarRemuneracaoInicial.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracaoInicial)

            Dim colvarQuotaInicial As New TableSchema.TableColumn(schema)
            colvarQuotaInicial.ColumnName = "QuotaInicial"
            colvarQuotaInicial.DataType = DbType.Double
            colvarQuotaInicial.MaxLength = 0
            colvarQuotaInicial.AutoIncrement = False
            colvarQuotaInicial.IsNullable = True
            colvarQuotaInicial.IsPrimaryKey = False
            colvarQuotaInicial.IsForeignKey = False
            colvarQuotaInicial.IsReadOnly = False
            schema.Columns.Add(colvarQuotaInicial)

            Dim colvarContribuicaoInicial As New TableSchema.TableColumn(schema)
            colvarContribuicaoInicial.ColumnName = "ContribuicaoInicial"
            colvarContribuicaoInicial.DataType = DbType.Double
            colvarContribuicaoInicial.MaxLength = 0
            colvarContribuicaoInicial.AutoIncrement = False
            colvarContribuicaoInicial.IsNullable = True
            colvarContribuicaoInicial.IsPrimaryKey = False
            colvarContribuicaoInicial.IsForeignKey = False
            colvarContribuicaoInicial.IsReadOnly = False
            ' ContribuicaoInicial at index 25 closes the Inicial block. The next Add starts the
            ' counterparts at 26.
            schema.Columns.Add(colvarContribuicaoInicial)

            ' These are the counterparts of the Inicial group and keep its order, starting at
            ' index 26. For example, CodigoSituacao is at 26, matching CodigoSituacaoInicial at
            ' 10.
            Dim colvarCodigoSituacao As New TableSchema.TableColumn(schema)
            colvarCodigoSituacao.ColumnName = "CodigoSituacao"
            colvarCodigoSituacao.DataType = DbType.AnsiString
            colvarCodigoSituacao.MaxLength = 50
            colvarCodigoSituacao.AutoIncrement = False
            colvarCodigoSituacao.IsNullable = True
            colvarCodigoSituacao.IsPrimaryKey = False
            colvarCodigoSituacao.IsForeignKey = False
            colvarCodigoSituacao.IsReadOnly = False
            schema.Columns.Add(colvarCodigoSituacao)

            Dim colvarDataEfeito As New TableSchema.TableColumn(schema)
            colvarDataEfeito.ColumnName = "DataEfeito"
            ' Index 27, the DateTime partner of DataEfeitoInicial at 11.
            colvarDataEfeito.DataType = DbType.DateTime
            colvarDataEfeito.MaxLength = 0
            colvarDataEfeito.AutoIncrement = False
            colvarDataEfeito.IsNullable = True
            colvarDataEfeito.IsPrimaryKey = False
            colvarDataEfeito.IsForeignKey = False
            colvarDataEfeito.IsReadOnly = False
            schema.Columns.Add(colvarDataEfeito)

            Dim colvarMovimento As New TableSchema.TableColumn(schema)
            colvarMovimento.ColumnName = "Movimento"
            ' Movimento is Int32 like MovimentoInicial and takes index 28.
            colvarMovimento.DataType = DbType.Int32
            colvarMovimento.MaxLength = 0
            colvarMovimento.AutoIncrement = False
            colvarMovimento.IsNullable = True
            colvarMovimento.IsPrimaryKey = False
            colvarMovimento.IsForeignKey = False
            colvarMovimento.IsReadOnly = False
            schema.Columns.Add(colvarMovimento)

            Dim colvarNumeroDias As New TableSchema.TableColumn(schema)
            colvarNumeroDias.ColumnName = "NumeroDias"
            colvarNumeroDias.DataType = DbType.Double
            colvarNumeroDias.MaxLength = 0
            colvarNumeroDias.AutoIncrement = False
            colvarNumeroDias.IsNullable = True
            colvarNumeroDias.IsPrimaryKey = False
            colvarNumeroDias.IsForeignKey = False
            colvarNumeroDias.IsReadOnly = False
            ' NumeroDias is at 29, HorarioParcial at 30 and HorarioCompleto at 31, each Double.
            schema.Columns.Add(colvarNumeroDias)

            Dim colvarHorarioParcial As New TableSchema.TableColumn(schema)
            colvarHorarioParcial.ColumnName = "HorarioParcial"
            colvarHorarioParcial.DataType = DbType.Double
            colvarHorarioParcial.MaxLength = 0
            colvarHorarioParcial.AutoIncrement = False
            colvarHorarioParcial.IsNullable = True
            colvarHorarioParcial.IsPrimaryKey = False
            colvarHorarioParcial.IsForeignKey = False
            colvarHorarioParcial.IsReadOnly = False
            schema.Columns.Add(colvarHorarioParcial)

            Dim colvarHorarioCompleto As New TableSchema.TableColumn(schema)
            colvarHorarioCompleto.ColumnName = "HorarioCompleto"
            colvarHorarioCompleto.DataType = DbType.Double
            colvarHorarioCompleto.MaxLength = 0
            colvarHorarioCompleto.AutoIncrement = False
            colvarHorarioCompleto.IsNullable = True
            colvarHorarioCompleto.IsPrimaryKey = False
            colvarHorarioCompleto.IsForeignKey = False
            colvarHorarioCompleto.IsReadOnly = False
            schema.Columns.Add(colvarHorarioCompleto)

            Dim colvarCategoriaProfissonal As New TableSchema.TableColumn(schema)
            colvarCategoriaProfissonal.ColumnName = "CategoriaProfissonal"
            colvarCategoriaProfissonal.DataType = DbType.AnsiString
            colvarCategoriaProfissonal.MaxLength = 255
            colvarCategoriaProfissonal.AutoIncrement = False
            colvarCategoriaProfissonal.IsNullable = True
            colvarCategoriaProfissonal.IsPrimaryKey = False
            colvarCategoriaProfissonal.IsForeignKey = False
            colvarCategoriaProfissonal.IsReadOnly = False
            ' Index 32, the last text column before the run of Double columns that ends at 41.
            schema.Columns.Add(colvarCategoriaProfissonal)

            Dim colvarRemuneracao111Valor As New TableSchema.TableColumn(schema)
            colvarRemuneracao111Valor.ColumnName = "Remuneracao111Valor"
            colvarRemuneracao111Valor.DataType = DbType.Double
            colvarRemuneracao111Valor.MaxLength = 0
            colvarRemuneracao111Valor.AutoIncrement = False
            colvarRemuneracao111Valor.IsNullable = True
            colvarRemuneracao111Valor.IsPrimaryKey = False
            colvarRemuneracao111Valor.IsForeignKey = False
            colvarRemuneracao111Valor.IsReadOnly = False
            ' The 111 group here takes 33 to 35 and the 242 group 36 to 38, matching 17 to 22 in
            ' the Inicial block.
            schema.Columns.Add(colvarRemuneracao111Valor)

            Dim colvarQuota111Valor As New TableSchema.TableColumn(schema)
            colvarQuota111Valor.ColumnName = "Quota111Valor"
            colvarQuota111Valor.DataType = DbType.Double
            colvarQuota111Valor.MaxLength = 0
            colvarQuota111Valor.AutoIncrement = False
            colvarQuota111Valor.IsNullable = True
            colvarQuota111Valor.IsPrimaryKey = False
            colvarQuota111Valor.IsForeignKey = False
            colvarQuota111Valor.IsReadOnly = False
            schema.Columns.Add(colvarQuota111Valor)

            Dim colvarContribuicao111Valor As New TableSchema.TableColumn(schema)
            colvarContribuicao111Valor.ColumnName = "Contribuicao111Valor"
            colvarContribuicao111Valor.DataType = DbType.Double
            colvarContribuicao111Valor.MaxLength = 0
            colvarContribuicao111Valor.AutoIncrement = False
            colvarContribuicao111Valor.IsNullable = True
            colvarContribuicao111Valor.IsPrimaryKey = False
            colvarContribuicao111Valor.IsForeignKey = False
            colvarContribuicao111Valor.IsReadOnly = False
            schema.Columns.Add(colvarContribuicao111Valor)

            Dim colvarRemuneracao242Valor As New TableSchema.TableColumn(schema)
            colvarRemuneracao242Valor.ColumnName = "Remuneracao242Valor"
            colvarRemuneracao242Valor.DataType = DbType.Double
            colvarRemuneracao242Valor.MaxLength = 0
            colvarRemuneracao242Valor.AutoIncrement = False
            colvarRemuneracao242Valor.IsNullable = True
            colvarRemuneracao242Valor.IsPrimaryKey = False
            colvarRemuneracao242Valor.IsForeignKey = False
            colvarRemuneracao242Valor.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracao242Valor)

            Dim colvarQuota242Valor As New TableSchema.TableColumn(schema)
            colvarQuota242Valor.ColumnName = "Quota242Valor"
            colvarQuota242Valor.DataType = DbType.Double
            colvarQuota242Valor.MaxLength = 0
            colvarQuota242Valor.AutoIncrement = False
            colvarQuota242Valor.IsNullable = True
            colvarQuota242Valor.IsPrimaryKey = False
            colvarQuota242Valor.IsForeignKey = False
            colvarQuota242Valor.IsReadOnly = False
            schema.Columns.Add(colvarQuota242Valor)

            Dim colvarContribuicao242Valor As New TableSchema.TableColumn(schema)
            colvarContribuicao242Valor.ColumnName = "Contribuicao242Valor"
            colvarContribuicao242Valor.DataType = DbType.Double
            colvarContribuicao242Valor.MaxLength = 0
            colvarContribuicao242Valor.AutoIncrement = False
            colvarContribuicao242Valor.IsNullable = True
            colvarContribuicao242Valor.IsPrimaryKey = False
            colvarContribuicao242Valor.IsForeignKey = False
            colvarContribuicao242Valor.IsReadOnly = False
            schema.Columns.Add(colvarContribuicao242Valor)

            Dim colvarRemuneracao As New TableSchema.TableColumn(schema)
            colvarRemuneracao.ColumnName = "Remuneracao"
            colvarRemuneracao.DataType = DbType.Double
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = False
            colvarRemuneracao.IsNullable = True
            colvarRemuneracao.IsPrimaryKey = False
            colvarRemuneracao.IsForeignKey = False
            colvarRemuneracao.IsReadOnly = False
            ' Remuneracao, Quota and Contribuicao take 39 to 41 and close the block of
            ' counterparts.
            schema.Columns.Add(colvarRemuneracao)

            Dim colvarQuota As New TableSchema.TableColumn(schema)
            colvarQuota.ColumnName = "Quota"
            colvarQuota.DataType = DbType.Double
            colvarQuota.MaxLength = 0
            colvarQuota.AutoIncrement = False
            colvarQuota.IsNullable = True
            colvarQuota.IsPrimaryKey = False
            colvarQuota.IsForeignKey = False
            colvarQuota.IsReadOnly = False
            schema.Columns.Add(colvarQuota)

            Dim colvarContribuicao As New TableSchema.TableColumn(schema)
            colvarContribuicao.ColumnName = "Contribuicao"
            colvarContribuicao.DataType = DbType.Double
            colvarContribuicao.MaxLength = 0
            colvarContribuicao.AutoIncrement = False
            colvarContribuicao.IsNullable = True
            colvarContribuicao.IsPrimaryKey = False
            colvarContribuicao.IsForeignKey = False
            colvarContribuicao.IsReadOnly = False
            schema.Columns.Add(colvarContribuicao)

            Dim colvarUtilizador As New TableSchema.TableColumn(schema)
            colvarUtilizador.ColumnName = "Utilizador"
            ' Utilizador is text at index 42. In Insert and Update it is set only from the
            ' caller's argument, and the user name those methods pass to Save is a separate value.
            colvarUtilizador.DataType = DbType.AnsiString
            colvarUtilizador.MaxLength = 255
            colvarUtilizador.AutoIncrement = False
            colvarUtilizador.IsNullable = True
            colvarUtilizador.IsPrimaryKey = False
            colvarUtilizador.IsForeignKey = False
            colvarUtilizador.IsReadOnly = False
            schema.Columns.Add(colvarUtilizador)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' CreatedOn at 43 and ModifiedOn at 45 are plain nullable DateTime columns. Within
            ' this class they are assigned only through their setters, their HasValue flags, or
            ' the arguments of Insert and Update.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            ' CreatedBy takes index 44 and ModifiedBy index 46. Both are AnsiString of 255 and are
            ' filled only from the arguments in Insert and Update.
            schema.Columns.Add(colvarCreatedBy)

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

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' The three 123 columns are added after ModifiedBy, not next to the 111 and 242
            ' groups. That puts them at indexes 47 to 49. Moving them would misalign
            ' Remuneracao123ValorColumn and every accessor after it.
            Dim colvarRemuneracao123Valor As New TableSchema.TableColumn(schema)
            colvarRemuneracao123Valor.ColumnName = "Remuneracao123Valor"
            colvarRemuneracao123Valor.DataType = DbType.Double
            colvarRemuneracao123Valor.MaxLength = 0
            colvarRemuneracao123Valor.AutoIncrement = False
            colvarRemuneracao123Valor.IsNullable = True
            colvarRemuneracao123Valor.IsPrimaryKey = False
            colvarRemuneracao123Valor.IsForeignKey = False
            colvarRemuneracao123Valor.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracao123Valor)

            Dim colvarQuota123Valor As New TableSchema.TableColumn(schema)
            colvarQuota123Valor.ColumnName = "Quota123Valor"
            colvarQuota123Valor.DataType = DbType.Double
            colvarQuota123Valor.MaxLength = 0
            colvarQuota123Valor.AutoIncrement = False
            colvarQuota123Valor.IsNullable = True
            colvarQuota123Valor.IsPrimaryKey = False
            colvarQuota123Valor.IsForeignKey = False
            colvarQuota123Valor.IsReadOnly = False
            schema.Columns.Add(colvarQuota123Valor)

            Dim colvarContribuicao123Valor As New TableSchema.TableColumn(schema)
            colvarContribuicao123Valor.ColumnName = "Contribuicao123Valor"
            colvarContribuicao123Valor.DataType = DbType.Double
            colvarContribuicao123Valor.MaxLength = 0
            colvarContribuicao123Valor.AutoIncrement = False
            colvarContribuicao123Valor.IsNullable = True
            colvarContribuicao123Valor.IsPrimaryKey = False
            colvarContribuicao123Valor.IsForeignKey = False
            colvarContribuicao123Valor.IsReadOnly = False
            schema.Columns.Add(colvarContribuicao123Valor)

            ' The 123 Inicial columns are added last, at indexes 50 to 52. For example,
            ' Contribuicao123ValorInicialColumn returns Columns(52), which is the 53rd column
            ' added.
            Dim colvarRemuneracao123ValorInicial As New TableSchema.TableColumn(schema)
            colvarRemuneracao123ValorInicial.ColumnName = "Remuneracao123ValorInicial"
            colvarRemuneracao123ValorInicial.DataType = DbType.Double
            colvarRemuneracao123ValorInicial.MaxLength = 0
            colvarRemuneracao123ValorInicial.AutoIncrement = False
            colvarRemuneracao123ValorInicial.IsNullable = True
            colvarRemuneracao123ValorInicial.IsPrimaryKey = False
            colvarRemuneracao123ValorInicial.IsForeignKey = False
            colvarRemuneracao123ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracao123ValorInicial)

            Dim colvarQuota123ValorInicial As New TableSchema.TableColumn(schema)
            colvarQuota123ValorInicial.ColumnName = "Quota123ValorInicial"
            colvarQuota123ValorInicial.DataType = DbType.Double
            colvarQuota123ValorInicial.MaxLength = 0
            colvarQuota123ValorInicial.AutoIncrement = False
            colvarQuota123ValorInicial.IsNullable = True
            colvarQuota123ValorInicial.IsPrimaryKey = False
            colvarQuota123ValorInicial.IsForeignKey = False
            colvarQuota123ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarQuota123ValorInicial)

            Dim colvarContribuicao123ValorInicial As New TableSchema.TableColumn(schema)
            colvarContribuicao123ValorInicial.ColumnName = "Contribuicao123ValorInicial"
            colvarContribuicao123ValorInicial.DataType = DbType.Double
            colvarContribuicao123ValorInicial.MaxLength = 0
            colvarContribuicao123ValorInicial.AutoIncrement = False
            colvarContribuicao123ValorInicial.IsNullable = True
            colvarContribuicao123ValorInicial.IsPrimaryKey = False
            colvarContribuicao123ValorInicial.IsForeignKey = False
            colvarContribuicao123ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarContribuicao123ValorInicial)

            ' From here Schema returns this object. The same object is then registered with the
            ' provider under the table name FicheiroCGAValoresLOG.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroCGAValoresLOG", schema)
        End If
    End Sub


#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a query bound to this table. Going through Schema builds the schema first if it does
    ''' not exist yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call builds a new Query object, so conditions added to one query do not carry into
        ' the next one created here.
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' The XML attribute uses Pk_FicheiroCGAValorLOG while the database column is
    ''' PK_FicheiroCGAValorLOG. The two names differ in case and are not interchangeable.
    ''' </summary>
    <XmlAttribute("Pk_FicheiroCGAValorLOG")> _
    Public Property Pk_FicheiroCGAValorLOG() As Integer
        Get
            ' Read as a plain Integer rather than Int32?, so the key has no HasValue partner.
            ' Before Insert saves, the value seen here is whatever the constructor's defaults
            ' left.
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroCGAValorLOG)
        End Get
        Set(ByVal value As Integer)
            ' Setting the key only changes the in-memory value and loads nothing. That is why
            ' Update can set it and then overwrite every other column before saving.
            SetColumnValue(Columns.Pk_FicheiroCGAValorLOG, value)
        End Set
    End Property


    <XmlAttribute("TipoLog")> _
    Public Property TipoLog() As String
        Get
            ' Text gets no fallback. The getter returns GetColumnValue's result unchanged, unlike
            ' the numeric and date getters below.
            Return GetColumnValue(Of String)(Columns.TipoLog)
        End Get
        Set(ByVal value As String)
            ' The setter does not check length. A value over the 255 characters declared in the
            ' schema is passed on as is.
            SetColumnValue(Columns.TipoLog, value)
        End Set
    End Property


    ''' <summary>
    ''' A null FK_Escola reads as 0, which looks the same as a stored 0. Use Fk_EscolaHasValue to
    ''' tell them apart.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Int32 
        Get
            ' Reading through Int32? lets the getter tell a null column from a stored number
            ' before it chooses what to return.
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Escola)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Int32)
            ' The Int32 parameter cannot carry null, so this setter always stores a number.
            ' Clearing the column goes through Fk_EscolaHasValue = False instead.
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' Not serialized to XML. Setting False stores null. Setting True stores 0 only when the column
    ''' is null, and otherwise leaves the value untouched.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            ' Turns the nullable read into a Boolean: any stored number, 0 included, gives True,
            ' and only a null gives False.
            If GetColumnValue(Of Int32?)(Columns.Fk_Escola).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before branching, so that setting True can leave an
            ' existing number alone.
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Escola)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null Ano reads as 0. Since the HasValue flags are not serialized, XML carries 0 for a null
    ''' column, and reading that XML back stores 0 rather than null.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As Int32 
        Get
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Ano)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Int32)
            ' Example: Ano = 5 stores 5. AnoHasValue then reads True, and the getter returns 5
            ' rather than the null fallback.
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears Ano to null. Setting True writes 0 only if Ano is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Ano).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Ano)
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null Mes reads as 0.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes() As Int32 
        Get
            ' Mes follows the same pattern as Ano: an Int32? read, with 0 returned when the column
            ' is null.
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Mes)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Int32)
            ' Any Int32 is stored as given. The schema declares no range, so 0 or a negative
            ' number passes this setter unchanged.
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears Mes to null. Setting True writes 0 only if Mes is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Mes).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Mes)
            If Not value Then
                ' Among the members shown here, MesHasValue = False is the only way to put Mes
                ' back to null. The Mes setter can only store a number.
                SetColumnValue(Columns.Mes, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null FK_FicheiroCGA reads as 0.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroCGA")> _
    Public Property Fk_FicheiroCGA() As Int32 
        Get
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_FicheiroCGA)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Int32)
            ' The value is stored as given. Nothing here looks up whether another table holds a
            ' row with this number.
            SetColumnValue(Columns.Fk_FicheiroCGA, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears FK_FicheiroCGA to null. Setting True writes 0 only if the column is
    ''' null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_FicheiroCGAHasValue() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_FicheiroCGA).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_FicheiroCGA)
            If Not value Then
                SetColumnValue(Columns.Fk_FicheiroCGA, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Fk_FicheiroCGA, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null FK_FicheiroCGAValores reads as 0.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroCGAValores")> _
    Public Property Fk_FicheiroCGAValores() As Int32 
        Get
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_FicheiroCGAValores)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_FicheiroCGAValores, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears FK_FicheiroCGAValores to null. Setting True writes 0 only if the column
    ''' is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_FicheiroCGAValoresHasValue() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_FicheiroCGAValores).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_FicheiroCGAValores)
            If Not value Then
                SetColumnValue(Columns.Fk_FicheiroCGAValores, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Fk_FicheiroCGAValores, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null FK_Pessoal reads as 0.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Int32 
        Get
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Pessoal)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Int32)
            ' Any Int32 is accepted. Writing 0 here makes Fk_PessoalHasValue report True, even
            ' though Fk_Pessoal then reads the same 0 that a null column gives.
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears FK_Pessoal to null. Setting True writes 0 only if the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_Pessoal).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Pessoal)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property
    <XmlAttribute("NomeBeneficiario")> _
    Public Property NomeBeneficiario() As String
        Get
            ' Returned unchanged from GetColumnValue, with no substitution for a null column.
            Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeBeneficiario, value)
        End Set
    End Property

    ''' <summary>
    ''' Limited to 50 characters by the schema.
    ''' </summary>
    <XmlAttribute("NumeroCGA")> _
    Public Property NumeroCGA() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroCGA)
        End Get
        Set(ByVal value As String)
            ' Example: a 60-character value is accepted by this setter but exceeds the MaxLength
            ' of 50 declared for this column.
            SetColumnValue(Columns.NumeroCGA, value)
        End Set
    End Property

    <XmlAttribute("CodigoSituacaoInicial")> _
    Public Property CodigoSituacaoInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoSituacaoInicial)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoSituacaoInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as 1 January 1900. DataEfeitoInicialHasValue = True writes that same
    ''' date into a null column, so test HasValue rather than comparing dates.
    ''' </summary>
    <XmlAttribute("DataEfeitoInicial")> _
    Public Property DataEfeitoInicial() As DateTime 
        Get
            ' Read as DateTime? so the getter can see a null and substitute its fallback instead
            ' of returning a value read from the column.
            Dim colvalue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEfeitoInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                ' The fallback is built on each read and never written back. Reading a null
                ' DataEfeitoInicial therefore leaves the column null.
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Example: reading the fallback from a null column and assigning it straight back
            ' stores that date for real, and DataEfeitoInicialHasValue then turns True.
            SetColumnValue(Columns.DataEfeitoInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears the date to null. Setting True writes 1 January 1900 only when the
    ''' column is null, and keeps an existing date.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataEfeitoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DataEfeitoInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEfeitoInicial)
            If Not value Then
                SetColumnValue(Columns.DataEfeitoInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.DataEfeitoInicial, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null MovimentoInicial reads as 0.
    ''' </summary>
    <XmlAttribute("MovimentoInicial")> _
    Public Property MovimentoInicial() As Int32 
        Get
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.MovimentoInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Int32)
            ' MovimentoInicial takes any Int32. The Inicial and plain Movimento columns are set
            ' independently, and nothing here copies one into the other.
            SetColumnValue(Columns.MovimentoInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears MovimentoInicial to null. Setting True writes 0 only if the column is
    ''' null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MovimentoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.MovimentoInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.MovimentoInicial)
            If Not value Then
                SetColumnValue(Columns.MovimentoInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.MovimentoInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0. NumeroDiasInicialHasValue tells it apart from a stored 0.
    ''' </summary>
    <XmlAttribute("NumeroDiasInicial")> _
    Public Property NumeroDiasInicial() As Double 
        Get
            ' A Double? read: a null has no value and the getter returns 0, while a stored 0.5
            ' comes back as 0.5.
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.NumeroDiasInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            ' The Double parameter cannot be null, so assigning 0 here stores a real 0 rather than
            ' clearing the column.
            SetColumnValue(Columns.NumeroDiasInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True on a null column stores 0, while a stored 2.5 stays
    ''' 2.5.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeroDiasInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.NumeroDiasInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.NumeroDiasInicial)
            If Not value Then
                SetColumnValue(Columns.NumeroDiasInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.NumeroDiasInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("HorarioParcialInicial")> _
    Public Property HorarioParcialInicial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.HorarioParcialInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorarioParcialInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorarioParcialInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.HorarioParcialInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.HorarioParcialInicial)
            If Not value Then
                SetColumnValue(Columns.HorarioParcialInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.HorarioParcialInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("HorarioCompletoInicial")> _
    Public Property HorarioCompletoInicial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.HorarioCompletoInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorarioCompletoInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorarioCompletoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.HorarioCompletoInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.HorarioCompletoInicial)
            If Not value Then
                SetColumnValue(Columns.HorarioCompletoInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.HorarioCompletoInicial, 0)
            End If
        End Set
    End Property
    <XmlAttribute("CategoriaProfissonalInicial")> _
    Public Property CategoriaProfissonalInicial() As String
        Get
            ' Returned as stored, with no fallback, like the other text properties.
            Return GetColumnValue(Of String)(Columns.CategoriaProfissonalInicial)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CategoriaProfissonalInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Remuneracao111ValorInicial")> _
    Public Property Remuneracao111ValorInicial() As Double 
        Get
            ' Example: a stored 1234.56 comes back unchanged, and a null comes back as 0.
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao111ValorInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Remuneracao111ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Remuneracao111ValorInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Remuneracao111ValorInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Quota111ValorInicial")> _
    Public Property Quota111ValorInicial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota111ValorInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Quota111ValorInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Quota111ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Quota111ValorInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota111ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Quota111ValorInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Quota111ValorInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Contribuicao111ValorInicial")> _
    Public Property Contribuicao111ValorInicial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao111ValorInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao111ValorInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Contribuicao111ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao111ValorInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao111ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Contribuicao111ValorInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Contribuicao111ValorInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Remuneracao242ValorInicial")> _
    Public Property Remuneracao242ValorInicial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao242ValorInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Remuneracao242ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Remuneracao242ValorInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Remuneracao242ValorInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Quota242ValorInicial")> _
    Public Property Quota242ValorInicial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota242ValorInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Quota242ValorInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Quota242ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Quota242ValorInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota242ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Quota242ValorInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Quota242ValorInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Contribuicao242ValorInicial")> _
    Public Property Contribuicao242ValorInicial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao242ValorInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao242ValorInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Contribuicao242ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao242ValorInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao242ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Contribuicao242ValorInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Contribuicao242ValorInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("RemuneracaoInicial")> _
    Public Property RemuneracaoInicial() As Double 
        Get
            ' RemuneracaoInicial, QuotaInicial and ContribuicaoInicial are independent columns. No
            ' getter here computes one from the 111, 242 or 123 values.
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.RemuneracaoInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RemuneracaoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.RemuneracaoInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoInicial)
            If Not value Then
                SetColumnValue(Columns.RemuneracaoInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.RemuneracaoInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("QuotaInicial")> _
    Public Property QuotaInicial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.QuotaInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.QuotaInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property QuotaInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.QuotaInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.QuotaInicial)
            If Not value Then
                SetColumnValue(Columns.QuotaInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.QuotaInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("ContribuicaoInicial")> _
    Public Property ContribuicaoInicial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.ContribuicaoInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ContribuicaoInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ContribuicaoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.ContribuicaoInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.ContribuicaoInicial)
            If Not value Then
                SetColumnValue(Columns.ContribuicaoInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.ContribuicaoInicial, 0)
            End If
        End Set
    End Property
    <XmlAttribute("CodigoSituacao")> _
    Public Property CodigoSituacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoSituacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoSituacao, value)
        End Set
    End Property

    ''' <summary>
    ''' A null DataEfeito reads as 1 January 1900. Use DataEfeitoHasValue to tell it from a real
    ''' date.
    ''' </summary>
    <XmlAttribute("DataEfeito")> _
    Public Property DataEfeito() As DateTime 
        Get
            Dim colvalue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEfeito)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            ' The setter stores any DateTime, the fallback date included. After that,
            ' DataEfeitoHasValue reports True even though DataEfeito reads the same as it would
            ' for a null.
            SetColumnValue(Columns.DataEfeito, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears the date. Setting True writes 1 January 1900 only when the column is
    ''' null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataEfeitoHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DataEfeito).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEfeito)
            If Not value Then
                SetColumnValue(Columns.DataEfeito, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.DataEfeito, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null Movimento reads as 0.
    ''' </summary>
    <XmlAttribute("Movimento")> _
    Public Property Movimento() As Int32 
        Get
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Movimento)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Movimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears Movimento to null. Setting True writes 0 only if the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MovimentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Movimento).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Int32? = GetColumnValue(Of Int32?)(Columns.Movimento)
            If Not value Then
                SetColumnValue(Columns.Movimento, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Movimento, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("NumeroDias")> _
    Public Property NumeroDias() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            ' Any Double is stored as given, fractions included, with no rounding here.
            SetColumnValue(Columns.NumeroDias, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeroDiasHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.NumeroDias).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
            If Not value Then
                SetColumnValue(Columns.NumeroDias, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.NumeroDias, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("HorarioParcial")> _
    Public Property HorarioParcial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.HorarioParcial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorarioParcial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorarioParcialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.HorarioParcial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.HorarioParcial)
            If Not value Then
                SetColumnValue(Columns.HorarioParcial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.HorarioParcial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("HorarioCompleto")> _
    Public Property HorarioCompleto() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.HorarioCompleto)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorarioCompleto, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorarioCompletoHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.HorarioCompleto).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.HorarioCompleto)
            If Not value Then
                SetColumnValue(Columns.HorarioCompleto, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.HorarioCompleto, 0)
            End If
        End Set
    End Property
    <XmlAttribute("CategoriaProfissonal")> _
    Public Property CategoriaProfissonal() As String
        Get
            Return GetColumnValue(Of String)(Columns.CategoriaProfissonal)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CategoriaProfissonal, value)
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Remuneracao111Valor")> _
    Public Property Remuneracao111Valor() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao111Valor, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Remuneracao111ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao111Valor).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor)
            If Not value Then
                SetColumnValue(Columns.Remuneracao111Valor, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Remuneracao111Valor, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Quota111Valor")> _
    Public Property Quota111Valor() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota111Valor)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Quota111Valor, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Quota111ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Quota111Valor).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota111Valor)
            If Not value Then
                SetColumnValue(Columns.Quota111Valor, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Quota111Valor, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Contribuicao111Valor")> _
    Public Property Contribuicao111Valor() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao111Valor)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao111Valor, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Contribuicao111ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao111Valor).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao111Valor)
            If Not value Then
                SetColumnValue(Columns.Contribuicao111Valor, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Contribuicao111Valor, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Remuneracao242Valor")> _
    Public Property Remuneracao242Valor() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao242Valor, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Remuneracao242ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao242Valor).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor)
            If Not value Then
                SetColumnValue(Columns.Remuneracao242Valor, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Remuneracao242Valor, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Quota242Valor")> _
    Public Property Quota242Valor() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota242Valor)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Quota242Valor, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Quota242ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Quota242Valor).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota242Valor)
            If Not value Then
                SetColumnValue(Columns.Quota242Valor, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Quota242Valor, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Contribuicao242Valor")> _
    Public Property Contribuicao242Valor() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao242Valor)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao242Valor, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Contribuicao242ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao242Valor).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao242Valor)
            If Not value Then
                SetColumnValue(Columns.Contribuicao242Valor, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Contribuicao242Valor, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Remuneracao")> _
    Public Property Remuneracao() As Double 
        Get
            ' Remuneracao, Quota and Contribuicao are stored and read independently. Setting one
            ' does not recompute the others.
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RemuneracaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
            If Not value Then
                SetColumnValue(Columns.Remuneracao, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Remuneracao, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Quota")> _
    Public Property Quota() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Quota, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property QuotaHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Quota).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota)
            If Not value Then
                SetColumnValue(Columns.Quota, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Quota, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Contribuicao")> _
    Public Property Contribuicao() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ContribuicaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao)
            If Not value Then
                SetColumnValue(Columns.Contribuicao, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Contribuicao, 0)
            End If
        End Set
    End Property
    <XmlAttribute("Utilizador")> _
    Public Property Utilizador() As String
        Get
            ' Utilizador is read as stored. It is not tied to the user name that Insert and Update
            ' pass to Save.
            Return GetColumnValue(Of String)(Columns.Utilizador)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Utilizador, value)
        End Set
    End Property

    ''' <summary>
    ''' A null CreatedOn reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime 
        Get
            Dim colvalue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                ' Example: a record whose CreatedOn is null reads the fallback date here, while
                ' CreatedOnHasValue reads False.
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Insert and Update both call this setter with their DateTime argument, so a row saved
            ' through either always gets a concrete CreatedOn.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears CreatedOn. Setting True writes 1 January 1900 only when it is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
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

    ''' <summary>
    ''' A null ModifiedOn reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime 
        Get
            Dim colvalue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Within this class, ModifiedOn changes only through this setter or
            ' ModifiedOnHasValue. Insert and Update reach it through this setter with the caller's
            ' argument.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears ModifiedOn. Setting True writes 1 January 1900 only when it is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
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
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Remuneracao123Valor")> _
    Public Property Remuneracao123Valor() As Double 
        Get
            ' Remuneracao123Valor uses the same null-to-0 read as the 111 and 242 columns, even
            ' though its column sits at index 47, after ModifiedBy.
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123Valor)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao123Valor, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Remuneracao123ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao123Valor).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123Valor)
            If Not value Then
                SetColumnValue(Columns.Remuneracao123Valor, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Remuneracao123Valor, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Quota123Valor")> _
    Public Property Quota123Valor() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota123Valor)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Quota123Valor, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Quota123ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Quota123Valor).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota123Valor)
            If Not value Then
                SetColumnValue(Columns.Quota123Valor, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Quota123Valor, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Contribuicao123Valor")> _
    Public Property Contribuicao123Valor() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao123Valor)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao123Valor, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Contribuicao123ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao123Valor).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao123Valor)
            If Not value Then
                SetColumnValue(Columns.Contribuicao123Valor, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Contribuicao123Valor, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Remuneracao123ValorInicial")> _
    Public Property Remuneracao123ValorInicial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao123ValorInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Remuneracao123ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Remuneracao123ValorInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Remuneracao123ValorInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Quota123ValorInicial")> _
    Public Property Quota123ValorInicial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota123ValorInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Quota123ValorInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Quota123ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Quota123ValorInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Quota123ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Quota123ValorInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Quota123ValorInicial, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0.
    ''' </summary>
    <XmlAttribute("Contribuicao123ValorInicial")> _
    Public Property Contribuicao123ValorInicial() As Double 
        Get
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao123ValorInicial)
            If colvalue.HasValue Then
                Return colvalue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao123ValorInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null. Setting True stores 0 only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Contribuicao123ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao123ValorInicial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao123ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Contribuicao123ValorInicial, Nothing)				
            ElseIf value And Not colvalue.HasValue Then
                ' Example: setting Contribuicao123ValorInicialHasValue = True on a null column
                ' writes 0. Contribuicao123ValorInicial then reads 0 and the flag reads True.
                SetColumnValue(Columns.Contribuicao123ValorInicial, 0)
            End If
        End Set
    End Property

#End Region


#Region "Inserts and Updates"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(varTipoLog As String,varFk_Escola As Int32,varAno As Int32,varMes As Int32,varFk_FicheiroCGA As Int32,varFk_FicheiroCGAValores As Int32,varFk_Pessoal As Int32,varNomeBeneficiario As String,varNumeroCGA As String,varCodigoSituacaoInicial As String,varDataEfeitoInicial As DateTime,varMovimentoInicial As Int32,varNumeroDiasInicial As Double,varHorarioParcialInicial As Double,varHorarioCompletoInicial As Double,varCategoriaProfissonalInicial As String,varRemuneracao111ValorInicial As Double,varQuota111ValorInicial As Double,varContribuicao111ValorInicial As Double,varRemuneracao242ValorInicial As Double,varQuota242ValorInicial As Double,varContribuicao242ValorInicial As Double,varRemuneracaoInicial As Double,varQuotaInicial As Double,varContribuicaoInicial As Double,varCodigoSituacao As String,varDataEfeito As DateTime,varMovimento As Int32,varNumeroDias As Double,varHorarioParcial As Double,varHorarioCompleto As Double,varCategoriaProfissonal As String,varRemuneracao111Valor As Double,varQuota111Valor As Double,varContribuicao111Valor As Double,varRemuneracao242Valor As Double,varQuota242Valor As Double,varContribuicao242Valor As Double,varRemuneracao As Double,varQuota As Double,varContribuicao As Double,varUtilizador As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varRemuneracao123Valor As Double,varQuota123Valor As Double,varContribuicao123Valor As Double,varRemuneracao123ValorInicial As Double,varQuota123ValorInicial As Double,varContribuicao123ValorInicial As Double)
	' New() sets defaults and marks the record new, so the Save below inserts.
	' PK_FicheiroCGAValorLOG is auto-increment and is not assigned here.
	Dim item As New FicheiroCGAValoresLOG()
	
	' Each assignment goes through the public property setter, so the column names used are those
	' held in Columns. No argument is checked on the way.
	item.TipoLog = varTipoLog
	
	' Every numeric and date argument is non-nullable, so Insert writes a concrete value to each
	' of those columns. No column is left null through this method, and only the string columns
	' can receive Nothing.
	item.Fk_Escola = varFk_Escola
	
	item.Ano = varAno
	
	item.Mes = varMes
	
	item.Fk_FicheiroCGA = varFk_FicheiroCGA
	
	item.Fk_FicheiroCGAValores = varFk_FicheiroCGAValores
	
	item.Fk_Pessoal = varFk_Pessoal
	
	item.NomeBeneficiario = varNomeBeneficiario
	
	item.NumeroCGA = varNumeroCGA
	
	item.CodigoSituacaoInicial = varCodigoSituacaoInicial
	
	' DateTime is a value type, so Nothing passed from Visual Basic arrives as the default
	' DateTime. That value, not null, is what the setter receives.
	item.DataEfeitoInicial = varDataEfeitoInicial
	
	item.MovimentoInicial = varMovimentoInicial
	
	' Doubles pass through unchanged. A 0 written here is stored as 0, and
	' NumeroDiasInicialHasValue then reports True.
	item.NumeroDiasInicial = varNumeroDiasInicial
	
	item.HorarioParcialInicial = varHorarioParcialInicial
	
	item.HorarioCompletoInicial = varHorarioCompletoInicial
	
	item.CategoriaProfissonalInicial = varCategoriaProfissonalInicial
	
	item.Remuneracao111ValorInicial = varRemuneracao111ValorInicial
	
	item.Quota111ValorInicial = varQuota111ValorInicial
	
	item.Contribuicao111ValorInicial = varContribuicao111ValorInicial
	
	item.Remuneracao242ValorInicial = varRemuneracao242ValorInicial
	
	item.Quota242ValorInicial = varQuota242ValorInicial
	
	item.Contribuicao242ValorInicial = varContribuicao242ValorInicial
	
	item.RemuneracaoInicial = varRemuneracaoInicial
	
	item.QuotaInicial = varQuotaInicial
	
	item.ContribuicaoInicial = varContribuicaoInicial
	
	item.CodigoSituacao = varCodigoSituacao
	
	item.DataEfeito = varDataEfeito
	
	item.Movimento = varMovimento
	
	item.NumeroDias = varNumeroDias
	
	item.HorarioParcial = varHorarioParcial
	
	item.HorarioCompleto = varHorarioCompleto
	
	item.CategoriaProfissonal = varCategoriaProfissonal
	
	item.Remuneracao111Valor = varRemuneracao111Valor
	
	item.Quota111Valor = varQuota111Valor
	
	item.Contribuicao111Valor = varContribuicao111Valor
	
	item.Remuneracao242Valor = varRemuneracao242Valor
	
	item.Quota242Valor = varQuota242Valor
	
	item.Contribuicao242Valor = varContribuicao242Valor
	
	item.Remuneracao = varRemuneracao
	
	item.Quota = varQuota
	
	item.Contribuicao = varContribuicao
	
	item.Utilizador = varUtilizador
	
	' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy come from the arguments as given. Insert
	' sets no timestamp or author of its own.
	item.CreatedOn = varCreatedOn
	
	item.CreatedBy = varCreatedBy
	
	item.ModifiedOn = varModifiedOn
	
	item.ModifiedBy = varModifiedBy
	
	item.Remuneracao123Valor = varRemuneracao123Valor
	
	item.Quota123Valor = varQuota123Valor
	
	item.Contribuicao123Valor = varContribuicao123Valor
	
	item.Remuneracao123ValorInicial = varRemuneracao123ValorInicial
	
	item.Quota123ValorInicial = varQuota123ValorInicial
	
	item.Contribuicao123ValorInicial = varContribuicao123ValorInicial
	
	    ' Inside a web request, the signed-in user's name goes to Save. Outside one, the name
	    ' comes from the current thread's principal instead.
	    If System.Web.HttpContext.Current IsNot Nothing Then
            ' Save runs only after every column has been assigned, so the new row carries all the
            ' argument values. The identity name is a separate argument to Save and is not one of
            ' the columns assigned above.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Outside a web request, the current thread's principal supplies the name, and
            ' whatever name it holds is passed as is.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(varPk_FicheiroCGAValorLOG As Integer,varTipoLog As String,varFk_Escola As Int32,varAno As Int32,varMes As Int32,varFk_FicheiroCGA As Int32,varFk_FicheiroCGAValores As Int32,varFk_Pessoal As Int32,varNomeBeneficiario As String,varNumeroCGA As String,varCodigoSituacaoInicial As String,varDataEfeitoInicial As DateTime,varMovimentoInicial As Int32,varNumeroDiasInicial As Double,varHorarioParcialInicial As Double,varHorarioCompletoInicial As Double,varCategoriaProfissonalInicial As String,varRemuneracao111ValorInicial As Double,varQuota111ValorInicial As Double,varContribuicao111ValorInicial As Double,varRemuneracao242ValorInicial As Double,varQuota242ValorInicial As Double,varContribuicao242ValorInicial As Double,varRemuneracaoInicial As Double,varQuotaInicial As Double,varContribuicaoInicial As Double,varCodigoSituacao As String,varDataEfeito As DateTime,varMovimento As Int32,varNumeroDias As Double,varHorarioParcial As Double,varHorarioCompleto As Double,varCategoriaProfissonal As String,varRemuneracao111Valor As Double,varQuota111Valor As Double,varContribuicao111Valor As Double,varRemuneracao242Valor As Double,varQuota242Valor As Double,varContribuicao242Valor As Double,varRemuneracao As Double,varQuota As Double,varContribuicao As Double,varUtilizador As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varRemuneracao123Valor As Double,varQuota123Valor As Double,varContribuicao123Valor As Double,varRemuneracao123ValorInicial As Double,varQuota123ValorInicial As Double,varContribuicao123ValorInicial As Double)
	' No row is loaded first. Every column of the row named by varPk_FicheiroCGAValorLOG is
	' overwritten with the arguments, including CreatedOn and CreatedBy. Callers must pass the
	' stored value for any column they mean to keep.
	Dim item As New FicheiroCGAValoresLOG()
	
		' The key selects the row to write over. All the following assignments replace that row's
		' values.
		item.Pk_FicheiroCGAValorLOG = varPk_FicheiroCGAValorLOG
	
		item.TipoLog = varTipoLog
	
		' The numeric and date parameters are not nullable, so Update cannot put null back into a
		' column. A caller that read 0 or 1 January 1900 from a null column writes that value as
		' real data.
		item.Fk_Escola = varFk_Escola
	
		item.Ano = varAno
	
		item.Mes = varMes
	
		item.Fk_FicheiroCGA = varFk_FicheiroCGA
	
		item.Fk_FicheiroCGAValores = varFk_FicheiroCGAValores
	
		item.Fk_Pessoal = varFk_Pessoal
	
		item.NomeBeneficiario = varNomeBeneficiario
	
		item.NumeroCGA = varNumeroCGA
	
		item.CodigoSituacaoInicial = varCodigoSituacaoInicial
	
		item.DataEfeitoInicial = varDataEfeitoInicial
	
		item.MovimentoInicial = varMovimentoInicial
	
		item.NumeroDiasInicial = varNumeroDiasInicial
	
		item.HorarioParcialInicial = varHorarioParcialInicial
	
		item.HorarioCompletoInicial = varHorarioCompletoInicial
	
		item.CategoriaProfissonalInicial = varCategoriaProfissonalInicial
	
		item.Remuneracao111ValorInicial = varRemuneracao111ValorInicial
	
		item.Quota111ValorInicial = varQuota111ValorInicial
	
		item.Contribuicao111ValorInicial = varContribuicao111ValorInicial
	
		item.Remuneracao242ValorInicial = varRemuneracao242ValorInicial
	
		item.Quota242ValorInicial = varQuota242ValorInicial
	
		item.Contribuicao242ValorInicial = varContribuicao242ValorInicial
	
		item.RemuneracaoInicial = varRemuneracaoInicial
	
		item.QuotaInicial = varQuotaInicial
	
		item.ContribuicaoInicial = varContribuicaoInicial
	
		item.CodigoSituacao = varCodigoSituacao
	
		item.DataEfeito = varDataEfeito
	
		item.Movimento = varMovimento
	
		item.NumeroDias = varNumeroDias
	
		item.HorarioParcial = varHorarioParcial
	
		item.HorarioCompleto = varHorarioCompleto
	
		item.CategoriaProfissonal = varCategoriaProfissonal
	
		item.Remuneracao111Valor = varRemuneracao111Valor
	
		item.Quota111Valor = varQuota111Valor
	
		item.Contribuicao111Valor = varContribuicao111Valor
	
		item.Remuneracao242Valor = varRemuneracao242Valor
	
		item.Quota242Valor = varQuota242Valor
	
		item.Contribuicao242Valor = varContribuicao242Valor
	
		item.Remuneracao = varRemuneracao
	
		item.Quota = varQuota
	
		item.Contribuicao = varContribuicao
	
		' Utilizador, CreatedBy and ModifiedBy are strings, so unlike the numeric and date columns
		' they can receive Nothing through this method.
		item.Utilizador = varUtilizador
	
		item.CreatedOn = varCreatedOn
	
		item.CreatedBy = varCreatedBy
	
		' ModifiedOn is taken from the argument, not from the clock, so the caller decides what
		' time is recorded on the updated row.
		item.ModifiedOn = varModifiedOn
	
		item.ModifiedBy = varModifiedBy
	
		item.Remuneracao123Valor = varRemuneracao123Valor
	
		item.Quota123Valor = varQuota123Valor
	
		item.Contribuicao123Valor = varContribuicao123Valor
	
		item.Remuneracao123ValorInicial = varRemuneracao123ValorInicial
	
		item.Quota123ValorInicial = varQuota123ValorInicial
	
		item.Contribuicao123ValorInicial = varContribuicao123ValorInicial
	
	    ' The constructor above calls MarkNew. Without clearing IsNew here, Save would insert a
	    ' second row instead of writing over the row whose key was just set.
	    item.IsNew = False
	
	    ' The user name passed to Save is chosen the same way as in Insert: the web request user
	    ' first, then the thread principal.
	    If System.Web.HttpContext.Current IsNot Nothing Then
            ' Save comes after IsNew is cleared and after every column has been assigned. Calling
            ' it earlier would write a row with only some of the arguments applied.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region


#Region "Typed Columns"

    ''' <summary>
    ''' The typed accessors below map one to one onto the Columns.Add order, from index 0 for the
    ''' key to index 52 for Contribuicao123ValorInicial.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FicheiroCGAValorLOGColumn() As TableSchema.TableColumn
        Get
            ' Each typed accessor reads Schema.Columns by position, so it returns the right column
            ' only while the Columns.Add calls in GetTableSchema keep their present order.
            ' Inserting, removing or reordering a column there shifts every index after it.
            Return Schema.Columns(0)
        End Get
    End Property


    ''' <summary>
    ''' TipoLogColumn and the accessors after it return the TableColumn object, not a value, so
    ''' callers get the DataType, MaxLength and ColumnName declared in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
        Get
            ' Going through Schema means this works before any record exists, since Schema builds
            ' the table on first use.
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            ' Index 2 must match the third Add in GetTableSchema, the one that declares FK_Escola.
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


    Public Shared ReadOnly Property Fk_FicheiroCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_FicheiroCGAValoresColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is FK_Pessoal, the last of the four FK_ columns.
            Return Schema.Columns(7)
        End Get
    End Property


    Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property


    Public Shared ReadOnly Property NumeroCGAColumn() As TableSchema.TableColumn
        Get
            ' Index 9 is NumeroCGA, the last column before the Inicial block.
            Return Schema.Columns(9)
        End Get
    End Property


    Public Shared ReadOnly Property CodigoSituacaoInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 10 opens the Inicial block, which these accessors follow through index 25.
            Return Schema.Columns(10)
        End Get
    End Property


    Public Shared ReadOnly Property DataEfeitoInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 11 holds the first date column. Its counterpart DataEfeito is at 27, sixteen
            ' places later, like every Inicial pair in the 10 to 41 range.
            Return Schema.Columns(11)
        End Get
    End Property


    Public Shared ReadOnly Property MovimentoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property


    Public Shared ReadOnly Property NumeroDiasInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property


    Public Shared ReadOnly Property HorarioParcialInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property


    Public Shared ReadOnly Property HorarioCompletoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property


    Public Shared ReadOnly Property CategoriaProfissonalInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property


    Public Shared ReadOnly Property Remuneracao111ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property


    Public Shared ReadOnly Property Quota111ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property


    Public Shared ReadOnly Property Contribuicao111ValorInicialColumn() As TableSchema.TableColumn
        Get
            ' Indexes 17 to 19 are the 111 Inicial group, and the 242 Inicial group follows at 20
            ' to 22.
            Return Schema.Columns(19)
        End Get
    End Property


    Public Shared ReadOnly Property Remuneracao242ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property


    Public Shared ReadOnly Property Quota242ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property


    Public Shared ReadOnly Property Contribuicao242ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property


    Public Shared ReadOnly Property RemuneracaoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property


    Public Shared ReadOnly Property QuotaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property


    Public Shared ReadOnly Property ContribuicaoInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 25 ends the Inicial block. The next accessor starts the counterparts.
            Return Schema.Columns(25)
        End Get
    End Property


    Public Shared ReadOnly Property CodigoSituacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property


    Public Shared ReadOnly Property DataEfeitoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property


    Public Shared ReadOnly Property MovimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property


    Public Shared ReadOnly Property NumeroDiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property


    Public Shared ReadOnly Property HorarioParcialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property


    Public Shared ReadOnly Property HorarioCompletoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property


    Public Shared ReadOnly Property CategoriaProfissonalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property


    Public Shared ReadOnly Property Remuneracao111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property


    Public Shared ReadOnly Property Quota111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property


    Public Shared ReadOnly Property Contribuicao111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property


    Public Shared ReadOnly Property Remuneracao242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property


    Public Shared ReadOnly Property Quota242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property


    Public Shared ReadOnly Property Contribuicao242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property


    Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property


    Public Shared ReadOnly Property QuotaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property


    Public Shared ReadOnly Property ContribuicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property


    Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
        Get
            ' Index 42, Utilizador, begins the run of Utilizador, Created and Modified columns
            ' that ends with ModifiedBy at 46.
            Return Schema.Columns(42)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(44)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(45)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 46 is ModifiedBy. The 123 columns come after it.
            Return Schema.Columns(46)
        End Get
    End Property


    Public Shared ReadOnly Property Remuneracao123ValorColumn() As TableSchema.TableColumn
        Get
            ' Indexes 47 to 52 belong to the six 123 columns added after ModifiedBy. Their order
            ' here must follow the order in GetTableSchema.
            Return Schema.Columns(47)
        End Get
    End Property


    Public Shared ReadOnly Property Quota123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(48)
        End Get
    End Property


    Public Shared ReadOnly Property Contribuicao123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(49)
        End Get
    End Property


    Public Shared ReadOnly Property Remuneracao123ValorInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 50 is the first of the three 123 Inicial columns, which sit outside the 10 to
            ' 25 Inicial block.
            Return Schema.Columns(50)
        End Get
    End Property


    Public Shared ReadOnly Property Quota123ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(51)
        End Get
    End Property


    Public Shared ReadOnly Property Contribuicao123ValorInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 52 is the highest. The schema holds 53 columns, so any larger index would be
            ' past the end of Schema.Columns.
            Return Schema.Columns(52)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used by every property accessor. The PK_ and FK_ entries
    ''' keep the database spelling, which differs in case from the property names.
    ''' </summary>
    Public Structure Columns
	
	     ''' <summary>
	     ''' A Visual Basic Structure must declare at least one instance member to compile, and this
	     ''' field meets that rule.
	     ''' </summary>
	     Dim x As Integer
	
        ''' <summary>
        ''' These fields are Shared but not ReadOnly, so assigning to one would redirect every
        ''' accessor that uses it to another column name.
        ''' </summary>
        Public Shared Pk_FicheiroCGAValorLOG As String = "PK_FicheiroCGAValorLOG"
        ''' <summary>
        ''' Each string equals the ColumnName set for that column in GetTableSchema. The property
        ''' accessors pass these names to GetColumnValue and SetColumnValue, so a field and its
        ''' schema entry have to change together.
        ''' </summary>
        Public Shared TipoLog As String = "TipoLog"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared Fk_FicheiroCGA As String = "FK_FicheiroCGA"
        Public Shared Fk_FicheiroCGAValores As String = "FK_FicheiroCGAValores"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared NomeBeneficiario As String = "NomeBeneficiario"
        Public Shared NumeroCGA As String = "NumeroCGA"
        ''' <summary>
        ''' The Inicial names keep the order of the schema's Inicial block, though the property
        ''' accessors look them up by name rather than by position.
        ''' </summary>
        Public Shared CodigoSituacaoInicial As String = "CodigoSituacaoInicial"
        Public Shared DataEfeitoInicial As String = "DataEfeitoInicial"
        Public Shared MovimentoInicial As String = "MovimentoInicial"
        Public Shared NumeroDiasInicial As String = "NumeroDiasInicial"
        Public Shared HorarioParcialInicial As String = "HorarioParcialInicial"
        Public Shared HorarioCompletoInicial As String = "HorarioCompletoInicial"
        Public Shared CategoriaProfissonalInicial As String = "CategoriaProfissonalInicial"
        Public Shared Remuneracao111ValorInicial As String = "Remuneracao111ValorInicial"
        Public Shared Quota111ValorInicial As String = "Quota111ValorInicial"
        Public Shared Contribuicao111ValorInicial As String = "Contribuicao111ValorInicial"
        Public Shared Remuneracao242ValorInicial As String = "Remuneracao242ValorInicial"
        Public Shared Quota242ValorInicial As String = "Quota242ValorInicial"
        Public Shared Contribuicao242ValorInicial As String = "Contribuicao242ValorInicial"
        Public Shared RemuneracaoInicial As String = "RemuneracaoInicial"
        Public Shared QuotaInicial As String = "QuotaInicial"
        Public Shared ContribuicaoInicial As String = "ContribuicaoInicial"
        Public Shared CodigoSituacao As String = "CodigoSituacao"
        Public Shared DataEfeito As String = "DataEfeito"
        Public Shared Movimento As String = "Movimento"
        Public Shared NumeroDias As String = "NumeroDias"
        Public Shared HorarioParcial As String = "HorarioParcial"
        Public Shared HorarioCompleto As String = "HorarioCompleto"
        Public Shared CategoriaProfissonal As String = "CategoriaProfissonal"
        Public Shared Remuneracao111Valor As String = "Remuneracao111Valor"
        Public Shared Quota111Valor As String = "Quota111Valor"
        Public Shared Contribuicao111Valor As String = "Contribuicao111Valor"
        Public Shared Remuneracao242Valor As String = "Remuneracao242Valor"
        Public Shared Quota242Valor As String = "Quota242Valor"
        Public Shared Contribuicao242Valor As String = "Contribuicao242Valor"
        Public Shared Remuneracao As String = "Remuneracao"
        Public Shared Quota As String = "Quota"
        Public Shared Contribuicao As String = "Contribuicao"
        ''' <summary>
        ''' Utilizador and the Created and Modified names sit between the plain columns and the 123
        ''' columns, as they do in the schema.
        ''' </summary>
        Public Shared Utilizador As String = "Utilizador"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' The six 123 names are listed last, matching their late position in the schema. Their
        ''' order in this structure has no effect on lookups by name.
        ''' </summary>
        Public Shared Remuneracao123Valor As String = "Remuneracao123Valor"
        Public Shared Quota123Valor As String = "Quota123Valor"
        Public Shared Contribuicao123Valor As String = "Contribuicao123Valor"
        Public Shared Remuneracao123ValorInicial As String = "Remuneracao123ValorInicial"
        Public Shared Quota123ValorInicial As String = "Quota123ValorInicial"
        Public Shared Contribuicao123ValorInicial As String = "Contribuicao123ValorInicial"
    End Structure
#End Region


End Class
End Namespace
