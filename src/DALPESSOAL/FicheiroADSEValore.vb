Imports System
Imports InovarMais.Avaliacoes
Imports SubSonic
Imports System.ComponentModel
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic.DataService

Namespace LorroTix.DALPESSOAL

#Region " Class FicheiroADSEValore "

''' <summary>
''' This is an ActiveRecord class which wraps the FicheiroADSEValores table.
''' </summary>
<Serializable()> _
Public Class FicheiroADSEValore
    Inherits SubSonic.ActiveRecord(Of FicheiroADSEValore)


#Region ".ctors and Default Settings"

    ''' <summary>
    ''' SetSQLProps runs first so the schema is in place before SetDefaults fills its columns.
    ''' MarkNew last makes a later Save insert.
    ''' </summary>
    Public Sub New()
        ' The table definition is shared by every instance, so the first construction builds it
        ' and later constructions find it in place. The default values and the new-record mark
        ' below are applied only after it exists.
        SetSQLProps()
        ' Defaults go through the private InitSetDefaults wrapper. The key and column-value
        ' constructors use the same route, so all three start from identical column values before
        ' anything else writes to them.
        InitSetDefaults()
        ' Insert relies on this step. It builds its item with this constructor and calls Save
        ' without touching IsNew. Update undoes the mark by setting IsNew to False itself.
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs. The columns
    ''' then start without the defaults the parameterless constructor applies.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' The schema is built before the branch, so it is in place whichever way the flag goes.
        SetSQLProps()
        If useDatabaseDefaults Then
            ' This constructor calls ForceDefaults, not the InitSetDefaults wrapper the other
            ' constructors use. The two defaulting routes are therefore separate, and a change to
            ' one does not reach the other.
            ForceDefaults()
        End If
        ' MarkNew runs on both branches, so an instance from this constructor is new whatever the
        ' flag says, and a later Save inserts a row.
        MarkNew()
    End Sub

    ''' <summary>
    ''' The wrapper adds nothing to SetDefaults. It gives the three constructors that apply defaults
    ''' one shared entry point, so changing how defaults are applied means editing one place.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' There is no MarkNew call here, unlike the two constructors above. Defaults are applied
    ''' before LoadByKey, so every column the load fills replaces its default.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' The schema must exist before the key lookup below, because the lookup works on
        ' PK_FicheiroADSEValor, the one column this schema marks as primary key.
        SetSQLProps()
        InitSetDefaults()
        ' keyID is typed Object, but the key column is declared Int32, so pass an Integer such as
        ' 42. Columns the load fills replace the defaults set just above, and any column it leaves
        ' untouched keeps its default.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName is a database column name, so pass a Columns member such as Columns.Nif, whose
    ''' value is "NIF". The property name is not the column name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Pair the column with a value of its declared type. For example, Columns.Fk_Pessoal goes
        ' with an Integer such as 7, because GetTableSchema declares FK_Pessoal as Int32.
        ' Columns.Nif goes with a string, because NIF is AnsiString.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this, so it must stay cheap once the schema exists. GetTableSchema's
    ''' guard provides that.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' Constructors and the Schema property both reach the schema build through this one
        ' method. It holds no logic of its own beyond handing off to GetTableSchema.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' Shared callers such as CreateQuery or the *Column properties can run before any instance
    ''' exists. This builds the schema on first read.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Once BaseSchema is set, later reads skip SetSQLProps.
            If BaseSchema Is Nothing Then
                ' Any shared read taken before the first construction lands here. For example,
                ' FicheiroADSEValore.NifColumn reads Schema.Columns(6), which triggers the build
                ' on first use.
                SetSQLProps()
            End If
            ' After the build, BaseSchema holds the table object assigned at the end of
            ' GetTableSchema, so every caller of Schema receives that same object.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' The declaration runs only while IsSchemaInitialized is False. Every constructor calls this
    ''' through SetSQLProps, so calls after the first do nothing.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The whole declaration sits inside this guard, including the provider registration at its
        ' end. Once the schema counts as initialized, neither the column list nor the registration
        ' is rebuilt.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("FicheiroADSEValores", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' The provider name given to DataService.GetInstance above is the same string used
            ' when this schema is registered at the end. Both must change together.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' The table is addressed as dbo.FicheiroADSEValores.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_FicheiroADSEValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' This column is index 0 and the only primary key. Update identifies the row by it.
            colvarPk_FicheiroADSEValor.ColumnName = "PK_FicheiroADSEValor"
            ' Int32 caps the key at 2,147,483,647. The Integer type of the Pk_FicheiroADSEValor
            ' property and of Update's key parameter has the same width.
            colvarPk_FicheiroADSEValor.DataType = DbType.Int32
            ' MaxLength is 0 on every Int32, Double, DateTime and Boolean column in this
            ' declaration. Only the ten AnsiString columns carry a length, which is either 50 or
            ' 255.
            colvarPk_FicheiroADSEValor.MaxLength = 0
            ' The database assigns this key. Insert leaves it unset, and Update must supply it.
            colvarPk_FicheiroADSEValor.AutoIncrement = True
            ' This is the only column declared with IsNullable False, and all 39 others accept
            ' NULL. That is why the value accessors below map NULL to a substitute value, and why
            ' each non-string column has a HasValue companion.
            colvarPk_FicheiroADSEValor.IsNullable = False
            ' IsPrimaryKey is True on this column alone, so the key is a single Integer and never
            ' a combination of columns.
            colvarPk_FicheiroADSEValor.IsPrimaryKey = True
            colvarPk_FicheiroADSEValor.IsForeignKey = False
            ' IsReadOnly is False here, as on every column. That lets Update assign the key
            ' through the Pk_FicheiroADSEValor setter before saving.
            colvarPk_FicheiroADSEValor.IsReadOnly = False

            ' The order of Add calls sets each column's index. The *Column properties further down
            ' read Schema.Columns by fixed position, so reordering or inserting a column here
            ' shifts every later index and returns the wrong column. Add new columns at the end.
            schema.Columns.Add(colvarPk_FicheiroADSEValor)

            Dim colvarFk_FicheiroADSE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' FK_FicheiroADSE is declared as a plain nullable Int32 with IsForeignKey False.
            ' Nothing in this schema links it to another table.
            colvarFk_FicheiroADSE.ColumnName = "FK_FicheiroADSE"
            colvarFk_FicheiroADSE.DataType = DbType.Int32
            colvarFk_FicheiroADSE.MaxLength = 0
            colvarFk_FicheiroADSE.AutoIncrement = False
            colvarFk_FicheiroADSE.IsNullable = True
            colvarFk_FicheiroADSE.IsPrimaryKey = False
            colvarFk_FicheiroADSE.IsForeignKey = False
            colvarFk_FicheiroADSE.IsReadOnly = False

            ' This is the second Add, so Fk_FicheiroADSEColumn finds this column at
            ' Schema.Columns(1).
            schema.Columns.Add(colvarFk_FicheiroADSE)

            Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Like FK_FicheiroADSE, this is a nullable Int32 with no declared link. It is index 2.
            colvarFk_Vencimento.ColumnName = "FK_Vencimento"
            colvarFk_Vencimento.DataType = DbType.Int32
            colvarFk_Vencimento.MaxLength = 0
            colvarFk_Vencimento.AutoIncrement = False
            colvarFk_Vencimento.IsNullable = True
            colvarFk_Vencimento.IsPrimaryKey = False
            colvarFk_Vencimento.IsForeignKey = False
            colvarFk_Vencimento.IsReadOnly = False

            ' This is the third Add, matching the Schema.Columns(2) read in Fk_VencimentoColumn.
            schema.Columns.Add(colvarFk_Vencimento)

            Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' This is a nullable Int32 with no declared link. It is index 3.
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = False
            colvarFk_Pessoal.IsNullable = True
            colvarFk_Pessoal.IsPrimaryKey = False
            colvarFk_Pessoal.IsForeignKey = False
            colvarFk_Pessoal.IsReadOnly = False

            ' This is the fourth Add, at index 3, matching Fk_PessoalColumn.
            schema.Columns.Add(colvarFk_Pessoal)

            Dim colvarNomeBeneficiario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' NomeBeneficiario is index 4 and the first of the ten AnsiString columns. AnsiString
            ' is non-Unicode text, so characters outside the database's code page may not be
            ' stored exactly as given.
            colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
            ' AnsiString with MaxLength 255 holds up to 255 single-byte characters. Nothing in
            ' this class checks the length of NomeBeneficiario before saving.
            colvarNomeBeneficiario.DataType = DbType.AnsiString
            colvarNomeBeneficiario.MaxLength = 255
            colvarNomeBeneficiario.AutoIncrement = False
            ' Nullable, and the NomeBeneficiario getter returns Nothing for NULL. A caller that
            ' calls string methods such as Trim on the result must check for Nothing first.
            colvarNomeBeneficiario.IsNullable = True
            colvarNomeBeneficiario.IsPrimaryKey = False
            colvarNomeBeneficiario.IsForeignKey = False
            colvarNomeBeneficiario.IsReadOnly = False

            schema.Columns.Add(colvarNomeBeneficiario)

            Dim colvarNumeroProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            ' NumeroProcesso is index 5 and is Int32, unlike the identifier columns that follow
            ' it. A process number with leading zeros, such as 0042, is therefore stored and read
            ' back as 42.
            colvarNumeroProcesso.DataType = DbType.Int32
            colvarNumeroProcesso.MaxLength = 0
            colvarNumeroProcesso.AutoIncrement = False
            colvarNumeroProcesso.IsNullable = True
            colvarNumeroProcesso.IsPrimaryKey = False
            colvarNumeroProcesso.IsForeignKey = False
            colvarNumeroProcesso.IsReadOnly = False

            schema.Columns.Add(colvarNumeroProcesso)

            Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' NIF is index 6. Its ColumnName is upper case, while the property and the Columns
            ' field that address it are spelled Nif.
            colvarNif.ColumnName = "NIF"
            ' NIF is text of up to 50 characters, not a number, so leading zeros are kept as
            ' given.
            colvarNif.DataType = DbType.AnsiString
            ' Fifty characters is the width shared by seven columns: NIF, NUB, NCGA, NISS, both
            ' AnoMes columns and NIPCTransferencia.
            colvarNif.MaxLength = 50
            colvarNif.AutoIncrement = False
            colvarNif.IsNullable = True
            colvarNif.IsPrimaryKey = False
            colvarNif.IsForeignKey = False
            colvarNif.IsReadOnly = False

            schema.Columns.Add(colvarNif)

            Dim colvarNub As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' NUB is index 7. Like NIF it is AnsiString text, and its accessor returns exactly the
            ' characters stored, with no trimming or padding.
            colvarNub.ColumnName = "NUB"
            colvarNub.DataType = DbType.AnsiString
            colvarNub.MaxLength = 50
            colvarNub.AutoIncrement = False
            colvarNub.IsNullable = True
            colvarNub.IsPrimaryKey = False
            colvarNub.IsForeignKey = False
            colvarNub.IsReadOnly = False

            schema.Columns.Add(colvarNub)

            Dim colvarNcga As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' NCGA is index 8, another 50-character AnsiString column.
            colvarNcga.ColumnName = "NCGA"
            colvarNcga.DataType = DbType.AnsiString
            colvarNcga.MaxLength = 50
            colvarNcga.AutoIncrement = False
            colvarNcga.IsNullable = True
            colvarNcga.IsPrimaryKey = False
            colvarNcga.IsForeignKey = False
            colvarNcga.IsReadOnly = False

            schema.Columns.Add(colvarNcga)

            Dim colvarNiss As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' NISS is index 9, the last of the four identifier texts between NumeroProcesso and
            ' AnoMesReceita.
            colvarNiss.ColumnName = "NISS"
            colvarNiss.DataType = DbType.AnsiString
            colvarNiss.MaxLength = 50
            colvarNiss.AutoIncrement = False
            colvarNiss.IsNullable = True
            colvarNiss.IsPrimaryKey = False
            colvarNiss.IsForeignKey = False
            colvarNiss.IsReadOnly = False

            schema.Columns.Add(colvarNiss)

            Dim colvarAnoMesReceita As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' AnoMesReceita is stored as text of up to 50 characters, not as a date. Sorting or
            ' comparing it works on the characters.
            colvarAnoMesReceita.ColumnName = "AnoMesReceita"
            ' AnoMesReceita is index 10. Because the column is text, a value "9" sorts after "10":
            ' the first characters compare as "9" against "1".
            colvarAnoMesReceita.DataType = DbType.AnsiString
            colvarAnoMesReceita.MaxLength = 50
            colvarAnoMesReceita.AutoIncrement = False
            colvarAnoMesReceita.IsNullable = True
            colvarAnoMesReceita.IsPrimaryKey = False
            colvarAnoMesReceita.IsForeignKey = False
            colvarAnoMesReceita.IsReadOnly = False

            schema.Columns.Add(colvarAnoMesReceita)

            Dim colvarTipoMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTipoMovimento.ColumnName = "TipoMovimento"
            ' TipoMovimento is index 11 and a plain Int32 code. The schema attaches no list of
            ' allowed values, so the accessor passes any Integer through.
            colvarTipoMovimento.DataType = DbType.Int32
            colvarTipoMovimento.MaxLength = 0
            colvarTipoMovimento.AutoIncrement = False
            colvarTipoMovimento.IsNullable = True
            colvarTipoMovimento.IsPrimaryKey = False
            colvarTipoMovimento.IsForeignKey = False
            colvarTipoMovimento.IsReadOnly = False

            schema.Columns.Add(colvarTipoMovimento)

            Dim colvarAnoMesReporte As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' AnoMesReporte is text, like AnoMesReceita. It is index 12.
            colvarAnoMesReporte.ColumnName = "AnoMesReporte"
            ' AnoMesReporte shares type and width with AnoMesReceita, so comparing the two columns
            ' is also a text comparison.
            colvarAnoMesReporte.DataType = DbType.AnsiString
            colvarAnoMesReporte.MaxLength = 50
            colvarAnoMesReporte.AutoIncrement = False
            colvarAnoMesReporte.IsNullable = True
            colvarAnoMesReporte.IsPrimaryKey = False
            colvarAnoMesReporte.IsForeignKey = False
            colvarAnoMesReporte.IsReadOnly = False

            schema.Columns.Add(colvarAnoMesReporte)

            Dim colvarTipoTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTipoTransferencia.ColumnName = "TipoTransferencia"
            ' TipoTransferencia is index 13, another Int32 code like TipoMovimento, with no range
            ' declared.
            colvarTipoTransferencia.DataType = DbType.Int32
            colvarTipoTransferencia.MaxLength = 0
            colvarTipoTransferencia.AutoIncrement = False
            colvarTipoTransferencia.IsNullable = True
            colvarTipoTransferencia.IsPrimaryKey = False
            colvarTipoTransferencia.IsForeignKey = False
            colvarTipoTransferencia.IsReadOnly = False

            schema.Columns.Add(colvarTipoTransferencia)

            Dim colvarNIPCTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNIPCTransferencia.ColumnName = "NIPCTransferencia"
            ' NIPCTransferencia is index 14. It is stored as text of up to 50 characters, so
            ' leading zeros are kept, as with NIF.
            colvarNIPCTransferencia.DataType = DbType.AnsiString
            colvarNIPCTransferencia.MaxLength = 50
            colvarNIPCTransferencia.AutoIncrement = False
            colvarNIPCTransferencia.IsNullable = True
            colvarNIPCTransferencia.IsPrimaryKey = False
            colvarNIPCTransferencia.IsForeignKey = False
            colvarNIPCTransferencia.IsReadOnly = False

            schema.Columns.Add(colvarNIPCTransferencia)

            Dim colvarDataTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' DataTransferencia is index 15 and the first of three DateTime columns. CreatedOn and
            ' ModifiedOn are the other two, and all three getters map NULL to the same 1900-01-01.
            colvarDataTransferencia.ColumnName = "DataTransferencia"
            ' DateTime and nullable. The accessor maps NULL to 1900-01-01.
            colvarDataTransferencia.DataType = DbType.DateTime
            colvarDataTransferencia.MaxLength = 0
            colvarDataTransferencia.AutoIncrement = False
            colvarDataTransferencia.IsNullable = True
            colvarDataTransferencia.IsPrimaryKey = False
            colvarDataTransferencia.IsForeignKey = False
            colvarDataTransferencia.IsReadOnly = False

            schema.Columns.Add(colvarDataTransferencia)

            Dim colvarRemuneracao111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Remuneracao111Valor is index 16 and the first of eighteen Double columns. Eleven of
            ' them fill indices 16 to 26, and the other seven sit at 32 to 38.
            colvarRemuneracao111Valor.ColumnName = "Remuneracao111Valor"
            ' Amounts are stored as Double, so sums can carry binary rounding. For example, 0.1 +
            ' 0.2 gives 0.30000000000000004, not 0.3.
            colvarRemuneracao111Valor.DataType = DbType.Double
            colvarRemuneracao111Valor.MaxLength = 0
            colvarRemuneracao111Valor.AutoIncrement = False
            colvarRemuneracao111Valor.IsNullable = True
            colvarRemuneracao111Valor.IsPrimaryKey = False
            colvarRemuneracao111Valor.IsForeignKey = False
            colvarRemuneracao111Valor.IsReadOnly = False

            schema.Columns.Add(colvarRemuneracao111Valor)

            Dim colvarRemuneracao242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Remuneracao242Valor is index 17, the second part before the Remuneracao total.
            colvarRemuneracao242Valor.ColumnName = "Remuneracao242Valor"
            colvarRemuneracao242Valor.DataType = DbType.Double
            colvarRemuneracao242Valor.MaxLength = 0
            colvarRemuneracao242Valor.AutoIncrement = False
            colvarRemuneracao242Valor.IsNullable = True
            colvarRemuneracao242Valor.IsPrimaryKey = False
            colvarRemuneracao242Valor.IsForeignKey = False
            colvarRemuneracao242Valor.IsReadOnly = False

            schema.Columns.Add(colvarRemuneracao242Valor)

            Dim colvarRemuneracao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Remuneracao is index 18, the total after its 111 and 242 parts. Nothing in this
            ' class computes it from those parts. Each of the three is stored as given.
            colvarRemuneracao.ColumnName = "Remuneracao"
            colvarRemuneracao.DataType = DbType.Double
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = False
            colvarRemuneracao.IsNullable = True
            colvarRemuneracao.IsPrimaryKey = False
            colvarRemuneracao.IsForeignKey = False
            colvarRemuneracao.IsReadOnly = False

            schema.Columns.Add(colvarRemuneracao)

            Dim colvarDesconto111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Desconto111Valor is index 19. The Desconto group repeats the Remuneracao layout,
            ' with two parts followed by a total at indices 19, 20 and 21.
            colvarDesconto111Valor.ColumnName = "Desconto111Valor"
            colvarDesconto111Valor.DataType = DbType.Double
            colvarDesconto111Valor.MaxLength = 0
            colvarDesconto111Valor.AutoIncrement = False
            colvarDesconto111Valor.IsNullable = True
            colvarDesconto111Valor.IsPrimaryKey = False
            colvarDesconto111Valor.IsForeignKey = False
            colvarDesconto111Valor.IsReadOnly = False

            schema.Columns.Add(colvarDesconto111Valor)

            Dim colvarDesconto242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Desconto242Valor is index 20.
            colvarDesconto242Valor.ColumnName = "Desconto242Valor"
            colvarDesconto242Valor.DataType = DbType.Double
            colvarDesconto242Valor.MaxLength = 0
            colvarDesconto242Valor.AutoIncrement = False
            colvarDesconto242Valor.IsNullable = True
            colvarDesconto242Valor.IsPrimaryKey = False
            colvarDesconto242Valor.IsForeignKey = False
            colvarDesconto242Valor.IsReadOnly = False

            schema.Columns.Add(colvarDesconto242Valor)

            Dim colvarDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Desconto is index 21, the Desconto total. Like the Remuneracao total, it is stored
            ' independently of its two parts.
            colvarDesconto.ColumnName = "Desconto"
            colvarDesconto.DataType = DbType.Double
            colvarDesconto.MaxLength = 0
            colvarDesconto.AutoIncrement = False
            colvarDesconto.IsNullable = True
            colvarDesconto.IsPrimaryKey = False
            colvarDesconto.IsForeignKey = False
            colvarDesconto.IsReadOnly = False

            schema.Columns.Add(colvarDesconto)

            Dim colvarContribuicao111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Contribuicao111Valor is index 22. The Contribuicao group takes indices 22, 23 and 24
            ' in the same part, part, total order.
            colvarContribuicao111Valor.ColumnName = "Contribuicao111Valor"
            colvarContribuicao111Valor.DataType = DbType.Double
            colvarContribuicao111Valor.MaxLength = 0
            colvarContribuicao111Valor.AutoIncrement = False
            colvarContribuicao111Valor.IsNullable = True
            colvarContribuicao111Valor.IsPrimaryKey = False
            colvarContribuicao111Valor.IsForeignKey = False
            colvarContribuicao111Valor.IsReadOnly = False

            schema.Columns.Add(colvarContribuicao111Valor)

            Dim colvarContribuicao242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Contribuicao242Valor is index 23.
            colvarContribuicao242Valor.ColumnName = "Contribuicao242Valor"
            colvarContribuicao242Valor.DataType = DbType.Double
            colvarContribuicao242Valor.MaxLength = 0
            colvarContribuicao242Valor.AutoIncrement = False
            colvarContribuicao242Valor.IsNullable = True
            colvarContribuicao242Valor.IsPrimaryKey = False
            colvarContribuicao242Valor.IsForeignKey = False
            colvarContribuicao242Valor.IsReadOnly = False

            schema.Columns.Add(colvarContribuicao242Valor)

            Dim colvarContribuicao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Contribuicao is index 24, the Contribuicao total, with no link in code to its parts.
            colvarContribuicao.ColumnName = "Contribuicao"
            colvarContribuicao.DataType = DbType.Double
            colvarContribuicao.MaxLength = 0
            colvarContribuicao.AutoIncrement = False
            colvarContribuicao.IsNullable = True
            colvarContribuicao.IsPrimaryKey = False
            colvarContribuicao.IsForeignKey = False
            colvarContribuicao.IsReadOnly = False

            schema.Columns.Add(colvarContribuicao)

            Dim colvarTaxaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Rates are Double as well. A product such as Remuneracao * TaxaFuncionario can show
            ' the same rounding.
            colvarTaxaFuncionario.ColumnName = "TaxaFuncionario"
            colvarTaxaFuncionario.DataType = DbType.Double
            colvarTaxaFuncionario.MaxLength = 0
            colvarTaxaFuncionario.AutoIncrement = False
            colvarTaxaFuncionario.IsNullable = True
            colvarTaxaFuncionario.IsPrimaryKey = False
            colvarTaxaFuncionario.IsForeignKey = False
            colvarTaxaFuncionario.IsReadOnly = False

            schema.Columns.Add(colvarTaxaFuncionario)

            Dim colvarTaxaEntidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' TaxaEntidade is index 26, the last Double column before RegistoManual and the audit
            ' block.
            colvarTaxaEntidade.ColumnName = "TaxaEntidade"
            colvarTaxaEntidade.DataType = DbType.Double
            colvarTaxaEntidade.MaxLength = 0
            colvarTaxaEntidade.AutoIncrement = False
            colvarTaxaEntidade.IsNullable = True
            colvarTaxaEntidade.IsPrimaryKey = False
            colvarTaxaEntidade.IsForeignKey = False
            colvarTaxaEntidade.IsReadOnly = False

            schema.Columns.Add(colvarTaxaEntidade)

            Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' RegistoManual is index 27 and the first of the two Boolean columns. AlteracaoManual,
            ' at index 39, is the other.
            colvarRegistoManual.ColumnName = "RegistoManual"
            ' Boolean and nullable. The accessor reads NULL as False.
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False

            schema.Columns.Add(colvarRegistoManual)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' CreatedOn is index 28. The four audit columns run from 28 to 31 in the order
            ' CreatedOn, CreatedBy, ModifiedOn, ModifiedBy.
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' CreatedOn is nullable. Insert and Update always write it from their Date argument.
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
            ' CreatedBy holds up to 255 characters, the same as ModifiedBy.
            colvarCreatedBy.DataType = DbType.AnsiString
            ' Insert and Update write CreatedBy from their varCreatedBy argument. That argument is
            ' separate from the user name they pass to Save.
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' ModifiedOn is index 30, a DateTime column like CreatedOn.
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
            ' ModifiedBy is index 31, the last of the audit columns and the last column before the
            ' group declared after them.
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            ' From here on the columns follow ModifiedBy instead of sitting beside their
            ' Remuneracao, Desconto and Contribuicao counterparts. Regrouping them by meaning
            ' would move indices 32 to 39, which the accessors below read by position.
            Dim colvarRemuneracao123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Remuneracao123Valor is index 32.
            colvarRemuneracao123Valor.ColumnName = "Remuneracao123Valor"
            colvarRemuneracao123Valor.DataType = DbType.Double
            colvarRemuneracao123Valor.MaxLength = 0
            colvarRemuneracao123Valor.AutoIncrement = False
            colvarRemuneracao123Valor.IsNullable = True
            colvarRemuneracao123Valor.IsPrimaryKey = False
            colvarRemuneracao123Valor.IsForeignKey = False
            colvarRemuneracao123Valor.IsReadOnly = False

            schema.Columns.Add(colvarRemuneracao123Valor)

            Dim colvarDesconto123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Desconto123Valor is index 33.
            colvarDesconto123Valor.ColumnName = "Desconto123Valor"
            colvarDesconto123Valor.DataType = DbType.Double
            colvarDesconto123Valor.MaxLength = 0
            colvarDesconto123Valor.AutoIncrement = False
            colvarDesconto123Valor.IsNullable = True
            colvarDesconto123Valor.IsPrimaryKey = False
            colvarDesconto123Valor.IsForeignKey = False
            colvarDesconto123Valor.IsReadOnly = False

            schema.Columns.Add(colvarDesconto123Valor)

            Dim colvarContribuicao123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Contribuicao123Valor is index 34. It completes the 123 Valor set for Remuneracao,
            ' Desconto and Contribuicao.
            colvarContribuicao123Valor.ColumnName = "Contribuicao123Valor"
            colvarContribuicao123Valor.DataType = DbType.Double
            colvarContribuicao123Valor.MaxLength = 0
            colvarContribuicao123Valor.AutoIncrement = False
            colvarContribuicao123Valor.IsNullable = True
            colvarContribuicao123Valor.IsPrimaryKey = False
            colvarContribuicao123Valor.IsForeignKey = False
            colvarContribuicao123Valor.IsReadOnly = False

            schema.Columns.Add(colvarContribuicao123Valor)

            Dim colvarRemuneracao111Entidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Remuneracao111Entidade is index 35. The Entidade amounts that start here exist only
            ' for Remuneracao. This table declares no Desconto or Contribuicao Entidade column.
            colvarRemuneracao111Entidade.ColumnName = "Remuneracao111Entidade"
            colvarRemuneracao111Entidade.DataType = DbType.Double
            colvarRemuneracao111Entidade.MaxLength = 0
            colvarRemuneracao111Entidade.AutoIncrement = False
            colvarRemuneracao111Entidade.IsNullable = True
            colvarRemuneracao111Entidade.IsPrimaryKey = False
            colvarRemuneracao111Entidade.IsForeignKey = False
            colvarRemuneracao111Entidade.IsReadOnly = False

            schema.Columns.Add(colvarRemuneracao111Entidade)

            Dim colvarRemuneracao123Entidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Remuneracao123Entidade is index 36.
            colvarRemuneracao123Entidade.ColumnName = "Remuneracao123Entidade"
            colvarRemuneracao123Entidade.DataType = DbType.Double
            colvarRemuneracao123Entidade.MaxLength = 0
            colvarRemuneracao123Entidade.AutoIncrement = False
            colvarRemuneracao123Entidade.IsNullable = True
            colvarRemuneracao123Entidade.IsPrimaryKey = False
            colvarRemuneracao123Entidade.IsForeignKey = False
            colvarRemuneracao123Entidade.IsReadOnly = False

            schema.Columns.Add(colvarRemuneracao123Entidade)

            Dim colvarRemuneracao242Entidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Remuneracao242Entidade is index 37.
            colvarRemuneracao242Entidade.ColumnName = "Remuneracao242Entidade"
            colvarRemuneracao242Entidade.DataType = DbType.Double
            colvarRemuneracao242Entidade.MaxLength = 0
            colvarRemuneracao242Entidade.AutoIncrement = False
            colvarRemuneracao242Entidade.IsNullable = True
            colvarRemuneracao242Entidade.IsPrimaryKey = False
            colvarRemuneracao242Entidade.IsForeignKey = False
            colvarRemuneracao242Entidade.IsReadOnly = False

            schema.Columns.Add(colvarRemuneracao242Entidade)

            Dim colvarRemuneracaoEntidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRemuneracaoEntidade.ColumnName = "RemuneracaoEntidade"
            ' RemuneracaoEntidade is index 38. AlteracaoManual after it is the last column, at
            ' index 39.
            colvarRemuneracaoEntidade.DataType = DbType.Double
            colvarRemuneracaoEntidade.MaxLength = 0
            colvarRemuneracaoEntidade.AutoIncrement = False
            colvarRemuneracaoEntidade.IsNullable = True
            colvarRemuneracaoEntidade.IsPrimaryKey = False
            colvarRemuneracaoEntidade.IsForeignKey = False
            colvarRemuneracaoEntidade.IsReadOnly = False

            schema.Columns.Add(colvarRemuneracaoEntidade)

            Dim colvarAlteracaoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAlteracaoManual.ColumnName = "AlteracaoManual"
            ' AlteracaoManual is Boolean like RegistoManual, and nullable. It can therefore hold
            ' NULL, False or True, and its getter shows only two of those states.
            colvarAlteracaoManual.DataType = DbType.Boolean
            colvarAlteracaoManual.MaxLength = 0
            colvarAlteracaoManual.AutoIncrement = False
            colvarAlteracaoManual.IsNullable = True
            colvarAlteracaoManual.IsPrimaryKey = False
            colvarAlteracaoManual.IsForeignKey = False
            colvarAlteracaoManual.IsReadOnly = False

            ' This is the fortieth and last Add. A new column belongs after this line so that
            ' indices 0 to 39 keep their meaning.
            schema.Columns.Add(colvarAlteracaoManual)

            ' Assigning BaseSchema is what lets Schema stop calling SetSQLProps. The provider
            ' registration that follows uses the same table name given to the TableSchema.Table
            ' constructor.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroADSEValores", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' The query targets this table. Reading Schema builds the table first if no instance has done
    ''' so yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call constructs a new Query object over this table. Conditions added to one query
        ' are therefore held by that object and do not carry over to the next call.
        Return New Query(Schema)
    End Function

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' These are database column names, used as keys for GetColumnValue and SetColumnValue. Each
    ''' must match its ColumnName in GetTableSchema exactly. For example, Nif holds "NIF" and
    ''' Pk_FicheiroADSEValor holds "PK_FicheiroADSEValor".
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance field or event, and every
        ''' other member here is Shared. This field satisfies that rule and carries no column name.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' There are forty entries, one per column in GetTableSchema, in the same order. They are
        ''' Public Shared fields rather than constants, so assigning one anywhere in the program
        ''' changes the key every matching accessor uses.
        ''' </summary>
        Public Shared Pk_FicheiroADSEValor As String = "PK_FicheiroADSEValor"
        Public Shared Fk_FicheiroADSE As String = "FK_FicheiroADSE"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared NomeBeneficiario As String = "NomeBeneficiario"
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        ''' <summary>
        ''' The property is Nif but the column is NIF. LoadByParam and queries need this value, not
        ''' the property name.
        ''' </summary>
        Public Shared Nif As String = "NIF"
        ''' <summary>
        ''' NUB, NCGA and NISS follow the same pattern as NIF: the property is spelled in mixed case
        ''' and the column in upper case.
        ''' </summary>
        Public Shared Nub As String = "NUB"
        Public Shared Ncga As String = "NCGA"
        Public Shared Niss As String = "NISS"
        Public Shared AnoMesReceita As String = "AnoMesReceita"
        Public Shared TipoMovimento As String = "TipoMovimento"
        Public Shared AnoMesReporte As String = "AnoMesReporte"
        Public Shared TipoTransferencia As String = "TipoTransferencia"
        Public Shared NIPCTransferencia As String = "NIPCTransferencia"
        Public Shared DataTransferencia As String = "DataTransferencia"
        Public Shared Remuneracao111Valor As String = "Remuneracao111Valor"
        Public Shared Remuneracao242Valor As String = "Remuneracao242Valor"
        Public Shared Remuneracao As String = "Remuneracao"
        Public Shared Desconto111Valor As String = "Desconto111Valor"
        Public Shared Desconto242Valor As String = "Desconto242Valor"
        Public Shared Desconto As String = "Desconto"
        Public Shared Contribuicao111Valor As String = "Contribuicao111Valor"
        Public Shared Contribuicao242Valor As String = "Contribuicao242Valor"
        Public Shared Contribuicao As String = "Contribuicao"
        Public Shared TaxaFuncionario As String = "TaxaFuncionario"
        Public Shared TaxaEntidade As String = "TaxaEntidade"
        Public Shared RegistoManual As String = "RegistoManual"
        ''' <summary>
        ''' The audit column names are plain strings like the rest. Their accessors read and write
        ''' them through GetColumnValue and SetColumnValue with no special handling.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' These seven names come after ModifiedBy here as well. That mirrors the add order in
        ''' GetTableSchema rather than grouping by Remuneracao, Desconto and Contribuicao.
        ''' </summary>
        Public Shared Remuneracao123Valor As String = "Remuneracao123Valor"
        Public Shared Desconto123Valor As String = "Desconto123Valor"
        Public Shared Contribuicao123Valor As String = "Contribuicao123Valor"
        Public Shared Remuneracao111Entidade As String = "Remuneracao111Entidade"
        Public Shared Remuneracao123Entidade As String = "Remuneracao123Entidade"
        Public Shared Remuneracao242Entidade As String = "Remuneracao242Entidade"
        Public Shared RemuneracaoEntidade As String = "RemuneracaoEntidade"
        Public Shared AlteracaoManual As String = "AlteracaoManual"

    End Structure

