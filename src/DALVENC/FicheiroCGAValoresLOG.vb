Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' Log record for the FicheiroCGAValoresLOG table in schema dbo. Each instance is one row, and
''' column access goes through the ActiveRecord base using the names in Columns.
''' </summary>
<Serializable()> _
Public Class FicheiroCGAValoresLOG
    Inherits ActiveRecord(Of FicheiroCGAValoresLOG)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' The schema is built before defaults are set, because defaults and column values are looked
    ''' up through it. MarkNew makes the first Save an insert.
    ''' </summary>
    Public Sub New()
        ' Must run before InitSetDefaults. With no schema there are no columns to give defaults
        ' to.
        SetSQLProps()
        ' Defaults go through the private wrapper, which New(keyID) and New(columnName,
        ' columnValue) also call. A change to how defaults are set therefore needs to be made only
        ' in InitSetDefaults to reach all three of those constructors. New(Boolean) does not call
        ' the wrapper, so it is not covered by such a change.
        InitSetDefaults()
        ' MarkNew comes after the defaults, so the values just written belong to a row that is not
        ' stored yet. Insert builds its item with this constructor and relies on this mark to make
        ' its Save an insert rather than an update.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Defaults are applied only when useDatabaseDefaults is True, through ForceDefaults. With
    ''' False no defaults are set at all, unlike the parameterless constructor.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        ' Every constructor starts with this call. After the first build, the guard in
        ' GetTableSchema makes it return without touching the shared schema, so repeating it per
        ' instance costs one check.
        SetSQLProps()
        ' useDatabaseDefaults is the only switch in this constructor. For example, New(False)
        ' followed by setting TipoLog and calling Save stores a row in which no column received a
        ' value from this class except TipoLog. New(True) runs the base default step first.
        If useDatabaseDefaults Then
            ' Defaults here come from ForceDefaults, not from the SetDefaults call behind
            ' InitSetDefaults. New(True) and New() therefore go through different base calls. Do
            ' not assume the two start from the same column values without checking both base
            ' methods.
            ForceDefaults()
        End If
        ' The object is new in both branches, so Save inserts it.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wrapper so each constructor that wants defaults calls the same place.
    ''' </summary>
    Private Sub InitSetDefaults()
        ' SetDefaults belongs to the base class, and this wrapper adds nothing around it.
        ' Wrapping, replacing or extending this call changes the starting values of three
        ' constructors at once.
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID. Defaults are set first and are replaced by
    ''' whatever the load returns.
    ''' </summary>
    Public Sub New(keyID As Object)
        ' The schema comes first because both the defaults and the key lookup need the column
        ' list. keyID is typed Object, so nothing here checks that it is an Integer before it is
        ' matched against the Int32 key column.
        SetSQLProps()
        ' Defaults are written before the load. If the order were reversed, SetDefaults would run
        ' after LoadByKey and overwrite the values just read from the stored row.
        InitSetDefaults()
        ' The object is not marked new here, so a loaded row is saved back as that row.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column. columnName must be one of the Columns strings, for example
    ''' Columns.Fk_Pessoal.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        ' Same startup order as New(keyID): first the schema, then the defaults, then the load.
        SetSQLProps()
        ' Defaults again come before the load, so the values LoadByParam reads win over them.
        InitSetDefaults()
        ' Take columnName from the Columns structure. For the key and the foreign keys, the column
        ' names use upper-case PK_ and FK_ while the property names use Pk_ and Fk_, so the text
        ' "Fk_Escola" differs from the declared "FK_Escola". Like New(keyID), this constructor
        ' does not call MarkNew.
        LoadByParam(columnName,columnValue)
    End Sub

    ''' <summary>
    ''' Shared, so Schema and every constructor can make sure the schema exists before any instance
    ''' uses it.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' GetTableSchema is Private, so this Protected Shared method is how the constructors, the
        ' Schema property and any subclass trigger the build. It is Shared because the schema
        ' belongs to the type, not to one instance.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

	''' <summary>
	''' The schema is built lazily on first access. Typed Column properties and CreateQuery all go
	''' through here, so they work before any instance exists.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema has run once.
            If BaseSchema Is Nothing Then
                ' This branch runs only when Schema is read before any constructor or other caller
                ' has built the schema. Once GetTableSchema has assigned BaseSchema, the test is
                ' False and this line is skipped.
                SetSQLProps()
            End If
            ' Every caller receives the one shared Table object. The typed Column properties index
            ' straight into its Columns collection, so they return the same TableColumn instances
            ' GetTableSchema created.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the column list once. The IsSchemaInitialized guard keeps it from being built and
    ''' registered again on later calls.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The entire build is inside this test. When the schema is already initialized, nothing is
        ' created, nothing is registered with the provider a second time, and BaseSchema keeps the
        ' object from the first build.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("FicheiroCGAValoresLOG", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            ' A new, empty collection is in place before the first Add, so the key lands at index
            ' 0 and the remaining 48 columns follow in Add order.
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            ' Queries for this table are qualified with dbo.
            tblSchema.SchemaName = "dbo"
            'columns
            Dim colvarPkFicheiroCGAValoresLOG As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' The primary key column. AutoIncrement with IsNullable False means the database
            ' always supplies it on insert.
            colvarPkFicheiroCGAValoresLOG.ColumnName = "PK_FicheiroCGAValoresLOG"
            ' The key is Int32, matching the Integer property Pk_FicheiroCGAValoresLOG and the
            ' Integer first parameter of Update. Neither can carry a value above Integer.MaxValue.
            colvarPkFicheiroCGAValoresLOG.DataType = DbType.Int32
            ' MaxLength 0 is used for every Int32, Double and DateTime column in this schema. Only
            ' the AnsiString columns have a length, and those lengths are 255, 50 or 250.
            colvarPkFicheiroCGAValoresLOG.MaxLength = 0
            ' Because the database generates the key, Insert sets every column except this one.
            colvarPkFicheiroCGAValoresLOG.AutoIncrement = True
            colvarPkFicheiroCGAValoresLOG.IsNullable = False
            ' This is the only column in the schema with IsPrimaryKey True. New(keyID) loads by
            ' it, and Update names its target row through it.
            colvarPkFicheiroCGAValoresLOG.IsPrimaryKey = True
            colvarPkFicheiroCGAValoresLOG.IsForeignKey = False
            ' IsReadOnly is False here and on every other column, including this auto-increment
            ' key, so the schema marks no column as write-protected.
            colvarPkFicheiroCGAValoresLOG.IsReadOnly = False

            ' This is the first Add, so the key takes index 0, the position
            ' Pk_FicheiroCGAValoresLOGColumn reads.
            tblSchema.Columns.Add(colvarPkFicheiroCGAValoresLOG)

            ' Each Add fixes the column's position, and the typed Column properties below read by
            ' that position (TipoLog is index 1). Inserting or reordering a column here shifts
            ' every index after it.
            Dim colvarTipoLog As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTipoLog.ColumnName = "TipoLog"
            colvarTipoLog.DataType = DbType.AnsiString
            ' TipoLog is non-Unicode text of up to 255 characters.
            colvarTipoLog.MaxLength = 255
            colvarTipoLog.AutoIncrement = False
            ' Every column except the key is declared nullable. Text columns show a null as
            ' Nothing through their String properties. Numeric and date columns show it as 0, 0.0
            ' or 1900-01-01, and only the paired HasValue property reveals that the column is
            ' null.
            colvarTipoLog.IsNullable = True
            colvarTipoLog.IsPrimaryKey = False
            colvarTipoLog.IsForeignKey = False
            colvarTipoLog.IsReadOnly = False

            ' The second Add, so TipoLog is index 1, the value TipoLogColumn returns.
            tblSchema.Columns.Add(colvarTipoLog)

            ' All FK_ columns are declared with IsForeignKey False, so this schema records no
            ' relation to other tables for them.
            Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' The column is declared with upper-case FK_. Columns.Fk_Escola holds exactly this
            ' text, and both the getter and the setter look the column up with that string, so the
            ' two must be edited together.
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False

            ' Index 2, read by Fk_EscolaColumn.
            tblSchema.Columns.Add(colvarFkEscola)

            ' Ano and Mes are nullable integers. Nothing in this class limits Mes to 1–12 or Ano
            ' to a range.
            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False

            ' Ano and Mes are added one after the other as indexes 3 and 4.
            tblSchema.Columns.Add(colvarAno)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False

            ' Index 4, read by MesColumn. Fk_FicheiroCGA follows at index 5.
            tblSchema.Columns.Add(colvarMes)

            ' FK_FicheiroCGA and FK_FicheiroCGAValores are separate keys. Both are nullable and
            ' neither is linked here.
            Dim colvarFkFicheiroCGA As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkFicheiroCGA.ColumnName = "FK_FicheiroCGA"
            colvarFkFicheiroCGA.DataType = DbType.Int32
            colvarFkFicheiroCGA.MaxLength = 0
            colvarFkFicheiroCGA.AutoIncrement = False
            colvarFkFicheiroCGA.IsNullable = True
            colvarFkFicheiroCGA.IsPrimaryKey = False
            colvarFkFicheiroCGA.IsForeignKey = False
            colvarFkFicheiroCGA.IsReadOnly = False

            ' Index 5, read by Fk_FicheiroCGAColumn.
            tblSchema.Columns.Add(colvarFkFicheiroCGA)

            Dim colvarFkFicheiroCGAValores As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkFicheiroCGAValores.ColumnName = "FK_FicheiroCGAValores"
            colvarFkFicheiroCGAValores.DataType = DbType.Int32
            colvarFkFicheiroCGAValores.MaxLength = 0
            colvarFkFicheiroCGAValores.AutoIncrement = False
            colvarFkFicheiroCGAValores.IsNullable = True
            colvarFkFicheiroCGAValores.IsPrimaryKey = False
            colvarFkFicheiroCGAValores.IsForeignKey = False
            colvarFkFicheiroCGAValores.IsReadOnly = False

            ' Index 6, read by Fk_FicheiroCGAValoresColumn.
            tblSchema.Columns.Add(colvarFkFicheiroCGAValores)

            Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Like the other FK_ columns, this one is Int32 and nullable, and its property reads a
            ' null as 0.
            colvarFkPessoal.ColumnName = "FK_Pessoal"
            colvarFkPessoal.DataType = DbType.Int32
            colvarFkPessoal.MaxLength = 0
            colvarFkPessoal.AutoIncrement = False
            colvarFkPessoal.IsNullable = True
            colvarFkPessoal.IsPrimaryKey = False
            colvarFkPessoal.IsForeignKey = False
            colvarFkPessoal.IsReadOnly = False

            ' Index 7, read by Fk_PessoalColumn. The two text columns NomeBeneficiario and
            ' NumeroCGA follow at indexes 8 and 9.
            tblSchema.Columns.Add(colvarFkPessoal)

            ' NomeBeneficiario holds up to 255 non-Unicode characters.
            Dim colvarNomeBeneficiario As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
            colvarNomeBeneficiario.DataType = DbType.AnsiString
            colvarNomeBeneficiario.MaxLength = 255
            colvarNomeBeneficiario.AutoIncrement = False
            colvarNomeBeneficiario.IsNullable = True
            colvarNomeBeneficiario.IsPrimaryKey = False
            colvarNomeBeneficiario.IsForeignKey = False
            colvarNomeBeneficiario.IsReadOnly = False

            tblSchema.Columns.Add(colvarNomeBeneficiario)

            ' NumeroCGA is text of at most 50 characters, not a number.
            Dim colvarNumeroCGA As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNumeroCGA.ColumnName = "NumeroCGA"
            colvarNumeroCGA.DataType = DbType.AnsiString
            colvarNumeroCGA.MaxLength = 50
            colvarNumeroCGA.AutoIncrement = False
            colvarNumeroCGA.IsNullable = True
            colvarNumeroCGA.IsPrimaryKey = False
            colvarNumeroCGA.IsForeignKey = False
            colvarNumeroCGA.IsReadOnly = False

            ' Index 9, the last column before the Inicial block starts at index 10.
            tblSchema.Columns.Add(colvarNumeroCGA)

            ' Columns ending in Inicial hold the figure before the change. The same names without
            ' the suffix, from CodigoSituacao on, hold the figure after it.
            Dim colvarCodigoSituacaoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCodigoSituacaoInicial.ColumnName = "CodigoSituacaoInicial"
            colvarCodigoSituacaoInicial.DataType = DbType.AnsiString
            ' The 50-character limit matches CodigoSituacao at index 26, so a value copied from
            ' one column to the other fits in both.
            colvarCodigoSituacaoInicial.MaxLength = 50
            colvarCodigoSituacaoInicial.AutoIncrement = False
            colvarCodigoSituacaoInicial.IsNullable = True
            colvarCodigoSituacaoInicial.IsPrimaryKey = False
            colvarCodigoSituacaoInicial.IsForeignKey = False
            colvarCodigoSituacaoInicial.IsReadOnly = False

            ' Index 10, the first column of the Inicial block.
            tblSchema.Columns.Add(colvarCodigoSituacaoInicial)

            ' Both effect dates are nullable DateTime. The properties read a null one as
            ' 1900-01-01.
            Dim colvarDataEfeitoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDataEfeitoInicial.ColumnName = "DataEfeitoInicial"
            colvarDataEfeitoInicial.DataType = DbType.DateTime
            colvarDataEfeitoInicial.MaxLength = 0
            colvarDataEfeitoInicial.AutoIncrement = False
            colvarDataEfeitoInicial.IsNullable = True
            colvarDataEfeitoInicial.IsPrimaryKey = False
            colvarDataEfeitoInicial.IsForeignKey = False
            colvarDataEfeitoInicial.IsReadOnly = False

            tblSchema.Columns.Add(colvarDataEfeitoInicial)

            Dim colvarMovimentoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarMovimentoInicial.ColumnName = "MovimentoInicial"
            ' Movimento values are Int32, while the neighbouring day and hour counts are Double. A
            ' fractional value such as 2.5 fits NumeroDiasInicial but cannot be held by
            ' MovimentoInicial or by the Integer property that wraps it.
            colvarMovimentoInicial.DataType = DbType.Int32
            colvarMovimentoInicial.MaxLength = 0
            colvarMovimentoInicial.AutoIncrement = False
            colvarMovimentoInicial.IsNullable = True
            colvarMovimentoInicial.IsPrimaryKey = False
            colvarMovimentoInicial.IsForeignKey = False
            colvarMovimentoInicial.IsReadOnly = False

            tblSchema.Columns.Add(colvarMovimentoInicial)

            ' Day and hour counts are Double, so fractional values such as 15.5 days can be
            ' stored.
            Dim colvarNumeroDiasInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNumeroDiasInicial.ColumnName = "NumeroDiasInicial"
            colvarNumeroDiasInicial.DataType = DbType.Double
            colvarNumeroDiasInicial.MaxLength = 0
            colvarNumeroDiasInicial.AutoIncrement = False
            colvarNumeroDiasInicial.IsNullable = True
            colvarNumeroDiasInicial.IsPrimaryKey = False
            colvarNumeroDiasInicial.IsForeignKey = False
            colvarNumeroDiasInicial.IsReadOnly = False

            ' Index 13, read by NumeroDiasInicialColumn.
            tblSchema.Columns.Add(colvarNumeroDiasInicial)

            Dim colvarHorarioParcialInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarHorarioParcialInicial.ColumnName = "HorarioParcialInicial"
            colvarHorarioParcialInicial.DataType = DbType.Double
            colvarHorarioParcialInicial.MaxLength = 0
            colvarHorarioParcialInicial.AutoIncrement = False
            colvarHorarioParcialInicial.IsNullable = True
            colvarHorarioParcialInicial.IsPrimaryKey = False
            colvarHorarioParcialInicial.IsForeignKey = False
            colvarHorarioParcialInicial.IsReadOnly = False

            tblSchema.Columns.Add(colvarHorarioParcialInicial)

            Dim colvarHorarioCompletoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarHorarioCompletoInicial.ColumnName = "HorarioCompletoInicial"
            colvarHorarioCompletoInicial.DataType = DbType.Double
            colvarHorarioCompletoInicial.MaxLength = 0
            colvarHorarioCompletoInicial.AutoIncrement = False
            colvarHorarioCompletoInicial.IsNullable = True
            colvarHorarioCompletoInicial.IsPrimaryKey = False
            colvarHorarioCompletoInicial.IsForeignKey = False
            colvarHorarioCompletoInicial.IsReadOnly = False

            tblSchema.Columns.Add(colvarHorarioCompletoInicial)

            ' The column name is spelled CategoriaProfissonal. The property and the Columns string
            ' must keep the same spelling.
            Dim colvarCategoriaProfissonalInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCategoriaProfissonalInicial.ColumnName = "CategoriaProfissonalInicial"
            colvarCategoriaProfissonalInicial.DataType = DbType.AnsiString
            ' 255 characters, the longest text limit in this schema. TipoLog, NomeBeneficiario,
            ' CategoriaProfissonal and Utilizador share it.
            colvarCategoriaProfissonalInicial.MaxLength = 255
            colvarCategoriaProfissonalInicial.AutoIncrement = False
            colvarCategoriaProfissonalInicial.IsNullable = True
            colvarCategoriaProfissonalInicial.IsPrimaryKey = False
            colvarCategoriaProfissonalInicial.IsForeignKey = False
            colvarCategoriaProfissonalInicial.IsReadOnly = False

            ' Index 16. The nine Double amount columns that follow take indexes 17 to 25.
            tblSchema.Columns.Add(colvarCategoriaProfissonalInicial)

            ' The 111 and 242 groups each carry remuneration, quota and contribution in that
            ' order, followed by the unnumbered trio. The same layout is repeated for the final
            ' values from index 33.
            Dim colvarRemuneracao111ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarRemuneracao111ValorInicial.ColumnName = "Remuneracao111ValorInicial"
            colvarRemuneracao111ValorInicial.DataType = DbType.Double
            colvarRemuneracao111ValorInicial.MaxLength = 0
            colvarRemuneracao111ValorInicial.AutoIncrement = False
            colvarRemuneracao111ValorInicial.IsNullable = True
            colvarRemuneracao111ValorInicial.IsPrimaryKey = False
            colvarRemuneracao111ValorInicial.IsForeignKey = False
            colvarRemuneracao111ValorInicial.IsReadOnly = False

            ' Index 17, read by Remuneracao111ValorInicialColumn. It heads the 111 group at
            ' indexes 17, 18 and 19.
            tblSchema.Columns.Add(colvarRemuneracao111ValorInicial)

            Dim colvarQuota111ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarQuota111ValorInicial.ColumnName = "Quota111ValorInicial"
            colvarQuota111ValorInicial.DataType = DbType.Double
            colvarQuota111ValorInicial.MaxLength = 0
            colvarQuota111ValorInicial.AutoIncrement = False
            colvarQuota111ValorInicial.IsNullable = True
            colvarQuota111ValorInicial.IsPrimaryKey = False
            colvarQuota111ValorInicial.IsForeignKey = False
            colvarQuota111ValorInicial.IsReadOnly = False

            tblSchema.Columns.Add(colvarQuota111ValorInicial)

            Dim colvarContribuicao111ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarContribuicao111ValorInicial.ColumnName = "Contribuicao111ValorInicial"
            colvarContribuicao111ValorInicial.DataType = DbType.Double
            colvarContribuicao111ValorInicial.MaxLength = 0
            colvarContribuicao111ValorInicial.AutoIncrement = False
            colvarContribuicao111ValorInicial.IsNullable = True
            colvarContribuicao111ValorInicial.IsPrimaryKey = False
            colvarContribuicao111ValorInicial.IsForeignKey = False
            colvarContribuicao111ValorInicial.IsReadOnly = False

            tblSchema.Columns.Add(colvarContribuicao111ValorInicial)

            Dim colvarRemuneracao242ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarRemuneracao242ValorInicial.ColumnName = "Remuneracao242ValorInicial"
            colvarRemuneracao242ValorInicial.DataType = DbType.Double
            colvarRemuneracao242ValorInicial.MaxLength = 0
            colvarRemuneracao242ValorInicial.AutoIncrement = False
            colvarRemuneracao242ValorInicial.IsNullable = True
            colvarRemuneracao242ValorInicial.IsPrimaryKey = False
            colvarRemuneracao242ValorInicial.IsForeignKey = False
            colvarRemuneracao242ValorInicial.IsReadOnly = False

            ' Index 20, the first column of the 242 group at indexes 20, 21 and 22.
            tblSchema.Columns.Add(colvarRemuneracao242ValorInicial)

            Dim colvarQuota242ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarQuota242ValorInicial.ColumnName = "Quota242ValorInicial"
            colvarQuota242ValorInicial.DataType = DbType.Double
            colvarQuota242ValorInicial.MaxLength = 0
            colvarQuota242ValorInicial.AutoIncrement = False
            colvarQuota242ValorInicial.IsNullable = True
            colvarQuota242ValorInicial.IsPrimaryKey = False
            colvarQuota242ValorInicial.IsForeignKey = False
            colvarQuota242ValorInicial.IsReadOnly = False

            tblSchema.Columns.Add(colvarQuota242ValorInicial)

            Dim colvarContribuicao242ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarContribuicao242ValorInicial.ColumnName = "Contribuicao242ValorInicial"
            colvarContribuicao242ValorInicial.DataType = DbType.Double
            colvarContribuicao242ValorInicial.MaxLength = 0
            colvarContribuicao242ValorInicial.AutoIncrement = False
            colvarContribuicao242ValorInicial.IsNullable = True
            colvarContribuicao242ValorInicial.IsPrimaryKey = False
            colvarContribuicao242ValorInicial.IsForeignKey = False
            colvarContribuicao242ValorInicial.IsReadOnly = False

            tblSchema.Columns.Add(colvarContribuicao242ValorInicial)

            Dim colvarRemuneracaoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarRemuneracaoInicial.ColumnName = "RemuneracaoInicial"
            colvarRemuneracaoInicial.DataType = DbType.Double
            colvarRemuneracaoInicial.MaxLength = 0
            colvarRemuneracaoInicial.AutoIncrement = False
            colvarRemuneracaoInicial.IsNullable = True
            colvarRemuneracaoInicial.IsPrimaryKey = False
            colvarRemuneracaoInicial.IsForeignKey = False
            colvarRemuneracaoInicial.IsReadOnly = False

            ' Index 23, the first column of the unnumbered trio at indexes 23, 24 and 25.
            tblSchema.Columns.Add(colvarRemuneracaoInicial)

            Dim colvarQuotaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarQuotaInicial.ColumnName = "QuotaInicial"
            colvarQuotaInicial.DataType = DbType.Double
            colvarQuotaInicial.MaxLength = 0
            colvarQuotaInicial.AutoIncrement = False
            colvarQuotaInicial.IsNullable = True
            colvarQuotaInicial.IsPrimaryKey = False
            colvarQuotaInicial.IsForeignKey = False
            colvarQuotaInicial.IsReadOnly = False

            tblSchema.Columns.Add(colvarQuotaInicial)

            Dim colvarContribuicaoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarContribuicaoInicial.ColumnName = "ContribuicaoInicial"
            colvarContribuicaoInicial.DataType = DbType.Double
            colvarContribuicaoInicial.MaxLength = 0
            colvarContribuicaoInicial.AutoIncrement = False
            colvarContribuicaoInicial.IsNullable = True
            colvarContribuicaoInicial.IsPrimaryKey = False
            colvarContribuicaoInicial.IsForeignKey = False
            colvarContribuicaoInicial.IsReadOnly = False

            ' Index 25, the last Inicial column. The final-value block begins with the next Add at
            ' index 26.
            tblSchema.Columns.Add(colvarContribuicaoInicial)

            ' Start of the final values. Order and types mirror the Inicial block from index 10,
            ' shifted by 16.
            Dim colvarCodigoSituacao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCodigoSituacao.ColumnName = "CodigoSituacao"
            colvarCodigoSituacao.DataType = DbType.AnsiString
            ' 50 characters, the same limit as CodigoSituacaoInicial at index 10.
            colvarCodigoSituacao.MaxLength = 50
            colvarCodigoSituacao.AutoIncrement = False
            colvarCodigoSituacao.IsNullable = True
            colvarCodigoSituacao.IsPrimaryKey = False
            colvarCodigoSituacao.IsForeignKey = False
            colvarCodigoSituacao.IsReadOnly = False

            tblSchema.Columns.Add(colvarCodigoSituacao)

            Dim colvarDataEfeito As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDataEfeito.ColumnName = "DataEfeito"
            colvarDataEfeito.DataType = DbType.DateTime
            colvarDataEfeito.MaxLength = 0
            colvarDataEfeito.AutoIncrement = False
            colvarDataEfeito.IsNullable = True
            colvarDataEfeito.IsPrimaryKey = False
            colvarDataEfeito.IsForeignKey = False
            colvarDataEfeito.IsReadOnly = False

            tblSchema.Columns.Add(colvarDataEfeito)

            Dim colvarMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarMovimento.ColumnName = "Movimento"
            colvarMovimento.DataType = DbType.Int32
            colvarMovimento.MaxLength = 0
            colvarMovimento.AutoIncrement = False
            colvarMovimento.IsNullable = True
            colvarMovimento.IsPrimaryKey = False
            colvarMovimento.IsForeignKey = False
            colvarMovimento.IsReadOnly = False

            tblSchema.Columns.Add(colvarMovimento)

            Dim colvarNumeroDias As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNumeroDias.ColumnName = "NumeroDias"
            colvarNumeroDias.DataType = DbType.Double
            colvarNumeroDias.MaxLength = 0
            colvarNumeroDias.AutoIncrement = False
            colvarNumeroDias.IsNullable = True
            colvarNumeroDias.IsPrimaryKey = False
            colvarNumeroDias.IsForeignKey = False
            colvarNumeroDias.IsReadOnly = False

            tblSchema.Columns.Add(colvarNumeroDias)

            Dim colvarHorarioParcial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarHorarioParcial.ColumnName = "HorarioParcial"
            colvarHorarioParcial.DataType = DbType.Double
            colvarHorarioParcial.MaxLength = 0
            colvarHorarioParcial.AutoIncrement = False
            colvarHorarioParcial.IsNullable = True
            colvarHorarioParcial.IsPrimaryKey = False
            colvarHorarioParcial.IsForeignKey = False
            colvarHorarioParcial.IsReadOnly = False

            tblSchema.Columns.Add(colvarHorarioParcial)

            Dim colvarHorarioCompleto As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarHorarioCompleto.ColumnName = "HorarioCompleto"
            colvarHorarioCompleto.DataType = DbType.Double
            colvarHorarioCompleto.MaxLength = 0
            colvarHorarioCompleto.AutoIncrement = False
            colvarHorarioCompleto.IsNullable = True
            colvarHorarioCompleto.IsPrimaryKey = False
            colvarHorarioCompleto.IsForeignKey = False
            colvarHorarioCompleto.IsReadOnly = False

            tblSchema.Columns.Add(colvarHorarioCompleto)

            Dim colvarCategoriaProfissonal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCategoriaProfissonal.ColumnName = "CategoriaProfissonal"
            colvarCategoriaProfissonal.DataType = DbType.AnsiString
            colvarCategoriaProfissonal.MaxLength = 255
            colvarCategoriaProfissonal.AutoIncrement = False
            colvarCategoriaProfissonal.IsNullable = True
            colvarCategoriaProfissonal.IsPrimaryKey = False
            colvarCategoriaProfissonal.IsForeignKey = False
            colvarCategoriaProfissonal.IsReadOnly = False

            ' Index 32, which mirrors CategoriaProfissonalInicial at 16.
            tblSchema.Columns.Add(colvarCategoriaProfissonal)

            Dim colvarRemuneracao111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarRemuneracao111Valor.ColumnName = "Remuneracao111Valor"
            colvarRemuneracao111Valor.DataType = DbType.Double
            colvarRemuneracao111Valor.MaxLength = 0
            colvarRemuneracao111Valor.AutoIncrement = False
            colvarRemuneracao111Valor.IsNullable = True
            colvarRemuneracao111Valor.IsPrimaryKey = False
            colvarRemuneracao111Valor.IsForeignKey = False
            colvarRemuneracao111Valor.IsReadOnly = False

            ' Index 33, which mirrors Remuneracao111ValorInicial at 17.
            tblSchema.Columns.Add(colvarRemuneracao111Valor)

            Dim colvarQuota111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarQuota111Valor.ColumnName = "Quota111Valor"
            colvarQuota111Valor.DataType = DbType.Double
            colvarQuota111Valor.MaxLength = 0
            colvarQuota111Valor.AutoIncrement = False
            colvarQuota111Valor.IsNullable = True
            colvarQuota111Valor.IsPrimaryKey = False
            colvarQuota111Valor.IsForeignKey = False
            colvarQuota111Valor.IsReadOnly = False

            tblSchema.Columns.Add(colvarQuota111Valor)

            Dim colvarContribuicao111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarContribuicao111Valor.ColumnName = "Contribuicao111Valor"
            colvarContribuicao111Valor.DataType = DbType.Double
            colvarContribuicao111Valor.MaxLength = 0
            colvarContribuicao111Valor.AutoIncrement = False
            colvarContribuicao111Valor.IsNullable = True
            colvarContribuicao111Valor.IsPrimaryKey = False
            colvarContribuicao111Valor.IsForeignKey = False
            colvarContribuicao111Valor.IsReadOnly = False

            tblSchema.Columns.Add(colvarContribuicao111Valor)

            Dim colvarRemuneracao242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarRemuneracao242Valor.ColumnName = "Remuneracao242Valor"
            colvarRemuneracao242Valor.DataType = DbType.Double
            colvarRemuneracao242Valor.MaxLength = 0
            colvarRemuneracao242Valor.AutoIncrement = False
            colvarRemuneracao242Valor.IsNullable = True
            colvarRemuneracao242Valor.IsPrimaryKey = False
            colvarRemuneracao242Valor.IsForeignKey = False
            colvarRemuneracao242Valor.IsReadOnly = False

            tblSchema.Columns.Add(colvarRemuneracao242Valor)

            Dim colvarQuota242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarQuota242Valor.ColumnName = "Quota242Valor"
            colvarQuota242Valor.DataType = DbType.Double
            colvarQuota242Valor.MaxLength = 0
            colvarQuota242Valor.AutoIncrement = False
            colvarQuota242Valor.IsNullable = True
            colvarQuota242Valor.IsPrimaryKey = False
            colvarQuota242Valor.IsForeignKey = False
            colvarQuota242Valor.IsReadOnly = False

            tblSchema.Columns.Add(colvarQuota242Valor)

            Dim colvarContribuicao242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarContribuicao242Valor.ColumnName = "Contribuicao242Valor"
            colvarContribuicao242Valor.DataType = DbType.Double
            colvarContribuicao242Valor.MaxLength = 0
            colvarContribuicao242Valor.AutoIncrement = False
            colvarContribuicao242Valor.IsNullable = True
            colvarContribuicao242Valor.IsPrimaryKey = False
            colvarContribuicao242Valor.IsForeignKey = False
            colvarContribuicao242Valor.IsReadOnly = False

            tblSchema.Columns.Add(colvarContribuicao242Valor)

            Dim colvarRemuneracao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarRemuneracao.ColumnName = "Remuneracao"
            colvarRemuneracao.DataType = DbType.Double
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = False
            colvarRemuneracao.IsNullable = True
            colvarRemuneracao.IsPrimaryKey = False
            colvarRemuneracao.IsForeignKey = False
            colvarRemuneracao.IsReadOnly = False

            tblSchema.Columns.Add(colvarRemuneracao)

            Dim colvarQuota As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarQuota.ColumnName = "Quota"
            colvarQuota.DataType = DbType.Double
            colvarQuota.MaxLength = 0
            colvarQuota.AutoIncrement = False
            colvarQuota.IsNullable = True
            colvarQuota.IsPrimaryKey = False
            colvarQuota.IsForeignKey = False
            colvarQuota.IsReadOnly = False

            tblSchema.Columns.Add(colvarQuota)

            Dim colvarContribuicao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarContribuicao.ColumnName = "Contribuicao"
            colvarContribuicao.DataType = DbType.Double
            colvarContribuicao.MaxLength = 0
            colvarContribuicao.AutoIncrement = False
            colvarContribuicao.IsNullable = True
            colvarContribuicao.IsPrimaryKey = False
            colvarContribuicao.IsForeignKey = False
            colvarContribuicao.IsReadOnly = False

            ' Index 41, the last final-value amount, which mirrors ContribuicaoInicial at 25.
            tblSchema.Columns.Add(colvarContribuicao)

            ' Utilizador is filled only from the caller's argument. The identity name used by
            ' Insert and Update goes to Save, not here.
            Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarUtilizador.ColumnName = "Utilizador"
            colvarUtilizador.DataType = DbType.AnsiString
            colvarUtilizador.MaxLength = 255
            colvarUtilizador.AutoIncrement = False
            colvarUtilizador.IsNullable = True
            colvarUtilizador.IsPrimaryKey = False
            colvarUtilizador.IsForeignKey = False
            colvarUtilizador.IsReadOnly = False

            ' Index 42, read by UtilizadorColumn.
            tblSchema.Columns.Add(colvarUtilizador)

            ' Audit columns. The name columns allow 250 characters, one group fewer than the 255
            ' of Utilizador.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' Like every date column here, CreatedOn is nullable DateTime, and its property
            ' reports a null as 1900-01-01.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            ' Index 43. The six audit columns take indexes 43 to 48.
            tblSchema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            ' Index 45, read by ModifiedOnColumn.
            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            tblSchema.Columns.Add(colvarModifiedBy)

            ' DeletedOn and DeletedBy are plain nullable columns. Nothing in this class filters
            ' rows on them.
            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False

            ' Index 47, read by DeletedOnColumn.
            tblSchema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            ' This is the final Add, and DeletedByColumn reads index 48. A column added after this
            ' one would take index 49 and leave every existing index in place. A column inserted
            ' anywhere earlier shifts every later index.
            tblSchema.Columns.Add(colvarDeletedBy)

            ' BaseSchema is set before registration, so Schema returns this object from now on.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FicheiroCGAValoresLOG", tblSchema)
        End If
    End Sub

	''' <summary>
	''' Each call builds a new Query on the shared schema, triggering schema creation if it has not
	''' happened yet.
	''' </summary>
	Public Shared Function CreateQuery() As Query
        ' Each call returns a separate Query, so conditions added to one do not appear on another.
        ' The call goes through Schema rather than BaseSchema, so it works even before any
        ' instance exists.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The XML attribute uses the property name Pk_, while the database column is PK_.
    ''' </summary>
    <XmlAttribute("Pk_FicheiroCGAValoresLOG")> _
    Public Property Pk_FicheiroCGAValoresLOG As Integer
        Get
            ' The key reads as 0 on a new row until the database has assigned one.
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroCGAValoresLOG)
        End Get
        Set(value As Integer)
            ' Setting the key is what makes Update target a given row.
            SetColumnValue(Columns.Pk_FicheiroCGAValoresLOG, value)
        End Set
    End Property

    ''' <summary>
    ''' String columns return Nothing for null, with no substitute value.
    ''' </summary>
    <XmlAttribute("TipoLog")> _
    Public Property TipoLog As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoLog)
        End Get
        Set(value As String)
            ' The setter neither trims nor checks length, so a value longer than the 255
            ' characters declared for the column is passed on unchanged. Assigning Nothing clears
            ' TipoLog to null, which is why text columns need no HasValue companion.
            SetColumnValue(Columns.TipoLog, value)
        End Set
    End Property

    ''' <summary>
    ''' This serializes as the attribute Fk_Escola. A null column is written as 0, and on
    ''' deserialization the setter stores that 0, so the reloaded object reports Fk_EscolaHasValue
    ''' True where the original reported False.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola As Integer
        Get
            ' A null column gives HasValue False, and Return Nothing in an Integer property yields
            ' 0. A stored 0 and a null column therefore read the same here. Use Fk_EscolaHasValue
            ' to tell them apart.
            Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            ' temp is Integer?, so a null column is caught here instead of failing when it is
            ' converted to Integer.
            If Not temp.HasValue Then
                Return Nothing
            Else
                ' temp is known to have a value here. Returning it converts Integer? to Integer,
                ' so a stored 42 reads as 42.
                Return temp
            End If
        End Get
        Set(value As Integer)
            ' The setter always writes a number and never null. The only way to clear the column
            ' is Fk_EscolaHasValue = False.
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

	''' <summary>
	''' This property is excluded from XML, so serialized output carries only Fk_Escola, and a null
	''' goes out as 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_EscolaHasValue As Boolean
		Get
			' The column is read again as Integer? rather than through Fk_Escola, because the
			' Integer property has already turned a null into 0.
			Return GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue
		End Get
		Set
			' False writes null. True writes 0 only when the column is null and otherwise keeps
			' the value. Example: null then True gives 0, while 42 then True stays 42.
			If Value = False Then
				' Nothing is passed as Object, so the column becomes null rather than the Integer
				' default 0.
				SetColumnValue(Columns.Fk_Escola, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue
				' This runs only for True on a null column. A column that holds a value is left
				' alone, so setting True never overwrites an existing key.
				SetColumnValue(Columns.Fk_Escola, 0)
			End If
		End Set
	End Property

    ''' <summary>
    ''' Serialized as the attribute Ano. As with Fk_Escola, a null Ano is written as 0 and comes
    ''' back stored as a real 0.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano As Integer
        Get
            ' A null Ano reads as 0. Check AnoHasValue when 0 and "not set" must differ.
            Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If Not temp.HasValue Then
                ' Example: for a row with a null Ano, AnoHasValue is False and Ano reads 0. After
                ' Ano = 0, Ano still reads 0 but AnoHasValue is True.
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Integer)
            ' Always writes a number. AnoHasValue = False is the only way to store null.
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

	''' <summary>
	''' XmlIgnore keeps the null flag out of the XML, so only the Ano attribute carries the year.
	''' </summary>
	<XmlIgnore()> _
	Public Property AnoHasValue As Boolean
		Get
			Return GetColumnValue(Of Integer?)(Columns.Ano).HasValue
		End Get
		Set
			' False clears Ano. True stores 0 only if Ano was null.
			If Value = False Then
				' Nothing clears the column. Any later assignment to Ano writes a number again and
				' makes AnoHasValue True.
				SetColumnValue(Columns.Ano, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Integer?)(Columns.Ano).HasValue
				SetColumnValue(Columns.Ano, 0)
			End If
		End Set
	End Property

    ''' <summary>
    ''' A null Mes is written to XML as 0, so a reader of the XML alone cannot tell an unset month
    ''' from a stored 0.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes As Integer
        Get
            ' A null Mes reads as 0, which is not a valid month, but only MesHasValue shows that
            ' the column is actually null.
            Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Integer)
            ' Any assignment to Mes, 0 included, also turns MesHasValue True, because the setter
            ' always writes a number.
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property MesHasValue As Boolean
		Get
			Return GetColumnValue(Of Integer?)(Columns.Mes).HasValue
		End Get
		Set
			' False clears Mes. True on a null Mes stores 0, and on a set Mes keeps it.
			If Value = False Then
				SetColumnValue(Columns.Mes, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Integer?)(Columns.Mes).HasValue
				' Example: with Mes null, MesHasValue = True leaves Mes reading 0 with MesHasValue
				' True. With Mes 7, the same assignment skips this line and 7 stays.
				SetColumnValue(Columns.Mes, 0)
			End If
		End Set
	End Property

    ''' <summary>
    ''' Serialized as the attribute Fk_FicheiroCGA, with the lower-case Fk_ of the property, not the
    ''' FK_ of the column.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroCGA")> _
    Public Property Fk_FicheiroCGA As Integer
        Get
            ' Null reads as 0. Fk_FicheiroCGAHasValue tells a missing link from a stored 0.
            Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroCGA)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Integer)
            ' Writing 0 stores a real 0, not null. Only Fk_FicheiroCGAHasValue = False produces a
            ' null here.
            SetColumnValue(Columns.Fk_FicheiroCGA, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Fk_FicheiroCGAHasValue As Boolean
		Get
			' Reads the column as Integer? directly, so a null gives False even though
			' Fk_FicheiroCGA reads 0.
			Return GetColumnValue(Of Integer?)(Columns.Fk_FicheiroCGA).HasValue
		End Get
		Set
			' False writes null. True writes 0 only when the column was null.
			If Value = False Then
				SetColumnValue(Columns.Fk_FicheiroCGA, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Integer?)(Columns.Fk_FicheiroCGA).HasValue
				SetColumnValue(Columns.Fk_FicheiroCGA, 0)
			End If
		End Set
	End Property

    ''' <summary>
    ''' Serialized as the attribute Fk_FicheiroCGAValores. As with the other keys, a null value is
    ''' written as 0.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroCGAValores")> _
    Public Property Fk_FicheiroCGAValores As Integer
        Get
            ' Null reads as 0. Check Fk_FicheiroCGAValoresHasValue before treating 0 as a key.
            Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroCGAValores)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Integer)
            ' Assigning 0 stores 0 and turns Fk_FicheiroCGAValoresHasValue True, so the row then
            ' looks as if it holds a key of 0.
            SetColumnValue(Columns.Fk_FicheiroCGAValores, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Fk_FicheiroCGAValoresHasValue As Boolean
		Get
			' This is the only way to tell a missing link from a stored 0, because the Integer
			' property reports both as 0.
			Return GetColumnValue(Of Integer?)(Columns.Fk_FicheiroCGAValores).HasValue
		End Get
		Set
			' False writes null. True keeps an existing key and writes 0 only over null.
			If Value = False Then
				SetColumnValue(Columns.Fk_FicheiroCGAValores, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Integer?)(Columns.Fk_FicheiroCGAValores).HasValue
				SetColumnValue(Columns.Fk_FicheiroCGAValores, 0)
			End If
		End Set
	End Property

    ''' <summary>
    ''' Serialized as the attribute Fk_Pessoal. A null column is written as 0 and reloads as a
    ''' stored 0.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal As Integer
        Get
            ' Null reads as 0. Fk_PessoalHasValue distinguishes the two.
            Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Integer)
            ' The setter always writes a number, so once anything is assigned here, only
            ' Fk_PessoalHasValue = False can bring the column back to null.
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Fk_PessoalHasValue As Boolean
		Get
			' Reads the raw nullable value, not the 0 that Fk_Pessoal reports for null.
			Return GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue
		End Get
		Set
			' False clears the link. True on null writes 0.
			If Value = False Then
				' Writes null, after which Fk_Pessoal reads 0 and this property reads False.
				SetColumnValue(Columns.Fk_Pessoal, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue
				' This runs only when the column is null, so a set link such as 15 is kept when
				' True is assigned.
				SetColumnValue(Columns.Fk_Pessoal, 0)
			End If
		End Set
	End Property

    <XmlAttribute("NomeBeneficiario")> _
    Public Property NomeBeneficiario As String
        Get
            ' Returns the stored text as it is, with no trimming. A null column comes back as
            ' Nothing, not as an empty string.
            Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
        End Get
        Set(value As String)
            ' The 255-character limit from the schema is not checked here. Assigning Nothing
            ' writes null.
            SetColumnValue(Columns.NomeBeneficiario, value)
        End Set
    End Property

    <XmlAttribute("NumeroCGA")> _
    Public Property NumeroCGA As String
        Get
            ' NumeroCGA is a String, so a value such as "007" keeps its leading zeros when read
            ' back.
            Return GetColumnValue(Of String)(Columns.NumeroCGA)
        End Get
        Set(value As String)
            ' The text is passed through unchanged. The 50-character limit from the schema is not
            ' enforced by this setter.
            SetColumnValue(Columns.NumeroCGA, value)
        End Set
    End Property

    <XmlAttribute("CodigoSituacaoInicial")> _
    Public Property CodigoSituacaoInicial As String
        Get
            ' Returns Nothing for a null column. There is no placeholder and no HasValue companion
            ' for this text column.
            Return GetColumnValue(Of String)(Columns.CodigoSituacaoInicial)
        End Get
        Set(value As String)
            ' Assigning Nothing clears the column to null.
            SetColumnValue(Columns.CodigoSituacaoInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Serialized as an attribute. A null date goes out as the 1900-01-01 placeholder, and on
    ''' deserialization the setter stores that date as a real value.
    ''' </summary>
    <XmlAttribute("DataEfeitoInicial")> _
    Public Property DataEfeitoInicial As Date
        Get
            ' Null is read through Date? and replaced by the 1900-01-01 placeholder.
            Dim temp As Date? = GetColumnValue(Of Date?)(Columns.DataEfeitoInicial)
            ' temp is Date?, so a null column is detected here instead of being converted straight
            ' to Date.
            If Not temp.HasValue Then
                ' A null date reads as 1 January 1900, not DateTime.MinValue. Callers comparing
                ' against that date cannot tell it from a stored 1900-01-01 without
                ' DataEfeitoInicialHasValue.
                Return New DateTime(1900, 1, 1)
            Else
                ' temp has a value here. Returning it converts Date? to Date and keeps the stored
                ' date and time as read.
                Return temp
            End If
        End Get
        Set(value As Date)
            ' The setter always stores a date. To store null, set DataEfeitoInicialHasValue to
            ' False.
            SetColumnValue(Columns.DataEfeitoInicial, value)
        End Set
    End Property

	''' <summary>
	''' XmlIgnore keeps this flag out of XML. That is why a null date cannot survive a serialize and
	''' deserialize round trip as null.
	''' </summary>
	<XmlIgnore()> _
	Public Property DataEfeitoInicialHasValue As Boolean
		Get
			' Reads the raw Date?, so a stored 1900-01-01 gives True while a null gives False,
			' even though DataEfeitoInicial reads the same date in both cases.
			Return GetColumnValue(Of Date?)(Columns.DataEfeitoInicial).HasValue
		End Get
		Set
			If Value = False Then
				' Nothing writes null. The getter then reports 1900-01-01 again, and this property
				' reads False.
				SetColumnValue(Columns.DataEfeitoInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Date?)(Columns.DataEfeitoInicial).HasValue
				' Setting True on a null date stores the same 1900-01-01 that the getter returns
				' for null, so the read value does not change but HasValue becomes True.
				SetColumnValue(Columns.DataEfeitoInicial, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property

    ''' <summary>
    ''' Serialized as the attribute MovimentoInicial. A null column is written as 0.
    ''' </summary>
    <XmlAttribute("MovimentoInicial")> _
    Public Property MovimentoInicial As Integer
        Get
            ' Null reads as 0. MovimentoInicialHasValue distinguishes the two.
            Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.MovimentoInicial)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Integer)
            ' The setter always writes a number, so MovimentoInicialHasValue becomes True after
            ' any assignment.
            SetColumnValue(Columns.MovimentoInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property MovimentoInicialHasValue As Boolean
		Get
			' Reads the column as Integer?, which keeps a null apart from the 0 that
			' MovimentoInicial returns for it.
			Return GetColumnValue(Of Integer?)(Columns.MovimentoInicial).HasValue
		End Get
		Set
			' False writes null. True writes 0 only over null.
			If Value = False Then
				SetColumnValue(Columns.MovimentoInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Integer?)(Columns.MovimentoInicial).HasValue
				SetColumnValue(Columns.MovimentoInicial, 0)
			End If
		End Set
	End Property

    ''' <summary>
    ''' Serialized as the attribute NumeroDiasInicial. A null column goes out as 0.
    ''' </summary>
    <XmlAttribute("NumeroDiasInicial")> _
    Public Property NumeroDiasInicial As Double
        Get
            ' Return Nothing in a Double property yields 0.0, so a null reads as 0.0.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.NumeroDiasInicial)
            If Not temp.HasValue Then
                Return Nothing
            Else
                ' temp has a value here. Returning it converts Double? to Double without rounding,
                ' so 15.5 reads back as 15.5.
                Return temp
            End If
        End Get
        Set(value As Double)
            ' Any Double is stored as given, fractions included. NumeroDiasInicialHasValue = False
            ' is the only way to write null.
            SetColumnValue(Columns.NumeroDiasInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property NumeroDiasInicialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.NumeroDiasInicial).HasValue
		End Get
		Set
			' False writes null. True writes 0 only when the column was null.
			If Value = False Then
				SetColumnValue(Columns.NumeroDiasInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.NumeroDiasInicial).HasValue
				' The literal 0 is an Integer written into a Double column. The getter then reads
				' it back through Double? as 0.0.
				SetColumnValue(Columns.NumeroDiasInicial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("HorarioParcialInicial")> _
    Public Property HorarioParcialInicial As Double
        Get
            ' Null reads as 0.0. HorarioParcialInicialHasValue tells the two apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.HorarioParcialInicial)
            If Not temp.HasValue Then
                ' Return Nothing gives 0.0 here, the same value the getter returns for a stored 0.
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.HorarioParcialInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property HorarioParcialInicialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.HorarioParcialInicial).HasValue
		End Get
		Set
			If Value = False Then
				' Writes null, after which HorarioParcialInicial reads 0.0 and
				' HorarioParcialInicialHasValue reads False.
				SetColumnValue(Columns.HorarioParcialInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.HorarioParcialInicial).HasValue
				SetColumnValue(Columns.HorarioParcialInicial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("HorarioCompletoInicial")> _
    Public Property HorarioCompletoInicial As Double
        Get
            ' Null reads as 0.0. HorarioCompletoInicialHasValue tells the two apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.HorarioCompletoInicial)
            If Not temp.HasValue Then
                ' Return Nothing gives 0.0, so a null and a stored 0.0 read the same.
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.HorarioCompletoInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property HorarioCompletoInicialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.HorarioCompletoInicial).HasValue
		End Get
		Set
			If Value = False Then
				' Writes null. Assigning a number later turns HorarioCompletoInicialHasValue True
				' again.
				SetColumnValue(Columns.HorarioCompletoInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.HorarioCompletoInicial).HasValue
				SetColumnValue(Columns.HorarioCompletoInicial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("CategoriaProfissonalInicial")> _
    Public Property CategoriaProfissonalInicial As String
        Get
            ' Returns Nothing for a null category. The column name and the Columns string both use
            ' the spelling Profissonal.
            Return GetColumnValue(Of String)(Columns.CategoriaProfissonalInicial)
        End Get
        Set(value As String)
            ' The text is passed through unchanged and can be cleared with Nothing.
            SetColumnValue(Columns.CategoriaProfissonalInicial, value)
        End Set
    End Property

    <XmlAttribute("Remuneracao111ValorInicial")> _
    Public Property Remuneracao111ValorInicial As Double
        Get
            ' Null reads as 0.0. An unrecorded amount and a zero amount look the same without
            ' Remuneracao111ValorInicialHasValue.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial)
            If Not temp.HasValue Then
                ' Return Nothing gives 0.0. A sum over many rows that adds this property counts
                ' null amounts as zero.
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Remuneracao111ValorInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Remuneracao111ValorInicialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial).HasValue
		End Get
		Set
			' False writes null. True on null stores 0.0 and leaves a set amount alone.
			If Value = False Then
				SetColumnValue(Columns.Remuneracao111ValorInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial).HasValue
				' Example: a null amount with True assigned becomes 0.0 and HasValue True. A
				' stored 320.75 with True assigned stays 320.75.
				SetColumnValue(Columns.Remuneracao111ValorInicial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Quota111ValorInicial")> _
    Public Property Quota111ValorInicial As Double
        Get
            ' Null reads as 0.0. Quota111ValorInicialHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Quota111ValorInicial)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Quota111ValorInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Quota111ValorInicialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Quota111ValorInicial).HasValue
		End Get
		Set
			If Value = False Then
				' Writes null, after which Quota111ValorInicial reads 0.0.
				SetColumnValue(Columns.Quota111ValorInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Quota111ValorInicial).HasValue
				SetColumnValue(Columns.Quota111ValorInicial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Contribuicao111ValorInicial")> _
    Public Property Contribuicao111ValorInicial As Double
        Get
            ' Null reads as 0.0. Contribuicao111ValorInicialHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao111ValorInicial)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Contribuicao111ValorInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Contribuicao111ValorInicialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Contribuicao111ValorInicial).HasValue
		End Get
		Set
			If Value = False Then
				' Writes null for this contribution amount. Any later assignment through the
				' Double setter stores a number again.
				SetColumnValue(Columns.Contribuicao111ValorInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Contribuicao111ValorInicial).HasValue
				SetColumnValue(Columns.Contribuicao111ValorInicial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Remuneracao242ValorInicial")> _
    Public Property Remuneracao242ValorInicial As Double
        Get
            ' Null reads as 0.0. Remuneracao242ValorInicialHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' The setter stores the Double as given. Negative amounts are not rejected here.
            SetColumnValue(Columns.Remuneracao242ValorInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Remuneracao242ValorInicialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Remuneracao242ValorInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial).HasValue
				SetColumnValue(Columns.Remuneracao242ValorInicial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Quota242ValorInicial")> _
    Public Property Quota242ValorInicial As Double
        Get
            ' Null reads as 0.0. Quota242ValorInicialHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Quota242ValorInicial)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' Any Double is written as given, and the column's HasValue flag becomes True.
            SetColumnValue(Columns.Quota242ValorInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Quota242ValorInicialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Quota242ValorInicial).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Quota242ValorInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Quota242ValorInicial).HasValue
				SetColumnValue(Columns.Quota242ValorInicial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Contribuicao242ValorInicial")> _
    Public Property Contribuicao242ValorInicial As Double
        Get
            ' Null reads as 0.0. Contribuicao242ValorInicialHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao242ValorInicial)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' The amount is written unchanged, with no rounding to cents.
            SetColumnValue(Columns.Contribuicao242ValorInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Contribuicao242ValorInicialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Contribuicao242ValorInicial).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Contribuicao242ValorInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Contribuicao242ValorInicial).HasValue
				SetColumnValue(Columns.Contribuicao242ValorInicial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("RemuneracaoInicial")> _
    Public Property RemuneracaoInicial As Double
        Get
            ' Null reads as 0.0. RemuneracaoInicialHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoInicial)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' The value is written as given. Nothing here relates it to the 111 or 242 amounts in
            ' the same row.
            SetColumnValue(Columns.RemuneracaoInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property RemuneracaoInicialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.RemuneracaoInicial).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.RemuneracaoInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.RemuneracaoInicial).HasValue
				SetColumnValue(Columns.RemuneracaoInicial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("QuotaInicial")> _
    Public Property QuotaInicial As Double
        Get
            ' Null reads as 0.0. QuotaInicialHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.QuotaInicial)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' The value is written as given, with no check against the other quota columns.
            SetColumnValue(Columns.QuotaInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property QuotaInicialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.QuotaInicial).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.QuotaInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.QuotaInicial).HasValue
				SetColumnValue(Columns.QuotaInicial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("ContribuicaoInicial")> _
    Public Property ContribuicaoInicial As Double
        Get
            ' Null reads as 0.0. ContribuicaoInicialHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ContribuicaoInicial)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' The value is written as given. RemuneracaoInicial, QuotaInicial and
            ' ContribuicaoInicial are set independently of one another.
            SetColumnValue(Columns.ContribuicaoInicial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property ContribuicaoInicialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.ContribuicaoInicial).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.ContribuicaoInicial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.ContribuicaoInicial).HasValue
				SetColumnValue(Columns.ContribuicaoInicial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("CodigoSituacao")> _
    Public Property CodigoSituacao As String
        Get
            ' Returns Nothing for a null code. There is no HasValue companion for text columns.
            Return GetColumnValue(Of String)(Columns.CodigoSituacao)
        End Get
        Set(value As String)
            ' Written as given. The 50-character limit from the schema is not checked here.
            SetColumnValue(Columns.CodigoSituacao, value)
        End Set
    End Property

    <XmlAttribute("DataEfeito")> _
    Public Property DataEfeito As Date
        Get
            ' A null DataEfeito reads as 1900-01-01. DataEfeitoHasValue tells a missing date from
            ' that one.
            Dim temp As Date? = GetColumnValue(Of Date?)(Columns.DataEfeito)
            If Not temp.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                ' temp has a value here, and returning it converts Date? to Date.
                Return temp
            End If
        End Get
        Set(value As Date)
            SetColumnValue(Columns.DataEfeito, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property DataEfeitoHasValue As Boolean
		Get
			Return GetColumnValue(Of Date?)(Columns.DataEfeito).HasValue
		End Get
		Set
			If Value = False Then
				' Writes null. DataEfeito then reads 1900-01-01 while DataEfeitoHasValue reads
				' False.
				SetColumnValue(Columns.DataEfeito, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Date?)(Columns.DataEfeito).HasValue
				' Stores the same placeholder date the getter reports for null.
				SetColumnValue(Columns.DataEfeito, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property

    <XmlAttribute("Movimento")> _
    Public Property Movimento As Integer
        Get
            ' Null reads as 0. MovimentoHasValue tells them apart.
            Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Movimento)
            If Not temp.HasValue Then
                ' Return Nothing gives 0 in an Integer property.
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Integer)
            ' The setter always writes a number, so MovimentoHasValue becomes True after any
            ' assignment.
            SetColumnValue(Columns.Movimento, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property MovimentoHasValue As Boolean
		Get
			Return GetColumnValue(Of Integer?)(Columns.Movimento).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Movimento, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Integer?)(Columns.Movimento).HasValue
				SetColumnValue(Columns.Movimento, 0)
			End If
		End Set
	End Property

    <XmlAttribute("NumeroDias")> _
    Public Property NumeroDias As Double
        Get
            ' Null reads as 0.0. NumeroDiasHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' Fractional day counts are kept, because both the property and the column are Double.
            SetColumnValue(Columns.NumeroDias, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property NumeroDiasHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.NumeroDias).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.NumeroDias, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.NumeroDias).HasValue
				SetColumnValue(Columns.NumeroDias, 0)
			End If
		End Set
	End Property

    <XmlAttribute("HorarioParcial")> _
    Public Property HorarioParcial As Double
        Get
            ' Null reads as 0.0. HorarioParcialHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.HorarioParcial)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' The value is stored as given, and HorarioParcialHasValue becomes True.
            SetColumnValue(Columns.HorarioParcial, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property HorarioParcialHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.HorarioParcial).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.HorarioParcial, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.HorarioParcial).HasValue
				SetColumnValue(Columns.HorarioParcial, 0)
			End If
		End Set
	End Property

    <XmlAttribute("HorarioCompleto")> _
    Public Property HorarioCompleto As Double
        Get
            ' Null reads as 0.0. HorarioCompletoHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.HorarioCompleto)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' The value is stored as given, and HorarioCompletoHasValue becomes True.
            SetColumnValue(Columns.HorarioCompleto, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property HorarioCompletoHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.HorarioCompleto).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.HorarioCompleto, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.HorarioCompleto).HasValue
				SetColumnValue(Columns.HorarioCompleto, 0)
			End If
		End Set
	End Property

    <XmlAttribute("CategoriaProfissonal")> _
    Public Property CategoriaProfissonal As String
        Get
            ' Returns Nothing for null. The spelling Profissonal must match the ColumnName at
            ' index 32.
            Return GetColumnValue(Of String)(Columns.CategoriaProfissonal)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CategoriaProfissonal, value)
        End Set
    End Property

    <XmlAttribute("Remuneracao111Valor")> _
    Public Property Remuneracao111Valor As Double
        Get
            ' Null reads as 0.0. Remuneracao111ValorHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' The amount is stored unchanged, and Remuneracao111ValorHasValue becomes True.
            SetColumnValue(Columns.Remuneracao111Valor, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Remuneracao111ValorHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Remuneracao111Valor).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Remuneracao111Valor, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Remuneracao111Valor).HasValue
				SetColumnValue(Columns.Remuneracao111Valor, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Quota111Valor")> _
    Public Property Quota111Valor As Double
        Get
            ' Null reads as 0.0. Quota111ValorHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Quota111Valor)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' The amount is stored unchanged, and Quota111ValorHasValue becomes True.
            SetColumnValue(Columns.Quota111Valor, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Quota111ValorHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Quota111Valor).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Quota111Valor, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Quota111Valor).HasValue
				SetColumnValue(Columns.Quota111Valor, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Contribuicao111Valor")> _
    Public Property Contribuicao111Valor As Double
        Get
            ' Null reads as 0.0. Contribuicao111ValorHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao111Valor)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Contribuicao111Valor, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Contribuicao111ValorHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Contribuicao111Valor).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Contribuicao111Valor, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Contribuicao111Valor).HasValue
				SetColumnValue(Columns.Contribuicao111Valor, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Remuneracao242Valor")> _
    Public Property Remuneracao242Valor As Double
        Get
            ' Null reads as 0.0. Remuneracao242ValorHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' The amount is stored unchanged, and Remuneracao242ValorHasValue becomes True.
            SetColumnValue(Columns.Remuneracao242Valor, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Remuneracao242ValorHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Remuneracao242Valor).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Remuneracao242Valor, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Remuneracao242Valor).HasValue
				SetColumnValue(Columns.Remuneracao242Valor, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Quota242Valor")> _
    Public Property Quota242Valor As Double
        Get
            ' Null reads as 0.0. Quota242ValorHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Quota242Valor)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Quota242Valor, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Quota242ValorHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Quota242Valor).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Quota242Valor, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Quota242Valor).HasValue
				SetColumnValue(Columns.Quota242Valor, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Contribuicao242Valor")> _
    Public Property Contribuicao242Valor As Double
        Get
            ' Null reads as 0.0. Contribuicao242ValorHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao242Valor)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Contribuicao242Valor, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property Contribuicao242ValorHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Contribuicao242Valor).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Contribuicao242Valor, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Contribuicao242Valor).HasValue
				SetColumnValue(Columns.Contribuicao242Valor, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Remuneracao")> _
    Public Property Remuneracao As Double
        Get
            ' Null reads as 0.0. RemuneracaoHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            ' The amount is stored unchanged. Nothing here compares it with RemuneracaoInicial.
            SetColumnValue(Columns.Remuneracao, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property RemuneracaoHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Remuneracao).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Remuneracao, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Remuneracao).HasValue
				SetColumnValue(Columns.Remuneracao, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Quota")> _
    Public Property Quota As Double
        Get
            ' Null reads as 0.0. QuotaHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Quota)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Quota, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property QuotaHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Quota).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Quota, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Quota).HasValue
				SetColumnValue(Columns.Quota, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Contribuicao")> _
    Public Property Contribuicao As Double
        Get
            ' Null reads as 0.0. ContribuicaoHasValue tells them apart.
            Dim temp As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao)
            If Not temp.HasValue Then
                Return Nothing
            Else
                Return temp
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Contribuicao, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property ContribuicaoHasValue As Boolean
		Get
			Return GetColumnValue(Of Double?)(Columns.Contribuicao).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Contribuicao, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Double?)(Columns.Contribuicao).HasValue
				SetColumnValue(Columns.Contribuicao, 0)
			End If
		End Set
	End Property

    <XmlAttribute("Utilizador")> _
    Public Property Utilizador As String
        Get
            ' Returns Nothing for null. The value is whatever the caller last assigned and is not
            ' filled from the current identity.
            Return GetColumnValue(Of String)(Columns.Utilizador)
        End Get
        Set(value As String)
            ' The text is written as given and can be cleared with Nothing. The 255-character
            ' limit is not checked here.
            SetColumnValue(Columns.Utilizador, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As Date
        Get
            ' A null CreatedOn reads as 1900-01-01. CreatedOnHasValue shows whether a date was
            ' stored.
            Dim temp As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not temp.HasValue Then
                ' A null creation date reads as 1900-01-01, the same placeholder the other date
                ' properties use.
                Return New DateTime(1900, 1, 1)
            Else
                Return temp
            End If
        End Get
        Set(value As Date)
            ' CreatedOn can be assigned freely. Nothing in this class stamps it automatically.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property CreatedOnHasValue As Boolean
		Get
			Return GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue
				' On a null CreatedOn, True stores the 1900-01-01 placeholder as a real date, so
				' the read value stays the same and only HasValue changes.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            ' Returns Nothing for null. The column allows 250 characters, but the getter does not
            ' check length.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As Date
        Get
            ' A null ModifiedOn reads as 1900-01-01. ModifiedOnHasValue shows whether a date was
            ' stored.
            Dim temp As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not temp.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return temp
            End If
        End Get
        Set(value As Date)
            ' ModifiedOn is written with whatever date is assigned. Nothing here sets it to the
            ' current time.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property ModifiedOnHasValue As Boolean
		Get
			Return GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            ' Returns the stored name or Nothing. The value is not tied to the user name passed to
            ' Save.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn As Date
        Get
            ' A null DeletedOn reads as 1900-01-01, not as "not deleted". Only DeletedOnHasValue
            ' tells them apart.
            Dim temp As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
            If Not temp.HasValue Then
                ' A null DeletedOn returns the 1900-01-01 placeholder. Code that tests for a
                ' deleted row by comparing this property with a default Date sees neither null nor
                ' Date.MinValue.
                Return New DateTime(1900, 1, 1)
            Else
                Return temp
            End If
        End Get
        Set(value As Date)
            ' Assigning any date, 1900-01-01 included, makes DeletedOnHasValue True.
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

	<XmlIgnore()> _
	Public Property DeletedOnHasValue As Boolean
		Get
			Return GetColumnValue(Of Date?)(Columns.DeletedOn).HasValue
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.DeletedOn, Nothing)
			ElseIf Value = True AndAlso Not GetColumnValue(Of Date?)(Columns.DeletedOn).HasValue
				' True on a null DeletedOn stores 1900-01-01 as a real value, after which
				' DeletedOnHasValue reports True.
				SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy As String
        Get
            ' Returns Nothing when the column is null, and the stored text otherwise.
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            ' Written as given. Nothing here pairs it with DeletedOn.
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Methods"

	''' <summary>
	''' Inserts one log row from the given values and saves it at once. There is no return value, so
	''' the generated key is not handed back to the caller.
	''' </summary>
	Public	Shared	Sub Insert(	varTipoLog as String,
							varFk_Escola as Integer,
							varAno as Integer,
							varMes as Integer,
							varFk_FicheiroCGA as Integer,
							varFk_FicheiroCGAValores as Integer,
							varFk_Pessoal as Integer,
							varNomeBeneficiario as String,
							varNumeroCGA as String,
							varCodigoSituacaoInicial as String,
							varDataEfeitoInicial as DateTime,
							varMovimentoInicial as Integer,
							varNumeroDiasInicial as Double,
							varHorarioParcialInicial as Double,
							varHorarioCompletoInicial as Double,
							varCategoriaProfissonalInicial as String,
							varRemuneracao111ValorInicial as Double,
							varQuota111ValorInicial as Double,
							varContribuicao111ValorInicial as Double,
							varRemuneracao242ValorInicial as Double,
							varQuota242ValorInicial as Double,
							varContribuicao242ValorInicial as Double,
							varRemuneracaoInicial as Double,
							varQuotaInicial as Double,
							varContribuicaoInicial as Double,
							varCodigoSituacao as String,
							varDataEfeito as DateTime,
							varMovimento as Integer,
							varNumeroDias as Double,
							varHorarioParcial as Double,
							varHorarioCompleto as Double,
							varCategoriaProfissonal as String,
							varRemuneracao111Valor as Double,
							varQuota111Valor as Double,
							varContribuicao111Valor as Double,
							varRemuneracao242Valor as Double,
							varQuota242Valor as Double,
							varContribuicao242Valor as Double,
							varRemuneracao as Double,
							varQuota as Double,
							varContribuicao as Double,
							varUtilizador as String,
							varCreatedOn as DateTime,
							varCreatedBy as String,
							varModifiedOn as DateTime,
							varModifiedBy as String,
							varDeletedOn as DateTime,
							varDeletedBy as String)
		' The parameterless constructor marks the row new, so Save inserts it. The key is never
		' set here because the schema declares PK_FicheiroCGAValoresLOG as auto-increment and the
		' database assigns it.
		Dim item As New FicheiroCGAValoresLOG()
		' Every column is assigned from an argument. Integer, Double and DateTime parameters
		' cannot be null, so Insert always stores a value in those columns and can never leave
		' them null.
		item.TipoLog = varTipoLog
		' Fk_Escola's setter always writes a number, so passing 0 stores 0, not null, and
		' Fk_EscolaHasValue reports True on the saved row.
		item.Fk_Escola = varFk_Escola
		' Ano and Mes are stored as passed. For example, Mes 0 or 13 is written unchanged, because
		' no check limits them here.
		item.Ano = varAno
		item.Mes = varMes
		item.Fk_FicheiroCGA = varFk_FicheiroCGA
		item.Fk_FicheiroCGAValores = varFk_FicheiroCGAValores
		item.Fk_Pessoal = varFk_Pessoal
		item.NomeBeneficiario = varNomeBeneficiario
		item.NumeroCGA = varNumeroCGA
		item.CodigoSituacaoInicial = varCodigoSituacaoInicial
		' A DateTime parameter cannot be null, so DataEfeitoInicial is always stored with the date
		' given, even when the caller means "no date".
		item.DataEfeitoInicial = varDataEfeitoInicial
		item.MovimentoInicial = varMovimentoInicial
		' The Double counts are passed straight to their setters, so 15.5 days is stored as 15.5.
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
		' As with DataEfeitoInicial, the final effect date is always stored as the DateTime
		' passed, never as null.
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
		' Utilizador comes from this argument. It is separate from the identity name that the Save
		' call below receives.
		item.Utilizador = varUtilizador
		' The audit dates and names are taken from the caller as given. Nothing here fills them
		' from the clock or the current user.
		item.CreatedOn = varCreatedOn
		' CreatedBy is stored as passed. The user name handed to Save is a separate value.
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		' DeletedOn is written on insert too, so a new log row always carries a deletion date,
		' whatever the caller supplies.
		item.DeletedOn = varDeletedOn
		' DeletedBy is stored as passed. An empty string and Nothing are different values here.
		item.DeletedBy = varDeletedBy
	' Same user lookup as Update: the request's user when there is an HttpContext, else the
	' thread's current principal.
	If System.Web.HttpContext.Current IsNot Nothing Then
				' HttpContext.Current is Nothing outside an ASP.NET request, which is what sends
				' control to the Else branch. Inside a request, the name comes from the request's
				' User identity.
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
				' Outside a request, the name comes from the principal attached to the calling
				' thread.
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
	End Sub

	''' <summary>
	''' Writes all columns of an existing row by key. Like Insert, it returns nothing and reports no
	''' count of rows changed.
	''' </summary>
	Public	Shared	Sub Update(	varPk_FicheiroCGAValoresLOG as Integer,
							varTipoLog as String,
							varFk_Escola as Integer,
							varAno as Integer,
							varMes as Integer,
							varFk_FicheiroCGA as Integer,
							varFk_FicheiroCGAValores as Integer,
							varFk_Pessoal as Integer,
							varNomeBeneficiario as String,
							varNumeroCGA as String,
							varCodigoSituacaoInicial as String,
							varDataEfeitoInicial as DateTime,
							varMovimentoInicial as Integer,
							varNumeroDiasInicial as Double,
							varHorarioParcialInicial as Double,
							varHorarioCompletoInicial as Double,
							varCategoriaProfissonalInicial as String,
							varRemuneracao111ValorInicial as Double,
							varQuota111ValorInicial as Double,
							varContribuicao111ValorInicial as Double,
							varRemuneracao242ValorInicial as Double,
							varQuota242ValorInicial as Double,
							varContribuicao242ValorInicial as Double,
							varRemuneracaoInicial as Double,
							varQuotaInicial as Double,
							varContribuicaoInicial as Double,
							varCodigoSituacao as String,
							varDataEfeito as DateTime,
							varMovimento as Integer,
							varNumeroDias as Double,
							varHorarioParcial as Double,
							varHorarioCompleto as Double,
							varCategoriaProfissonal as String,
							varRemuneracao111Valor as Double,
							varQuota111Valor as Double,
							varContribuicao111Valor as Double,
							varRemuneracao242Valor as Double,
							varQuota242Valor as Double,
							varContribuicao242Valor as Double,
							varRemuneracao as Double,
							varQuota as Double,
							varContribuicao as Double,
							varUtilizador as String,
							varCreatedOn as DateTime,
							varCreatedBy as String,
							varModifiedOn as DateTime,
							varModifiedBy as String,
							varDeletedOn as DateTime,
							varDeletedBy as String)
		' Update builds the row from the arguments without loading it first, so every column is
		' overwritten with what the caller passes. Any argument left at its default, such as 0 or
		' an empty date, replaces the stored value.
		Dim item As New FicheiroCGAValoresLOG()
			' This key chooses which row the update targets, so it must be the key of an existing
			' log row. It is the only argument Insert does not take.
			item.Pk_FicheiroCGAValoresLOG = varPk_FicheiroCGAValoresLOG
		' From here on, the assignments match Insert column for column. A column added to the
		' schema needs a parameter and an assignment in both methods.
		item.TipoLog = varTipoLog
		' Every Integer, Double and Date parameter writes a value. Update therefore cannot leave
		' any of those columns null; for example, a stored null FK_Escola becomes the Integer
		' passed, 0 if the caller passes 0.
		item.Fk_Escola = varFk_Escola
		item.Ano = varAno
		item.Mes = varMes
		item.Fk_FicheiroCGA = varFk_FicheiroCGA
		item.Fk_FicheiroCGAValores = varFk_FicheiroCGAValores
		item.Fk_Pessoal = varFk_Pessoal
		item.NomeBeneficiario = varNomeBeneficiario
		item.NumeroCGA = varNumeroCGA
		item.CodigoSituacaoInicial = varCodigoSituacaoInicial
		' The date passed replaces the stored one. To keep the old date, the caller must read it
		' first and pass it back.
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
		' As with every date here, the stored DataEfeito is replaced by the argument, never by
		' null.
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
		' CreatedOn is overwritten with the argument, so the original creation date is kept only
		' if the caller passes it back unchanged.
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.DeletedOn = varDeletedOn
		item.DeletedBy = varDeletedBy
		' The parameterless constructor marked this object as new. Clearing IsNew makes Save take
		' the update path for the row whose key was set above. If this line is removed, Save takes
		' the insert path instead.
		item.IsNew = False
	' The acting user's name comes from the web request when one exists, otherwise from the
	' thread's principal, so the method can also run outside a request. The name is passed to
	' Save, not written to Utilizador.
	If System.Web.HttpContext.Current IsNot Nothing Then
				' The user name comes from the same source as in Insert: the request's user when a
				' request exists.
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
				' Outside a request, the thread's principal supplies the name instead, so this
				' branch depends on what principal the calling thread carries.
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
	End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Positions are the order of the Add calls in GetTableSchema. Index 0 is the primary key
    ''' because it is added first. Any change to that order must be mirrored in every index below.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FicheiroCGAValoresLOGColumn As TableSchema.TableColumn
        Get
            ' Index 0 matches the first Add in GetTableSchema.
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 follows from TipoLog being the second Add in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property TipoLogColumn As TableSchema.TableColumn
        Get
            ' Index 1 is TipoLog. From here each index must track the Add order above.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn As TableSchema.TableColumn
        Get
            ' Index 2 is FK_Escola, the third Add.
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn As TableSchema.TableColumn
        Get
            ' Index 3 is Ano.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn As TableSchema.TableColumn
        Get
            ' Index 4 is Mes.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FicheiroCGAColumn As TableSchema.TableColumn
        Get
            ' Index 5 is FK_FicheiroCGA.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FicheiroCGAValoresColumn As TableSchema.TableColumn
        Get
            ' Index 6 is FK_FicheiroCGAValores.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn As TableSchema.TableColumn
        Get
            ' Index 7 is FK_Pessoal.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property NomeBeneficiarioColumn As TableSchema.TableColumn
        Get
            ' Index 8 is NomeBeneficiario.
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroCGAColumn As TableSchema.TableColumn
        Get
            ' Index 9 is NumeroCGA, the last column before the Inicial block.
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoSituacaoInicialColumn As TableSchema.TableColumn
        Get
            ' Index 10 starts the Inicial block, which runs to index 25.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DataEfeitoInicialColumn As TableSchema.TableColumn
        Get
            ' Index 11 is DataEfeitoInicial. Its final-value twin DataEfeito is at 27, which is 11
            ' + 16.
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property MovimentoInicialColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDiasInicialColumn As TableSchema.TableColumn
        Get
            ' Index 13 is NumeroDiasInicial. Its twin NumeroDias is at 29.
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property HorarioParcialInicialColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property HorarioCompletoInicialColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property CategoriaProfissonalInicialColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao111ValorInicialColumn As TableSchema.TableColumn
        Get
            ' Index 17 opens the 111 group. Its twin Remuneracao111Valor is at 33.
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property Quota111ValorInicialColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao111ValorInicialColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao242ValorInicialColumn As TableSchema.TableColumn
        Get
            ' Index 20 opens the 242 group. Its twin Remuneracao242Valor is at 36.
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property Quota242ValorInicialColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao242ValorInicialColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoInicialColumn As TableSchema.TableColumn
        Get
            ' Index 23 opens the unnumbered trio. Its twin Remuneracao is at 39.
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property QuotaInicialColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property ContribuicaoInicialColumn As TableSchema.TableColumn
        Get
            ' Index 25 closes the Inicial block. Its twin Contribuicao is at 41.
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoSituacaoColumn As TableSchema.TableColumn
        Get
            ' Index 26 starts the final-value block, matching the Inicial block shifted by 16.
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property DataEfeitoColumn As TableSchema.TableColumn
        Get
            ' Index 27 is DataEfeito, which is 11 + 16.
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property MovimentoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDiasColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property HorarioParcialColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property HorarioCompletoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property CategoriaProfissonalColumn As TableSchema.TableColumn
        Get
            ' Index 32 is CategoriaProfissonal, the twin of index 16.
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao111ValorColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property Quota111ValorColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao111ValorColumn As TableSchema.TableColumn
        Get
            ' Index 35 is Contribuicao111Valor, the twin of index 19.
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao242ValorColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property Quota242ValorColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao242ValorColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property

    Public Shared ReadOnly Property QuotaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property

    Public Shared ReadOnly Property ContribuicaoColumn As TableSchema.TableColumn
        Get
            ' Index 41 closes the final-value block.
            Return Schema.Columns(41)
        End Get
    End Property

    Public Shared ReadOnly Property UtilizadorColumn As TableSchema.TableColumn
        Get
            ' Index 42 is Utilizador, the last business column before the audit columns.
            Return Schema.Columns(42)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
        Get
            ' Index 43 is CreatedOn, the first audit column.
            Return Schema.Columns(43)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
        Get
            ' Index 44 is CreatedBy.
            Return Schema.Columns(44)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
        Get
            ' Index 45 is ModifiedOn.
            Return Schema.Columns(45)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
        Get
            ' Index 46 is ModifiedBy.
            Return Schema.Columns(46)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn As TableSchema.TableColumn
        Get
            ' Index 47 is DeletedOn.
            Return Schema.Columns(47)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn As TableSchema.TableColumn
        Get
            ' Index 48 is the last column added, so the table has 49 columns in all.
            Return Schema.Columns(48)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each string must equal the ColumnName given in GetTableSchema, because properties and
    ''' LoadByParam look columns up by these names. The property names use Pk_/Fk_ while the columns
    ''' use PK_/FK_.
    ''' </summary>
    Public Structure Columns

         ''' <summary>
         ''' A Visual Basic Structure must declare at least one instance member. The shared name
         ''' strings below do not count toward that.
         ''' </summary>
         Public x As Integer
         ''' <summary>
         ''' Upper-case PK_ here, matching the schema column rather than the property name.
         ''' </summary>
         Public Shared Pk_FicheiroCGAValoresLOG As String = "PK_FicheiroCGAValoresLOG"
         ''' <summary>
         ''' Property, column and string all share the text TipoLog. Only the key and foreign-key
         ''' names differ in case between property and column.
         ''' </summary>
         Public Shared TipoLog As String = "TipoLog"
         ''' <summary>
         ''' FK_ in upper case, as declared in the schema, unlike the Fk_ property name.
         ''' </summary>
         Public Shared Fk_Escola As String = "FK_Escola"
         ''' <summary>
         ''' The fields are Shared and not ReadOnly. Every property reads them on each access, so
         ''' assigning a new value to one would change the lookups of all instances from then on.
         ''' </summary>
         Public Shared Ano As String = "Ano"
         Public Shared Mes As String = "Mes"
         ''' <summary>
         ''' Upper-case FK_ to match the schema. The same holds for the next two foreign-key
         ''' strings.
         ''' </summary>
         Public Shared Fk_FicheiroCGA As String = "FK_FicheiroCGA"
         Public Shared Fk_FicheiroCGAValores As String = "FK_FicheiroCGAValores"
         Public Shared Fk_Pessoal As String = "FK_Pessoal"
         Public Shared NomeBeneficiario As String = "NomeBeneficiario"
         Public Shared NumeroCGA As String = "NumeroCGA"
         Public Shared CodigoSituacaoInicial As String = "CodigoSituacaoInicial"
         Public Shared DataEfeitoInicial As String = "DataEfeitoInicial"
         Public Shared MovimentoInicial As String = "MovimentoInicial"
         Public Shared NumeroDiasInicial As String = "NumeroDiasInicial"
         Public Shared HorarioParcialInicial As String = "HorarioParcialInicial"
         Public Shared HorarioCompletoInicial As String = "HorarioCompletoInicial"
         ''' <summary>
         ''' The spelling Profissonal matches the ColumnName at index 16. Correcting it here alone
         ''' would break the lookup.
         ''' </summary>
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
         ''' <summary>
         ''' The same spelling as index 32's ColumnName, which must change together with this
         ''' string.
         ''' </summary>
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
         ''' The last non-audit name. The strings from here on follow the Add order of indexes 42 to
         ''' 48.
         ''' </summary>
         Public Shared Utilizador As String = "Utilizador"
         Public Shared CreatedOn As String = "CreatedOn"
         Public Shared CreatedBy As String = "CreatedBy"
         Public Shared ModifiedOn As String = "ModifiedOn"
         Public Shared ModifiedBy As String = "ModifiedBy"
         Public Shared DeletedOn As String = "DeletedOn"
         ''' <summary>
         ''' The last string. The structure lists one name for each of the 49 columns added in
         ''' GetTableSchema, in the same order.
         ''' </summary>
         Public Shared DeletedBy As String = "DeletedBy"

    End Structure

#End Region

End Class
End Namespace
