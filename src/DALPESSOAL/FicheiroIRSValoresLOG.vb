Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' ActiveRecord class which wraps the FicheiroIRSValoresLOG table.
    ''' </summary>
    <Serializable()> _
    Public Class FicheiroIRSValoresLOG
        Inherits ActiveRecord(Of FicheiroIRSValoresLOG)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates a record for insert. The schema is built first because defaults and every column
        ''' access read it. Defaults come next, and MarkNew last so that Save inserts.
        ''' </summary>
        Public Sub New()
            ' GetTableSchema does its work only while IsSchemaInitialized is false. After the
            ' first construction in a process, this call returns without rebuilding, and every
            ' later instance shares the one table description held in BaseSchema.
            SetSQLProps()
            ' The defaults go through InitSetDefaults, the same private hook the key and
            ' column-value constructors call. A change to how defaults are applied here therefore
            ' reaches all three of those paths, but not the Boolean constructor, which bypasses
            ' it.
            InitSetDefaults()
            ' This is the flag that Update later clears by setting IsNew to False. Insert and
            ' Update both start from this constructor, so each inherits a new-marked object and
            ' decides for itself whether to keep that state.
            MarkNew()
        End Sub

        ''' <summary>
        ''' With True, ForceDefaults is used. With False, no defaults are applied at all, unlike the
        ''' parameterless constructor, which always calls SetDefaults.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' The schema step is the same as in the parameterless constructor. It must come before
            ' ForceDefaults so that the defaults have a described set of 37 columns to apply to.
            SetSQLProps()
            If useDatabaseDefaults Then
                ' Reached only when the caller passes True. With False, the object keeps whatever
                ' column state the base class starts with, and every value comes from later
                ' property assignments.
                ForceDefaults()
            End If
            ' MarkNew runs on both branches of the If. This constructor therefore yields a
            ' new-marked object whether or not ForceDefaults ran.
            MarkNew()
        End Sub

        ''' <summary>
        ''' InitSetDefaults is private and does nothing but forward to SetDefaults. Callers outside
        ''' the class cannot use it; they get defaults only by going through a constructor.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. Defaults are applied before the load, so
        ''' the loaded values come last. Unlike the parameterless constructor, this one does not
        ''' call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' The schema is needed before LoadByKey, because the load has to know which column is
            ' the key. GetTableSchema marks PK_FicheiroIRSValorLOG as the only primary key.
            SetSQLProps()
            ' Defaults are written first, and the loaded row then replaces them column by column.
            ' The values left on the object after construction are those of the stored row for
            ' every column the load fills.
            InitSetDefaults()
            ' keyID is typed Object, so an Integer key or any other value the base class can
            ' compare with the Int32 key column may be passed. No conversion or check happens in
            ' this class.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by any column named in the Columns structure, for example Columns.Nif. The schema
        ''' and defaults come first, as in the other constructors.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' The same three-step order as the key constructor is used: describe the table, apply
            ' defaults, then load.
            SetSQLProps()
            InitSetDefaults()
            ' columnName must be a database column name. The Shared strings in Columns give the
            ' database spelling, so Columns.Fk_Escola supplies "FK_Escola" rather than the
            ' property spelling Fk_Escola.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared because the schema belongs to the type, not to one row. Each constructor calls it
        ''' before touching any column.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' GetTableSchema is Private, so this Protected Shared wrapper is the route by which
            ' the constructors and the Schema property reach it.
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema on first use, so shared callers such as CreateQuery and the ...Column
        ''' accessors work before any instance has been created.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema is assigned only after all 37 columns have been added in
                ' GetTableSchema. A value other than Nothing here therefore means that the whole
                ' table was described, not just part of it.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                ' Every caller receives the same shared table object, including CreateQuery, the
                ' positional ...Column accessors and every instance. Any change made to it is seen
                ' by all of them.
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the column list only while IsSchemaInitialized is false; later calls return
        ''' without work. Every constructor and the Schema property come through here, so no column
        ''' access runs before the table is described.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The whole build sits inside this test, and nothing else in the method runs once the
            ' schema exists. An edit to a column definition below takes effect only when the
            ' type's schema is built again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("FicheiroIRSValoresLOG", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                ' Columns are added in a fixed order, and the ...Column properties near the end of
                ' the class read Schema.Columns by that position, from 0 for the key to 36 for
                ' Ficheiro. Adding a column anywhere but the end shifts every index after it.
                tbl.Columns = New TableSchema.TableColumnCollection
                ' SchemaName sets the owner part of the table name. The table is addressed as
                ' FicheiroIRSValoresLOG within the dbo schema of the provider's database.
                tbl.SchemaName = "dbo"
                'columns

                Dim colvarPkFicheiroIRSValorLOG As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarPkFicheiroIRSValorLOG.ColumnName = "PK_FicheiroIRSValorLOG"
                ' The key is a 32-bit integer. The Pk_FicheiroIRSValorLOG property and the Update
                ' parameter are both Integer, matching this type.
                colvarPkFicheiroIRSValorLOG.DataType = DbType.Int32
                ' MaxLength is 0 for every fixed-size column in this table, whether Int32, Double
                ' or DateTime. Only the AnsiString columns and the binary Ficheiro column carry a
                ' length.
                colvarPkFicheiroIRSValorLOG.MaxLength = 0
                ' The database assigns this value on insert, which is why Insert takes no key and
                ' only Update sets it.
                colvarPkFicheiroIRSValorLOG.AutoIncrement = True
                ' This is the only column declared non-nullable, and the only primary key. Every
                ' other column below has IsNullable set to True, which is why their properties
                ' read through nullable types or may return Nothing.
                colvarPkFicheiroIRSValorLOG.IsNullable = False
                colvarPkFicheiroIRSValorLOG.IsPrimaryKey = True
                colvarPkFicheiroIRSValorLOG.IsForeignKey = False
                ' IsReadOnly is False on every column in this table, the key included.
                colvarPkFicheiroIRSValorLOG.IsReadOnly = False
                ' Add appends to the collection, so this call fixes position 0. Each later Add
                ' takes the next index, and those indexes are what the ...Column accessors return.
                tbl.Columns.Add(colvarPkFicheiroIRSValorLOG)

                Dim colvarTipoLog As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' The column name and the Columns.TipoLog string have the same spelling, so no
                ' case difference needs tracking for this column.
                colvarTipoLog.ColumnName = "TipoLog"
                ' AnsiString columns hold non-Unicode text. TipoLog allows up to 255 characters.
                colvarTipoLog.DataType = DbType.AnsiString
                ' The same 255 limit applies to NomeBeneficiario, Utilizador, CreatedBy,
                ' ModifiedBy and NomeFicheiro. NIF and the four TipoRendimento and LocalRendimento
                ' columns are limited to 50 instead.
                colvarTipoLog.MaxLength = 255
                colvarTipoLog.AutoIncrement = False
                ' Because the column is nullable, the TipoLog property can return Nothing for a
                ' row stored without a value. Text columns have no HasValue companion to report
                ' that.
                colvarTipoLog.IsNullable = True
                colvarTipoLog.IsPrimaryKey = False
                colvarTipoLog.IsForeignKey = False
                colvarTipoLog.IsReadOnly = False
                ' This Add places TipoLog at position 1, which is the index TipoLogColumn returns.
                tbl.Columns.Add(colvarTipoLog)

                Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkEscola.ColumnName = "FK_Escola"
                ' FK_Escola is an Int32. The Fk_Escola property exposes it as a plain Integer and
                ' maps null to 0 on read.
                colvarFkEscola.DataType = DbType.Int32
                colvarFkEscola.MaxLength = 0
                colvarFkEscola.AutoIncrement = False
                ' Being nullable here is what lets a row have no Escola reference at all. That is
                ' the state Fk_EscolaHasValue reports and the state its False setter restores.
                colvarFkEscola.IsNullable = True
                colvarFkEscola.IsPrimaryKey = False
                ' Despite the FK_ prefix, IsForeignKey is False. The same holds for
                ' FK_FicheiroIRS, FK_FicheiroIRSValores and FK_Pessoal, so the schema declares no
                ' link to another table, and the Foreign X Keys region generates no related-record
                ' accessors.
                colvarFkEscola.IsForeignKey = False
                colvarFkEscola.IsReadOnly = False
                ' FK_Escola takes position 2.
                tbl.Columns.Add(colvarFkEscola)

                Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarAno.ColumnName = "Ano"
                ' Ano is held as a plain Int32 number, not as a date type. It is compared and
                ' stored as an integer.
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = False
                ' The column is nullable, so a row may have no year. The Ano getter then returns 0
                ' rather than failing.
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False
                ' Ano takes position 3, read by AnoColumn.
                tbl.Columns.Add(colvarAno)

                Dim colvarFkFicheiroIRS As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' The name differs from FK_FicheiroIRSValores, added next, only by its suffix.
                ' Each has its own entry in Columns, and the two must not be swapped.
                colvarFkFicheiroIRS.ColumnName = "FK_FicheiroIRS"
                colvarFkFicheiroIRS.DataType = DbType.Int32
                colvarFkFicheiroIRS.MaxLength = 0
                colvarFkFicheiroIRS.AutoIncrement = False
                colvarFkFicheiroIRS.IsNullable = True
                colvarFkFicheiroIRS.IsPrimaryKey = False
                colvarFkFicheiroIRS.IsForeignKey = False
                colvarFkFicheiroIRS.IsReadOnly = False
                ' FK_FicheiroIRS takes position 4.
                tbl.Columns.Add(colvarFkFicheiroIRS)

                Dim colvarFkFicheiroIRSValores As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkFicheiroIRSValores.ColumnName = "FK_FicheiroIRSValores"
                colvarFkFicheiroIRSValores.DataType = DbType.Int32
                colvarFkFicheiroIRSValores.MaxLength = 0
                colvarFkFicheiroIRSValores.AutoIncrement = False
                colvarFkFicheiroIRSValores.IsNullable = True
                colvarFkFicheiroIRSValores.IsPrimaryKey = False
                colvarFkFicheiroIRSValores.IsForeignKey = False
                colvarFkFicheiroIRSValores.IsReadOnly = False
                ' FK_FicheiroIRSValores takes position 5.
                tbl.Columns.Add(colvarFkFicheiroIRSValores)

                Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkPessoal.ColumnName = "FK_Pessoal"
                colvarFkPessoal.DataType = DbType.Int32
                colvarFkPessoal.MaxLength = 0
                colvarFkPessoal.AutoIncrement = False
                colvarFkPessoal.IsNullable = True
                colvarFkPessoal.IsPrimaryKey = False
                colvarFkPessoal.IsForeignKey = False
                colvarFkPessoal.IsReadOnly = False
                ' FK_Pessoal takes position 6, the last of the four FK_ integer columns.
                tbl.Columns.Add(colvarFkPessoal)

                Dim colvarNomeBeneficiario As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
                colvarNomeBeneficiario.DataType = DbType.AnsiString
                ' NomeBeneficiario allows up to 255 characters of non-Unicode text, like TipoLog.
                colvarNomeBeneficiario.MaxLength = 255
                colvarNomeBeneficiario.AutoIncrement = False
                colvarNomeBeneficiario.IsNullable = True
                colvarNomeBeneficiario.IsPrimaryKey = False
                colvarNomeBeneficiario.IsForeignKey = False
                colvarNomeBeneficiario.IsReadOnly = False
                ' NomeBeneficiario takes position 7.
                tbl.Columns.Add(colvarNomeBeneficiario)

                Dim colvarNumeroProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarNumeroProcesso.ColumnName = "NumeroProcesso"
                ' NumeroProcesso is an Int32. Like the other nullable integers, it reads back as 0
                ' when empty.
                colvarNumeroProcesso.DataType = DbType.Int32
                colvarNumeroProcesso.MaxLength = 0
                colvarNumeroProcesso.AutoIncrement = False
                colvarNumeroProcesso.IsNullable = True
                colvarNumeroProcesso.IsPrimaryKey = False
                colvarNumeroProcesso.IsForeignKey = False
                colvarNumeroProcesso.IsReadOnly = False
                ' NumeroProcesso takes position 8.
                tbl.Columns.Add(colvarNumeroProcesso)

                Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' The column name is upper-case NIF, while the property is Nif. Columns.Nif
                ' carries the upper-case spelling, which is what the property actually uses.
                colvarNif.ColumnName = "NIF"
                colvarNif.DataType = DbType.AnsiString
                ' NIF is text of up to 50 characters, not a number, so leading zeros and
                ' separators survive as entered. NumeroProcesso, by contrast, is Int32.
                colvarNif.MaxLength = 50
                colvarNif.AutoIncrement = False
                colvarNif.IsNullable = True
                colvarNif.IsPrimaryKey = False
                colvarNif.IsForeignKey = False
                colvarNif.IsReadOnly = False
                ' NIF takes position 9. It closes the identifying columns, and the block of ten
                ' Inicial figures starts at position 10.
                tbl.Columns.Add(colvarNif)

                ' Inicial columns hold the first figures. Each has a counterpart without the
                ' suffix, declared later in the same order with the same type and length.
                Dim colvarValorAnosAnterioresInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarValorAnosAnterioresInicial.ColumnName = "ValorAnosAnterioresInicial"
                ' The amounts use DbType.Double, a binary floating-point type. A decimal figure
                ' such as 0.1 is held approximately, so comparing an Inicial amount with its
                ' counterpart for exact equality depends on both having been computed the same
                ' way.
                colvarValorAnosAnterioresInicial.DataType = DbType.Double
                colvarValorAnosAnterioresInicial.MaxLength = 0
                colvarValorAnosAnterioresInicial.AutoIncrement = False
                colvarValorAnosAnterioresInicial.IsNullable = True
                colvarValorAnosAnterioresInicial.IsPrimaryKey = False
                colvarValorAnosAnterioresInicial.IsForeignKey = False
                colvarValorAnosAnterioresInicial.IsReadOnly = False
                ' ValorAnosAnterioresInicial takes position 10, the first of the Inicial block.
                tbl.Columns.Add(colvarValorAnosAnterioresInicial)

                Dim colvarNumeroAnosAnterioresInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarNumeroAnosAnterioresInicial.ColumnName = "NumeroAnosAnterioresInicial"
                ' This is the only whole-number column in the Inicial block. The rest of the block
                ' is Double, apart from the two 50-character text columns that close it.
                colvarNumeroAnosAnterioresInicial.DataType = DbType.Int32
                colvarNumeroAnosAnterioresInicial.MaxLength = 0
                colvarNumeroAnosAnterioresInicial.AutoIncrement = False
                colvarNumeroAnosAnterioresInicial.IsNullable = True
                colvarNumeroAnosAnterioresInicial.IsPrimaryKey = False
                colvarNumeroAnosAnterioresInicial.IsForeignKey = False
                colvarNumeroAnosAnterioresInicial.IsReadOnly = False
                ' NumeroAnosAnterioresInicial takes position 11. Its counterpart
                ' NumeroAnosAnteriores will take 21.
                tbl.Columns.Add(colvarNumeroAnosAnterioresInicial)

                Dim colvarRendimentosAnoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarRendimentosAnoInicial.ColumnName = "RendimentosAnoInicial"
                colvarRendimentosAnoInicial.DataType = DbType.Double
                colvarRendimentosAnoInicial.MaxLength = 0
                colvarRendimentosAnoInicial.AutoIncrement = False
                colvarRendimentosAnoInicial.IsNullable = True
                colvarRendimentosAnoInicial.IsPrimaryKey = False
                colvarRendimentosAnoInicial.IsForeignKey = False
                colvarRendimentosAnoInicial.IsReadOnly = False
                ' RendimentosAnoInicial takes position 12.
                tbl.Columns.Add(colvarRendimentosAnoInicial)

                Dim colvarRetencaoAnoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarRetencaoAnoInicial.ColumnName = "RetencaoAnoInicial"
                colvarRetencaoAnoInicial.DataType = DbType.Double
                colvarRetencaoAnoInicial.MaxLength = 0
                colvarRetencaoAnoInicial.AutoIncrement = False
                colvarRetencaoAnoInicial.IsNullable = True
                colvarRetencaoAnoInicial.IsPrimaryKey = False
                colvarRetencaoAnoInicial.IsForeignKey = False
                colvarRetencaoAnoInicial.IsReadOnly = False
                ' RetencaoAnoInicial takes position 13, with RetencaoAno at 23.
                tbl.Columns.Add(colvarRetencaoAnoInicial)

                Dim colvarContribuicoesCGAInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarContribuicoesCGAInicial.ColumnName = "ContribuicoesCGAInicial"
                colvarContribuicoesCGAInicial.DataType = DbType.Double
                colvarContribuicoesCGAInicial.MaxLength = 0
                colvarContribuicoesCGAInicial.AutoIncrement = False
                colvarContribuicoesCGAInicial.IsNullable = True
                colvarContribuicoesCGAInicial.IsPrimaryKey = False
                colvarContribuicoesCGAInicial.IsForeignKey = False
                colvarContribuicoesCGAInicial.IsReadOnly = False
                ' ContribuicoesCGAInicial takes position 14.
                tbl.Columns.Add(colvarContribuicoesCGAInicial)

                Dim colvarContribuicoesSSInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarContribuicoesSSInicial.ColumnName = "ContribuicoesSSInicial"
                colvarContribuicoesSSInicial.DataType = DbType.Double
                colvarContribuicoesSSInicial.MaxLength = 0
                colvarContribuicoesSSInicial.AutoIncrement = False
                colvarContribuicoesSSInicial.IsNullable = True
                colvarContribuicoesSSInicial.IsPrimaryKey = False
                colvarContribuicoesSSInicial.IsForeignKey = False
                colvarContribuicoesSSInicial.IsReadOnly = False
                ' ContribuicoesSSInicial takes position 15.
                tbl.Columns.Add(colvarContribuicoesSSInicial)

                Dim colvarContribuicoesADSEInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarContribuicoesADSEInicial.ColumnName = "ContribuicoesADSEInicial"
                colvarContribuicoesADSEInicial.DataType = DbType.Double
                colvarContribuicoesADSEInicial.MaxLength = 0
                colvarContribuicoesADSEInicial.AutoIncrement = False
                colvarContribuicoesADSEInicial.IsNullable = True
                colvarContribuicoesADSEInicial.IsPrimaryKey = False
                colvarContribuicoesADSEInicial.IsForeignKey = False
                colvarContribuicoesADSEInicial.IsReadOnly = False
                ' ContribuicoesADSEInicial takes position 16.
                tbl.Columns.Add(colvarContribuicoesADSEInicial)

                Dim colvarQuotizacaoSindicatosInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarQuotizacaoSindicatosInicial.ColumnName = "QuotizacaoSindicatosInicial"
                colvarQuotizacaoSindicatosInicial.DataType = DbType.Double
                colvarQuotizacaoSindicatosInicial.MaxLength = 0
                colvarQuotizacaoSindicatosInicial.AutoIncrement = False
                colvarQuotizacaoSindicatosInicial.IsNullable = True
                colvarQuotizacaoSindicatosInicial.IsPrimaryKey = False
                colvarQuotizacaoSindicatosInicial.IsForeignKey = False
                colvarQuotizacaoSindicatosInicial.IsReadOnly = False
                ' QuotizacaoSindicatosInicial takes position 17, the last Double of the Inicial
                ' block.
                tbl.Columns.Add(colvarQuotizacaoSindicatosInicial)

                Dim colvarTipoRendimentoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarTipoRendimentoInicial.ColumnName = "TipoRendimentoInicial"
                colvarTipoRendimentoInicial.DataType = DbType.AnsiString
                ' TipoRendimentoInicial is free text of up to 50 characters, with no foreign-key
                ' flag. Any list of allowed values is not enforced by this schema.
                colvarTipoRendimentoInicial.MaxLength = 50
                colvarTipoRendimentoInicial.AutoIncrement = False
                colvarTipoRendimentoInicial.IsNullable = True
                colvarTipoRendimentoInicial.IsPrimaryKey = False
                colvarTipoRendimentoInicial.IsForeignKey = False
                colvarTipoRendimentoInicial.IsReadOnly = False
                ' TipoRendimentoInicial takes position 18.
                tbl.Columns.Add(colvarTipoRendimentoInicial)

                Dim colvarLocalRendimentoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarLocalRendimentoInicial.ColumnName = "LocalRendimentoInicial"
                colvarLocalRendimentoInicial.DataType = DbType.AnsiString
                colvarLocalRendimentoInicial.MaxLength = 50
                colvarLocalRendimentoInicial.AutoIncrement = False
                colvarLocalRendimentoInicial.IsNullable = True
                colvarLocalRendimentoInicial.IsPrimaryKey = False
                colvarLocalRendimentoInicial.IsForeignKey = False
                colvarLocalRendimentoInicial.IsReadOnly = False
                ' LocalRendimentoInicial takes position 19 and closes the Inicial block. The next
                ' Add begins the counterpart block at 20.
                tbl.Columns.Add(colvarLocalRendimentoInicial)

                ' Counterpart of ValorAnosAnterioresInicial. A new figure needs one column in each
                ' block, at matching positions, to keep the pairs ten apart.
                Dim colvarValorAnosAnteriores As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarValorAnosAnteriores.ColumnName = "ValorAnosAnteriores"
                ' The type matches ValorAnosAnterioresInicial, as it does for every pair in the
                ' two blocks. This means a value can be copied from an Inicial property to its
                ' counterpart without conversion.
                colvarValorAnosAnteriores.DataType = DbType.Double
                colvarValorAnosAnteriores.MaxLength = 0
                colvarValorAnosAnteriores.AutoIncrement = False
                colvarValorAnosAnteriores.IsNullable = True
                colvarValorAnosAnteriores.IsPrimaryKey = False
                colvarValorAnosAnteriores.IsForeignKey = False
                colvarValorAnosAnteriores.IsReadOnly = False
                ' ValorAnosAnteriores takes position 20.
                tbl.Columns.Add(colvarValorAnosAnteriores)

                Dim colvarNumeroAnosAnteriores As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarNumeroAnosAnteriores.ColumnName = "NumeroAnosAnteriores"
                ' This column is Int32, matching NumeroAnosAnterioresInicial ten positions
                ' earlier.
                colvarNumeroAnosAnteriores.DataType = DbType.Int32
                colvarNumeroAnosAnteriores.MaxLength = 0
                colvarNumeroAnosAnteriores.AutoIncrement = False
                colvarNumeroAnosAnteriores.IsNullable = True
                colvarNumeroAnosAnteriores.IsPrimaryKey = False
                colvarNumeroAnosAnteriores.IsForeignKey = False
                colvarNumeroAnosAnteriores.IsReadOnly = False
                ' NumeroAnosAnteriores takes position 21.
                tbl.Columns.Add(colvarNumeroAnosAnteriores)

                Dim colvarRendimentosAno As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarRendimentosAno.ColumnName = "RendimentosAno"
                colvarRendimentosAno.DataType = DbType.Double
                colvarRendimentosAno.MaxLength = 0
                colvarRendimentosAno.AutoIncrement = False
                colvarRendimentosAno.IsNullable = True
                colvarRendimentosAno.IsPrimaryKey = False
                colvarRendimentosAno.IsForeignKey = False
                colvarRendimentosAno.IsReadOnly = False
                ' RendimentosAno takes position 22, ten after RendimentosAnoInicial.
                tbl.Columns.Add(colvarRendimentosAno)

                Dim colvarRetencaoAno As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarRetencaoAno.ColumnName = "RetencaoAno"
                colvarRetencaoAno.DataType = DbType.Double
                colvarRetencaoAno.MaxLength = 0
                colvarRetencaoAno.AutoIncrement = False
                colvarRetencaoAno.IsNullable = True
                colvarRetencaoAno.IsPrimaryKey = False
                colvarRetencaoAno.IsForeignKey = False
                colvarRetencaoAno.IsReadOnly = False
                ' RetencaoAno takes position 23.
                tbl.Columns.Add(colvarRetencaoAno)

                Dim colvarContribuicoesCGA As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarContribuicoesCGA.ColumnName = "ContribuicoesCGA"
                colvarContribuicoesCGA.DataType = DbType.Double
                colvarContribuicoesCGA.MaxLength = 0
                colvarContribuicoesCGA.AutoIncrement = False
                colvarContribuicoesCGA.IsNullable = True
                colvarContribuicoesCGA.IsPrimaryKey = False
                colvarContribuicoesCGA.IsForeignKey = False
                colvarContribuicoesCGA.IsReadOnly = False
                ' ContribuicoesCGA takes position 24.
                tbl.Columns.Add(colvarContribuicoesCGA)

                Dim colvarContribuicoesSS As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarContribuicoesSS.ColumnName = "ContribuicoesSS"
                colvarContribuicoesSS.DataType = DbType.Double
                colvarContribuicoesSS.MaxLength = 0
                colvarContribuicoesSS.AutoIncrement = False
                colvarContribuicoesSS.IsNullable = True
                colvarContribuicoesSS.IsPrimaryKey = False
                colvarContribuicoesSS.IsForeignKey = False
                colvarContribuicoesSS.IsReadOnly = False
                ' ContribuicoesSS takes position 25.
                tbl.Columns.Add(colvarContribuicoesSS)

                Dim colvarContribuicoesADSE As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarContribuicoesADSE.ColumnName = "ContribuicoesADSE"
                colvarContribuicoesADSE.DataType = DbType.Double
                colvarContribuicoesADSE.MaxLength = 0
                colvarContribuicoesADSE.AutoIncrement = False
                colvarContribuicoesADSE.IsNullable = True
                colvarContribuicoesADSE.IsPrimaryKey = False
                colvarContribuicoesADSE.IsForeignKey = False
                colvarContribuicoesADSE.IsReadOnly = False
                ' ContribuicoesADSE takes position 26.
                tbl.Columns.Add(colvarContribuicoesADSE)

                Dim colvarQuotizacaoSindicatos As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarQuotizacaoSindicatos.ColumnName = "QuotizacaoSindicatos"
                colvarQuotizacaoSindicatos.DataType = DbType.Double
                colvarQuotizacaoSindicatos.MaxLength = 0
                colvarQuotizacaoSindicatos.AutoIncrement = False
                colvarQuotizacaoSindicatos.IsNullable = True
                colvarQuotizacaoSindicatos.IsPrimaryKey = False
                colvarQuotizacaoSindicatos.IsForeignKey = False
                colvarQuotizacaoSindicatos.IsReadOnly = False
                ' QuotizacaoSindicatos takes position 27.
                tbl.Columns.Add(colvarQuotizacaoSindicatos)

                Dim colvarTipoRendimento As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarTipoRendimento.ColumnName = "TipoRendimento"
                colvarTipoRendimento.DataType = DbType.AnsiString
                ' The 50-character limit matches TipoRendimentoInicial.
                colvarTipoRendimento.MaxLength = 50
                colvarTipoRendimento.AutoIncrement = False
                colvarTipoRendimento.IsNullable = True
                colvarTipoRendimento.IsPrimaryKey = False
                colvarTipoRendimento.IsForeignKey = False
                colvarTipoRendimento.IsReadOnly = False
                ' TipoRendimento takes position 28.
                tbl.Columns.Add(colvarTipoRendimento)

                Dim colvarLocalRendimento As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarLocalRendimento.ColumnName = "LocalRendimento"
                colvarLocalRendimento.DataType = DbType.AnsiString
                colvarLocalRendimento.MaxLength = 50
                colvarLocalRendimento.AutoIncrement = False
                colvarLocalRendimento.IsNullable = True
                colvarLocalRendimento.IsPrimaryKey = False
                colvarLocalRendimento.IsForeignKey = False
                colvarLocalRendimento.IsReadOnly = False
                ' LocalRendimento takes position 29 and closes the counterpart block.
                tbl.Columns.Add(colvarLocalRendimento)

                Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarUtilizador.ColumnName = "Utilizador"
                colvarUtilizador.DataType = DbType.AnsiString
                ' Utilizador is a separate 255-character text column from CreatedBy and
                ' ModifiedBy. Insert and Update each take it as its own argument.
                colvarUtilizador.MaxLength = 255
                colvarUtilizador.AutoIncrement = False
                colvarUtilizador.IsNullable = True
                colvarUtilizador.IsPrimaryKey = False
                colvarUtilizador.IsForeignKey = False
                colvarUtilizador.IsReadOnly = False
                ' Utilizador takes position 30.
                tbl.Columns.Add(colvarUtilizador)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' CreatedOn is a DateTime column. Its property substitutes a fixed date when the
                ' column is null, so the getter never returns Nothing.
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                ' CreatedOn takes position 31. The four audit columns occupy positions 31 to 34.
                tbl.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                ' CreatedBy takes position 32.
                tbl.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                ' ModifiedOn takes position 33.
                tbl.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                ' ModifiedBy takes position 34.
                tbl.Columns.Add(colvarModifiedBy)

                Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarNomeFicheiro.ColumnName = "NomeFicheiro"
                colvarNomeFicheiro.DataType = DbType.AnsiString
                ' NomeFicheiro allows up to 255 characters. It is stored independently of
                ' Ficheiro, so a row can have a name with no content or content with no name.
                colvarNomeFicheiro.MaxLength = 255
                colvarNomeFicheiro.AutoIncrement = False
                colvarNomeFicheiro.IsNullable = True
                colvarNomeFicheiro.IsPrimaryKey = False
                colvarNomeFicheiro.IsForeignKey = False
                colvarNomeFicheiro.IsReadOnly = False
                ' NomeFicheiro takes position 35.
                tbl.Columns.Add(colvarNomeFicheiro)

                Dim colvarFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFicheiro.ColumnName = "Ficheiro"
                ' DbType.Binary maps to the Byte() type of the Ficheiro property.
                colvarFicheiro.DataType = DbType.Binary
                ' Integer.MaxValue declares Ficheiro as unbounded binary. No length limit is set
                ' for the stored file here.
                colvarFicheiro.MaxLength = Integer.MaxValue
                colvarFicheiro.AutoIncrement = False
                ' The file content is optional at the schema level, so the Ficheiro property can
                ' return Nothing.
                colvarFicheiro.IsNullable = True
                colvarFicheiro.IsPrimaryKey = False
                colvarFicheiro.IsForeignKey = False
                colvarFicheiro.IsReadOnly = False
                ' Ficheiro is the 37th Add and takes position 36.
                tbl.Columns.Add(colvarFicheiro)


                ' BaseSchema is what Schema returns and what the positional ...Column accessors
                ' index into. From here on, those accessors see this table.
                BaseSchema = tbl
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("FicheiroIRSValoresLOG", tbl)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Goes through Schema rather than BaseSchema, so a query can be built even when no record
        ''' has been constructed yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Each call returns a new Query object built on the single shared table. Separate
            ' calls do not share a Query instance.
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' The XML attribute name follows the property spelling, Pk_FicheiroIRSValorLOG, not the
        ''' column spelling PK_FicheiroIRSValorLOG. XML names are case-sensitive, so a reader keyed
        ''' on the column name would not match this attribute.
        ''' </summary>
        <XmlAttribute("Pk_FicheiroIRSValorLOG")> _
        Public Property Pk_FicheiroIRSValorLOG() As Integer
            Get
                ' The key is read as a plain Integer with no null check, unlike the other Integer
                ' columns. This matches the schema, where only this column is non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroIRSValorLOG)
            End Get
            Set(value As Integer)
                ' Assigning the key is how Update points at an existing row. Insert never calls
                ' this setter, because the database supplies the value.
                SetColumnValue(Columns.Pk_FicheiroIRSValorLOG, value)
            End Set
        End Property

        <XmlAttribute("TipoLog")> _
        Public Property TipoLog() As String
            Get
                ' String columns return what is stored, so a null comes back as Nothing, not an
                ' empty string. No HasValue companion exists for text columns.
                Return GetColumnValue(Of String)(Columns.TipoLog)
            End Get
            Set(value As String)
                ' The value reaches SetColumnValue unchanged. This class applies no trimming and
                ' no check against the 255-character limit.
                SetColumnValue(Columns.TipoLog, value)
            End Set
        End Property

        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                ' A null FK_Escola reads as 0, the same as a stored 0. Fk_EscolaHasValue is the
                ' only way to tell them apart.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                ' Worked example: a row with FK_Escola null gives HasValue False, and the getter
                ' returns 0. A row holding 12 returns 12.
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Integer)
                ' The setter takes a plain Integer, so it can never store null. Setting
                ' Fk_EscolaHasValue to False does that.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

        ''' <summary>
        ''' Kept out of XML so that only the value attribute is written. A null Fk_Escola serializes
        ''' as 0 and reads back as 0, so the null does not survive a round trip.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                ' IsNot Nothing on an Integer? is True exactly when the nullable holds a value.
                ' This getter and the HasValue test in the value getter therefore agree.
                Return GetColumnValue(Of Integer?)(Columns.Fk_Escola) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' The current value is read before any write. Only the True branch uses it, to
                ' avoid overwriting a stored number.
                Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                ' False clears the column to null, whatever it held.
                If Not value Then
                    ' Nothing is the null marker passed to SetColumnValue. Afterwards the
                    ' Fk_Escola getter returns 0 and this property reads False.
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' This line is reached only when value is True and the column is null. Since
                    ' value is True in this branch, the And reduces to the null test. Both
                    ' operands are evaluated, because And does not short-circuit, but neither has
                    ' side effects.
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Like Fk_Escola, Ano is written as an XML attribute even when the column is null, because
        ''' the Integer property always has a value to write.
        ''' </summary>
        <XmlAttribute("Ano")> _
        Public Property Ano() As Integer
            Get
                ' A missing year also reads as 0. Check AnoHasValue before treating 0 as a year.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
                If Not result.HasValue Then
                    ' Worked example: a stored year of 5 returns 5, while a null column returns 0.
                    ' The caller sees no difference between a null and a stored 0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Integer)
                ' Any Integer is accepted, including 0 and negative numbers. No range check on the
                ' year happens in this class.
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoHasValue() As Boolean
            Get
                ' This getter reads the same column as Ano, through Integer?, so it never forces a
                ' null to 0 as the Ano getter does.
                Return GetColumnValue(Of Integer?)(Columns.Ano) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' Same rule as Fk_EscolaHasValue: False clears the column, and True fills 0 only
                ' when it is empty.
                Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
                If Not value Then
                    ' Worked example: with Ano holding 5, setting AnoHasValue to False stores
                    ' null. Ano then reads 0 and AnoHasValue reads False.
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' Setting AnoHasValue to True on a null column stores 0, so Ano still reads 0,
                    ' but AnoHasValue now reports True.
                    SetColumnValue(Columns.Ano, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The Fk_FicheiroIRS attribute is written for every serialized record, holding 0 when the
        ''' column is null.
        ''' </summary>
        <XmlAttribute("Fk_FicheiroIRS")> _
        Public Property Fk_FicheiroIRS() As Integer
            Get
                ' Null reads as 0. Fk_FicheiroIRSHasValue shows whether a link to a file row is
                ' actually stored.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRS)
                If Not result.HasValue Then
                    ' The default of 0 is returned for a null column. Code that looks up a file
                    ' row by this value would then ask for key 0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Integer)
                ' Assigning any Integer stores a value, which makes Fk_FicheiroIRSHasValue report
                ' True from then on.
                SetColumnValue(Columns.Fk_FicheiroIRS, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_FicheiroIRSHasValue() As Boolean
            Get
                ' This reports whether FK_FicheiroIRS holds a value, without the 0 substitution
                ' made by the Fk_FicheiroIRS getter.
                Return GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRS) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False empties the column; True keeps a stored value and puts 0 only into an
                ' empty one.
                Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRS)
                If Not value Then
                    ' Clearing to null is the only way this class offers to remove the link. The
                    ' Integer setter cannot do it.
                    SetColumnValue(Columns.Fk_FicheiroIRS, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' When the column is null, True stores 0. A column that already holds a value
                    ' keeps it.
                    SetColumnValue(Columns.Fk_FicheiroIRS, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The attribute name matches the property, Fk_FicheiroIRSValores, while the column
        ''' spelling is FK_FicheiroIRSValores.
        ''' </summary>
        <XmlAttribute("Fk_FicheiroIRSValores")> _
        Public Property Fk_FicheiroIRSValores() As Integer
            Get
                ' Null reads as 0, indistinguishable from a stored 0 without
                ' Fk_FicheiroIRSValoresHasValue.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRSValores)
                If Not result.HasValue Then
                    ' The null case returns 0, the same result as a stored 0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Integer)
                ' The setter writes through Columns.Fk_FicheiroIRSValores, the
                ' "FK_FicheiroIRSValores" key. It does not use the shorter FK_FicheiroIRS key.
                SetColumnValue(Columns.Fk_FicheiroIRSValores, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_FicheiroIRSValoresHasValue() As Boolean
            Get
                ' True exactly when the FK_FicheiroIRSValores column holds a value.
                Return GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRSValores) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' True on a null column stores 0. Setting True on a filled column changes nothing.
                Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRSValores)
                If Not value Then
                    ' After this write, the Fk_FicheiroIRSValores getter returns 0 and this
                    ' property reads False.
                    SetColumnValue(Columns.Fk_FicheiroIRSValores, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.Fk_FicheiroIRSValores, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Like the other integer references, Fk_Pessoal serializes as a number attribute whether
        ''' or not the column is null.
        ''' </summary>
        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal() As Integer
            Get
                ' Null reads as 0. Fk_PessoalHasValue reports whether a staff reference is stored.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If Not result.HasValue Then
                    ' Worked example: a stored 7 returns 7, while null returns 0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Integer)
                ' This writes through Columns.Fk_Pessoal, which holds the upper-case column
                ' spelling FK_Pessoal.
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_PessoalHasValue() As Boolean
            Get
                ' True exactly when FK_Pessoal holds a value, including a stored 0.
                Return GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False stores null. True fills 0 only when the column was null.
                Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If Not value Then
                    ' Clearing is the only way in this class to leave a row without a staff
                    ' reference.
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NomeBeneficiario")> _
        Public Property NomeBeneficiario() As String
            Get
                ' The name is returned exactly as stored. A null column gives Nothing.
                Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
            End Get
            Set(value As String)
                ' No length check against the 255-character limit happens here.
                SetColumnValue(Columns.NomeBeneficiario, value)
            End Set
        End Property

        ''' <summary>
        ''' NumeroProcesso serializes as a number attribute and shows 0 for a null column.
        ''' </summary>
        <XmlAttribute("NumeroProcesso")> _
        Public Property NumeroProcesso() As Integer
            Get
                ' Null reads as 0, so a missing NumeroProcesso looks the same as process number 0.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
                If Not result.HasValue Then
                    ' Worked example: a stored 42 returns 42, while null returns 0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Integer)
                ' Assigning 0 stores a real 0, after which NumeroProcessoHasValue reads True.
                SetColumnValue(Columns.NumeroProcesso, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumeroProcessoHasValue() As Boolean
            Get
                ' True exactly when NumeroProcesso holds a value.
                Return GetColumnValue(Of Integer?)(Columns.NumeroProcesso) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' Same pattern: False clears, and True seeds 0 into an empty column only.
                Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
                If Not value Then
                    ' After this write, NumeroProcesso reads 0 and NumeroProcessoHasValue reads
                    ' False.
                    SetColumnValue(Columns.NumeroProcesso, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' True on a null column stores 0. A stored process number is left as it is.
                    SetColumnValue(Columns.NumeroProcesso, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Nif")> _
        Public Property Nif() As String
            Get
                ' NIF is returned as stored text, so any leading zeros are kept. A null column
                ' gives Nothing.
                Return GetColumnValue(Of String)(Columns.Nif)
            End Get
            Set(value As String)
                ' The value is stored as given, with no format or length check in this class.
                SetColumnValue(Columns.Nif, value)
            End Set
        End Property

        ''' <summary>
        ''' The Double is written to XML as a number attribute, 0 when the column is null.
        ''' </summary>
        <XmlAttribute("ValorAnosAnterioresInicial")> _
        Public Property ValorAnosAnterioresInicial() As Double
            Get
                ' Null reads as 0.0. A null amount and a zero amount look the same here;
                ' ValorAnosAnterioresInicialHasValue separates them.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.ValorAnosAnterioresInicial)
                If Not result.HasValue Then
                    ' Worked example: a stored 150.5 returns 150.5, while null returns 0.0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' Assigning 0.0 stores a real zero, and ValorAnosAnterioresInicialHasValue then
                ' reads True.
                SetColumnValue(Columns.ValorAnosAnterioresInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorAnosAnterioresInicialHasValue() As Boolean
            Get
                ' True exactly when the column holds a number, zero included.
                Return GetColumnValue(Of Double?)(Columns.ValorAnosAnterioresInicial) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False nulls the amount. True seeds 0.0 only when it is null, keeping any amount
                ' already set.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.ValorAnosAnterioresInicial)
                If Not value Then
                    SetColumnValue(Columns.ValorAnosAnterioresInicial, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' The 0 literal is an Integer, while the column is Double. No conversion
                    ' happens in this class, so the stored object is the one SetColumnValue
                    ' receives.
                    SetColumnValue(Columns.ValorAnosAnterioresInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NumeroAnosAnterioresInicial")> _
        Public Property NumeroAnosAnterioresInicial() As Integer
            Get
                ' Null reads as 0, the same as a stored count of zero.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroAnosAnterioresInicial)
                If Not result.HasValue Then
                    ' Worked example: a stored count of 3 returns 3, while null returns 0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Integer)
                ' Any Integer is accepted, including negative values. No range check happens in
                ' this class.
                SetColumnValue(Columns.NumeroAnosAnterioresInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumeroAnosAnterioresInicialHasValue() As Boolean
            Get
                ' True exactly when NumeroAnosAnterioresInicial holds a count, zero included.
                Return GetColumnValue(Of Integer?)(Columns.NumeroAnosAnterioresInicial) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' Same rule for the count: False clears it, and True seeds 0 only into an empty
                ' column.
                Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroAnosAnterioresInicial)
                If Not value Then
                    ' After clearing, the getter returns 0 and this property reads False.
                    SetColumnValue(Columns.NumeroAnosAnterioresInicial, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.NumeroAnosAnterioresInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("RendimentosAnoInicial")> _
        Public Property RendimentosAnoInicial() As Double
            Get
                ' Null income reads as 0.0. Check RendimentosAnoInicialHasValue when a missing
                ' figure must not be treated as zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.RendimentosAnoInicial)
                If Not result.HasValue Then
                    ' Worked example: a stored 1200.0 returns 1200.0, while null returns 0.0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' Writing 0.0 records a real zero, so RendimentosAnoInicialHasValue reads True
                ' afterwards.
                SetColumnValue(Columns.RendimentosAnoInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RendimentosAnoInicialHasValue() As Boolean
            Get
                ' True exactly when RendimentosAnoInicial holds a number.
                Return GetColumnValue(Of Double?)(Columns.RendimentosAnoInicial) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False clears the figure. True fills 0.0 only if it is null.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.RendimentosAnoInicial)
                If Not value Then
                    SetColumnValue(Columns.RendimentosAnoInicial, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' The Integer literal 0 is passed where a Double column is expected, as in the
                    ' other Double HasValue setters.
                    SetColumnValue(Columns.RendimentosAnoInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("RetencaoAnoInicial")> _
        Public Property RetencaoAnoInicial() As Double
            Get
                ' Null withholding reads as 0.0, indistinguishable from none withheld without
                ' RetencaoAnoInicialHasValue.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.RetencaoAnoInicial)
                If Not result.HasValue Then
                    ' Worked example: a stored 85.25 returns 85.25, while null returns 0.0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' The amount is stored exactly as given. This class applies no rounding.
                SetColumnValue(Columns.RetencaoAnoInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RetencaoAnoInicialHasValue() As Boolean
            Get
                ' True exactly when RetencaoAnoInicial holds a number.
                Return GetColumnValue(Of Double?)(Columns.RetencaoAnoInicial) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False nulls the column. True leaves a stored figure untouched.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.RetencaoAnoInicial)
                If Not value Then
                    ' After clearing, RetencaoAnoInicial reads 0.0 and this property reads False.
                    SetColumnValue(Columns.RetencaoAnoInicial, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' On a null column this stores 0. A stored amount is not changed.
                    SetColumnValue(Columns.RetencaoAnoInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ContribuicoesCGAInicial")> _
        Public Property ContribuicoesCGAInicial() As Double
            Get
                ' Null reads as 0.0, and ContribuicoesCGAInicialHasValue tells whether anything is
                ' stored.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesCGAInicial)
                If Not result.HasValue Then
                    ' Null returns 0.0. A row with a stored zero returns the same value.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' The setter writes through Columns.ContribuicoesCGAInicial, the key spelled as in
                ' the schema.
                SetColumnValue(Columns.ContribuicoesCGAInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ContribuicoesCGAInicialHasValue() As Boolean
            Get
                ' True exactly when ContribuicoesCGAInicial holds a number.
                Return GetColumnValue(Of Double?)(Columns.ContribuicoesCGAInicial) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False clears. True seeds 0.0 into an empty column only.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesCGAInicial)
                If Not value Then
                    SetColumnValue(Columns.ContribuicoesCGAInicial, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' Reached only when the column is null. True with a stored amount writes
                    ' nothing.
                    SetColumnValue(Columns.ContribuicoesCGAInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ContribuicoesSSInicial")> _
        Public Property ContribuicoesSSInicial() As Double
            Get
                ' Null reads as 0.0, and ContribuicoesSSInicialHasValue tells whether anything is
                ' stored.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesSSInicial)
                If Not result.HasValue Then
                    ' Null returns 0.0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' The amount is stored without rounding.
                SetColumnValue(Columns.ContribuicoesSSInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ContribuicoesSSInicialHasValue() As Boolean
            Get
                ' True exactly when ContribuicoesSSInicial holds a number.
                Return GetColumnValue(Of Double?)(Columns.ContribuicoesSSInicial) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False clears. True seeds 0.0 into an empty column only.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesSSInicial)
                If Not value Then
                    SetColumnValue(Columns.ContribuicoesSSInicial, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' Reached only when the column is null.
                    SetColumnValue(Columns.ContribuicoesSSInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ContribuicoesADSEInicial")> _
        Public Property ContribuicoesADSEInicial() As Double
            Get
                ' Null reads as 0.0, and ContribuicoesADSEInicialHasValue tells whether anything
                ' is stored.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesADSEInicial)
                If Not result.HasValue Then
                    ' Null returns 0.0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' The amount is stored without rounding.
                SetColumnValue(Columns.ContribuicoesADSEInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ContribuicoesADSEInicialHasValue() As Boolean
            Get
                ' True exactly when ContribuicoesADSEInicial holds a number.
                Return GetColumnValue(Of Double?)(Columns.ContribuicoesADSEInicial) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False clears. True seeds 0.0 into an empty column only.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesADSEInicial)
                If Not value Then
                    SetColumnValue(Columns.ContribuicoesADSEInicial, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' Reached only when the column is null.
                    SetColumnValue(Columns.ContribuicoesADSEInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("QuotizacaoSindicatosInicial")> _
        Public Property QuotizacaoSindicatosInicial() As Double
            Get
                ' Null reads as 0.0, and QuotizacaoSindicatosInicialHasValue tells whether
                ' anything is stored.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatosInicial)
                If Not result.HasValue Then
                    ' Null returns 0.0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' The amount is stored without rounding.
                SetColumnValue(Columns.QuotizacaoSindicatosInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property QuotizacaoSindicatosInicialHasValue() As Boolean
            Get
                ' True exactly when QuotizacaoSindicatosInicial holds a number.
                Return GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatosInicial) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False clears. True seeds 0.0 into an empty column only.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatosInicial)
                If Not value Then
                    SetColumnValue(Columns.QuotizacaoSindicatosInicial, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' Reached only when the column is null.
                    SetColumnValue(Columns.QuotizacaoSindicatosInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("TipoRendimentoInicial")> _
        Public Property TipoRendimentoInicial() As String
            Get
                ' The text comes back as stored, or Nothing when the column is null. There is no
                ' HasValue companion.
                Return GetColumnValue(Of String)(Columns.TipoRendimentoInicial)
            End Get
            Set(value As String)
                ' No check against the 50-character limit happens here.
                SetColumnValue(Columns.TipoRendimentoInicial, value)
            End Set
        End Property

        <XmlAttribute("LocalRendimentoInicial")> _
        Public Property LocalRendimentoInicial() As String
            Get
                ' The text comes back as stored, or Nothing when the column is null.
                Return GetColumnValue(Of String)(Columns.LocalRendimentoInicial)
            End Get
            Set(value As String)
                ' No check against the 50-character limit happens here.
                SetColumnValue(Columns.LocalRendimentoInicial, value)
            End Set
        End Property

        <XmlAttribute("ValorAnosAnteriores")> _
        Public Property ValorAnosAnteriores() As Double
            Get
                ' The counterpart of ValorAnosAnterioresInicial, with the same null-as-0.0
                ' reading.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.ValorAnosAnteriores)
                If Not result.HasValue Then
                    ' Worked example: a stored 150.5 returns 150.5, while null returns 0.0, the
                    ' same mapping as the Inicial version.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' This writes only ValorAnosAnteriores. The Inicial figure at position 10 is not
                ' touched.
                SetColumnValue(Columns.ValorAnosAnteriores, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorAnosAnterioresHasValue() As Boolean
            Get
                ' True exactly when ValorAnosAnteriores holds a number.
                Return GetColumnValue(Of Double?)(Columns.ValorAnosAnteriores) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' Same rule as the Inicial version: False nulls the column, and True fills 0.0
                ' only when it is empty.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.ValorAnosAnteriores)
                If Not value Then
                    SetColumnValue(Columns.ValorAnosAnteriores, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' Reached only when the column is null.
                    SetColumnValue(Columns.ValorAnosAnteriores, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NumeroAnosAnteriores")> _
        Public Property NumeroAnosAnteriores() As Integer
            Get
                ' Null reads as 0, like NumeroAnosAnterioresInicial.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroAnosAnteriores)
                If Not result.HasValue Then
                    ' Worked example: a stored 2 returns 2, while null returns 0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Integer)
                ' This writes only NumeroAnosAnteriores. NumeroAnosAnterioresInicial keeps its own
                ' value.
                SetColumnValue(Columns.NumeroAnosAnteriores, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumeroAnosAnterioresHasValue() As Boolean
            Get
                ' True exactly when NumeroAnosAnteriores holds a count.
                Return GetColumnValue(Of Integer?)(Columns.NumeroAnosAnteriores) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False clears. True seeds 0 only into an empty column.
                Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroAnosAnteriores)
                If Not value Then
                    ' After clearing, the getter returns 0 and this property reads False.
                    SetColumnValue(Columns.NumeroAnosAnteriores, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.NumeroAnosAnteriores, 0)
                End If
            End Set
        End Property

        <XmlAttribute("RendimentosAno")> _
        Public Property RendimentosAno() As Double
            Get
                ' Null reads as 0.0. Comparing this with RendimentosAnoInicial treats a missing
                ' figure as zero unless both HasValue properties are checked.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.RendimentosAno)
                If Not result.HasValue Then
                    ' Null returns 0.0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' This writes only RendimentosAno. RendimentosAnoInicial is independent of it.
                SetColumnValue(Columns.RendimentosAno, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RendimentosAnoHasValue() As Boolean
            Get
                ' True exactly when RendimentosAno holds a number.
                Return GetColumnValue(Of Double?)(Columns.RendimentosAno) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False nulls the column. True leaves a stored figure as it is.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.RendimentosAno)
                If Not value Then
                    SetColumnValue(Columns.RendimentosAno, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.RendimentosAno, 0)
                End If
            End Set
        End Property

        <XmlAttribute("RetencaoAno")> _
        Public Property RetencaoAno() As Double
            Get
                ' Null reads as 0.0. RetencaoAnoHasValue distinguishes missing from zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.RetencaoAno)
                If Not result.HasValue Then
                    ' Null returns 0.0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' The amount is stored without rounding.
                SetColumnValue(Columns.RetencaoAno, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RetencaoAnoHasValue() As Boolean
            Get
                ' True exactly when RetencaoAno holds a number.
                Return GetColumnValue(Of Double?)(Columns.RetencaoAno) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False clears. True seeds 0.0 only when null.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.RetencaoAno)
                If Not value Then
                    SetColumnValue(Columns.RetencaoAno, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.RetencaoAno, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ContribuicoesCGA")> _
        Public Property ContribuicoesCGA() As Double
            Get
                ' Null reads as 0.0. ContribuicoesCGAHasValue distinguishes missing from zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesCGA)
                If Not result.HasValue Then
                    ' Null returns 0.0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' This writes only ContribuicoesCGA. The Inicial column at 14 keeps its own value.
                SetColumnValue(Columns.ContribuicoesCGA, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ContribuicoesCGAHasValue() As Boolean
            Get
                ' True exactly when ContribuicoesCGA holds a number.
                Return GetColumnValue(Of Double?)(Columns.ContribuicoesCGA) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False clears. True seeds 0.0 only when null.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesCGA)
                If Not value Then
                    SetColumnValue(Columns.ContribuicoesCGA, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.ContribuicoesCGA, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ContribuicoesSS")> _
        Public Property ContribuicoesSS() As Double
            Get
                ' Null reads as 0.0. ContribuicoesSSHasValue distinguishes missing from zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesSS)
                If Not result.HasValue Then
                    ' Null returns 0.0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' This writes only ContribuicoesSS, at position 25.
                SetColumnValue(Columns.ContribuicoesSS, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ContribuicoesSSHasValue() As Boolean
            Get
                ' True exactly when ContribuicoesSS holds a number.
                Return GetColumnValue(Of Double?)(Columns.ContribuicoesSS) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False clears. True seeds 0.0 only when null.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesSS)
                If Not value Then
                    SetColumnValue(Columns.ContribuicoesSS, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.ContribuicoesSS, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ContribuicoesADSE")> _
        Public Property ContribuicoesADSE() As Double
            Get
                ' Null reads as 0.0. ContribuicoesADSEHasValue distinguishes missing from zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesADSE)
                If Not result.HasValue Then
                    ' Null returns 0.0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' This writes only ContribuicoesADSE, at position 26.
                SetColumnValue(Columns.ContribuicoesADSE, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ContribuicoesADSEHasValue() As Boolean
            Get
                ' True exactly when ContribuicoesADSE holds a number.
                Return GetColumnValue(Of Double?)(Columns.ContribuicoesADSE) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False clears. True seeds 0.0 only when null.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesADSE)
                If Not value Then
                    SetColumnValue(Columns.ContribuicoesADSE, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.ContribuicoesADSE, 0)
                End If
            End Set
        End Property

        <XmlAttribute("QuotizacaoSindicatos")> _
        Public Property QuotizacaoSindicatos() As Double
            Get
                ' Null reads as 0.0. QuotizacaoSindicatosHasValue distinguishes missing from zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatos)
                If Not result.HasValue Then
                    ' Null returns 0.0.
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Double)
                ' This writes only QuotizacaoSindicatos, at position 27.
                SetColumnValue(Columns.QuotizacaoSindicatos, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property QuotizacaoSindicatosHasValue() As Boolean
            Get
                ' True exactly when QuotizacaoSindicatos holds a number.
                Return GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatos) IsNot Nothing
            End Get
            Set(value As Boolean)
                ' False clears. True seeds 0.0 only when null.
                Dim current As Double? = GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatos)
                If Not value Then
                    SetColumnValue(Columns.QuotizacaoSindicatos, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.QuotizacaoSindicatos, 0)
                End If
            End Set
        End Property

        <XmlAttribute("TipoRendimento")> _
        Public Property TipoRendimento() As String
            Get
                ' The text comes back as stored, or Nothing when the column is null.
                Return GetColumnValue(Of String)(Columns.TipoRendimento)
            End Get
            Set(value As String)
                SetColumnValue(Columns.TipoRendimento, value)
            End Set
        End Property

        <XmlAttribute("LocalRendimento")> _
        Public Property LocalRendimento() As String
            Get
                ' The text comes back as stored, or Nothing when the column is null.
                Return GetColumnValue(Of String)(Columns.LocalRendimento)
            End Get
            Set(value As String)
                SetColumnValue(Columns.LocalRendimento, value)
            End Set
        End Property

        <XmlAttribute("Utilizador")> _
        Public Property Utilizador() As String
            Get
                ' Utilizador is returned as stored. It is a separate value from CreatedBy and
                ' ModifiedBy, and nothing in this class copies one into another.
                Return GetColumnValue(Of String)(Columns.Utilizador)
            End Get
            Set(value As String)
                ' No length check against the 255-character limit happens here.
                SetColumnValue(Columns.Utilizador, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                ' A null date reads as 1 January 1900, not Date.MinValue. A row genuinely dated
                ' 1900-01-01 cannot be told from a missing one without CreatedOnHasValue.
                Dim result As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If Not result.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Date)
                ' The date is stored as given. This class does not replace it with the current
                ' time.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                ' True exactly when CreatedOn holds a date, so it is the only way to tell a stored
                ' fixed date from a null.
                Return GetColumnValue(Of Date?)(Columns.CreatedOn) IsNot Nothing
            End Get
            Set(value As Boolean)
                Dim current As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If Not value Then
                    ' After clearing, the CreatedOn getter returns the fixed substitute date, and
                    ' this property reads False.
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' Seeds the same 1900-01-01 date the getter returns for null, so setting True
                    ' does not change what CreatedOn reads.
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' The text comes back as stored, or Nothing when the column is null.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                ' Stored as given. No check against the 255-character limit happens here.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                ' Null reads as 1 January 1900, like CreatedOn. ModifiedOnHasValue shows whether a
                ' date is stored.
                Dim result As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If Not result.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Date)
                ' The date is stored as given, with no automatic timestamp in this class.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                ' True exactly when ModifiedOn holds a date.
                Return GetColumnValue(Of Date?)(Columns.ModifiedOn) IsNot Nothing
            End Get
            Set(value As Boolean)
                Dim current As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If Not value Then
                    ' After clearing, the ModifiedOn getter returns the fixed substitute date, and
                    ' this property reads False.
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' Same 1900-01-01 seed as the getter's null value. True leaves a stored date
                    ' alone.
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' The text comes back as stored, or Nothing when the column is null.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        <XmlAttribute("NomeFicheiro")> _
        Public Property NomeFicheiro() As String
            Get
                ' The file name comes back as stored, or Nothing when the column is null. It is
                ' not derived from the Ficheiro bytes.
                Return GetColumnValue(Of String)(Columns.NomeFicheiro)
            End Get
            Set(value As String)
                ' The name is stored independently of Ficheiro. Setting one does not change the
                ' other.
                SetColumnValue(Columns.NomeFicheiro, value)
            End Set
        End Property

        <XmlAttribute("Ficheiro")> _
        Public Property Ficheiro() As Byte()
            Get
                ' Returns the stored bytes, or Nothing when the column is null. XmlAttribute makes
                ' XmlSerializer write the array as a base64 attribute, so the whole file travels
                ' inside the XML.
                Return GetColumnValue(Of Byte())(Columns.Ficheiro)
            End Get
            Set(value As Byte())
                ' The array is handed to SetColumnValue as is. No size check happens in this
                ' class, because the column length is unbounded.
                SetColumnValue(Columns.Ficheiro, value)
            End Set
        End Property

#End Region

#Region "ActiveRecord Support"

#Region "Foreign X Keys"
#End Region

#Region "Many To Many Helpers"
#End Region

#End Region

#Region "Insert Support"

        ''' <summary>
        ''' Adds one log row from 36 values. The key is not a parameter because
        ''' PK_FicheiroIRSValorLOG is AutoIncrement. The numeric and date parameters cannot be null,
        ''' so the stored row never has null in those columns; a caller with no figure passes 0.
        ''' </summary>
        Public Shared Sub Insert(ByVal varTipoLog As String, _
ByVal varFk_Escola As Integer, _
ByVal varAno As Integer, _
ByVal varFk_FicheiroIRS As Integer, _
ByVal varFk_FicheiroIRSValores As Integer, _
ByVal varFk_Pessoal As Integer, _
ByVal varNomeBeneficiario As String, _
ByVal varNumeroProcesso As Integer, _
ByVal varNif As String, _
ByVal varValorAnosAnterioresInicial As Double, _
ByVal varNumeroAnosAnterioresInicial As Integer, _
ByVal varRendimentosAnoInicial As Double, _
ByVal varRetencaoAnoInicial As Double, _
ByVal varContribuicoesCGAInicial As Double, _
ByVal varContribuicoesSSInicial As Double, _
ByVal varContribuicoesADSEInicial As Double, _
ByVal varQuotizacaoSindicatosInicial As Double, _
ByVal varTipoRendimentoInicial As String, _
ByVal varLocalRendimentoInicial As String, _
ByVal varValorAnosAnteriores As Double, _
ByVal varNumeroAnosAnteriores As Integer, _
ByVal varRendimentosAno As Double, _
ByVal varRetencaoAno As Double, _
ByVal varContribuicoesCGA As Double, _
ByVal varContribuicoesSS As Double, _
ByVal varContribuicoesADSE As Double, _
ByVal varQuotizacaoSindicatos As Double, _
ByVal varTipoRendimento As String, _
ByVal varLocalRendimento As String, _
ByVal varUtilizador As String, _
ByVal varCreatedOn As Date, _
ByVal varCreatedBy As String, _
ByVal varModifiedOn As Date, _
ByVal varModifiedBy As String, _
ByVal varNomeFicheiro As String, _
ByVal varFicheiro As Byte())
            ' The parameterless constructor applies defaults and marks the object new, so Save
            ' below inserts.
            Dim item As New FicheiroIRSValoresLOG()

            ' Each assignment goes through the property setter and so through SetColumnValue under
            ' its Columns key, the same path taken by code that sets the properties one by one.
            item.TipoLog = varTipoLog
            ' No HasValue setter is called in Insert. Every Integer, Double and Date column
            ' therefore ends up holding a value, never null.
            item.Fk_Escola = varFk_Escola
            item.Ano = varAno
            item.Fk_FicheiroIRS = varFk_FicheiroIRS
            item.Fk_FicheiroIRSValores = varFk_FicheiroIRSValores
            item.Fk_Pessoal = varFk_Pessoal
            item.NomeBeneficiario = varNomeBeneficiario
            item.NumeroProcesso = varNumeroProcesso
            item.Nif = varNif
            ' Double arguments are stored exactly as passed. This method does no rounding.
            item.ValorAnosAnterioresInicial = varValorAnosAnterioresInicial
            item.NumeroAnosAnterioresInicial = varNumeroAnosAnterioresInicial
            item.RendimentosAnoInicial = varRendimentosAnoInicial
            item.RetencaoAnoInicial = varRetencaoAnoInicial
            item.ContribuicoesCGAInicial = varContribuicoesCGAInicial
            item.ContribuicoesSSInicial = varContribuicoesSSInicial
            item.ContribuicoesADSEInicial = varContribuicoesADSEInicial
            item.QuotizacaoSindicatosInicial = varQuotizacaoSindicatosInicial
            item.TipoRendimentoInicial = varTipoRendimentoInicial
            item.LocalRendimentoInicial = varLocalRendimentoInicial
            item.ValorAnosAnteriores = varValorAnosAnteriores
            item.NumeroAnosAnteriores = varNumeroAnosAnteriores
            item.RendimentosAno = varRendimentosAno
            item.RetencaoAno = varRetencaoAno
            item.ContribuicoesCGA = varContribuicoesCGA
            item.ContribuicoesSS = varContribuicoesSS
            item.ContribuicoesADSE = varContribuicoesADSE
            item.QuotizacaoSindicatos = varQuotizacaoSindicatos
            item.TipoRendimento = varTipoRendimento
            item.LocalRendimento = varLocalRendimento
            item.Utilizador = varUtilizador
            ' CreatedOn is taken from the argument, not from the clock. The caller decides the
            ' creation time that is recorded.
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' NomeFicheiro and Ficheiro are set from separate arguments. This method does not
            ' check that they describe the same file.
            item.NomeFicheiro = varNomeFicheiro
            ' Ficheiro is stored as given. Nothing is the same value the HasValue setters use to
            ' clear a column.
            item.Ficheiro = varFicheiro

            ' Inside a web request, the name comes from the request's user. Outside one, such as a
            ' background thread or batch run, the thread principal's name is used. Save receives
            ' that name as the user performing the save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' Save performs the insert here because the object came from the parameterless
                ' constructor. Insert is a Sub and item is local, so the key generated by the
                ' database is not returned to the caller.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Thread.CurrentPrincipal is the principal attached to the calling thread. Its
                ' Identity.Name is passed to Save unchanged.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

#End Region

#Region "Update Support"

        ''' <summary>
        ''' Overwrites the row keyed by varPk_FicheiroIRSValorLOG with all 37 column values. The
        ''' Integer, Double and Date parameters cannot be null, so a column that held null comes
        ''' back holding 0 (or the date passed) after this call.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_FicheiroIRSValorLOG As Integer, _
ByVal varTipoLog As String, _
ByVal varFk_Escola As Integer, _
ByVal varAno As Integer, _
ByVal varFk_FicheiroIRS As Integer, _
ByVal varFk_FicheiroIRSValores As Integer, _
ByVal varFk_Pessoal As Integer, _
ByVal varNomeBeneficiario As String, _
ByVal varNumeroProcesso As Integer, _
ByVal varNif As String, _
ByVal varValorAnosAnterioresInicial As Double, _
ByVal varNumeroAnosAnterioresInicial As Integer, _
ByVal varRendimentosAnoInicial As Double, _
ByVal varRetencaoAnoInicial As Double, _
ByVal varContribuicoesCGAInicial As Double, _
ByVal varContribuicoesSSInicial As Double, _
ByVal varContribuicoesADSEInicial As Double, _
ByVal varQuotizacaoSindicatosInicial As Double, _
ByVal varTipoRendimentoInicial As String, _
ByVal varLocalRendimentoInicial As String, _
ByVal varValorAnosAnteriores As Double, _
ByVal varNumeroAnosAnteriores As Integer, _
ByVal varRendimentosAno As Double, _
ByVal varRetencaoAno As Double, _
ByVal varContribuicoesCGA As Double, _
ByVal varContribuicoesSS As Double, _
ByVal varContribuicoesADSE As Double, _
ByVal varQuotizacaoSindicatos As Double, _
ByVal varTipoRendimento As String, _
ByVal varLocalRendimento As String, _
ByVal varUtilizador As String, _
ByVal varCreatedOn As Date, _
ByVal varCreatedBy As String, _
ByVal varModifiedOn As Date, _
ByVal varModifiedBy As String, _
ByVal varNomeFicheiro As String, _
ByVal varFicheiro As Byte())
            ' A fresh object is filled here; the stored row is not loaded first. Every column is
            ' therefore written from the arguments, and a column the caller wants unchanged must
            ' still be passed with its current value.
            Dim item As New FicheiroIRSValoresLOG()

            ' The key picks which row is updated. Insert has no matching argument because the
            ' database generates this value.
            item.Pk_FicheiroIRSValorLOG = varPk_FicheiroIRSValorLOG
            ' The key has already been set, so the assignments that follow all apply to the row
            ' being overwritten.
            item.TipoLog = varTipoLog
            ' No HasValue setter is used in Update either. An Integer, Double or Date column that
            ' should stay null cannot be kept null through this method.
            item.Fk_Escola = varFk_Escola
            item.Ano = varAno
            item.Fk_FicheiroIRS = varFk_FicheiroIRS
            item.Fk_FicheiroIRSValores = varFk_FicheiroIRSValores
            item.Fk_Pessoal = varFk_Pessoal
            item.NomeBeneficiario = varNomeBeneficiario
            item.NumeroProcesso = varNumeroProcesso
            item.Nif = varNif
            ' Each Inicial figure and its counterpart are both overwritten from the arguments.
            ' Update does not carry an old value from one block into the other.
            item.ValorAnosAnterioresInicial = varValorAnosAnterioresInicial
            item.NumeroAnosAnterioresInicial = varNumeroAnosAnterioresInicial
            item.RendimentosAnoInicial = varRendimentosAnoInicial
            item.RetencaoAnoInicial = varRetencaoAnoInicial
            item.ContribuicoesCGAInicial = varContribuicoesCGAInicial
            item.ContribuicoesSSInicial = varContribuicoesSSInicial
            item.ContribuicoesADSEInicial = varContribuicoesADSEInicial
            item.QuotizacaoSindicatosInicial = varQuotizacaoSindicatosInicial
            item.TipoRendimentoInicial = varTipoRendimentoInicial
            item.LocalRendimentoInicial = varLocalRendimentoInicial
            item.ValorAnosAnteriores = varValorAnosAnteriores
            item.NumeroAnosAnteriores = varNumeroAnosAnteriores
            item.RendimentosAno = varRendimentosAno
            item.RetencaoAno = varRetencaoAno
            item.ContribuicoesCGA = varContribuicoesCGA
            item.ContribuicoesSS = varContribuicoesSS
            item.ContribuicoesADSE = varContribuicoesADSE
            item.QuotizacaoSindicatos = varQuotizacaoSindicatos
            item.TipoRendimento = varTipoRendimento
            item.LocalRendimento = varLocalRendimento
            ' Utilizador is rewritten from the argument like any text column. Passing Nothing
            ' stores null.
            item.Utilizador = varUtilizador
            ' CreatedOn and CreatedBy are rewritten like any other column, so the original
            ' creation values must be passed to keep them.
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            ' ModifiedOn is written from the argument only. This class does not stamp the current
            ' time on update.
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.NomeFicheiro = varNomeFicheiro
            ' Because the stored row was not loaded, passing Nothing here writes null over any
            ' stored file. The existing bytes are not kept.
            item.Ficheiro = varFicheiro
            ' The parameterless constructor marked this object as new. Without clearing the flag,
            ' Save would insert a second row instead of updating the row whose key was set above.
            item.IsNew = False
            ' Same choice of user name as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' The save path is chosen per call. A request context present at this moment
                ' supplies the user, otherwise the thread principal does.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Delete Methods"

#End Region

#Region "Fetch and Exists Methods"

#End Region

#Region "Custom Methods"
#End Region

#Region "ExecuteQuery Methods"
#End Region

#Region "Columns Struct"
        Public Shared ReadOnly Property Pk_FicheiroIRSValorLOGColumn() As TableSchema.TableColumn
            Get
                ' Positional lookup. Index 0 is right only while PK_FicheiroIRSValorLOG is the
                ' first column added in GetTableSchema. Every accessor below depends on that add
                ' order in the same way.
                Return Schema.Columns(0)
            End Get
        End Property
        ''' <summary>
        ''' TipoLog is the second Add in GetTableSchema, so it sits at index 1.
        ''' </summary>
        Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        ''' <summary>
        ''' Index 2 is FK_Escola, the first of the four FK_ integer columns.
        ''' </summary>
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        ''' <summary>
        ''' Index 3 is Ano.
        ''' </summary>
        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        ''' <summary>
        ''' Index 4 is FK_FicheiroIRS.
        ''' </summary>
        Public Shared ReadOnly Property Fk_FicheiroIRSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        ''' <summary>
        ''' Index 5 is FK_FicheiroIRSValores.
        ''' </summary>
        Public Shared ReadOnly Property Fk_FicheiroIRSValoresColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        ''' <summary>
        ''' Index 6 is FK_Pessoal, the last FK_ column.
        ''' </summary>
        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        ''' <summary>
        ''' Index 7 is NomeBeneficiario.
        ''' </summary>
        Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        ''' <summary>
        ''' Index 8 is NumeroProcesso.
        ''' </summary>
        Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        ''' <summary>
        ''' Index 9 is NIF, the last column before the Inicial block.
        ''' </summary>
        Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        Public Shared ReadOnly Property ValorAnosAnterioresInicialColumn() As TableSchema.TableColumn
            Get
                ' The ten Inicial columns sit at 10 to 19, and their counterparts without the
                ' suffix sit at 20 to 29 in the same order. Each pair is therefore 10 apart:
                ' RendimentosAnoInicial is 12 and RendimentosAno is 22.
                Return Schema.Columns(10)
            End Get
        End Property
        ''' <summary>
        ''' Index 11 is NumeroAnosAnterioresInicial, paired with index 21.
        ''' </summary>
        Public Shared ReadOnly Property NumeroAnosAnterioresInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        ''' <summary>
        ''' Index 12 is RendimentosAnoInicial.
        ''' </summary>
        Public Shared ReadOnly Property RendimentosAnoInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        ''' <summary>
        ''' Index 13 is RetencaoAnoInicial, paired with 23.
        ''' </summary>
        Public Shared ReadOnly Property RetencaoAnoInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        ''' <summary>
        ''' Index 14 is ContribuicoesCGAInicial, paired with 24.
        ''' </summary>
        Public Shared ReadOnly Property ContribuicoesCGAInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        ''' <summary>
        ''' Index 15 is ContribuicoesSSInicial, paired with 25.
        ''' </summary>
        Public Shared ReadOnly Property ContribuicoesSSInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        ''' <summary>
        ''' Index 16 is ContribuicoesADSEInicial, paired with 26.
        ''' </summary>
        Public Shared ReadOnly Property ContribuicoesADSEInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property
        ''' <summary>
        ''' Index 17 is QuotizacaoSindicatosInicial, paired with 27.
        ''' </summary>
        Public Shared ReadOnly Property QuotizacaoSindicatosInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property
        ''' <summary>
        ''' Index 18 is TipoRendimentoInicial, paired with 28.
        ''' </summary>
        Public Shared ReadOnly Property TipoRendimentoInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property
        ''' <summary>
        ''' Index 19 is LocalRendimentoInicial, the last of the Inicial block.
        ''' </summary>
        Public Shared ReadOnly Property LocalRendimentoInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property
        ''' <summary>
        ''' First column of the second block. ValorAnosAnterioresInicial sits exactly ten positions
        ''' earlier, at 10.
        ''' </summary>
        Public Shared ReadOnly Property ValorAnosAnterioresColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property
        ''' <summary>
        ''' Index 21 is NumeroAnosAnteriores.
        ''' </summary>
        Public Shared ReadOnly Property NumeroAnosAnterioresColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property
        ''' <summary>
        ''' Index 22 is RendimentosAno.
        ''' </summary>
        Public Shared ReadOnly Property RendimentosAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property
        ''' <summary>
        ''' Index 23 is RetencaoAno.
        ''' </summary>
        Public Shared ReadOnly Property RetencaoAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property
        ''' <summary>
        ''' Index 24 is ContribuicoesCGA.
        ''' </summary>
        Public Shared ReadOnly Property ContribuicoesCGAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property
        ''' <summary>
        ''' Index 25 is ContribuicoesSS.
        ''' </summary>
        Public Shared ReadOnly Property ContribuicoesSSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property
        ''' <summary>
        ''' Index 26 is ContribuicoesADSE.
        ''' </summary>
        Public Shared ReadOnly Property ContribuicoesADSEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property
        ''' <summary>
        ''' Index 27 is QuotizacaoSindicatos.
        ''' </summary>
        Public Shared ReadOnly Property QuotizacaoSindicatosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property
        ''' <summary>
        ''' Index 28 is TipoRendimento.
        ''' </summary>
        Public Shared ReadOnly Property TipoRendimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(28)
            End Get
        End Property
        ''' <summary>
        ''' Index 29 is LocalRendimento and closes the second block.
        ''' </summary>
        Public Shared ReadOnly Property LocalRendimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(29)
            End Get
        End Property
        ''' <summary>
        ''' Index 30 is Utilizador, directly after the second block.
        ''' </summary>
        Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(30)
            End Get
        End Property
        ''' <summary>
        ''' Index 31 is CreatedOn, the first of the four audit columns at 31 to 34.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(31)
            End Get
        End Property
        ''' <summary>
        ''' Index 32 is CreatedBy.
        ''' </summary>
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(32)
            End Get
        End Property
        ''' <summary>
        ''' Index 33 is ModifiedOn.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(33)
            End Get
        End Property
        ''' <summary>
        ''' Index 34 is ModifiedBy, the last audit column.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(34)
            End Get
        End Property
        Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
            Get
                ' Index 35 is NomeFicheiro, just before the binary content at 36.
                Return Schema.Columns(35)
            End Get
        End Property
        Public Shared ReadOnly Property FicheiroColumn() As TableSchema.TableColumn
            Get
                ' Last index, 36, matching the 37 columns added in GetTableSchema. A column
                ' appended there would take 37.
                Return Schema.Columns(36)
            End Get
        End Property

        ''' <summary>
        ''' These strings are the keys that GetColumnValue and SetColumnValue use. Each must stay
        ''' spelled exactly as the ColumnName given in GetTableSchema, or the property reads and
        ''' writes a column that does not exist.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member, and this field
            ''' provides it. All the column names below are Shared.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' Case differs from the property: the column is PK_FicheiroIRSValorLOG, the property
            ''' Pk_FicheiroIRSValorLOG.
            ''' </summary>
            Public Shared Pk_FicheiroIRSValorLOG As String = "PK_FicheiroIRSValorLOG"
            ''' <summary>
            ''' TipoLog has the same spelling in the column, in this field and in the property, so
            ''' no case difference arises for it.
            ''' </summary>
            Public Shared TipoLog As String = "TipoLog"
            ''' <summary>
            ''' The FK_ prefix is upper case here, unlike the property name Fk_Escola. The same
            ''' holds for the other FK_ names below.
            ''' </summary>
            Public Shared Fk_Escola As String = "FK_Escola"
            ''' <summary>
            ''' Ano likewise has one spelling everywhere.
            ''' </summary>
            Public Shared Ano As String = "Ano"
            ''' <summary>
            ''' FK_FicheiroIRS and FK_FicheiroIRSValores share a prefix. If this field held the
            ''' longer name, Fk_FicheiroIRS and Fk_FicheiroIRSValores would read and write the same
            ''' column.
            ''' </summary>
            Public Shared Fk_FicheiroIRS As String = "FK_FicheiroIRS"
            ''' <summary>
            ''' The full FK_FicheiroIRSValores name keeps this property on its own column, at
            ''' position 5.
            ''' </summary>
            Public Shared Fk_FicheiroIRSValores As String = "FK_FicheiroIRSValores"
            ''' <summary>
            ''' The upper-case FK_ prefix matches colvarFkPessoal.ColumnName.
            ''' </summary>
            Public Shared Fk_Pessoal As String = "FK_Pessoal"
            ''' <summary>
            ''' NomeBeneficiario has one spelling for column, field and property.
            ''' </summary>
            Public Shared NomeBeneficiario As String = "NomeBeneficiario"
            ''' <summary>
            ''' NumeroProcesso has one spelling for column, field and property.
            ''' </summary>
            Public Shared NumeroProcesso As String = "NumeroProcesso"
            ''' <summary>
            ''' The property is Nif but the column is NIF. This value must stay "NIF" to match
            ''' colvarNif.
            ''' </summary>
            Public Shared Nif As String = "NIF"
            ''' <summary>
            ''' The ten Inicial names from here on follow the schema order of positions 10 to 19.
            ''' Each has its counterpart ten fields further down.
            ''' </summary>
            Public Shared ValorAnosAnterioresInicial As String = "ValorAnosAnterioresInicial"
            Public Shared NumeroAnosAnterioresInicial As String = "NumeroAnosAnterioresInicial"
            Public Shared RendimentosAnoInicial As String = "RendimentosAnoInicial"
            Public Shared RetencaoAnoInicial As String = "RetencaoAnoInicial"
            Public Shared ContribuicoesCGAInicial As String = "ContribuicoesCGAInicial"
            Public Shared ContribuicoesSSInicial As String = "ContribuicoesSSInicial"
            Public Shared ContribuicoesADSEInicial As String = "ContribuicoesADSEInicial"
            Public Shared QuotizacaoSindicatosInicial As String = "QuotizacaoSindicatosInicial"
            Public Shared TipoRendimentoInicial As String = "TipoRendimentoInicial"
            Public Shared LocalRendimentoInicial As String = "LocalRendimentoInicial"
            ''' <summary>
            ''' The counterpart names start here, in the same order as the Inicial names above,
            ''' matching positions 20 to 29.
            ''' </summary>
            Public Shared ValorAnosAnteriores As String = "ValorAnosAnteriores"
            Public Shared NumeroAnosAnteriores As String = "NumeroAnosAnteriores"
            Public Shared RendimentosAno As String = "RendimentosAno"
            Public Shared RetencaoAno As String = "RetencaoAno"
            Public Shared ContribuicoesCGA As String = "ContribuicoesCGA"
            Public Shared ContribuicoesSS As String = "ContribuicoesSS"
            Public Shared ContribuicoesADSE As String = "ContribuicoesADSE"
            Public Shared QuotizacaoSindicatos As String = "QuotizacaoSindicatos"
            Public Shared TipoRendimento As String = "TipoRendimento"
            Public Shared LocalRendimento As String = "LocalRendimento"
            ''' <summary>
            ''' Utilizador is its own column name, separate from CreatedBy and ModifiedBy.
            ''' </summary>
            Public Shared Utilizador As String = "Utilizador"
            ''' <summary>
            ''' The four audit names follow the schema order of positions 31 to 34.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            ''' <summary>
            ''' NomeFicheiro matches position 35.
            ''' </summary>
            Public Shared NomeFicheiro As String = "NomeFicheiro"
            ''' <summary>
            ''' Ficheiro is the last name, matching position 36 and the binary column added last in
            ''' GetTableSchema.
            ''' </summary>
            Public Shared Ficheiro As String = "Ficheiro"

        End Structure

#End Region

    End Class

End Namespace