#End Region

#Region "Shared Dao Query Helpers"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Query Builder
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_FicheiroADSE As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeBeneficiario As String, ByVal varNumeroProcesso As Integer, ByVal varNif As String, ByVal varNub As String, ByVal varNcga As String, ByVal varNiss As String, ByVal varAnoMesReceita As String, ByVal varTipoMovimento As Integer, ByVal varAnoMesReporte As String, ByVal varTipoTransferencia As Integer, ByVal varNIPCTransferencia As String, ByVal varDataTransferencia As Date, ByVal varRemuneracao111Valor As Double, ByVal varRemuneracao242Valor As Double, ByVal varRemuneracao As Double, ByVal varDesconto111Valor As Double, ByVal varDesconto242Valor As Double, ByVal varDesconto As Double, ByVal varContribuicao111Valor As Double, ByVal varContribuicao242Valor As Double, ByVal varContribuicao As Double, ByVal varTaxaFuncionario As Double, ByVal varTaxaEntidade As Double, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varRemuneracao123Valor As Double, ByVal varDesconto123Valor As Double, ByVal varContribuicao123Valor As Double, ByVal varRemuneracao111Entidade As Double, ByVal varRemuneracao123Entidade As Double, ByVal varRemuneracao242Entidade As Double, ByVal varRemuneracaoEntidade As Double, ByVal varAlteracaoManual As Boolean)
        ' The parameterless constructor applies the defaults and marks the item new, so Save
        ' inserts. The key is never assigned because PK_FicheiroADSEValor is auto-increment.
        Dim item As New FicheiroADSEValore()

        ' Every parameter except the strings is a non-nullable value type, so each nullable
        ' numeric, date and boolean column gets a value. A caller cannot store NULL through this
        ' helper. A missing amount lands as 0, and a Date passed as Nothing lands as 0001-01-01,
        ' which the accessors do not treat as their 1900-01-01 null value.
        item.Fk_FicheiroADSE = varFk_FicheiroADSE
        item.Fk_Vencimento = varFk_Vencimento
        item.Fk_Pessoal = varFk_Pessoal
        ' Strings are the only arguments that can carry Nothing into this helper, so the string
        ' columns are the only ones Insert can leave without a value.
        item.NomeBeneficiario = varNomeBeneficiario
        item.NumeroProcesso = varNumeroProcesso
        item.Nif = varNif
        item.Nub = varNub
        item.Ncga = varNcga
        item.Niss = varNiss
        item.AnoMesReceita = varAnoMesReceita
        item.TipoMovimento = varTipoMovimento
        item.AnoMesReporte = varAnoMesReporte
        item.TipoTransferencia = varTipoTransferencia
        item.NIPCTransferencia = varNIPCTransferencia
        ' DataTransferencia takes the Date as given. Passing New Date(1900, 1, 1) stores that
        ' date, which later reads the same as NULL would, but DataTransferenciaHasValue reports
        ' True.
        item.DataTransferencia = varDataTransferencia
        ' The amounts are assigned one by one with no cross-check. Remuneracao need not equal
        ' Remuneracao111Valor plus Remuneracao242Valor: parts of 100 and 50 with a total of 120
        ' are all stored as given.
        item.Remuneracao111Valor = varRemuneracao111Valor
        item.Remuneracao242Valor = varRemuneracao242Valor
        item.Remuneracao = varRemuneracao
        item.Desconto111Valor = varDesconto111Valor
        item.Desconto242Valor = varDesconto242Valor
        item.Desconto = varDesconto
        item.Contribuicao111Valor = varContribuicao111Valor
        item.Contribuicao242Valor = varContribuicao242Valor
        item.Contribuicao = varContribuicao
        item.TaxaFuncionario = varTaxaFuncionario
        item.TaxaEntidade = varTaxaEntidade
        ' A False argument is stored as False, not NULL. On the item built here,
        ' RegistoManualHasValue therefore reads True whichever Boolean was passed.
        item.RegistoManual = varRegistoManual
        ' CreatedOn and ModifiedOn come only from these arguments. This helper does not read the
        ' clock.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Remuneracao123Valor = varRemuneracao123Valor
        item.Desconto123Valor = varDesconto123Valor
        item.Contribuicao123Valor = varContribuicao123Valor
        item.Remuneracao111Entidade = varRemuneracao111Entidade
        item.Remuneracao123Entidade = varRemuneracao123Entidade
        item.Remuneracao242Entidade = varRemuneracao242Entidade
        item.RemuneracaoEntidade = varRemuneracaoEntidade
        ' The last assignment. Together these lines set all 39 non-key columns, and the key is
        ' left to the database.
        item.AlteracaoManual = varAlteracaoManual

        ' Outside an ASP.NET request HttpContext.Current is Nothing, so the name comes from the
        ' thread's principal. Inside a request it comes from the request's user. Either way Save
        ' receives the acting user's name.
        If HttpContext.Current Is Nothing Then
            ' Threading resolves to System.Threading through the Imports System line, so this
            ' reads the name from Thread.CurrentPrincipal.
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(HttpContext.Current.User.Identity.Name)
        End If

    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Query Builder
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FicheiroADSEValor As Integer, ByVal varFk_FicheiroADSE As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeBeneficiario As String, ByVal varNumeroProcesso As Integer, ByVal varNif As String, ByVal varNub As String, ByVal varNcga As String, ByVal varNiss As String, ByVal varAnoMesReceita As String, ByVal varTipoMovimento As Integer, ByVal varAnoMesReporte As String, ByVal varTipoTransferencia As Integer, ByVal varNIPCTransferencia As String, ByVal varDataTransferencia As Date, ByVal varRemuneracao111Valor As Double, ByVal varRemuneracao242Valor As Double, ByVal varRemuneracao As Double, ByVal varDesconto111Valor As Double, ByVal varDesconto242Valor As Double, ByVal varDesconto As Double, ByVal varContribuicao111Valor As Double, ByVal varContribuicao242Valor As Double, ByVal varContribuicao As Double, ByVal varTaxaFuncionario As Double, ByVal varTaxaEntidade As Double, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varRemuneracao123Valor As Double, ByVal varDesconto123Valor As Double, ByVal varContribuicao123Valor As Double, ByVal varRemuneracao111Entidade As Double, ByVal varRemuneracao123Entidade As Double, ByVal varRemuneracao242Entidade As Double, ByVal varRemuneracaoEntidade As Double, ByVal varAlteracaoManual As Boolean)
        ' The row is not loaded first. The item is built only from the arguments, so no stored
        ' value survives unless the caller passes it back in.
        Dim item As New FicheiroADSEValore()

        ' The key must name an existing row. With IsNew cleared below, this helper never creates
        ' one.
        item.Pk_FicheiroADSEValor = varPk_FicheiroADSEValor
        ' The same value-type rule as Insert applies. A column that was NULL in the database
        ' becomes 0, False or a date after this update, unless the caller arranges otherwise.
        item.Fk_FicheiroADSE = varFk_FicheiroADSE
        ' Updating a row whose FK_Vencimento was NULL with a 0 here leaves the getter reading 0 as
        ' before. Fk_VencimentoHasValue, however, changes from False to True.
        item.Fk_Vencimento = varFk_Vencimento
        item.Fk_Pessoal = varFk_Pessoal
        item.NomeBeneficiario = varNomeBeneficiario
        item.NumeroProcesso = varNumeroProcesso
        item.Nif = varNif
        item.Nub = varNub
        item.Ncga = varNcga
        item.Niss = varNiss
        item.AnoMesReceita = varAnoMesReceita
        item.TipoMovimento = varTipoMovimento
        item.AnoMesReporte = varAnoMesReporte
        item.TipoTransferencia = varTipoTransferencia
        item.NIPCTransferencia = varNIPCTransferencia
        ' An update with varDataTransferencia set to Nothing writes 0001-01-01, not NULL.
        ' DataTransferencia then reads 0001-01-01 rather than the 1900-01-01 used for NULL.
        item.DataTransferencia = varDataTransferencia
        item.Remuneracao111Valor = varRemuneracao111Valor
        item.Remuneracao242Valor = varRemuneracao242Valor
        item.Remuneracao = varRemuneracao
        item.Desconto111Valor = varDesconto111Valor
        item.Desconto242Valor = varDesconto242Valor
        item.Desconto = varDesconto
        item.Contribuicao111Valor = varContribuicao111Valor
        item.Contribuicao242Valor = varContribuicao242Valor
        item.Contribuicao = varContribuicao
        item.TaxaFuncionario = varTaxaFuncionario
        item.TaxaEntidade = varTaxaEntidade
        item.RegistoManual = varRegistoManual
        ' Update overwrites CreatedOn and CreatedBy as well. To keep them, a caller must pass back
        ' the row's original creation values. Passing the current time here replaces the creation
        ' time.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        ' ModifiedOn is likewise taken only from the argument, and nothing here stamps it
        ' automatically.
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Remuneracao123Valor = varRemuneracao123Valor
        item.Desconto123Valor = varDesconto123Valor
        item.Contribuicao123Valor = varContribuicao123Valor
        item.Remuneracao111Entidade = varRemuneracao111Entidade
        item.Remuneracao123Entidade = varRemuneracao123Entidade
        item.Remuneracao242Entidade = varRemuneracao242Entidade
        item.RemuneracaoEntidade = varRemuneracaoEntidade
        ' After this line every column holds an argument value, and the key identifies the row to
        ' write.
        item.AlteracaoManual = varAlteracaoManual

        ' The parameterless constructor marked this item as new. Clearing IsNew makes Save write
        ' an update to the row with this primary key instead of inserting a new row. Every column
        ' is sent, so any argument passed as 0, Nothing or a default date overwrites what the row
        ' held.
        item.IsNew = False

        ' The user name is chosen the same way as in Insert, so web and non-web callers pass their
        ' own identity to Save.
        If HttpContext.Current Is Nothing Then
            ' This path runs when HttpContext.Current is Nothing, the same rule Insert uses for
            ' choosing the user name.
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(HttpContext.Current.User.Identity.Name)
        End If

    End Sub

