Imports System
Imports SubSonic
Imports SubSonic.Query
Imports System.Xml.Serialization
Imports System.Data

Namespace LorroTix.DALPESSOAL
<Serializable()> _
Public Class Escola
    Inherits ActiveRecord(Of Escola)
#Region ".ctors and System.Type stuff"

    ''' <summary>
    ''' Schema setup has to run first because SetDefaults and MarkNew work against the column list.
    ''' MarkNew makes the next Save an INSERT.
    ''' </summary>
    Public Sub New()
        ' SetSQLProps is Shared and touches no instance state. It only makes sure the shared
        ' BaseSchema exists for this record and for every Escola created after it.
        SetSQLProps()
        ' Three of the four constructors call InitSetDefaults: this one and the two loading ones.
        ' New(useDatabaseDefaults) does not call it on either branch, so the schema defaults set
        ' here never reach a record built through that overload.
        InitSetDefaults()
        ' Insert depends on this call: it builds its record with this constructor and then calls
        ' Save, which inserts. Update uses the same constructor and must undo this by setting
        ' IsNew to False before its own Save.
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, column defaults come from the database through ForceDefaults. With False, neither
    ''' those nor SetDefaults are applied, so every column starts unset. The record is marked new in
    ''' both cases.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' This is the same schema step as in every other constructor. This overload is the only
        ' one whose later steps depend on its argument.
        SetSQLProps()
        ' True calls ForceDefaults alone and skips InitSetDefaults, so the defaults the
        ' parameterless constructor applies are not layered on top of the database ones. False
        ' takes no default step at all, and each column keeps what the fresh record holds until a
        ' setter assigns it.
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        ' The record is marked new whatever the argument, so a Save on either branch follows the
        ' same insert path as a record made with New().
        MarkNew()
    End Sub

    ''' <summary>
    ''' Shared by the constructors so that all of them apply the schema defaults in one place.
    ''' </summary>
    Private Sub InitSetDefaults()
        ' SetDefaults works against the column list, and this helper has no check of its own that
        ' the list exists. Every constructor that calls it does so on the statement right after
        ' SetSQLProps, and moving it above that call would run it before the schema is built.
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose PK_Escola equals keyID. Defaults are applied before loading, so values
    ''' from the row replace them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' PK_Escola is the only one of the 60 columns flagged IsPrimaryKey, so it is the column
        ' LoadByKey matches keyID against.
        SetSQLProps()
        InitSetDefaults()
        ' Unlike New() and New(useDatabaseDefaults), no MarkNew call follows the load, so whether
        ' the record counts as new afterwards is left to LoadByKey. keyID is typed Object, so the
        ' compiler does not tie it to the Int32 type of PK_Escola: a boxed Integer 42 and a boxed
        ' Short 42 both compile and both reach LoadByKey unchanged.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column. Pass a name from the Columns structure so it matches the
    ''' schema's ColumnName rather than the property name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' columnValue is matched against whichever column is named. For example, New
        ' Escola(Escola.Columns.Cod_Cliente, "A1") targets the Cod_Cliente column. As with
        ' New(keyID), no MarkNew follows, so the record's new state after loading is left to
        ' LoadByParam.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this before touching column values. After the first call
    ''' GetTableSchema does nothing, so repeated construction costs no rebuild.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' The method is Protected Shared, so a derived class can trigger the schema build without
        ' an instance. GetTableSchema itself stays Private, and this is its only caller in the
        ' class.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Shared entry point used by CreateQuery and the typed-column accessors, so those work before
    ''' any instance exists. It builds the schema on demand while BaseSchema is still Nothing.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' This getter tests BaseSchema directly rather than IsSchemaInitialized. Example: a
            ' first CreateQuery call before any Escola exists finds Nothing here, builds all 60
            ' columns through SetSQLProps and returns the new table. Later calls skip straight to
            ' the Return and hand back the same shared table object.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the column list only while IsSchemaInitialized is False. The order of the Add calls
    ''' fixes each column's index: PK_Escola is 0 and CodSIOE is 59, 60 columns in all. The
    ''' typed-column properties read those indexes directly, so adding a column anywhere but the end
    ''' shifts every later accessor onto the wrong column.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' While IsSchemaInitialized is True, the whole body is skipped: no column is added and
        ' nothing is registered with the provider. A repeated call therefore cannot append a
        ' second copy of the 60 columns and shift the indexes the typed-column accessors rely on.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table

            ' The provider name here and the one used for AddSchema below must be the same string.
            ' Otherwise the provider that serves queries never receives this table.
            schema = New TableSchema.Table("Escola", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            ' This sets dbo as the database schema that owns the Escola table named above.
            schema.SchemaName = "dbo"

            'columns
            Dim colvarPkEscola As New TableSchema.TableColumn(schema)
            ' Identity key. AutoIncrement lets the database supply the value on insert, which is
            ' why Insert never sets it. It is the only column marked not nullable.
            colvarPkEscola.ColumnName = "PK_Escola"
            ' Int32 matches the Integer type of the Pk_Escola property and of the varPk_Escola
            ' parameter of Update.
            colvarPkEscola.DataType = DbType.Int32
            ' Numeric, date and boolean columns carry MaxLength 0; only the string columns give a
            ' length.
            colvarPkEscola.MaxLength = 0
            colvarPkEscola.AutoIncrement = True
            colvarPkEscola.IsNullable = False
            ' This is the only column of the 60 flagged as primary key, and it is the column
            ' New(keyID) hands to LoadByKey.
            colvarPkEscola.IsPrimaryKey = True
            colvarPkEscola.IsForeignKey = False
            colvarPkEscola.IsReadOnly = False
            schema.Columns.Add(colvarPkEscola)

            ' Index 1, read back by Id_CaeColumn. The column is a nullable Int32, which is why the
            ' Id_Cae property maps NULL to 0 and why it has an Id_CaeHasValue companion.
            Dim colvarIdCae As New TableSchema.TableColumn(schema)
            colvarIdCae.ColumnName = "ID_CAE"
            colvarIdCae.DataType = DbType.Int32
            colvarIdCae.MaxLength = 0
            colvarIdCae.AutoIncrement = False
            colvarIdCae.IsNullable = True
            colvarIdCae.IsPrimaryKey = False
            colvarIdCae.IsForeignKey = False
            colvarIdCae.IsReadOnly = False
            schema.Columns.Add(colvarIdCae)

            ' Index 2, an ANSI column of up to 255 characters. Like every string column here, its
            ' property has no HasValue companion, since a String variable can already hold
            ' Nothing.
            Dim colvarNomeEscola As New TableSchema.TableColumn(schema)
            colvarNomeEscola.ColumnName = "NomeEscola"
            colvarNomeEscola.DataType = DbType.AnsiString
            colvarNomeEscola.MaxLength = 255
            colvarNomeEscola.AutoIncrement = False
            colvarNomeEscola.IsNullable = True
            colvarNomeEscola.IsPrimaryKey = False
            colvarNomeEscola.IsForeignKey = False
            colvarNomeEscola.IsReadOnly = False
            schema.Columns.Add(colvarNomeEscola)

            ' Index 3. The database name is all upper case, CHEFE_ADM, while the property and its
            ' Columns field are spelled Chefe_Adm.
            Dim colvarChefeAdm As New TableSchema.TableColumn(schema)
            colvarChefeAdm.ColumnName = "CHEFE_ADM"
            colvarChefeAdm.DataType = DbType.AnsiString
            colvarChefeAdm.MaxLength = 255
            colvarChefeAdm.AutoIncrement = False
            colvarChefeAdm.IsNullable = True
            colvarChefeAdm.IsPrimaryKey = False
            colvarChefeAdm.IsForeignKey = False
            colvarChefeAdm.IsReadOnly = False
            schema.Columns.Add(colvarChefeAdm)

            ' Index 4, read by Sexo_SaColumn. The property is Sexo_Sa and its Columns field holds
            ' "Sexo_SA".
            Dim colvarSexoSa As New TableSchema.TableColumn(schema)
            ' Unicode string of at most one character. Sexo_CD has the same shape, while
            ' SexoTesoureiro uses a fixed two-character ANSI type.
            colvarSexoSa.ColumnName = "Sexo_SA"
            colvarSexoSa.DataType = DbType.String
            colvarSexoSa.MaxLength = 1
            colvarSexoSa.AutoIncrement = False
            colvarSexoSa.IsNullable = True
            colvarSexoSa.IsPrimaryKey = False
            colvarSexoSa.IsForeignKey = False
            colvarSexoSa.IsReadOnly = False
            schema.Columns.Add(colvarSexoSa)

            ' Index 5, the first Int16 column. This type is why Codigo_Orgao is a Short property
            ' and why Insert and Update take a Short for it.
            Dim colvarCodigoOrgao As New TableSchema.TableColumn(schema)
            colvarCodigoOrgao.ColumnName = "Codigo_Orgao"
            colvarCodigoOrgao.DataType = DbType.Int16
            colvarCodigoOrgao.MaxLength = 0
            colvarCodigoOrgao.AutoIncrement = False
            colvarCodigoOrgao.IsNullable = True
            colvarCodigoOrgao.IsPrimaryKey = False
            colvarCodigoOrgao.IsForeignKey = False
            colvarCodigoOrgao.IsReadOnly = False
            schema.Columns.Add(colvarCodigoOrgao)

            ' Index 6, an ANSI column of up to 255 characters, read by Pres_CdColumn.
            Dim colvarPresCd As New TableSchema.TableColumn(schema)
            colvarPresCd.ColumnName = "PRES_CD"
            colvarPresCd.DataType = DbType.AnsiString
            colvarPresCd.MaxLength = 255
            colvarPresCd.AutoIncrement = False
            colvarPresCd.IsNullable = True
            colvarPresCd.IsPrimaryKey = False
            colvarPresCd.IsForeignKey = False
            colvarPresCd.IsReadOnly = False
            schema.Columns.Add(colvarPresCd)

            ' Index 7. It has the same one-character Unicode shape as Sexo_SA at index 4.
            Dim colvarSexoCd As New TableSchema.TableColumn(schema)
            colvarSexoCd.ColumnName = "Sexo_CD"
            colvarSexoCd.DataType = DbType.String
            colvarSexoCd.MaxLength = 1
            colvarSexoCd.AutoIncrement = False
            colvarSexoCd.IsNullable = True
            colvarSexoCd.IsPrimaryKey = False
            colvarSexoCd.IsForeignKey = False
            colvarSexoCd.IsReadOnly = False
            schema.Columns.Add(colvarSexoCd)

            ' Index 8, an ANSI column of up to 255 characters, read by MoradaEscolaColumn.
            Dim colvarMoradaEscola As New TableSchema.TableColumn(schema)
            colvarMoradaEscola.ColumnName = "MoradaEscola"
            colvarMoradaEscola.DataType = DbType.AnsiString
            colvarMoradaEscola.MaxLength = 255
            colvarMoradaEscola.AutoIncrement = False
            colvarMoradaEscola.IsNullable = True
            colvarMoradaEscola.IsPrimaryKey = False
            colvarMoradaEscola.IsForeignKey = False
            colvarMoradaEscola.IsReadOnly = False
            schema.Columns.Add(colvarMoradaEscola)

            ' Index 9, a nullable Int32. The Id_Freguesia property reads NULL as 0 and pairs with
            ' Id_FreguesiaHasValue.
            Dim colvarIdFreguesia As New TableSchema.TableColumn(schema)
            colvarIdFreguesia.ColumnName = "ID_FREGUESIA"
            colvarIdFreguesia.DataType = DbType.Int32
            colvarIdFreguesia.MaxLength = 0
            colvarIdFreguesia.AutoIncrement = False
            colvarIdFreguesia.IsNullable = True
            colvarIdFreguesia.IsPrimaryKey = False
            colvarIdFreguesia.IsForeignKey = False
            colvarIdFreguesia.IsReadOnly = False
            schema.Columns.Add(colvarIdFreguesia)

            ' Index 10, a nullable Int32 with the same NULL-to-0 getter and HasValue pair as
            ' Id_Cae.
            Dim colvarIdCodigoPostal As New TableSchema.TableColumn(schema)
            colvarIdCodigoPostal.ColumnName = "ID_CODIGO_POSTAL"
            colvarIdCodigoPostal.DataType = DbType.Int32
            colvarIdCodigoPostal.MaxLength = 0
            colvarIdCodigoPostal.AutoIncrement = False
            colvarIdCodigoPostal.IsNullable = True
            colvarIdCodigoPostal.IsPrimaryKey = False
            colvarIdCodigoPostal.IsForeignKey = False
            colvarIdCodigoPostal.IsReadOnly = False
            schema.Columns.Add(colvarIdCodigoPostal)

            ' Index 11. The column is Unicode rather than ANSI and capped at 15 characters, the
            ' same shape as FAX at index 12.
            Dim colvarTelefone As New TableSchema.TableColumn(schema)
            colvarTelefone.ColumnName = "TELEFONE"
            colvarTelefone.DataType = DbType.String
            colvarTelefone.MaxLength = 15
            colvarTelefone.AutoIncrement = False
            colvarTelefone.IsNullable = True
            colvarTelefone.IsPrimaryKey = False
            colvarTelefone.IsForeignKey = False
            colvarTelefone.IsReadOnly = False
            schema.Columns.Add(colvarTelefone)

            ' Index 12, read by FaxColumn.
            Dim colvarFax As New TableSchema.TableColumn(schema)
            colvarFax.ColumnName = "FAX"
            colvarFax.DataType = DbType.String
            colvarFax.MaxLength = 15
            colvarFax.AutoIncrement = False
            colvarFax.IsNullable = True
            colvarFax.IsPrimaryKey = False
            colvarFax.IsForeignKey = False
            colvarFax.IsReadOnly = False
            schema.Columns.Add(colvarFax)

            ' Index 13, a Unicode column of up to 10 characters, the same size as Cod_Cliente at
            ' index 21.
            Dim colvarNc As New TableSchema.TableColumn(schema)
            colvarNc.ColumnName = "NC"
            colvarNc.DataType = DbType.String
            colvarNc.MaxLength = 10
            colvarNc.AutoIncrement = False
            colvarNc.IsNullable = True
            colvarNc.IsPrimaryKey = False
            colvarNc.IsForeignKey = False
            colvarNc.IsReadOnly = False
            schema.Columns.Add(colvarNc)

            ' Index 14, read by NibColumn.
            Dim colvarNib As New TableSchema.TableColumn(schema)
            colvarNib.ColumnName = "NIB"
            colvarNib.DataType = DbType.String
            ' Unicode string limited to 21 characters, while IBAN further down allows up to 255
            ' ANSI characters.
            colvarNib.MaxLength = 21
            colvarNib.AutoIncrement = False
            colvarNib.IsNullable = True
            colvarNib.IsPrimaryKey = False
            colvarNib.IsForeignKey = False
            colvarNib.IsReadOnly = False
            schema.Columns.Add(colvarNib)

            ' Index 15, ANSI up to 255 characters. EmailParaVencimentos at index 58 is a separate
            ' ANSI column capped at 100.
            Dim colvarEmail As New TableSchema.TableColumn(schema)
            colvarEmail.ColumnName = "EMAIL"
            colvarEmail.DataType = DbType.AnsiString
            colvarEmail.MaxLength = 255
            colvarEmail.AutoIncrement = False
            colvarEmail.IsNullable = True
            colvarEmail.IsPrimaryKey = False
            colvarEmail.IsForeignKey = False
            colvarEmail.IsReadOnly = False
            schema.Columns.Add(colvarEmail)

            ' Index 16, read by WebpageColumn.
            Dim colvarWebpage As New TableSchema.TableColumn(schema)
            colvarWebpage.ColumnName = "WEBPAGE"
            colvarWebpage.DataType = DbType.AnsiString
            colvarWebpage.MaxLength = 255
            colvarWebpage.AutoIncrement = False
            colvarWebpage.IsNullable = True
            colvarWebpage.IsPrimaryKey = False
            colvarWebpage.IsForeignKey = False
            colvarWebpage.IsReadOnly = False
            schema.Columns.Add(colvarWebpage)

            ' Index 17, read by LocalidadeImpressaoColumn.
            Dim colvarLocalidadeImpressao As New TableSchema.TableColumn(schema)
            colvarLocalidadeImpressao.ColumnName = "LocalidadeImpressao"
            colvarLocalidadeImpressao.DataType = DbType.AnsiString
            colvarLocalidadeImpressao.MaxLength = 255
            colvarLocalidadeImpressao.AutoIncrement = False
            colvarLocalidadeImpressao.IsNullable = True
            colvarLocalidadeImpressao.IsPrimaryKey = False
            colvarLocalidadeImpressao.IsForeignKey = False
            colvarLocalidadeImpressao.IsReadOnly = False
            schema.Columns.Add(colvarLocalidadeImpressao)

            ' Index 18, the first DateTime column. Being nullable, it is the reason
            ' Data_Inicio_Actividade maps NULL to 1 January 1900 and has a HasValue companion.
            Dim colvarDataInicioActividade As New TableSchema.TableColumn(schema)
            colvarDataInicioActividade.ColumnName = "DATA_INICIO_ACTIVIDADE"
            colvarDataInicioActividade.DataType = DbType.DateTime
            colvarDataInicioActividade.MaxLength = 0
            colvarDataInicioActividade.AutoIncrement = False
            colvarDataInicioActividade.IsNullable = True
            colvarDataInicioActividade.IsPrimaryKey = False
            colvarDataInicioActividade.IsForeignKey = False
            colvarDataInicioActividade.IsReadOnly = False
            schema.Columns.Add(colvarDataInicioActividade)

            ' Index 19, a nullable Int32 read through N_Alvara and N_AlvaraHasValue.
            Dim colvarNAlvara As New TableSchema.TableColumn(schema)
            colvarNAlvara.ColumnName = "N_ALVARA"
            colvarNAlvara.DataType = DbType.Int32
            colvarNAlvara.MaxLength = 0
            colvarNAlvara.AutoIncrement = False
            colvarNAlvara.IsNullable = True
            colvarNAlvara.IsPrimaryKey = False
            colvarNAlvara.IsForeignKey = False
            colvarNAlvara.IsReadOnly = False
            schema.Columns.Add(colvarNAlvara)

            ' Index 20, a nullable Int16 like Codigo_Orgao at index 5.
            Dim colvarCodigoOrgaoAdm As New TableSchema.TableColumn(schema)
            colvarCodigoOrgaoAdm.ColumnName = "CODIGO_ORGAO_ADM"
            colvarCodigoOrgaoAdm.DataType = DbType.Int16
            colvarCodigoOrgaoAdm.MaxLength = 0
            colvarCodigoOrgaoAdm.AutoIncrement = False
            colvarCodigoOrgaoAdm.IsNullable = True
            colvarCodigoOrgaoAdm.IsPrimaryKey = False
            colvarCodigoOrgaoAdm.IsForeignKey = False
            colvarCodigoOrgaoAdm.IsReadOnly = False
            schema.Columns.Add(colvarCodigoOrgaoAdm)

            ' Index 21, a Unicode column of up to 10 characters. Both the column name and the
            ' Columns field keep the mixed case Cod_Cliente.
            Dim colvarCodCliente As New TableSchema.TableColumn(schema)
            colvarCodCliente.ColumnName = "Cod_Cliente"
            colvarCodCliente.DataType = DbType.String
            colvarCodCliente.MaxLength = 10
            colvarCodCliente.AutoIncrement = False
            colvarCodCliente.IsNullable = True
            colvarCodCliente.IsPrimaryKey = False
            colvarCodCliente.IsForeignKey = False
            colvarCodCliente.IsReadOnly = False
            schema.Columns.Add(colvarCodCliente)

            ' Index 22, a nullable Int16. The column name ends in upper-case SAE while the
            ' property is Codigo_Sae.
            Dim colvarCodigoSae As New TableSchema.TableColumn(schema)
            colvarCodigoSae.ColumnName = "Codigo_SAE"
            colvarCodigoSae.DataType = DbType.Int16
            colvarCodigoSae.MaxLength = 0
            colvarCodigoSae.AutoIncrement = False
            colvarCodigoSae.IsNullable = True
            colvarCodigoSae.IsPrimaryKey = False
            colvarCodigoSae.IsForeignKey = False
            colvarCodigoSae.IsReadOnly = False
            schema.Columns.Add(colvarCodigoSae)

            ' Index 23, read by AbreviaturaColumn.
            Dim colvarAbreviatura As New TableSchema.TableColumn(schema)
            colvarAbreviatura.ColumnName = "Abreviatura"
            colvarAbreviatura.DataType = DbType.AnsiString
            colvarAbreviatura.MaxLength = 255
            colvarAbreviatura.AutoIncrement = False
            colvarAbreviatura.IsNullable = True
            colvarAbreviatura.IsPrimaryKey = False
            colvarAbreviatura.IsForeignKey = False
            colvarAbreviatura.IsReadOnly = False
            schema.Columns.Add(colvarAbreviatura)

            ' Index 24, read by TesoureiroColumn.
            Dim colvarTesoureiro As New TableSchema.TableColumn(schema)
            colvarTesoureiro.ColumnName = "Tesoureiro"
            colvarTesoureiro.DataType = DbType.AnsiString
            colvarTesoureiro.MaxLength = 255
            colvarTesoureiro.AutoIncrement = False
            colvarTesoureiro.IsNullable = True
            colvarTesoureiro.IsPrimaryKey = False
            colvarTesoureiro.IsForeignKey = False
            colvarTesoureiro.IsReadOnly = False
            schema.Columns.Add(colvarTesoureiro)

            ' Index 25, read by SexoTesoureiroColumn.
            Dim colvarSexoTesoureiro As New TableSchema.TableColumn(schema)
            colvarSexoTesoureiro.ColumnName = "SexoTesoureiro"
            ' Fixed-length ANSI type of length 2, unlike the variable one-character Sexo_SA and
            ' Sexo_CD. A one-character value may come back padded to two.
            colvarSexoTesoureiro.DataType = DbType.AnsiStringFixedLength
            colvarSexoTesoureiro.MaxLength = 2
            colvarSexoTesoureiro.AutoIncrement = False
            colvarSexoTesoureiro.IsNullable = True
            colvarSexoTesoureiro.IsPrimaryKey = False
            colvarSexoTesoureiro.IsForeignKey = False
            colvarSexoTesoureiro.IsReadOnly = False
            schema.Columns.Add(colvarSexoTesoureiro)

            ' Index 26, a nullable Int32. The other CGA columns, at indexes 27, 28 and 37, are all
            ' ANSI strings.
            Dim colvarCodigoCGA As New TableSchema.TableColumn(schema)
            colvarCodigoCGA.ColumnName = "CodigoCGA"
            colvarCodigoCGA.DataType = DbType.Int32
            colvarCodigoCGA.MaxLength = 0
            colvarCodigoCGA.AutoIncrement = False
            colvarCodigoCGA.IsNullable = True
            colvarCodigoCGA.IsPrimaryKey = False
            colvarCodigoCGA.IsForeignKey = False
            colvarCodigoCGA.IsReadOnly = False
            schema.Columns.Add(colvarCodigoCGA)

            ' Index 27, ANSI up to 255 characters.
            Dim colvarDescricaoCGA As New TableSchema.TableColumn(schema)
            colvarDescricaoCGA.ColumnName = "DescricaoCGA"
            colvarDescricaoCGA.DataType = DbType.AnsiString
            colvarDescricaoCGA.MaxLength = 255
            colvarDescricaoCGA.AutoIncrement = False
            colvarDescricaoCGA.IsNullable = True
            colvarDescricaoCGA.IsPrimaryKey = False
            colvarDescricaoCGA.IsForeignKey = False
            colvarDescricaoCGA.IsReadOnly = False
            schema.Columns.Add(colvarDescricaoCGA)

            ' Index 28, capped at 50 ANSI characters, shorter than DescricaoCGA's 255.
            Dim colvarNumGuiaCGA As New TableSchema.TableColumn(schema)
            colvarNumGuiaCGA.ColumnName = "NumGuiaCGA"
            colvarNumGuiaCGA.DataType = DbType.AnsiString
            colvarNumGuiaCGA.MaxLength = 50
            colvarNumGuiaCGA.AutoIncrement = False
            colvarNumGuiaCGA.IsNullable = True
            colvarNumGuiaCGA.IsPrimaryKey = False
            colvarNumGuiaCGA.IsForeignKey = False
            colvarNumGuiaCGA.IsReadOnly = False
            schema.Columns.Add(colvarNumGuiaCGA)

            ' Index 29, ANSI up to 255 characters.
            Dim colvarDescricaoCGD As New TableSchema.TableColumn(schema)
            colvarDescricaoCGD.ColumnName = "DescricaoCGD"
            colvarDescricaoCGD.DataType = DbType.AnsiString
            colvarDescricaoCGD.MaxLength = 255
            colvarDescricaoCGD.AutoIncrement = False
            colvarDescricaoCGD.IsNullable = True
            colvarDescricaoCGD.IsPrimaryKey = False
            colvarDescricaoCGD.IsForeignKey = False
            colvarDescricaoCGD.IsReadOnly = False
            schema.Columns.Add(colvarDescricaoCGD)

            ' Index 30. EscolaMin through EscolaSub, at indexes 30 to 34, all share the same ANSI
            ' 50-character shape.
            Dim colvarEscolaMin As New TableSchema.TableColumn(schema)
            colvarEscolaMin.ColumnName = "EscolaMin"
            colvarEscolaMin.DataType = DbType.AnsiString
            colvarEscolaMin.MaxLength = 50
            colvarEscolaMin.AutoIncrement = False
            colvarEscolaMin.IsNullable = True
            colvarEscolaMin.IsPrimaryKey = False
            colvarEscolaMin.IsForeignKey = False
            colvarEscolaMin.IsReadOnly = False
            schema.Columns.Add(colvarEscolaMin)

            ' Index 31.
            Dim colvarEscolaSE As New TableSchema.TableColumn(schema)
            colvarEscolaSE.ColumnName = "EscolaSE"
            colvarEscolaSE.DataType = DbType.AnsiString
            colvarEscolaSE.MaxLength = 50
            colvarEscolaSE.AutoIncrement = False
            colvarEscolaSE.IsNullable = True
            colvarEscolaSE.IsPrimaryKey = False
            colvarEscolaSE.IsForeignKey = False
            colvarEscolaSE.IsReadOnly = False
            schema.Columns.Add(colvarEscolaSE)

            ' Index 32.
            Dim colvarEscolaCap As New TableSchema.TableColumn(schema)
            colvarEscolaCap.ColumnName = "EscolaCap"
            colvarEscolaCap.DataType = DbType.AnsiString
            colvarEscolaCap.MaxLength = 50
            colvarEscolaCap.AutoIncrement = False
            colvarEscolaCap.IsNullable = True
            colvarEscolaCap.IsPrimaryKey = False
            colvarEscolaCap.IsForeignKey = False
            colvarEscolaCap.IsReadOnly = False
            schema.Columns.Add(colvarEscolaCap)

            ' Index 33.
            Dim colvarEscolaDiv As New TableSchema.TableColumn(schema)
            colvarEscolaDiv.ColumnName = "EscolaDiv"
            colvarEscolaDiv.DataType = DbType.AnsiString
            colvarEscolaDiv.MaxLength = 50
            colvarEscolaDiv.AutoIncrement = False
            colvarEscolaDiv.IsNullable = True
            colvarEscolaDiv.IsPrimaryKey = False
            colvarEscolaDiv.IsForeignKey = False
            colvarEscolaDiv.IsReadOnly = False
            schema.Columns.Add(colvarEscolaDiv)

            ' Index 34, the last of the five 50-character Escola columns.
            Dim colvarEscolaSub As New TableSchema.TableColumn(schema)
            colvarEscolaSub.ColumnName = "EscolaSub"
            colvarEscolaSub.DataType = DbType.AnsiString
            colvarEscolaSub.MaxLength = 50
            colvarEscolaSub.AutoIncrement = False
            colvarEscolaSub.IsNullable = True
            colvarEscolaSub.IsPrimaryKey = False
            colvarEscolaSub.IsForeignKey = False
            colvarEscolaSub.IsReadOnly = False
            schema.Columns.Add(colvarEscolaSub)

            ' Index 35, a nullable Int32. The name mixes case, ID_Distrito, unlike the all-caps
            ' ID_FREGUESIA at index 9.
            Dim colvarIdDistrito As New TableSchema.TableColumn(schema)
            colvarIdDistrito.ColumnName = "ID_Distrito"
            colvarIdDistrito.DataType = DbType.Int32
            colvarIdDistrito.MaxLength = 0
            colvarIdDistrito.AutoIncrement = False
            colvarIdDistrito.IsNullable = True
            colvarIdDistrito.IsPrimaryKey = False
            colvarIdDistrito.IsForeignKey = False
            colvarIdDistrito.IsReadOnly = False
            schema.Columns.Add(colvarIdDistrito)

            ' Index 36, a nullable Int32 with the same mixed-case ID_ prefix as index 35.
            Dim colvarIdConcelho As New TableSchema.TableColumn(schema)
            colvarIdConcelho.ColumnName = "ID_Concelho"
            colvarIdConcelho.DataType = DbType.Int32
            colvarIdConcelho.MaxLength = 0
            colvarIdConcelho.AutoIncrement = False
            colvarIdConcelho.IsNullable = True
            colvarIdConcelho.IsPrimaryKey = False
            colvarIdConcelho.IsForeignKey = False
            colvarIdConcelho.IsReadOnly = False
            schema.Columns.Add(colvarIdConcelho)

            ' Index 37, ANSI up to 50 characters.
            Dim colvarReferenciaTransfCGA As New TableSchema.TableColumn(schema)
            colvarReferenciaTransfCGA.ColumnName = "ReferenciaTransfCGA"
            colvarReferenciaTransfCGA.DataType = DbType.AnsiString
            colvarReferenciaTransfCGA.MaxLength = 50
            colvarReferenciaTransfCGA.AutoIncrement = False
            colvarReferenciaTransfCGA.IsNullable = True
            colvarReferenciaTransfCGA.IsPrimaryKey = False
            colvarReferenciaTransfCGA.IsForeignKey = False
            colvarReferenciaTransfCGA.IsReadOnly = False
            schema.Columns.Add(colvarReferenciaTransfCGA)

            ' Index 38. CodigoSS is an ANSI string, not a number, unlike the Int32 CodigoCGA at
            ' index 26.
            Dim colvarCodigoSS As New TableSchema.TableColumn(schema)
            colvarCodigoSS.ColumnName = "CodigoSS"
            colvarCodigoSS.DataType = DbType.AnsiString
            colvarCodigoSS.MaxLength = 50
            colvarCodigoSS.AutoIncrement = False
            colvarCodigoSS.IsNullable = True
            colvarCodigoSS.IsPrimaryKey = False
            colvarCodigoSS.IsForeignKey = False
            colvarCodigoSS.IsReadOnly = False
            schema.Columns.Add(colvarCodigoSS)

            ' Index 39, the only column of the 60 capped at 70 characters.
            Dim colvarDescricaoSS As New TableSchema.TableColumn(schema)
            colvarDescricaoSS.ColumnName = "DescricaoSS"
            colvarDescricaoSS.DataType = DbType.AnsiString
            colvarDescricaoSS.MaxLength = 70
            colvarDescricaoSS.AutoIncrement = False
            colvarDescricaoSS.IsNullable = True
            colvarDescricaoSS.IsPrimaryKey = False
            colvarDescricaoSS.IsForeignKey = False
            colvarDescricaoSS.IsReadOnly = False
            schema.Columns.Add(colvarDescricaoSS)

            ' Index 40, ANSI up to 50 characters.
            Dim colvarNumeroSS As New TableSchema.TableColumn(schema)
            colvarNumeroSS.ColumnName = "NumeroSS"
            colvarNumeroSS.DataType = DbType.AnsiString
            colvarNumeroSS.MaxLength = 50
            colvarNumeroSS.AutoIncrement = False
            colvarNumeroSS.IsNullable = True
            colvarNumeroSS.IsPrimaryKey = False
            colvarNumeroSS.IsForeignKey = False
            colvarNumeroSS.IsReadOnly = False
            schema.Columns.Add(colvarNumeroSS)

            ' Index 41, a nullable Int32 read through Fk_Dre and Fk_DreHasValue.
            Dim colvarFkDre As New TableSchema.TableColumn(schema)
            colvarFkDre.ColumnName = "FK_DRE"
            colvarFkDre.DataType = DbType.Int32
            colvarFkDre.MaxLength = 0
            colvarFkDre.AutoIncrement = False
            colvarFkDre.IsNullable = True
            colvarFkDre.IsPrimaryKey = False
            ' Marked as not a foreign key despite the FK_ prefix, like FK_TipoContratoME and
            ' FK_EscolaMISI, so the schema records no relation for any of them.
            colvarFkDre.IsForeignKey = False
            colvarFkDre.IsReadOnly = False
            schema.Columns.Add(colvarFkDre)

            ' Index 42, ANSI up to 50 characters.
            Dim colvarCodigoEscolaMISI As New TableSchema.TableColumn(schema)
            colvarCodigoEscolaMISI.ColumnName = "CodigoEscolaMISI"
            colvarCodigoEscolaMISI.DataType = DbType.AnsiString
            colvarCodigoEscolaMISI.MaxLength = 50
            colvarCodigoEscolaMISI.AutoIncrement = False
            colvarCodigoEscolaMISI.IsNullable = True
            colvarCodigoEscolaMISI.IsPrimaryKey = False
            colvarCodigoEscolaMISI.IsForeignKey = False
            colvarCodigoEscolaMISI.IsReadOnly = False
            schema.Columns.Add(colvarCodigoEscolaMISI)

            ' Index 43, ANSI up to 255 characters.
            Dim colvarNomeEscolaImpressao As New TableSchema.TableColumn(schema)
            colvarNomeEscolaImpressao.ColumnName = "NomeEscolaImpressao"
            colvarNomeEscolaImpressao.DataType = DbType.AnsiString
            colvarNomeEscolaImpressao.MaxLength = 255
            colvarNomeEscolaImpressao.AutoIncrement = False
            colvarNomeEscolaImpressao.IsNullable = True
            colvarNomeEscolaImpressao.IsPrimaryKey = False
            colvarNomeEscolaImpressao.IsForeignKey = False
            colvarNomeEscolaImpressao.IsReadOnly = False
            schema.Columns.Add(colvarNomeEscolaImpressao)

            ' Index 44, ANSI up to 50 characters.
            Dim colvarPortariaEscola As New TableSchema.TableColumn(schema)
            colvarPortariaEscola.ColumnName = "PortariaEscola"
            colvarPortariaEscola.DataType = DbType.AnsiString
            colvarPortariaEscola.MaxLength = 50
            colvarPortariaEscola.AutoIncrement = False
            colvarPortariaEscola.IsNullable = True
            colvarPortariaEscola.IsPrimaryKey = False
            colvarPortariaEscola.IsForeignKey = False
            colvarPortariaEscola.IsReadOnly = False
            schema.Columns.Add(colvarPortariaEscola)

            ' Index 45, ANSI up to 255 characters.
            Dim colvarObsPortaria As New TableSchema.TableColumn(schema)
            colvarObsPortaria.ColumnName = "ObsPortaria"
            colvarObsPortaria.DataType = DbType.AnsiString
            colvarObsPortaria.MaxLength = 255
            colvarObsPortaria.AutoIncrement = False
            colvarObsPortaria.IsNullable = True
            colvarObsPortaria.IsPrimaryKey = False
            colvarObsPortaria.IsForeignKey = False
            colvarObsPortaria.IsReadOnly = False
            schema.Columns.Add(colvarObsPortaria)

            ' Index 46, the second nullable DateTime after index 18. DataPortaria follows the same
            ' 1900 convention for NULL.
            Dim colvarDataPortaria As New TableSchema.TableColumn(schema)
            colvarDataPortaria.ColumnName = "DataPortaria"
            colvarDataPortaria.DataType = DbType.DateTime
            colvarDataPortaria.MaxLength = 0
            colvarDataPortaria.AutoIncrement = False
            colvarDataPortaria.IsNullable = True
            colvarDataPortaria.IsPrimaryKey = False
            colvarDataPortaria.IsForeignKey = False
            colvarDataPortaria.IsReadOnly = False
            schema.Columns.Add(colvarDataPortaria)

            ' Index 47. Telemovel is ANSI up to 50 characters, while TELEFONE and FAX are Unicode
            ' up to 15.
            Dim colvarTelemovel As New TableSchema.TableColumn(schema)
            colvarTelemovel.ColumnName = "Telemovel"
            colvarTelemovel.DataType = DbType.AnsiString
            colvarTelemovel.MaxLength = 50
            colvarTelemovel.AutoIncrement = False
            colvarTelemovel.IsNullable = True
            colvarTelemovel.IsPrimaryKey = False
            colvarTelemovel.IsForeignKey = False
            colvarTelemovel.IsReadOnly = False
            schema.Columns.Add(colvarTelemovel)

            ' Index 48, a nullable Int32.
            Dim colvarFkTipoContratoME As New TableSchema.TableColumn(schema)
            colvarFkTipoContratoME.ColumnName = "FK_TipoContratoME"
            colvarFkTipoContratoME.DataType = DbType.Int32
            colvarFkTipoContratoME.MaxLength = 0
            colvarFkTipoContratoME.AutoIncrement = False
            colvarFkTipoContratoME.IsNullable = True
            colvarFkTipoContratoME.IsPrimaryKey = False
            colvarFkTipoContratoME.IsForeignKey = False
            colvarFkTipoContratoME.IsReadOnly = False
            schema.Columns.Add(colvarFkTipoContratoME)

            ' Index 49, a nullable Int32 and the last of the three FK_ columns.
            Dim colvarFkEscolaMISI As New TableSchema.TableColumn(schema)
            colvarFkEscolaMISI.ColumnName = "FK_EscolaMISI"
            colvarFkEscolaMISI.DataType = DbType.Int32
            colvarFkEscolaMISI.MaxLength = 0
            colvarFkEscolaMISI.AutoIncrement = False
            colvarFkEscolaMISI.IsNullable = True
            colvarFkEscolaMISI.IsPrimaryKey = False
            colvarFkEscolaMISI.IsForeignKey = False
            colvarFkEscolaMISI.IsReadOnly = False
            schema.Columns.Add(colvarFkEscolaMISI)

            ' Index 50, read by EscolaPrivadaColumn.
            Dim colvarEscolaPrivada As New TableSchema.TableColumn(schema)
            colvarEscolaPrivada.ColumnName = "EscolaPrivada"
            colvarEscolaPrivada.DataType = DbType.Boolean
            colvarEscolaPrivada.MaxLength = 0
            colvarEscolaPrivada.AutoIncrement = False
            ' The only boolean column; it is nullable, so it has three states: True, False and
            ' NULL.
            colvarEscolaPrivada.IsNullable = True
            colvarEscolaPrivada.IsPrimaryKey = False
            colvarEscolaPrivada.IsForeignKey = False
            colvarEscolaPrivada.IsReadOnly = False
            schema.Columns.Add(colvarEscolaPrivada)

            ' Index 51, ANSI up to 50 characters.
            Dim colvarCodigoServicoCPME As New TableSchema.TableColumn(schema)
            colvarCodigoServicoCPME.ColumnName = "CodigoServicoCPME"
            colvarCodigoServicoCPME.DataType = DbType.AnsiString
            colvarCodigoServicoCPME.MaxLength = 50
            colvarCodigoServicoCPME.AutoIncrement = False
            colvarCodigoServicoCPME.IsNullable = True
            colvarCodigoServicoCPME.IsPrimaryKey = False
            colvarCodigoServicoCPME.IsForeignKey = False
            colvarCodigoServicoCPME.IsReadOnly = False
            schema.Columns.Add(colvarCodigoServicoCPME)

            ' Index 52, ANSI up to 50 characters.
            Dim colvarNIFRepresentanteLegal As New TableSchema.TableColumn(schema)
            colvarNIFRepresentanteLegal.ColumnName = "NIFRepresentanteLegal"
            colvarNIFRepresentanteLegal.DataType = DbType.AnsiString
            colvarNIFRepresentanteLegal.MaxLength = 50
            colvarNIFRepresentanteLegal.AutoIncrement = False
            colvarNIFRepresentanteLegal.IsNullable = True
            colvarNIFRepresentanteLegal.IsPrimaryKey = False
            colvarNIFRepresentanteLegal.IsForeignKey = False
            colvarNIFRepresentanteLegal.IsReadOnly = False
            schema.Columns.Add(colvarNIFRepresentanteLegal)

            ' Index 53. The three FicheiroDGT columns, at indexes 53 to 55, are all ANSI up to 50
            ' characters.
            Dim colvarFicheiroDGT_Codigo As New TableSchema.TableColumn(schema)
            colvarFicheiroDGT_Codigo.ColumnName = "FicheiroDGT_Codigo"
            colvarFicheiroDGT_Codigo.DataType = DbType.AnsiString
            colvarFicheiroDGT_Codigo.MaxLength = 50
            colvarFicheiroDGT_Codigo.AutoIncrement = False
            colvarFicheiroDGT_Codigo.IsNullable = True
            colvarFicheiroDGT_Codigo.IsPrimaryKey = False
            colvarFicheiroDGT_Codigo.IsForeignKey = False
            colvarFicheiroDGT_Codigo.IsReadOnly = False
            schema.Columns.Add(colvarFicheiroDGT_Codigo)

            ' Index 54.
            Dim colvarFicheiroDGT_Balcao As New TableSchema.TableColumn(schema)
            colvarFicheiroDGT_Balcao.ColumnName = "FicheiroDGT_Balcao"
            colvarFicheiroDGT_Balcao.DataType = DbType.AnsiString
            colvarFicheiroDGT_Balcao.MaxLength = 50
            colvarFicheiroDGT_Balcao.AutoIncrement = False
            colvarFicheiroDGT_Balcao.IsNullable = True
            colvarFicheiroDGT_Balcao.IsPrimaryKey = False
            colvarFicheiroDGT_Balcao.IsForeignKey = False
            colvarFicheiroDGT_Balcao.IsReadOnly = False
            schema.Columns.Add(colvarFicheiroDGT_Balcao)

            ' Index 55.
            Dim colvarFicheiroDGT_ContaEmissora As New TableSchema.TableColumn(schema)
            colvarFicheiroDGT_ContaEmissora.ColumnName = "FicheiroDGT_ContaEmissora"
            colvarFicheiroDGT_ContaEmissora.DataType = DbType.AnsiString
            colvarFicheiroDGT_ContaEmissora.MaxLength = 50
            colvarFicheiroDGT_ContaEmissora.AutoIncrement = False
            colvarFicheiroDGT_ContaEmissora.IsNullable = True
            colvarFicheiroDGT_ContaEmissora.IsPrimaryKey = False
            colvarFicheiroDGT_ContaEmissora.IsForeignKey = False
            colvarFicheiroDGT_ContaEmissora.IsReadOnly = False
            schema.Columns.Add(colvarFicheiroDGT_ContaEmissora)

            ' Index 56, read by IbanColumn.
            Dim colvarIban As New TableSchema.TableColumn(schema)
            colvarIban.ColumnName = "IBAN"
            colvarIban.DataType = DbType.AnsiString
            colvarIban.MaxLength = 255
            colvarIban.AutoIncrement = False
            colvarIban.IsNullable = True
            colvarIban.IsPrimaryKey = False
            colvarIban.IsForeignKey = False
            colvarIban.IsReadOnly = False
            schema.Columns.Add(colvarIban)

            ' Index 57, ANSI up to 100 characters.
            Dim colvarSwiftBic As New TableSchema.TableColumn(schema)
            colvarSwiftBic.ColumnName = "SWIFT_BIC"
            colvarSwiftBic.DataType = DbType.AnsiString
            colvarSwiftBic.MaxLength = 100
            colvarSwiftBic.AutoIncrement = False
            colvarSwiftBic.IsNullable = True
            colvarSwiftBic.IsPrimaryKey = False
            colvarSwiftBic.IsForeignKey = False
            colvarSwiftBic.IsReadOnly = False
            schema.Columns.Add(colvarSwiftBic)

            ' Index 58, ANSI up to 100 characters.
            Dim colvarEmailParaVencimentos As New TableSchema.TableColumn(schema)
            colvarEmailParaVencimentos.ColumnName = "EmailParaVencimentos"
            colvarEmailParaVencimentos.DataType = DbType.AnsiString
            colvarEmailParaVencimentos.MaxLength = 100
            colvarEmailParaVencimentos.AutoIncrement = False
            colvarEmailParaVencimentos.IsNullable = True
            colvarEmailParaVencimentos.IsPrimaryKey = False
            colvarEmailParaVencimentos.IsForeignKey = False
            colvarEmailParaVencimentos.IsReadOnly = False
            schema.Columns.Add(colvarEmailParaVencimentos)

            ' Index 59, the final Add and the column CodSIOEColumn reads.
            Dim colvarCodSIOE As New TableSchema.TableColumn(schema)
            colvarCodSIOE.ColumnName = "CodSIOE"
            colvarCodSIOE.DataType = DbType.AnsiString
            colvarCodSIOE.MaxLength = 50
            colvarCodSIOE.AutoIncrement = False
            colvarCodSIOE.IsNullable = True
            colvarCodSIOE.IsPrimaryKey = False
            colvarCodSIOE.IsForeignKey = False
            colvarCodSIOE.IsReadOnly = False
            schema.Columns.Add(colvarCodSIOE)

            ' Assigned only after all 60 columns have been added, so this method never leaves
            ' BaseSchema holding a partial column list.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("Escola", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Each call returns a new query on this table; reading Schema builds the table definition
    ''' first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Schema is read each time, so the first query created builds the table definition even if
        ' no Escola instance exists yet.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The key is not nullable, so it has no HasValue companion. Assigning it is how Update picks
    ''' the row to change.
    ''' </summary>
    <XmlAttribute("Pk_Escola")> _
    Public Property Pk_Escola() As Integer
        Get
            ' The key is read as a plain Integer with no NULL branch, unlike every other numeric
            ' getter in the class.
            Return GetColumnValue(Of Integer)(Columns.Pk_Escola)
        End Get
        Set(ByVal value As Integer)
            ' Update calls this setter to aim its save at an existing row. Insert never calls it.
            SetColumnValue(Columns.Pk_Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL ID_CAE reads as 0, so 0 and NULL look the same here; use Id_CaeHasValue to tell them
    ''' apart. The setter always stores the number it gets, so this property can never write NULL,
    ''' and a NULL serialized to XML comes back as a stored 0.
    ''' </summary>
    <XmlAttribute("Id_Cae")> _
    Public Property Id_Cae() As Integer
        Get
            ' Example: ID_CAE holding 17 returns 17, and holding either 0 or NULL returns 0.
            Dim col As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Cae)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' VB converts Nothing to 0 for an Integer parameter, so item.Id_Cae = Nothing stores
            ' 0, not NULL. Only Id_CaeHasValue = False writes NULL.
            SetColumnValue(Columns.Id_Cae, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False writes NULL. Setting True writes 0 only when the column is currently NULL and
    ''' leaves an existing value alone, e.g. 17 stays 17. Ignored by XML serialization, so the NULL
    ''' state is lost when the record goes through XML.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Id_CaeHasValue() As Boolean
        Get
            ' The column is read as Integer? so that its NULL state is visible here, even though
            ' the Id_Cae getter hides it.
            If GetColumnValue(Of Integer?)(Columns.Id_Cae).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' col is read before the branch and used only in the ElseIf test. Inside that ElseIf,
            ' value is already True, so only col.HasValue decides. VB's And evaluates both
            ' operands, but neither has side effects, so the non-short-circuit operator changes
            ' nothing.
            Dim col = GetColumnValue(Of Integer?)(Columns.Id_Cae)
            If Not value Then
                ' Passing Nothing marks the column NULL. No other member of the class writes NULL
                ' to ID_CAE.
                SetColumnValue(Columns.Id_Cae, Nothing)
            ElseIf value And Not col.HasValue Then
                ' This writes 0, the number the getter already reports for NULL. Id_Cae reads 0
                ' both before and after; only HasValue changes from False to True.
                SetColumnValue(Columns.Id_Cae, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NomeEscola")> _
    Public Property NomeEscola() As String
        Get
            ' No NULL mapping happens here, unlike the numeric properties. The value returned is
            ' whatever GetColumnValue gives for NomeEscola.
            Return GetColumnValue(Of String)(Columns.NomeEscola)
        End Get
        Set(ByVal value As String)
            ' The string passes through unchanged; nothing in this setter checks the 255-character
            ' limit declared in the schema.
            SetColumnValue(Columns.NomeEscola, value)
        End Set
    End Property

    <XmlAttribute("Chefe_Adm")> _
    Public Property Chefe_Adm() As String
        Get
            ' The getter reads the CHEFE_ADM column through the Columns field, so the property
            ' name's case never reaches the database.
            Return GetColumnValue(Of String)(Columns.Chefe_Adm)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Chefe_Adm, value)
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute name Sexo_Sa follows the property, while the database column is Sexo_SA.
    ''' The same field can therefore differ in case between XML and SQL.
    ''' </summary>
    <XmlAttribute("Sexo_Sa")> _
    Public Property Sexo_Sa() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sexo_Sa)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sexo_Sa, value)
        End Set
    End Property

    ''' <summary>
    ''' Short column. A NULL reads as 0, following the same rule as Id_Cae. The Short parameter
    ''' keeps assigned values within -32768 to 32767.
    ''' </summary>
    <XmlAttribute("Codigo_Orgao")> _
    Public Property Codigo_Orgao() As Short
        Get
            ' Example: Codigo_Orgao holding -5 returns -5, and NULL returns 0.
            Dim col As Short? = GetColumnValue(Of Short?)(Columns.Codigo_Orgao)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Short)
            ' Because the parameter is a Short, a value such as 40000 cannot reach this setter;
            ' every number stored through it lies between -32768 and 32767.
            SetColumnValue(Columns.Codigo_Orgao, value)
        End Set
    End Property

    ''' <summary>
    ''' Same NULL and 0 rules as Id_CaeHasValue, writing a Short 0 when switched on.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Codigo_OrgaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Short?)(Columns.Codigo_Orgao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Short?)(Columns.Codigo_Orgao)
            If Not value Then
                ' This is the only member of the class that writes NULL to Codigo_Orgao.
                SetColumnValue(Columns.Codigo_Orgao, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.Codigo_Orgao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Pres_Cd")> _
    Public Property Pres_Cd() As String
        Get
            Return GetColumnValue(Of String)(Columns.Pres_Cd)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Pres_Cd, value)
        End Set
    End Property

    <XmlAttribute("Sexo_Cd")> _
    Public Property Sexo_Cd() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sexo_Cd)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sexo_Cd, value)
        End Set
    End Property

    <XmlAttribute("MoradaEscola")> _
    Public Property MoradaEscola() As String
        Get
            ' The string passes straight through; a NULL column is not replaced by a default here.
            Return GetColumnValue(Of String)(Columns.MoradaEscola)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MoradaEscola, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL reads as 0; check Id_FreguesiaHasValue to tell the two apart. The setter never writes
    ''' NULL.
    ''' </summary>
    <XmlAttribute("Id_Freguesia")> _
    Public Property Id_Freguesia() As Integer
        Get
            ' Example: ID_FREGUESIA NULL returns 0, and 312 returns 312.
            Dim col As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Freguesia)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The exact Integer given is stored, 0 included, so this setter cannot bring back a
            ' NULL.
            SetColumnValue(Columns.Id_Freguesia, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL; True writes 0 only when the column is currently NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Id_FreguesiaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Id_Freguesia).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Integer?)(Columns.Id_Freguesia)
            If Not value Then
                ' This is the only member of the class that writes NULL to ID_FREGUESIA.
                SetColumnValue(Columns.Id_Freguesia, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.Id_Freguesia, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL reads as 0; check Id_Codigo_PostalHasValue to tell the two apart. The setter never
    ''' writes NULL.
    ''' </summary>
    <XmlAttribute("Id_Codigo_Postal")> _
    Public Property Id_Codigo_Postal() As Integer
        Get
            ' Example: ID_CODIGO_POSTAL NULL returns 0, and 4 returns 4.
            Dim col As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Codigo_Postal)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Assigning Nothing becomes 0 for the Integer parameter and stores 0.
            SetColumnValue(Columns.Id_Codigo_Postal, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL; True writes 0 only when the column is currently NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Id_Codigo_PostalHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Id_Codigo_Postal).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Integer?)(Columns.Id_Codigo_Postal)
            If Not value Then
                ' This is the only member of the class that writes NULL to ID_CODIGO_POSTAL.
                SetColumnValue(Columns.Id_Codigo_Postal, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.Id_Codigo_Postal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Telefone")> _
    Public Property Telefone() As String
        Get
            ' This reads a Unicode column limited to 15 characters, though the property itself
            ' accepts any length.
            Return GetColumnValue(Of String)(Columns.Telefone)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telefone, value)
        End Set
    End Property

    <XmlAttribute("Fax")> _
    Public Property Fax() As String
        Get
            Return GetColumnValue(Of String)(Columns.Fax)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Fax, value)
        End Set
    End Property

    <XmlAttribute("Nc")> _
    Public Property Nc() As String
        Get
            ' The schema declares NC as Unicode of up to 10 characters; nothing here checks
            ' length.
            Return GetColumnValue(Of String)(Columns.Nc)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nc, value)
        End Set
    End Property

    <XmlAttribute("Nib")> _
    Public Property Nib() As String
        Get
            ' The 21-character limit on NIB is stated only in the schema definition, not in this
            ' property.
            Return GetColumnValue(Of String)(Columns.Nib)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nib, value)
        End Set
    End Property

    <XmlAttribute("Email")> _
    Public Property Email() As String
        Get
            ' The EMAIL column is ANSI, unlike the Unicode TELEFONE and FAX columns.
            Return GetColumnValue(Of String)(Columns.Email)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Email, value)
        End Set
    End Property

    <XmlAttribute("Webpage")> _
    Public Property Webpage() As String
        Get
            Return GetColumnValue(Of String)(Columns.Webpage)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Webpage, value)
        End Set
    End Property

    <XmlAttribute("LocalidadeImpressao")> _
    Public Property LocalidadeImpressao() As String
        Get
            Return GetColumnValue(Of String)(Columns.LocalidadeImpressao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LocalidadeImpressao, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL date reads as 1 January 1900, not as Date's default of 1 January 0001. A stored
    ''' 1900-01-01 and a NULL therefore look identical here; only Data_Inicio_ActividadeHasValue
    ''' tells them apart. A NULL also serializes to XML as that date and comes back as a real value.
    ''' </summary>
    <XmlAttribute("Data_Inicio_Actividade")> _
    Public Property Data_Inicio_Actividade() As Date
        Get
            ' Is Nothing on a Date? performs the same test as Not HasValue in the numeric getters.
            Dim tmp As Date? = GetColumnValue(Of Date?)(Columns.Data_Inicio_Actividade)
            If tmp Is Nothing Then
                Return New Date(1900, 1, 1)
            Else
                Return tmp.Value
            End If
        End Get
        Set(ByVal value As Date)
            ' A Date cannot be Nothing, so assigning Nothing stores 1 January 0001, not NULL. Only
            ' Data_Inicio_ActividadeHasValue = False writes NULL.
            SetColumnValue(Columns.Data_Inicio_Actividade, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a NULL column stores 1 January 1900, the same date the getter already
    ''' reports for NULL. The value read does not change; the column just stops being NULL. Setting
    ''' False writes NULL. Not serialized to XML.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Data_Inicio_ActividadeHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.Data_Inicio_Actividade).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Date?)(Columns.Data_Inicio_Actividade)
            If Not value Then
                ' This writes NULL. Afterwards the getter reports 1 January 1900 while HasValue
                ' reports False.
                SetColumnValue(Columns.Data_Inicio_Actividade, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.Data_Inicio_Actividade, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL reads as 0; check N_AlvaraHasValue to tell the two apart. The setter never writes
    ''' NULL.
    ''' </summary>
    <XmlAttribute("N_Alvara")> _
    Public Property N_Alvara() As Integer
        Get
            ' Example: N_ALVARA NULL returns 0, and 250 returns 250.
            Dim col As Integer? = GetColumnValue(Of Integer?)(Columns.N_Alvara)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The exact Integer given is stored, 0 included.
            SetColumnValue(Columns.N_Alvara, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL; True writes 0 only when the column is currently NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property N_AlvaraHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.N_Alvara).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Integer?)(Columns.N_Alvara)
            If Not value Then
                ' This is the only member of the class that writes NULL to N_ALVARA.
                SetColumnValue(Columns.N_Alvara, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.N_Alvara, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Short column. A NULL reads as 0; check Codigo_Orgao_AdmHasValue to tell the two apart.
    ''' </summary>
    <XmlAttribute("Codigo_Orgao_Adm")> _
    Public Property Codigo_Orgao_Adm() As Short
        Get
            ' Example: CODIGO_ORGAO_ADM NULL returns 0, and 3 returns 3.
            Dim col As Short? = GetColumnValue(Of Short?)(Columns.Codigo_Orgao_Adm)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Short)
            ' As with Codigo_Orgao, the Short parameter keeps stored values within -32768 to
            ' 32767.
            SetColumnValue(Columns.Codigo_Orgao_Adm, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL; True writes a Short 0 only when the column is currently NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Codigo_Orgao_AdmHasValue() As Boolean
        Get
            If GetColumnValue(Of Short?)(Columns.Codigo_Orgao_Adm).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Short?)(Columns.Codigo_Orgao_Adm)
            If Not value Then
                ' This is the only member of the class that writes NULL to CODIGO_ORGAO_ADM.
                SetColumnValue(Columns.Codigo_Orgao_Adm, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.Codigo_Orgao_Adm, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Cod_Cliente")> _
    Public Property Cod_Cliente() As String
        Get
            ' Cod_Cliente is Unicode of up to 10 characters in the schema; the value passes
            ' through unchanged.
            Return GetColumnValue(Of String)(Columns.Cod_Cliente)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Cod_Cliente, value)
        End Set
    End Property

    ''' <summary>
    ''' Short column. A NULL reads as 0; check Codigo_SaeHasValue to tell the two apart.
    ''' </summary>
    <XmlAttribute("Codigo_Sae")> _
    Public Property Codigo_Sae() As Short
        Get
            ' Example: Codigo_SAE NULL returns 0, and 12 returns 12.
            Dim col As Short? = GetColumnValue(Of Short?)(Columns.Codigo_Sae)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Short)
            ' The Short parameter bounds the value, the same as Codigo_Orgao_Adm.
            SetColumnValue(Columns.Codigo_Sae, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL; True writes a Short 0 only when the column is currently NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Codigo_SaeHasValue() As Boolean
        Get
            If GetColumnValue(Of Short?)(Columns.Codigo_Sae).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Short?)(Columns.Codigo_Sae)
            If Not value Then
                ' This is the only member of the class that writes NULL to Codigo_SAE.
                SetColumnValue(Columns.Codigo_Sae, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.Codigo_Sae, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Abreviatura")> _
    Public Property Abreviatura() As String
        Get
            Return GetColumnValue(Of String)(Columns.Abreviatura)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Abreviatura, value)
        End Set
    End Property

    <XmlAttribute("Tesoureiro")> _
    Public Property Tesoureiro() As String
        Get
            Return GetColumnValue(Of String)(Columns.Tesoureiro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Tesoureiro, value)
        End Set
    End Property

    <XmlAttribute("SexoTesoureiro")> _
    Public Property SexoTesoureiro() As String
        Get
            ' The column is fixed at two characters, so compare this value with Trim when matching
            ' it against one-character codes such as those held in Sexo_Sa.
            Return GetColumnValue(Of String)(Columns.SexoTesoureiro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.SexoTesoureiro, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL reads as 0; check CodigoCGAHasValue to tell the two apart. The setter never writes
    ''' NULL.
    ''' </summary>
    <XmlAttribute("CodigoCGA")> _
    Public Property CodigoCGA() As Integer
        Get
            ' Example: CodigoCGA NULL returns 0, and 7 returns 7.
            Dim col As Integer? = GetColumnValue(Of Integer?)(Columns.CodigoCGA)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The exact Integer given is stored, so 0 here is a real 0, not NULL.
            SetColumnValue(Columns.CodigoCGA, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL; True writes 0 only when the column is currently NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CodigoCGAHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.CodigoCGA).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Integer?)(Columns.CodigoCGA)
            If Not value Then
                ' This is the only member of the class that writes NULL to CodigoCGA.
                SetColumnValue(Columns.CodigoCGA, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.CodigoCGA, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DescricaoCGA")> _
    Public Property DescricaoCGA() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoCGA)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoCGA, value)
        End Set
    End Property

    <XmlAttribute("NumGuiaCGA")> _
    Public Property NumGuiaCGA() As String
        Get
            ' NumGuiaCGA is capped at 50 ANSI characters in the schema, shorter than
            ' DescricaoCGA's 255.
            Return GetColumnValue(Of String)(Columns.NumGuiaCGA)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumGuiaCGA, value)
        End Set
    End Property

    <XmlAttribute("DescricaoCGD")> _
    Public Property DescricaoCGD() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoCGD)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoCGD, value)
        End Set
    End Property

    <XmlAttribute("EscolaMin")> _
    Public Property EscolaMin() As String
        Get
            ' EscolaMin is one of five 50-character ANSI columns, EscolaMin through EscolaSub,
            ' each read and written the same way.
            Return GetColumnValue(Of String)(Columns.EscolaMin)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscolaMin, value)
        End Set
    End Property

    <XmlAttribute("EscolaSE")> _
    Public Property EscolaSE() As String
        Get
            Return GetColumnValue(Of String)(Columns.EscolaSE)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscolaSE, value)
        End Set
    End Property

    <XmlAttribute("EscolaCap")> _
    Public Property EscolaCap() As String
        Get
            Return GetColumnValue(Of String)(Columns.EscolaCap)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscolaCap, value)
        End Set
    End Property

    <XmlAttribute("EscolaDiv")> _
    Public Property EscolaDiv() As String
        Get
            Return GetColumnValue(Of String)(Columns.EscolaDiv)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscolaDiv, value)
        End Set
    End Property

    <XmlAttribute("EscolaSub")> _
    Public Property EscolaSub() As String
        Get
            Return GetColumnValue(Of String)(Columns.EscolaSub)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscolaSub, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL reads as 0; check Id_DistritoHasValue to tell the two apart. The setter never writes
    ''' NULL.
    ''' </summary>
    <XmlAttribute("Id_Distrito")> _
    Public Property Id_Distrito() As Integer
        Get
            ' Example: ID_Distrito NULL returns 0, and 11 returns 11.
            Dim col As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Distrito)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The exact Integer given is stored, 0 included.
            SetColumnValue(Columns.Id_Distrito, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL; True writes 0 only when the column is currently NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Id_DistritoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Id_Distrito).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Integer?)(Columns.Id_Distrito)
            If Not value Then
                ' This is the only member of the class that writes NULL to ID_Distrito.
                SetColumnValue(Columns.Id_Distrito, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.Id_Distrito, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL reads as 0; check Id_ConcelhoHasValue to tell the two apart. The setter never writes
    ''' NULL.
    ''' </summary>
    <XmlAttribute("Id_Concelho")> _
    Public Property Id_Concelho() As Integer
        Get
            ' Example: ID_Concelho NULL returns 0, and 1106 returns 1106.
            Dim col As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Concelho)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The exact Integer given is stored, 0 included.
            SetColumnValue(Columns.Id_Concelho, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL; True writes 0 only when the column is currently NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Id_ConcelhoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Id_Concelho).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Integer?)(Columns.Id_Concelho)
            If Not value Then
                ' This is the only member of the class that writes NULL to ID_Concelho.
                SetColumnValue(Columns.Id_Concelho, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.Id_Concelho, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ReferenciaTransfCGA")> _
    Public Property ReferenciaTransfCGA() As String
        Get
            Return GetColumnValue(Of String)(Columns.ReferenciaTransfCGA)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ReferenciaTransfCGA, value)
        End Set
    End Property

    <XmlAttribute("CodigoSS")> _
    Public Property CodigoSS() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoSS)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoSS, value)
        End Set
    End Property

    <XmlAttribute("DescricaoSS")> _
    Public Property DescricaoSS() As String
        Get
            ' DescricaoSS is the single column of the 60 limited to 70 characters; the property
            ' does not enforce that limit.
            Return GetColumnValue(Of String)(Columns.DescricaoSS)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoSS, value)
        End Set
    End Property

    <XmlAttribute("NumeroSS")> _
    Public Property NumeroSS() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroSS)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroSS, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL reads as 0; check Fk_DreHasValue to tell the two apart. The setter never writes NULL.
    ''' </summary>
    <XmlAttribute("Fk_Dre")> _
    Public Property Fk_Dre() As Integer
        Get
            ' Example: FK_DRE NULL returns 0, and 2 returns 2.
            Dim col As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Dre)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The exact Integer given is stored, 0 included.
            SetColumnValue(Columns.Fk_Dre, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL; True writes 0 only when the column is currently NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_DreHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Dre).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Integer?)(Columns.Fk_Dre)
            If Not value Then
                ' This is the only member of the class that writes NULL to FK_DRE.
                SetColumnValue(Columns.Fk_Dre, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.Fk_Dre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CodigoEscolaMISI")> _
    Public Property CodigoEscolaMISI() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoEscolaMISI)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoEscolaMISI, value)
        End Set
    End Property

    <XmlAttribute("NomeEscolaImpressao")> _
    Public Property NomeEscolaImpressao() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeEscolaImpressao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeEscolaImpressao, value)
        End Set
    End Property

    <XmlAttribute("PortariaEscola")> _
    Public Property PortariaEscola() As String
        Get
            Return GetColumnValue(Of String)(Columns.PortariaEscola)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.PortariaEscola, value)
        End Set
    End Property

    <XmlAttribute("ObsPortaria")> _
    Public Property ObsPortaria() As String
        Get
            Return GetColumnValue(Of String)(Columns.ObsPortaria)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ObsPortaria, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL date reads as 1 January 1900, the same convention as Data_Inicio_Actividade, and
    ''' serializes to XML that way.
    ''' </summary>
    <XmlAttribute("DataPortaria")> _
    Public Property DataPortaria() As Date
        Get
            Dim tmp As Date? = GetColumnValue(Of Date?)(Columns.DataPortaria)
            If tmp Is Nothing Then
                Return New Date(1900, 1, 1)
            Else
                Return tmp.Value
            End If
        End Get
        Set(ByVal value As Date)
            ' Assigning Nothing stores 1 January 0001 rather than NULL; use DataPortariaHasValue =
            ' False to get NULL.
            SetColumnValue(Columns.DataPortaria, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a NULL column stores 1 January 1900, so the value read stays the same;
    ''' setting False writes NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataPortariaHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.DataPortaria).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Date?)(Columns.DataPortaria)
            If Not value Then
                ' This writes NULL, after which the getter reports 1 January 1900 and HasValue
                ' reports False.
                SetColumnValue(Columns.DataPortaria, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.DataPortaria, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Telemovel")> _
    Public Property Telemovel() As String
        Get
            ' Telemovel is ANSI up to 50 characters, unlike the Unicode 15-character TELEFONE.
            Return GetColumnValue(Of String)(Columns.Telemovel)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telemovel, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL reads as 0; check Fk_TipoContratoMEHasValue to tell the two apart. The setter never
    ''' writes NULL.
    ''' </summary>
    <XmlAttribute("Fk_TipoContratoME")> _
    Public Property Fk_TipoContratoME() As Integer
        Get
            ' Example: FK_TipoContratoME NULL returns 0, and 5 returns 5.
            Dim col As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoContratoME)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The exact Integer given is stored, 0 included.
            SetColumnValue(Columns.Fk_TipoContratoME, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL; True writes 0 only when the column is currently NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TipoContratoMEHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_TipoContratoME).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Integer?)(Columns.Fk_TipoContratoME)
            If Not value Then
                ' This is the only member of the class that writes NULL to FK_TipoContratoME.
                SetColumnValue(Columns.Fk_TipoContratoME, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.Fk_TipoContratoME, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL reads as 0; check Fk_EscolaMISIHasValue to tell the two apart. The setter never
    ''' writes NULL.
    ''' </summary>
    <XmlAttribute("Fk_EscolaMISI")> _
    Public Property Fk_EscolaMISI() As Integer
        Get
            ' Example: FK_EscolaMISI NULL returns 0, and 88 returns 88.
            Dim col As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_EscolaMISI)
            If Not col.HasValue Then
                Return 0
            Else
                Return col.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The exact Integer given is stored, 0 included.
            SetColumnValue(Columns.Fk_EscolaMISI, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL; True writes 0 only when the column is currently NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaMISIHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_EscolaMISI).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Integer?)(Columns.Fk_EscolaMISI)
            If Not value Then
                ' This is the only member of the class that writes NULL to FK_EscolaMISI.
                SetColumnValue(Columns.Fk_EscolaMISI, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.Fk_EscolaMISI, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL reads as False, so NULL and an explicit False look the same here. The setter never
    ''' writes NULL.
    ''' </summary>
    <XmlAttribute("EscolaPrivada")> _
    Public Property EscolaPrivada() As Boolean
        Get
            ' Example: a stored True returns True, while a stored False or a NULL both return
            ' False.
            Dim tmp As Boolean? = GetColumnValue(Of Boolean?)(Columns.EscolaPrivada)
            If tmp Is Nothing Then
                Return False
            Else
                Return tmp.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Assigning Nothing to a Boolean yields False, so this stores False rather than NULL.
            SetColumnValue(Columns.EscolaPrivada, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a NULL column stores False, so the value read stays the same; setting False
    ''' writes NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EscolaPrivadaHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.EscolaPrivada).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim col = GetColumnValue(Of Boolean?)(Columns.EscolaPrivada)
            If Not value Then
                ' This writes NULL. EscolaPrivada then reads False, the same as after storing
                ' False, and only HasValue shows the difference.
                SetColumnValue(Columns.EscolaPrivada, Nothing)
            ElseIf value And Not col.HasValue Then
                SetColumnValue(Columns.EscolaPrivada, False)
            End If
        End Set
    End Property

    <XmlAttribute("CodigoServicoCPME")> _
    Public Property CodigoServicoCPME() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoServicoCPME)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoServicoCPME, value)
        End Set
    End Property

    <XmlAttribute("NIFRepresentanteLegal")> _
    Public Property NIFRepresentanteLegal() As String
        Get
            ' NIFRepresentanteLegal is stored as an ANSI string of up to 50 characters, so no
            ' numeric conversion happens on the way in or out.
            Return GetColumnValue(Of String)(Columns.NIFRepresentanteLegal)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NIFRepresentanteLegal, value)
        End Set
    End Property

    <XmlAttribute("FicheiroDGT_Codigo")> _
    Public Property FicheiroDGT_Codigo() As String
        Get
            Return GetColumnValue(Of String)(Columns.FicheiroDGT_Codigo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.FicheiroDGT_Codigo, value)
        End Set
    End Property

    <XmlAttribute("FicheiroDGT_Balcao")> _
    Public Property FicheiroDGT_Balcao() As String
        Get
            Return GetColumnValue(Of String)(Columns.FicheiroDGT_Balcao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.FicheiroDGT_Balcao, value)
        End Set
    End Property

    <XmlAttribute("FicheiroDGT_ContaEmissora")> _
    Public Property FicheiroDGT_ContaEmissora() As String
        Get
            Return GetColumnValue(Of String)(Columns.FicheiroDGT_ContaEmissora)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.FicheiroDGT_ContaEmissora, value)
        End Set
    End Property

    <XmlAttribute("Iban")> _
    Public Property Iban() As String
        Get
            ' The IBAN column allows 255 ANSI characters; the value passes through unchanged.
            Return GetColumnValue(Of String)(Columns.Iban)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Iban, value)
        End Set
    End Property

    <XmlAttribute("Swift_Bic")> _
    Public Property Swift_Bic() As String
        Get
            ' SWIFT_BIC is capped at 100 ANSI characters in the schema.
            Return GetColumnValue(Of String)(Columns.Swift_Bic)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Swift_Bic, value)
        End Set
    End Property

    <XmlAttribute("EmailParaVencimentos")> _
    Public Property EmailParaVencimentos() As String
        Get
            ' EmailParaVencimentos is a separate column from EMAIL, capped at 100 characters
            ' instead of 255.
            Return GetColumnValue(Of String)(Columns.EmailParaVencimentos)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailParaVencimentos, value)
        End Set
    End Property

    <XmlAttribute("CodSIOE")> _
    Public Property CodSIOE() As String
        Get
            ' CodSIOE is the last property and maps to index 59, the final column added to the
            ' schema.
            Return GetColumnValue(Of String)(Columns.CodSIOE)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodSIOE, value)
        End Set
    End Property

#End Region

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Builds a new record and saves it as a new row; PK_Escola is never set because the database
    ''' assigns it. Every nullable numeric, date and boolean column receives the passed value, so
    ''' this path cannot store NULL there. Passing 0 for varId_Cae stores 0, and passing Nothing for
    ''' a Date stores 1 January 0001. ObjectDataSource matches methods by parameter name and count,
    ''' so the parameter list must stay in step with any bound data source.
    ''' </summary>
    Public Shared Sub Insert(ByVal varId_Cae As Integer, ByVal varNomeEscola As String, ByVal varChefe_Adm As String, ByVal varSexo_Sa As String, ByVal varCodigo_Orgao As Short, ByVal varPres_Cd As String, ByVal varSexo_Cd As String, ByVal varMoradaEscola As String, ByVal varId_Freguesia As Integer, ByVal varId_Codigo_Postal As Integer, ByVal varTelefone As String, ByVal varFax As String, ByVal varNc As String, ByVal varNib As String, ByVal varEmail As String, ByVal varWebpage As String, ByVal varLocalidadeImpressao As String, ByVal varData_Inicio_Actividade As Date, ByVal varN_Alvara As Integer, ByVal varCodigo_Orgao_Adm As Short, ByVal varCod_Cliente As String, ByVal varCodigo_Sae As Short, ByVal varAbreviatura As String, ByVal varTesoureiro As String, ByVal varSexoTesoureiro As String, ByVal varCodigoCGA As Integer, ByVal varDescricaoCGA As String, ByVal varNumGuiaCGA As String, ByVal varDescricaoCGD As String, ByVal varEscolaMin As String, ByVal varEscolaSE As String, ByVal varEscolaCap As String, ByVal varEscolaDiv As String, ByVal varEscolaSub As String, ByVal varId_Distrito As Integer, ByVal varId_Concelho As Integer, ByVal varReferenciaTransfCGA As String, ByVal varCodigoSS As String, ByVal varDescricaoSS As String, ByVal varNumeroSS As String, ByVal varFk_Dre As Integer, ByVal varCodigoEscolaMISI As String, ByVal varNomeEscolaImpressao As String, ByVal varPortariaEscola As String, ByVal varObsPortaria As String, ByVal varDataPortaria As Date, ByVal varTelemovel As String, ByVal varFk_TipoContratoME As Integer, ByVal varFk_EscolaMISI As Integer, ByVal varEscolaPrivada As Boolean, ByVal varCodigoServicoCPME As String, ByVal varNIFRepresentanteLegal As String, ByVal varFicheiroDGT_Codigo As String, ByVal varFicheiroDGT_Balcao As String, ByVal varFicheiroDGT_ContaEmissora As String, ByVal varIban As String, ByVal varSwift_Bic As String, ByVal varEmailParaVencimentos As String, ByVal varCodSIOE As String)
        ' The default constructor applies the schema defaults and marks the record new; the
        ' assignments below then overwrite every column except the key.
        Dim item As Escola = New Escola()
        ' The assignments follow schema order, from index 1 through index 59, and skip index 0,
        ' the key.
        item.Id_Cae = varId_Cae
        item.NomeEscola = varNomeEscola
        item.Chefe_Adm = varChefe_Adm
        item.Sexo_Sa = varSexo_Sa
        item.Codigo_Orgao = varCodigo_Orgao
        item.Pres_Cd = varPres_Cd
        item.Sexo_Cd = varSexo_Cd
        item.MoradaEscola = varMoradaEscola
        item.Id_Freguesia = varId_Freguesia
        item.Id_Codigo_Postal = varId_Codigo_Postal
        item.Telefone = varTelefone
        item.Fax = varFax
        item.Nc = varNc
        item.Nib = varNib
        item.Email = varEmail
        item.Webpage = varWebpage
        item.LocalidadeImpressao = varLocalidadeImpressao
        ' Each setter writes its value immediately, so a Date parameter left at its default
        ' reaches DATA_INICIO_ACTIVIDADE as 1 January 0001.
        item.Data_Inicio_Actividade = varData_Inicio_Actividade
        item.N_Alvara = varN_Alvara
        item.Codigo_Orgao_Adm = varCodigo_Orgao_Adm
        item.Cod_Cliente = varCod_Cliente
        item.Codigo_Sae = varCodigo_Sae
        item.Abreviatura = varAbreviatura
        item.Tesoureiro = varTesoureiro
        item.SexoTesoureiro = varSexoTesoureiro
        item.CodigoCGA = varCodigoCGA
        item.DescricaoCGA = varDescricaoCGA
        item.NumGuiaCGA = varNumGuiaCGA
        item.DescricaoCGD = varDescricaoCGD
        item.EscolaMin = varEscolaMin
        item.EscolaSE = varEscolaSE
        item.EscolaCap = varEscolaCap
        item.EscolaDiv = varEscolaDiv
        item.EscolaSub = varEscolaSub
        item.Id_Distrito = varId_Distrito
        item.Id_Concelho = varId_Concelho
        item.ReferenciaTransfCGA = varReferenciaTransfCGA
        item.CodigoSS = varCodigoSS
        item.DescricaoSS = varDescricaoSS
        item.NumeroSS = varNumeroSS
        item.Fk_Dre = varFk_Dre
        item.CodigoEscolaMISI = varCodigoEscolaMISI
        item.NomeEscolaImpressao = varNomeEscolaImpressao
        item.PortariaEscola = varPortariaEscola
        item.ObsPortaria = varObsPortaria
        item.DataPortaria = varDataPortaria
        item.Telemovel = varTelemovel
        item.Fk_TipoContratoME = varFk_TipoContratoME
        item.Fk_EscolaMISI = varFk_EscolaMISI
        ' A False here is written as False, so this path cannot leave EscolaPrivada NULL.
        item.EscolaPrivada = varEscolaPrivada
        item.CodigoServicoCPME = varCodigoServicoCPME
        item.NIFRepresentanteLegal = varNIFRepresentanteLegal
        item.FicheiroDGT_Codigo = varFicheiroDGT_Codigo
        item.FicheiroDGT_Balcao = varFicheiroDGT_Balcao
        item.FicheiroDGT_ContaEmissora = varFicheiroDGT_ContaEmissora
        item.Iban = varIban
        item.Swift_Bic = varSwift_Bic
        item.EmailParaVencimentos = varEmailParaVencimentos
        ' After this last assignment all 59 non-key columns hold the passed values, and PK_Escola
        ' still holds whatever the constructor left.
        item.CodSIOE = varCodSIOE
        ' Under ASP.NET the request user's name is passed to Save. Outside a request, such as in a
        ' service or a test, the current thread principal's name is used instead.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' The row is not read first. The record is built from the parameters alone and saved against
    ''' PK_Escola = varPk_Escola. Nullable columns get the same non-NULL treatment as in Insert, so
    ''' any of them that are written end up as 0, False or the passed date, never NULL.
    ''' ObjectDataSource matches methods by parameter name and count, so renaming or dropping a
    ''' parameter breaks any data source bound to it.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Escola As Integer, ByVal varId_Cae As Integer, ByVal varNomeEscola As String, ByVal varChefe_Adm As String, ByVal varSexo_Sa As String, ByVal varCodigo_Orgao As Short, ByVal varPres_Cd As String, ByVal varSexo_Cd As String, ByVal varMoradaEscola As String, ByVal varId_Freguesia As Integer, ByVal varId_Codigo_Postal As Integer, ByVal varTelefone As String, ByVal varFax As String, ByVal varNc As String, ByVal varNib As String, ByVal varEmail As String, ByVal varWebpage As String, ByVal varLocalidadeImpressao As String, ByVal varData_Inicio_Actividade As Date, ByVal varN_Alvara As Integer, ByVal varCodigo_Orgao_Adm As Short, ByVal varCod_Cliente As String, ByVal varCodigo_Sae As Short, ByVal varAbreviatura As String, ByVal varTesoureiro As String, ByVal varSexoTesoureiro As String, ByVal varCodigoCGA As Integer, ByVal varDescricaoCGA As String, ByVal varNumGuiaCGA As String, ByVal varDescricaoCGD As String, ByVal varEscolaMin As String, ByVal varEscolaSE As String, ByVal varEscolaCap As String, ByVal varEscolaDiv As String, ByVal varEscolaSub As String, ByVal varId_Distrito As Integer, ByVal varId_Concelho As Integer, ByVal varReferenciaTransfCGA As String, ByVal varCodigoSS As String, ByVal varDescricaoSS As String, ByVal varNumeroSS As String, ByVal varFk_Dre As Integer, ByVal varCodigoEscolaMISI As String, ByVal varNomeEscolaImpressao As String, ByVal varPortariaEscola As String, ByVal varObsPortaria As String, ByVal varDataPortaria As Date, ByVal varTelemovel As String, ByVal varFk_TipoContratoME As Integer, ByVal varFk_EscolaMISI As Integer, ByVal varEscolaPrivada As Boolean, ByVal varCodigoServicoCPME As String, ByVal varNIFRepresentanteLegal As String, ByVal varFicheiroDGT_Codigo As String, ByVal varFicheiroDGT_Balcao As String, ByVal varFicheiroDGT_ContaEmissora As String, ByVal varIban As String, ByVal varSwift_Bic As String, ByVal varEmailParaVencimentos As String, ByVal varCodSIOE As String)
        ' The default constructor marks this record as new. The IsNew assignment further down
        ' reverses that before saving.
        Dim item As Escola = New Escola()
        ' Once IsNew is False, this key decides which row Save targets. Nothing here checks that a
        ' row with this key exists.
        item.Pk_Escola = varPk_Escola
        ' Every non-key column is overwritten from the parameters; none is left as it was.
        ' Example: a row with ID_CAE 17 updated with varId_Cae = 0 ends with 0, and a row with
        ' ID_CAE NULL updated the same way also ends with 0.
        item.Id_Cae = varId_Cae
        item.NomeEscola = varNomeEscola
        item.Chefe_Adm = varChefe_Adm
        item.Sexo_Sa = varSexo_Sa
        item.Codigo_Orgao = varCodigo_Orgao
        item.Pres_Cd = varPres_Cd
        item.Sexo_Cd = varSexo_Cd
        item.MoradaEscola = varMoradaEscola
        item.Id_Freguesia = varId_Freguesia
        item.Id_Codigo_Postal = varId_Codigo_Postal
        item.Telefone = varTelefone
        item.Fax = varFax
        item.Nc = varNc
        item.Nib = varNib
        item.Email = varEmail
        item.Webpage = varWebpage
        item.LocalidadeImpressao = varLocalidadeImpressao
        ' A Date parameter left at its default writes 1 January 0001 into DATA_INICIO_ACTIVIDADE,
        ' replacing the stored date or NULL.
        item.Data_Inicio_Actividade = varData_Inicio_Actividade
        item.N_Alvara = varN_Alvara
        item.Codigo_Orgao_Adm = varCodigo_Orgao_Adm
        item.Cod_Cliente = varCod_Cliente
        item.Codigo_Sae = varCodigo_Sae
        item.Abreviatura = varAbreviatura
        item.Tesoureiro = varTesoureiro
        item.SexoTesoureiro = varSexoTesoureiro
        item.CodigoCGA = varCodigoCGA
        item.DescricaoCGA = varDescricaoCGA
        item.NumGuiaCGA = varNumGuiaCGA
        item.DescricaoCGD = varDescricaoCGD
        item.EscolaMin = varEscolaMin
        item.EscolaSE = varEscolaSE
        item.EscolaCap = varEscolaCap
        item.EscolaDiv = varEscolaDiv
        item.EscolaSub = varEscolaSub
        item.Id_Distrito = varId_Distrito
        item.Id_Concelho = varId_Concelho
        item.ReferenciaTransfCGA = varReferenciaTransfCGA
        item.CodigoSS = varCodigoSS
        item.DescricaoSS = varDescricaoSS
        item.NumeroSS = varNumeroSS
        item.Fk_Dre = varFk_Dre
        item.CodigoEscolaMISI = varCodigoEscolaMISI
        item.NomeEscolaImpressao = varNomeEscolaImpressao
        item.PortariaEscola = varPortariaEscola
        item.ObsPortaria = varObsPortaria
        item.DataPortaria = varDataPortaria
        item.Telemovel = varTelemovel
        item.Fk_TipoContratoME = varFk_TipoContratoME
        item.Fk_EscolaMISI = varFk_EscolaMISI
        ' False overwrites both a stored True and a NULL, so a row that was NULL reads False with
        ' HasValue True after this update.
        item.EscolaPrivada = varEscolaPrivada
        item.CodigoServicoCPME = varCodigoServicoCPME
        item.NIFRepresentanteLegal = varNIFRepresentanteLegal
        item.FicheiroDGT_Codigo = varFicheiroDGT_Codigo
        item.FicheiroDGT_Balcao = varFicheiroDGT_Balcao
        item.FicheiroDGT_ContaEmissora = varFicheiroDGT_ContaEmissora
        item.Iban = varIban
        item.Swift_Bic = varSwift_Bic
        item.EmailParaVencimentos = varEmailParaVencimentos
        item.CodSIOE = varCodSIOE
        ' This has to be set before Save. Without it, Save treats the record as new and attempts
        ' an INSERT instead of updating the row with PK_Escola = varPk_Escola.
        item.IsNew = False
        ' Same choice of user name as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"


    Public Shared ReadOnly Property Pk_EscolaColumn() As TableSchema.TableColumn
        Get
            ' Position 0 must match the first Add in GetTableSchema. Each accessor below
            ' hard-codes its own index in the same way.
            Return Schema.Columns(0)
        End Get
    End Property


    ''' <summary>
    ''' Returns the ID_CAE definition. Going through Schema means the table is built on first use,
    ''' even without an instance.
    ''' </summary>
    Public Shared ReadOnly Property Id_CaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    ''' <summary>
    ''' Returns the ANSI NomeEscola column, the second Add after ID_CAE.
    ''' </summary>
    Public Shared ReadOnly Property NomeEscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property


    Public Shared ReadOnly Property Chefe_AdmColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property


    Public Shared ReadOnly Property Sexo_SaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property


    ''' <summary>
    ''' Returns Codigo_Orgao, the first Int16 column in the schema.
    ''' </summary>
    Public Shared ReadOnly Property Codigo_OrgaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property


    Public Shared ReadOnly Property Pres_CdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property


    Public Shared ReadOnly Property Sexo_CdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property


    Public Shared ReadOnly Property MoradaEscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property


    Public Shared ReadOnly Property Id_FreguesiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property


    Public Shared ReadOnly Property Id_Codigo_PostalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property


    ''' <summary>
    ''' Returns TELEFONE, a Unicode column capped at 15 characters.
    ''' </summary>
    Public Shared ReadOnly Property TelefoneColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property


    Public Shared ReadOnly Property FaxColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property


    Public Shared ReadOnly Property NcColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property


    Public Shared ReadOnly Property NibColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property


    Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property


    Public Shared ReadOnly Property WebpageColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property


    Public Shared ReadOnly Property LocalidadeImpressaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property


    ''' <summary>
    ''' Returns DATA_INICIO_ACTIVIDADE, the first DateTime column.
    ''' </summary>
    Public Shared ReadOnly Property Data_Inicio_ActividadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property


    Public Shared ReadOnly Property N_AlvaraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property


    Public Shared ReadOnly Property Codigo_Orgao_AdmColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property


    Public Shared ReadOnly Property Cod_ClienteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property


    Public Shared ReadOnly Property Codigo_SaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property


    Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property


    Public Shared ReadOnly Property TesoureiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property


    ''' <summary>
    ''' Returns the fixed-length two-character SexoTesoureiro column.
    ''' </summary>
    Public Shared ReadOnly Property SexoTesoureiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property


    ''' <summary>
    ''' Returns CodigoCGA, the only numeric column among the CGA ones.
    ''' </summary>
    Public Shared ReadOnly Property CodigoCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property


    Public Shared ReadOnly Property DescricaoCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property


    Public Shared ReadOnly Property NumGuiaCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property


    Public Shared ReadOnly Property DescricaoCGDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property


    Public Shared ReadOnly Property EscolaMinColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property


    Public Shared ReadOnly Property EscolaSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property


    Public Shared ReadOnly Property EscolaCapColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property


    Public Shared ReadOnly Property EscolaDivColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property


    Public Shared ReadOnly Property EscolaSubColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property


    Public Shared ReadOnly Property Id_DistritoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property


    Public Shared ReadOnly Property Id_ConcelhoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property


    Public Shared ReadOnly Property ReferenciaTransfCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property


    Public Shared ReadOnly Property CodigoSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property


    ''' <summary>
    ''' Returns DescricaoSS, the only 70-character column.
    ''' </summary>
    Public Shared ReadOnly Property DescricaoSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property


    Public Shared ReadOnly Property NumeroSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property


    ''' <summary>
    ''' Returns FK_DRE, the first of the three FK_ columns, none of which is flagged as a foreign
    ''' key.
    ''' </summary>
    Public Shared ReadOnly Property Fk_DreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property


    Public Shared ReadOnly Property CodigoEscolaMISIColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(42)
        End Get
    End Property


    Public Shared ReadOnly Property NomeEscolaImpressaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get
    End Property


    Public Shared ReadOnly Property PortariaEscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(44)
        End Get
    End Property


    Public Shared ReadOnly Property ObsPortariaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(45)
        End Get
    End Property


    ''' <summary>
    ''' Returns DataPortaria, the second and last DateTime column.
    ''' </summary>
    Public Shared ReadOnly Property DataPortariaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(46)
        End Get
    End Property


    Public Shared ReadOnly Property TelemovelColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(47)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_TipoContratoMEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(48)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_EscolaMISIColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(49)
        End Get
    End Property


    ''' <summary>
    ''' Returns EscolaPrivada, the only Boolean column.
    ''' </summary>
    Public Shared ReadOnly Property EscolaPrivadaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(50)
        End Get
    End Property


    Public Shared ReadOnly Property CodigoServicoCPMEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(51)
        End Get
    End Property


    Public Shared ReadOnly Property NIFRepresentanteLegalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(52)
        End Get
    End Property


    Public Shared ReadOnly Property FicheiroDGT_CodigoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(53)
        End Get
    End Property


    Public Shared ReadOnly Property FicheiroDGT_BalcaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(54)
        End Get
    End Property


    Public Shared ReadOnly Property FicheiroDGT_ContaEmissoraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(55)
        End Get
    End Property


    ''' <summary>
    ''' Returns IBAN, an ANSI column of up to 255 characters.
    ''' </summary>
    Public Shared ReadOnly Property IbanColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(56)
        End Get
    End Property


    Public Shared ReadOnly Property Swift_BicColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(57)
        End Get
    End Property


    Public Shared ReadOnly Property EmailParaVencimentosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(58)
        End Get
    End Property


    ''' <summary>
    ''' Index 59 is the last of the 60 columns added, so a new column appended to the schema would
    ''' take index 60.
    ''' </summary>
    Public Shared ReadOnly Property CodSIOEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(59)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Database column names used by GetColumnValue, SetColumnValue and queries. Each string must
    ''' equal the ColumnName given in GetTableSchema. The field names differ in case from several of
    ''' them, e.g. Pk_Escola maps to "PK_Escola" and Id_Cae to "ID_CAE".
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member. This field exists to
        ''' satisfy that rule and is not read anywhere in the class.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' Differs from the property name only in case. GetColumnValue and SetColumnValue receive
        ''' this exact string for the key.
        ''' </summary>
        Public Shared Pk_Escola As String = "PK_Escola"
        ''' <summary>
        ''' The column name is upper case, ID_CAE, unlike the property Id_Cae. Both the property and
        ''' Id_CaeHasValue use this field.
        ''' </summary>
        Public Shared Id_Cae As String = "ID_CAE"
        Public Shared NomeEscola As String = "NomeEscola"
        ''' <summary>
        ''' The column name is upper case, while the property is Chefe_Adm.
        ''' </summary>
        Public Shared Chefe_Adm As String = "CHEFE_ADM"
        Public Shared Sexo_Sa As String = "Sexo_SA"
        Public Shared Codigo_Orgao As String = "Codigo_Orgao"
        ''' <summary>
        ''' PRES_CD is upper case, unlike the property Pres_Cd.
        ''' </summary>
        Public Shared Pres_Cd As String = "PRES_CD"
        Public Shared Sexo_Cd As String = "Sexo_CD"
        Public Shared MoradaEscola As String = "MoradaEscola"
        ''' <summary>
        ''' The ID_ columns at indexes 1, 9 and 10 are all caps, while those at 35 and 36 keep a
        ''' lower-case tail.
        ''' </summary>
        Public Shared Id_Freguesia As String = "ID_FREGUESIA"
        Public Shared Id_Codigo_Postal As String = "ID_CODIGO_POSTAL"
        ''' <summary>
        ''' TELEFONE, FAX, NC, NIB, EMAIL and WEBPAGE are all upper case in the database, while
        ''' their properties use title case.
        ''' </summary>
        Public Shared Telefone As String = "TELEFONE"
        Public Shared Fax As String = "FAX"
        Public Shared Nc As String = "NC"
        Public Shared Nib As String = "NIB"
        Public Shared Email As String = "EMAIL"
        Public Shared Webpage As String = "WEBPAGE"
        Public Shared LocalidadeImpressao As String = "LocalidadeImpressao"
        ''' <summary>
        ''' Used by both Data_Inicio_Actividade and Data_Inicio_ActividadeHasValue, so both read and
        ''' write the same upper-case column.
        ''' </summary>
        Public Shared Data_Inicio_Actividade As String = "DATA_INICIO_ACTIVIDADE"
        Public Shared N_Alvara As String = "N_ALVARA"
        Public Shared Codigo_Orgao_Adm As String = "CODIGO_ORGAO_ADM"
        Public Shared Cod_Cliente As String = "Cod_Cliente"
        ''' <summary>
        ''' The column name ends in upper-case SAE, unlike the property Codigo_Sae.
        ''' </summary>
        Public Shared Codigo_Sae As String = "Codigo_SAE"
        Public Shared Abreviatura As String = "Abreviatura"
        Public Shared Tesoureiro As String = "Tesoureiro"
        Public Shared SexoTesoureiro As String = "SexoTesoureiro"
        Public Shared CodigoCGA As String = "CodigoCGA"
        Public Shared DescricaoCGA As String = "DescricaoCGA"
        Public Shared NumGuiaCGA As String = "NumGuiaCGA"
        Public Shared DescricaoCGD As String = "DescricaoCGD"
        Public Shared EscolaMin As String = "EscolaMin"
        Public Shared EscolaSE As String = "EscolaSE"
        Public Shared EscolaCap As String = "EscolaCap"
        Public Shared EscolaDiv As String = "EscolaDiv"
        Public Shared EscolaSub As String = "EscolaSub"
        Public Shared Id_Distrito As String = "ID_Distrito"
        Public Shared Id_Concelho As String = "ID_Concelho"
        Public Shared ReferenciaTransfCGA As String = "ReferenciaTransfCGA"
        Public Shared CodigoSS As String = "CodigoSS"
        Public Shared DescricaoSS As String = "DescricaoSS"
        Public Shared NumeroSS As String = "NumeroSS"
        ''' <summary>
        ''' FK_DRE is upper case throughout, unlike the property Fk_Dre.
        ''' </summary>
        Public Shared Fk_Dre As String = "FK_DRE"
        Public Shared CodigoEscolaMISI As String = "CodigoEscolaMISI"
        Public Shared NomeEscolaImpressao As String = "NomeEscolaImpressao"
        Public Shared PortariaEscola As String = "PortariaEscola"
        Public Shared ObsPortaria As String = "ObsPortaria"
        Public Shared DataPortaria As String = "DataPortaria"
        Public Shared Telemovel As String = "Telemovel"
        ''' <summary>
        ''' Only the FK_ prefix is upper case here; the rest keeps the mixed case of the property.
        ''' </summary>
        Public Shared Fk_TipoContratoME As String = "FK_TipoContratoME"
        Public Shared Fk_EscolaMISI As String = "FK_EscolaMISI"
        Public Shared EscolaPrivada As String = "EscolaPrivada"
        Public Shared CodigoServicoCPME As String = "CodigoServicoCPME"
        Public Shared NIFRepresentanteLegal As String = "NIFRepresentanteLegal"
        Public Shared FicheiroDGT_Codigo As String = "FicheiroDGT_Codigo"
        Public Shared FicheiroDGT_Balcao As String = "FicheiroDGT_Balcao"
        Public Shared FicheiroDGT_ContaEmissora As String = "FicheiroDGT_ContaEmissora"
        ''' <summary>
        ''' IBAN is all caps, while the property is Iban.
        ''' </summary>
        Public Shared Iban As String = "IBAN"
        ''' <summary>
        ''' SWIFT_BIC is all caps, while the property is Swift_Bic.
        ''' </summary>
        Public Shared Swift_Bic As String = "SWIFT_BIC"
        Public Shared EmailParaVencimentos As String = "EmailParaVencimentos"
        ''' <summary>
        ''' Each of the 60 columns added in GetTableSchema has exactly one field here, and this one
        ''' matches the last Add.
        ''' </summary>
        Public Shared CodSIOE As String = "CodSIOE"
    End Structure
#End Region


End Class
End Namespace