#End Region

#Region "Property Accessors"

#Region "ColumnNames string struct"

    ''' <summary>
    ''' Each position matches the add order in GetTableSchema. 0 is PK_FicheiroADSEValor, 16 is
    ''' Remuneracao111Valor, 31 is ModifiedBy and 39 is AlteracaoManual. A schema change must update
    ''' these numbers together.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FicheiroADSEValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FicheiroADSEColumn() As TableSchema.TableColumn
        Get
            ' Index 1 matches the second Add in GetTableSchema. Reading Schema builds the table on
            ' first use, so these shared properties work before any instance exists.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is NomeBeneficiario, the fifth Add.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is the NIF column. Its ColumnName is "NIF", while this property is named
            ' NifColumn.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property NubColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property NcgaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property NissColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property AnoMesReceitaColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is AnoMesReceita, right after NISS at 9.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property TipoMovimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property AnoMesReporteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property TipoTransferenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property NIPCTransferenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property DataTransferenciaColumn() As TableSchema.TableColumn
        Get
            ' Index 15 is DataTransferencia, the only DateTime column before the amounts.
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
        Get
            ' Index 18 is the Remuneracao total. It sits between its 242 part at 17 and
            ' Desconto111Valor at 19.
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property Desconto111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property Desconto242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property DescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property ContribuicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaEntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            ' Index 27 is RegistoManual, the last column before the audit block at 28 to 31.
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 31 is ModifiedBy. The next index, 32, belongs to Remuneracao123Valor rather
            ' than to another audit column.
            Return Schema.Columns(31)
        End Get
    End Property

    ''' <summary>
    ''' Index 32 is the first of the columns declared after ModifiedBy. Its position comes from the
    ''' add order, not from its name's grouping.
    ''' </summary>
    Public Shared ReadOnly Property Remuneracao123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property Desconto123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao111EntidadeColumn() As TableSchema.TableColumn
        Get
            ' Index 35 starts the Entidade amounts, which run to 38.
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao123EntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao242EntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoEntidadeColumn() As TableSchema.TableColumn
        Get
            ' Index 38 is RemuneracaoEntidade, the last Double column.
            Return Schema.Columns(38)
        End Get
    End Property

    Public Shared ReadOnly Property AlteracaoManualColumn() As TableSchema.TableColumn
        Get
            ' Index 39 is the last column. A column appended to the schema takes 40.
            Return Schema.Columns(39)
        End Get
    End Property

#End Region

#Region "Primary Key Property"

    ''' <summary>
    ''' XML attributes use property spellings such as Nif and Fk_Pessoal, not database spellings
    ''' such as NIF and FK_Pessoal.
    ''' </summary>
    <XmlAttribute("Pk_FicheiroADSEValor")> _
    Public Property Pk_FicheiroADSEValor() As Integer
        Get
            ' There is no null mapping here, unlike the other Integer accessors, because the
            ' column is declared not nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroADSEValor)
        End Get
        Set(ByVal value As Integer)
            ' The key column is not read-only, so this assignment is allowed. Insert never calls
            ' it and leaves the value to the database, while Update calls it to pick the row.
            SetColumnValue(Columns.Pk_FicheiroADSEValor, value)
        End Set
    End Property

#End Region
#Region "Normal Column accessor"

    ''' <summary>
    ''' Each nullable non-string column gets two properties: this typed one, serialized as an XML
    ''' attribute, and a HasValue one, kept out of XML. String columns get only the first.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroADSE")> _
    Public Property Fk_FicheiroADSE() As Integer
        Get
            ' NULL reads as 0, the same as a stored 0. Use Fk_FicheiroADSEHasValue to tell them
            ' apart. The column value is fetched twice, once for the test and once for the result.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroADSE)), 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroADSE))
        End Get
        Set(ByVal value As Integer)
            ' The setter takes a plain Integer, so it can never write NULL. Only
            ' Fk_FicheiroADSEHasValue = False does that. Setting 0 here and setting HasValue to
            ' True on a NULL column both end with a stored 0.
            SetColumnValue(Columns.Fk_FicheiroADSE, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore means null-ness is not serialized. A NULL Fk_FicheiroADSE goes out as the
    ''' attribute value 0 and comes back through the setter as 0. After one XML round trip this
    ''' property therefore reads True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_FicheiroADSEHasValue() As Boolean
        Get
            ' This is True for any stored value, including 0. It is False only for NULL.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroADSE) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read only to decide whether True needs to write a value.
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroADSE)
            ' Cases for this setter, by current column value: NULL with False writes NULL, 17 with
            ' False writes NULL, NULL with True writes 0, and 17 with True writes nothing.
            If Not value Then
                ' False writes NULL whatever the column held.
                SetColumnValue(Columns.Fk_FicheiroADSE, Nothing)
            ElseIf value And val Is Nothing Then
                ' True writes 0 only when the column is NULL. A stored 17 stays 17, and HasValue
                ' then reads True in both cases.
                SetColumnValue(Columns.Fk_FicheiroADSE, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            ' NULL reads as 0. Fk_VencimentoHasValue distinguishes NULL from a stored 0.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)), 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento))
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is accepted, negatives included. The schema declares no range for this
            ' column.
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue() As Boolean
        Get
            ' This uses the same NULL test as the getter but returns it as a Boolean, not as a
            ' substitute value.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
            ' Is binds tighter than And, so the ElseIf test reads value And (val Is Nothing).
            ' Because the ElseIf is reached only when value is True, the test comes down to val Is
            ' Nothing.
            If Not value Then
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            ElseIf value And val Is Nothing Then
                ' This writes 0 only when FK_Vencimento is NULL. An existing value is left as is.
                SetColumnValue(Columns.Fk_Vencimento, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            ' NULL reads as 0, so a row with no FK_Pessoal looks like one pointing at 0. Check
            ' Fk_PessoalHasValue.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)), 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal))
        End Get
        Set(ByVal value As Integer)
            ' A stored 0 and a NULL both read 0 through the getter. Writing 0 here turns a NULL
            ' into a stored 0.
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' val is read before either branch, although only the True branch uses it.
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NomeBeneficiario")> _
    Public Property NomeBeneficiario() As String
        Get
            ' Strings have no null mapping and no HasValue companion. A NULL column comes back as
            ' Nothing.
            Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
        End Get
        Set(ByVal value As String)
            ' The setter stores the string as given, with no trimming and no length check against
            ' the 255-character column.
            SetColumnValue(Columns.NomeBeneficiario, value)
        End Set
    End Property

    <XmlAttribute("NumeroProcesso")> _
    Public Property NumeroProcesso() As Integer
        Get
            ' NULL reads as 0. NumeroProcessoHasValue tells a missing process number from 0.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso)), 0, GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso))
        End Get
        Set(ByVal value As Integer)
            ' NumeroProcesso takes any Integer. A value such as 0042 typed by a user reaches here
            ' as 42.
            SetColumnValue(Columns.NumeroProcesso, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeroProcessoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso)
            If Not value Then
                SetColumnValue(Columns.NumeroProcesso, Nothing)
            ElseIf value And val Is Nothing Then
                ' For a NULL NumeroProcesso, setting NumeroProcessoHasValue to True stores 0.
                ' Afterwards NumeroProcesso reads 0 and NumeroProcessoHasValue reads True.
                SetColumnValue(Columns.NumeroProcesso, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Nif")> _
    Public Property Nif() As String
        Get
            ' This returns the NIF text exactly as stored. No format or check-digit validation
            ' happens in this class.
            Return GetColumnValue(Of String)(Columns.Nif)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nif, value)
        End Set
    End Property

    <XmlAttribute("Nub")> _
    Public Property Nub() As String
        Get
            ' NUB, like NIF, has no HasValue companion. A NULL reads as Nothing.
            Return GetColumnValue(Of String)(Columns.Nub)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nub, value)
        End Set
    End Property

    <XmlAttribute("Ncga")> _
    Public Property Ncga() As String
        Get
            ' NCGA is returned as stored, or as Nothing for NULL.
            Return GetColumnValue(Of String)(Columns.Ncga)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Ncga, value)
        End Set
    End Property

    <XmlAttribute("Niss")> _
    Public Property Niss() As String
        Get
            ' NISS is returned as stored, or as Nothing for NULL.
            Return GetColumnValue(Of String)(Columns.Niss)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Niss, value)
        End Set
    End Property

    <XmlAttribute("AnoMesReceita")> _
    Public Property AnoMesReceita() As String
        Get
            ' AnoMesReceita is returned as the stored text. Any parsing into year and month is up
            ' to the caller.
            Return GetColumnValue(Of String)(Columns.AnoMesReceita)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoMesReceita, value)
        End Set
    End Property

    <XmlAttribute("TipoMovimento")> _
    Public Property TipoMovimento() As Integer
        Get
            ' NULL reads as 0, the same as a stored type 0. TipoMovimentoHasValue separates them.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Integer))(Columns.TipoMovimento)), 0, GetColumnValue(Of Nullable(Of Integer))(Columns.TipoMovimento))
        End Get
        Set(ByVal value As Integer)
            ' Any Integer code is accepted. The column declares no allowed set of values.
            SetColumnValue(Columns.TipoMovimento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TipoMovimentoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.TipoMovimento) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoMovimento)
            If Not value Then
                SetColumnValue(Columns.TipoMovimento, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.TipoMovimento, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AnoMesReporte")> _
    Public Property AnoMesReporte() As String
        Get
            ' AnoMesReporte is text like AnoMesReceita and is returned unchanged.
            Return GetColumnValue(Of String)(Columns.AnoMesReporte)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoMesReporte, value)
        End Set
    End Property

    <XmlAttribute("TipoTransferencia")> _
    Public Property TipoTransferencia() As Integer
        Get
            ' NULL reads as 0. TipoTransferenciaHasValue separates NULL from a stored 0.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Integer))(Columns.TipoTransferencia)), 0, GetColumnValue(Of Nullable(Of Integer))(Columns.TipoTransferencia))
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is accepted, as with TipoMovimento.
            SetColumnValue(Columns.TipoTransferencia, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TipoTransferenciaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.TipoTransferencia) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoTransferencia)
            If Not value Then
                SetColumnValue(Columns.TipoTransferencia, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.TipoTransferencia, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NIPCTransferencia")> _
    Public Property NIPCTransferencia() As String
        Get
            ' NIPCTransferencia is returned as stored text, so leading zeros are preserved.
            Return GetColumnValue(Of String)(Columns.NIPCTransferencia)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NIPCTransferencia, value)
        End Set
    End Property

    <XmlAttribute("DataTransferencia")> _
    Public Property DataTransferencia() As Date
        Get
            ' A NULL date reads as 1900-01-01. A stored 1900-01-01 looks the same, so
            ' DataTransferenciaHasValue is the only way to tell them apart.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Date))(Columns.DataTransferencia)), New Date(1900, 1, 1), GetColumnValue(Of Nullable(Of Date))(Columns.DataTransferencia))
        End Get
        Set(ByVal value As Date)
            ' A Date has no null, so this setter always writes a date. Clearing the column takes
            ' DataTransferenciaHasValue = False.
            SetColumnValue(Columns.DataTransferencia, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataTransferenciaHasValue() As Boolean
        Get
            ' This is True for any stored date, including a stored 1900-01-01, so it is the
            ' reliable test for NULL.
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.DataTransferencia) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Date))(Columns.DataTransferencia)
            If Not value Then
                ' False writes NULL. The getter then returns 1900-01-01 again.
                SetColumnValue(Columns.DataTransferencia, Nothing)
            ElseIf value And val Is Nothing Then
                ' This writes the same date the getter returns for NULL. After HasValue = True,
                ' DataTransferencia reads 1900-01-01 either way, but the column is no longer NULL.
                SetColumnValue(Columns.DataTransferencia, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao111Valor")> _
    Public Property Remuneracao111Valor() As Double
        Get
            ' NULL reads as 0.0, so summing these values treats a missing amount as zero.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao111Valor)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao111Valor))
        End Get
        Set(ByVal value As Double)
            ' Writing 0.0 is not the same as writing NULL: Remuneracao111ValorHasValue reads True
            ' afterwards.
            SetColumnValue(Columns.Remuneracao111Valor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Remuneracao111ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao111Valor) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao111Valor)
            If Not value Then
                SetColumnValue(Columns.Remuneracao111Valor, Nothing)
            ElseIf value And val Is Nothing Then
                ' This writes 0 only when the column is NULL. A stored 12.5 is kept.
                SetColumnValue(Columns.Remuneracao111Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao242Valor")> _
    Public Property Remuneracao242Valor() As Double
        Get
            ' Same NULL-to-0.0 mapping as Remuneracao111Valor. A NULL 242 part and a stored zero
            ' look identical here.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao242Valor)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao242Valor))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao242Valor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Remuneracao242ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao242Valor) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao242Valor)
            If Not value Then
                SetColumnValue(Columns.Remuneracao242Valor, Nothing)
            ElseIf value And val Is Nothing Then
                ' The True branch writes 0 only for a NULL column, so a stored amount survives
                ' setting HasValue to True.
                SetColumnValue(Columns.Remuneracao242Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao")> _
    Public Property Remuneracao() As Double
        Get
            ' NULL reads as 0.0. RemuneracaoHasValue reports whether a total was stored at all.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao))
        End Get
        Set(ByVal value As Double)
            ' Setting the total does not touch Remuneracao111Valor or Remuneracao242Valor. The
            ' three are independent columns.
            SetColumnValue(Columns.Remuneracao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RemuneracaoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao)
            If Not value Then
                SetColumnValue(Columns.Remuneracao, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Remuneracao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Desconto111Valor")> _
    Public Property Desconto111Valor() As Double
        Get
            ' A NULL Desconto111Valor reads as 0.0, so adding it to the other parts counts it as
            ' zero.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Desconto111Valor)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Desconto111Valor))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto111Valor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Desconto111ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Desconto111Valor) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Desconto111Valor)
            If Not value Then
                SetColumnValue(Columns.Desconto111Valor, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Desconto111Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Desconto242Valor")> _
    Public Property Desconto242Valor() As Double
        Get
            ' A NULL Desconto242Valor reads as 0.0.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Desconto242Valor)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Desconto242Valor))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto242Valor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Desconto242ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Desconto242Valor) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Desconto242Valor)
            If Not value Then
                SetColumnValue(Columns.Desconto242Valor, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Desconto242Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Desconto")> _
    Public Property Desconto() As Double
        Get
            ' NULL reads as 0.0, like the other amount columns.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Desconto)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Desconto))
        End Get
        Set(ByVal value As Double)
            ' Setting Desconto leaves its 111 and 242 parts unchanged.
            SetColumnValue(Columns.Desconto, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DescontoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Desconto) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Desconto)
            If Not value Then
                SetColumnValue(Columns.Desconto, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Desconto, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Contribuicao111Valor")> _
    Public Property Contribuicao111Valor() As Double
        Get
            ' A NULL Contribuicao111Valor reads as 0.0.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao111Valor)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao111Valor))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao111Valor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Contribuicao111ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao111Valor) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao111Valor)
            If Not value Then
                SetColumnValue(Columns.Contribuicao111Valor, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Contribuicao111Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Contribuicao242Valor")> _
    Public Property Contribuicao242Valor() As Double
        Get
            ' A NULL Contribuicao242Valor reads as 0.0.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao242Valor)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao242Valor))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao242Valor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Contribuicao242ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao242Valor) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao242Valor)
            If Not value Then
                SetColumnValue(Columns.Contribuicao242Valor, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Contribuicao242Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Contribuicao")> _
    Public Property Contribuicao() As Double
        Get
            ' NULL reads as 0.0. ContribuicaoHasValue separates a missing value from a zero
            ' contribution.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao))
        End Get
        Set(ByVal value As Double)
            ' Setting the Contribuicao total leaves its two parts unchanged.
            SetColumnValue(Columns.Contribuicao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ContribuicaoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao)
            If Not value Then
                SetColumnValue(Columns.Contribuicao, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Contribuicao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("TaxaFuncionario")> _
    Public Property TaxaFuncionario() As Double
        Get
            ' A NULL rate reads as 0.0, which a caller multiplying by it would take as a zero
            ' rate.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFuncionario)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFuncionario))
        End Get
        Set(ByVal value As Double)
            ' No scale is imposed on rates: 3.5 and 0.035 are both accepted and stored unchanged,
            ' so callers must agree on one form.
            SetColumnValue(Columns.TaxaFuncionario, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TaxaFuncionarioHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFuncionario) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFuncionario)
            If Not value Then
                SetColumnValue(Columns.TaxaFuncionario, Nothing)
            ElseIf value And val Is Nothing Then
                ' On a NULL column, True stores a 0 rate. Any later product with this rate then
                ' comes out as 0.
                SetColumnValue(Columns.TaxaFuncionario, 0)
            End If
        End Set
    End Property

    <XmlAttribute("TaxaEntidade")> _
    Public Property TaxaEntidade() As Double
        Get
            ' A NULL rate reads as 0.0. Check TaxaEntidadeHasValue before using it in a product.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEntidade)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEntidade))
        End Get
        Set(ByVal value As Double)
            ' The entity rate is stored as given, independently of TaxaFuncionario.
            SetColumnValue(Columns.TaxaEntidade, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TaxaEntidadeHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEntidade) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEntidade)
            If Not value Then
                SetColumnValue(Columns.TaxaEntidade, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.TaxaEntidade, 0)
            End If
        End Set
    End Property

    <XmlAttribute("RegistoManual")> _
    Public Property RegistoManual() As Boolean
        Get
            ' NULL reads as False, the same as a stored False. RegistoManualHasValue distinguishes
            ' them.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)), False, GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual))
        End Get
        Set(ByVal value As Boolean)
            ' Storing False makes the column non-null. RegistoManualHasValue then reads True even
            ' though RegistoManual reads the same as before.
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RegistoManualHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
            If Not value Then
                ' False here stores NULL, which the getter shows as False, exactly like a stored
                ' False.
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf value And val Is Nothing Then
                ' When the column is NULL, setting HasValue to True stores False. RegistoManual
                ' then still reads False, but RegistoManualHasValue reads True.
                SetColumnValue(Columns.RegistoManual, False)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' A NULL CreatedOn reads as 1900-01-01.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)), New Date(1900, 1, 1), GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn))
        End Get
        Set(ByVal value As Date)
            ' The setter stores any Date, including values before 1900-01-01 such as 0001-01-01.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' This is True for any stored CreatedOn, including 1900-01-01.
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And val Is Nothing Then
                ' This writes 1900-01-01 only when CreatedOn is NULL. A real timestamp is kept.
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' CreatedBy has no HasValue companion. Like the other strings, NULL reads as Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            ' A NULL ModifiedOn reads as 1900-01-01, the same date CreatedOn uses for NULL.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)), New Date(1900, 1, 1), GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn))
        End Get
        Set(ByVal value As Date)
            ' ModifiedOn is written only when a caller sets it. The shown Insert and Update set it
            ' from their arguments.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' ModifiedBy is returned as stored, up to 255 characters, or as Nothing for NULL.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("Remuneracao123Valor")> _
    Public Property Remuneracao123Valor() As Double
        Get
            ' The 123 amounts follow the same NULL-to-0.0 rule as the 111 and 242 amounts.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao123Valor)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao123Valor))
        End Get
        Set(ByVal value As Double)
            ' Setting this does not adjust the Remuneracao total or the 111 and 242 parts.
            SetColumnValue(Columns.Remuneracao123Valor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Remuneracao123ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao123Valor) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao123Valor)
            If Not value Then
                SetColumnValue(Columns.Remuneracao123Valor, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Remuneracao123Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Desconto123Valor")> _
    Public Property Desconto123Valor() As Double
        Get
            ' A NULL Desconto123Valor reads as 0.0.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Desconto123Valor)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Desconto123Valor))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto123Valor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Desconto123ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Desconto123Valor) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Desconto123Valor)
            If Not value Then
                SetColumnValue(Columns.Desconto123Valor, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Desconto123Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Contribuicao123Valor")> _
    Public Property Contribuicao123Valor() As Double
        Get
            ' A NULL Contribuicao123Valor reads as 0.0.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao123Valor)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao123Valor))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao123Valor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Contribuicao123ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao123Valor) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Contribuicao123Valor)
            If Not value Then
                SetColumnValue(Columns.Contribuicao123Valor, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Contribuicao123Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao111Entidade")> _
    Public Property Remuneracao111Entidade() As Double
        Get
            ' Remuneracao111Entidade pairs by name with Remuneracao111Valor at index 16, but they
            ' are separate columns with no link in code.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao111Entidade)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao111Entidade))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao111Entidade, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Remuneracao111EntidadeHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao111Entidade) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao111Entidade)
            If Not value Then
                SetColumnValue(Columns.Remuneracao111Entidade, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Remuneracao111Entidade, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao123Entidade")> _
    Public Property Remuneracao123Entidade() As Double
        Get
            ' A NULL Remuneracao123Entidade reads as 0.0.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao123Entidade)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao123Entidade))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao123Entidade, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Remuneracao123EntidadeHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao123Entidade) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao123Entidade)
            If Not value Then
                SetColumnValue(Columns.Remuneracao123Entidade, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Remuneracao123Entidade, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao242Entidade")> _
    Public Property Remuneracao242Entidade() As Double
        Get
            ' A NULL Remuneracao242Entidade reads as 0.0.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao242Entidade)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao242Entidade))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao242Entidade, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Remuneracao242EntidadeHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao242Entidade) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao242Entidade)
            If Not value Then
                SetColumnValue(Columns.Remuneracao242Entidade, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Remuneracao242Entidade, 0)
            End If
        End Set
    End Property

    <XmlAttribute("RemuneracaoEntidade")> _
    Public Property RemuneracaoEntidade() As Double
        Get
            ' NULL reads as 0.0. RemuneracaoEntidadeHasValue reports whether it was stored.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoEntidade)), 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoEntidade))
        End Get
        Set(ByVal value As Double)
            ' Setting RemuneracaoEntidade does not change Remuneracao111Entidade,
            ' Remuneracao123Entidade or Remuneracao242Entidade.
            SetColumnValue(Columns.RemuneracaoEntidade, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RemuneracaoEntidadeHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoEntidade) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoEntidade)
            If Not value Then
                SetColumnValue(Columns.RemuneracaoEntidade, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.RemuneracaoEntidade, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AlteracaoManual")> _
    Public Property AlteracaoManual() As Boolean
        Get
            ' NULL reads as False. AlteracaoManualHasValue reports whether the column was actually
            ' set.
            Return If(IsNothing(GetColumnValue(Of Nullable(Of Boolean))(Columns.AlteracaoManual)), False, GetColumnValue(Of Nullable(Of Boolean))(Columns.AlteracaoManual))
        End Get
        Set(ByVal value As Boolean)
            ' AlteracaoManual and RegistoManual are independent flags. Setting one leaves the
            ' other unchanged.
            SetColumnValue(Columns.AlteracaoManual, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AlteracaoManualHasValue() As Boolean
        Get
            ' This is True for a stored False as well as a stored True. It is False only for NULL.
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.AlteracaoManual) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Boolean))(Columns.AlteracaoManual)
            If Not value Then
                ' False writes NULL, not the Boolean False. AlteracaoManual still reads False
                ' afterwards, but AlteracaoManualHasValue turns False.
                SetColumnValue(Columns.AlteracaoManual, Nothing)
            ElseIf value And val Is Nothing Then
                ' As with RegistoManual, True on a NULL column stores False. The flag becomes
                ' non-null without turning on.
                SetColumnValue(Columns.AlteracaoManual, False)
            End If
        End Set
    End Property
#End Region

#End Region

End Class

#End Region

End Namespace
