Option Explicit On
Option Strict On
Imports System
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
''' <summary>
''' ActiveRecord class which wraps the FicheiroSSValoresLOG table.
''' </summary>
<Serializable()> _
Public Class FicheiroSSValoresLOG
    Inherits ActiveRecord(Of FicheiroSSValoresLOG)
#Region "Constructors"
    ''' <summary>
    ''' The schema has to be built before SetDefaults runs, because defaults are applied to the
    ''' columns it describes. MarkNew comes last so Save treats the item as an insert.
    ''' </summary>
    Public Sub New()
        ' Runs first because the defaults that follow are applied to the column list, and the
        ' first object created in the process is the one that builds it. Each later object passes
        ' straight through the IsSchemaInitialized guard.
        SetSQLProps()
        ' Goes through the private InitSetDefaults wrapper, as the keyID and column-name
        ' constructors also do. Only the Boolean constructor skips it.
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. With False no
    ''' defaults are applied at all; with True ForceDefaults applies them. Either way the item is
    ''' marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' Example: New(False) gives an item with the schema built and IsNew set but no defaults
        ' applied, so each column stays as the base class leaves it until a property assigns it.
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Private wrapper that gives three constructors one shared call path to SetDefaults: the
    ''' parameterless one, the keyID one and the column-name one.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID. Defaults are applied before the load, after
    ''' the schema is built.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' The schema is built before the load so that the key column, PK_FicheiroSSValoresLOG, is
        ' described by the time LoadByKey looks it up.
        SetSQLProps()
        InitSetDefaults()
        ' keyID is typed Object, but the key column is Int32, so pass an Integer. New(7) reads the
        ' row whose PK_FicheiroSSValoresLOG is 7 into this item. What the item holds when no row
        ' matches is decided by LoadByKey.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column. columnName should be one of the Columns strings, such as
    ''' Columns.Fk_Pessoal.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        ' Same schema step as the other constructors, so the column named by columnName is already
        ' described when LoadByParam runs.
        SetSQLProps()
        InitSetDefaults()
        ' columnName is compared as a database column name, so use the Columns strings:
        ' Columns.Fk_Pessoal supplies FK_Pessoal with its upper-case prefix. Example:
        ' New(Columns.Mes, 3) loads by a Mes value of 3.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first. GetTableSchema does nothing once IsSchemaInitialized is
    ''' true, so repeated calls are cheap.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' Shared, so the Shared Schema property can call it before any instance exists. It only
        ' delegates to the private GetTableSchema, which holds both the build and its guard.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first access when BaseSchema is still Nothing. This lets CreateQuery
    ''' and the typed column accessors work before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema is class-wide state, shared by every instance and by the Shared typed
            ' column properties. GetTableSchema assigns it only after all 36 columns have been
            ' added.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            ' After the first build this returns the schema assigned by GetTableSchema, so every
            ' caller works from the same column collection.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Describes all 36 columns in a fixed order and registers the table with the provider. Both
    ''' uses of the provider name below must name the same configured provider.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Once the build has run, each later call from a constructor or from Schema skips
        ' everything down to End If.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("FicheiroSSValoresLOG", TableType.[Table], DataService.GetInstance("SubSonicProviderVencimentosP"))
            ' The collection starts empty, so the key column added first takes index 0 and
            ' DeletedBy, added last, takes index 35.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkFicheiroSSValoresLOG As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Position 0 and the only key column. It is auto-increment and not nullable, so
            ' inserts never supply it; the database assigns it.
            colvarPkFicheiroSSValoresLOG.ColumnName = "PK_FicheiroSSValoresLOG"
            ' Int32 matches the Integer type of the Pk_FicheiroSSValoresLOG property, which reads
            ' the column with GetColumnValue(Of Integer).
            colvarPkFicheiroSSValoresLOG.DataType = DbType.Int32
            ' Every non-text column in this method has MaxLength 0. Only the AnsiString columns
            ' carry a length: 255, 50 or 250.
            colvarPkFicheiroSSValoresLOG.MaxLength = 0
            colvarPkFicheiroSSValoresLOG.AutoIncrement = True
            colvarPkFicheiroSSValoresLOG.IsNullable = False
            ' This is the only column in the method with IsPrimaryKey True, so both LoadByKey in
            ' the keyID constructor and the key that Update sets refer to it.
            colvarPkFicheiroSSValoresLOG.IsPrimaryKey = True
            colvarPkFicheiroSSValoresLOG.IsForeignKey = False
            colvarPkFicheiroSSValoresLOG.IsReadOnly = False
            ' After this Add the collection holds one column, the key, at index 0.
            schema.Columns.Add(colvarPkFicheiroSSValoresLOG)

            ' Each block below appends one column. Its position becomes the index used by the
            ' matching typed column property, so new columns belong at the end.
            Dim colvarTipoLog As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' TipoLog takes index 1, the position TipoLogColumn reads.
            colvarTipoLog.ColumnName = "TipoLog"
            colvarTipoLog.DataType = DbType.AnsiString
            ' AnsiString is a non-Unicode string type. 255 is the declared maximum length, the
            ' same as NomeBeneficiario and Utilizador.
            colvarTipoLog.MaxLength = 255
            colvarTipoLog.AutoIncrement = False
            ' This column and every later one set IsNullable True. The key is the only one of the
            ' 36 columns declared not nullable.
            colvarTipoLog.IsNullable = True
            colvarTipoLog.IsPrimaryKey = False
            colvarTipoLog.IsForeignKey = False
            colvarTipoLog.IsReadOnly = False
            schema.Columns.Add(colvarTipoLog)

            Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The FK_ columns are declared with IsForeignKey False, so this schema records no link
            ' to another table. Each is a plain nullable Int32.
            colvarFkEscola.ColumnName = "FK_Escola"
            ' Int32 at index 2, the position Fk_EscolaColumn reads. The Fk_Escola property reads
            ' it as Integer? so that a NULL can be detected.
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            schema.Columns.Add(colvarFkEscola)

            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Ano sits at index 3 as a plain Int32. Nothing in the schema or in the Ano property
            ' limits the range, so any Integer is accepted.
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            schema.Columns.Add(colvarAno)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Mes sits at index 4. Neither this declaration nor the Mes setter restricts it to 1
            ' through 12.
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            schema.Columns.Add(colvarMes)

            Dim colvarFkFicheiroSS As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' FK_FicheiroSS takes index 5. The next column, FK_FicheiroSSValores, takes index 6.
            colvarFkFicheiroSS.ColumnName = "FK_FicheiroSS"
            colvarFkFicheiroSS.DataType = DbType.Int32
            colvarFkFicheiroSS.MaxLength = 0
            colvarFkFicheiroSS.AutoIncrement = False
            colvarFkFicheiroSS.IsNullable = True
            colvarFkFicheiroSS.IsPrimaryKey = False
            colvarFkFicheiroSS.IsForeignKey = False
            colvarFkFicheiroSS.IsReadOnly = False
            schema.Columns.Add(colvarFkFicheiroSS)

            Dim colvarFkFicheiroSSValores As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' FK_FicheiroSSValores is a separate column from FK_FicheiroSS, and nothing in this
            ' class keeps the two consistent with each other.
            colvarFkFicheiroSSValores.ColumnName = "FK_FicheiroSSValores"
            colvarFkFicheiroSSValores.DataType = DbType.Int32
            colvarFkFicheiroSSValores.MaxLength = 0
            colvarFkFicheiroSSValores.AutoIncrement = False
            colvarFkFicheiroSSValores.IsNullable = True
            colvarFkFicheiroSSValores.IsPrimaryKey = False
            colvarFkFicheiroSSValores.IsForeignKey = False
            colvarFkFicheiroSSValores.IsReadOnly = False
            schema.Columns.Add(colvarFkFicheiroSSValores)

            Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' FK_Pessoal takes index 7. This is the database name that Columns.Fk_Pessoal supplies
            ' to the two-argument constructor.
            colvarFkPessoal.ColumnName = "FK_Pessoal"
            colvarFkPessoal.DataType = DbType.Int32
            colvarFkPessoal.MaxLength = 0
            colvarFkPessoal.AutoIncrement = False
            colvarFkPessoal.IsNullable = True
            colvarFkPessoal.IsPrimaryKey = False
            colvarFkPessoal.IsForeignKey = False
            colvarFkPessoal.IsReadOnly = False
            schema.Columns.Add(colvarFkPessoal)

            Dim colvarNomeBeneficiario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' NomeBeneficiario takes index 8, read by NomeBeneficiarioColumn.
            colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
            colvarNomeBeneficiario.DataType = DbType.AnsiString
            colvarNomeBeneficiario.MaxLength = 255
            colvarNomeBeneficiario.AutoIncrement = False
            colvarNomeBeneficiario.IsNullable = True
            colvarNomeBeneficiario.IsPrimaryKey = False
            colvarNomeBeneficiario.IsForeignKey = False
            colvarNomeBeneficiario.IsReadOnly = False
            schema.Columns.Add(colvarNomeBeneficiario)

            Dim colvarNumeroSS As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' NumeroSS takes index 9. Its property is a String, so it maps NULL to Nothing and
            ' needs no HasValue flag.
            colvarNumeroSS.ColumnName = "NumeroSS"
            colvarNumeroSS.DataType = DbType.AnsiString
            ' NumeroSS is text up to 50 characters rather than a number, so any leading zeros are
            ' kept as entered.
            colvarNumeroSS.MaxLength = 50
            colvarNumeroSS.AutoIncrement = False
            colvarNumeroSS.IsNullable = True
            colvarNumeroSS.IsPrimaryKey = False
            colvarNumeroSS.IsForeignKey = False
            colvarNumeroSS.IsReadOnly = False
            schema.Columns.Add(colvarNumeroSS)

            Dim colvarNumeroProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' NumeroProcesso takes index 10, between the text column NumeroSS and the Inicial
            ' group that starts at index 11.
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            ' NumeroProcesso, unlike NumeroSS, is an Int32 column. A NULL reads as 0 through its
            ' property.
            colvarNumeroProcesso.DataType = DbType.Int32
            colvarNumeroProcesso.MaxLength = 0
            colvarNumeroProcesso.AutoIncrement = False
            colvarNumeroProcesso.IsNullable = True
            colvarNumeroProcesso.IsPrimaryKey = False
            colvarNumeroProcesso.IsForeignKey = False
            colvarNumeroProcesso.IsReadOnly = False
            schema.Columns.Add(colvarNumeroProcesso)

            Dim colvarMesReferenciaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' MesReferenciaInicial takes index 11 and is stored as text of up to 50 characters.
            ' Nothing in this class ties it to the Int32 Ano and Mes columns at indexes 3 and 4.
            colvarMesReferenciaInicial.ColumnName = "MesReferenciaInicial"
            colvarMesReferenciaInicial.DataType = DbType.AnsiString
            colvarMesReferenciaInicial.MaxLength = 50
            colvarMesReferenciaInicial.AutoIncrement = False
            colvarMesReferenciaInicial.IsNullable = True
            colvarMesReferenciaInicial.IsPrimaryKey = False
            colvarMesReferenciaInicial.IsForeignKey = False
            colvarMesReferenciaInicial.IsReadOnly = False
            schema.Columns.Add(colvarMesReferenciaInicial)

            Dim colvarNaturezaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' NaturezaInicial at index 12 and Natureza at index 20 share the same declaration:
            ' AnsiString, up to 50 characters.
            colvarNaturezaInicial.ColumnName = "NaturezaInicial"
            colvarNaturezaInicial.DataType = DbType.AnsiString
            colvarNaturezaInicial.MaxLength = 50
            colvarNaturezaInicial.AutoIncrement = False
            colvarNaturezaInicial.IsNullable = True
            colvarNaturezaInicial.IsPrimaryKey = False
            colvarNaturezaInicial.IsForeignKey = False
            colvarNaturezaInicial.IsReadOnly = False
            schema.Columns.Add(colvarNaturezaInicial)

            Dim colvarSinalInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' SinalInicial at index 13 is text, so the value is held as characters and not as a
            ' number. No member of this class applies it to the numeric columns.
            colvarSinalInicial.ColumnName = "SinalInicial"
            colvarSinalInicial.DataType = DbType.AnsiString
            colvarSinalInicial.MaxLength = 50
            colvarSinalInicial.AutoIncrement = False
            colvarSinalInicial.IsNullable = True
            colvarSinalInicial.IsPrimaryKey = False
            colvarSinalInicial.IsForeignKey = False
            colvarSinalInicial.IsReadOnly = False
            schema.Columns.Add(colvarSinalInicial)

            ' Day counts are Double, so fractional values such as 15.5 days can be stored.
            Dim colvarNumeroDiasInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroDiasInicial.ColumnName = "NumeroDiasInicial"
            ' DbType.Double is binary floating point, so decimal fractions are held approximately.
            ' Compare amounts read back from these columns with a tolerance rather than with exact
            ' equality.
            colvarNumeroDiasInicial.DataType = DbType.[Double]
            colvarNumeroDiasInicial.MaxLength = 0
            colvarNumeroDiasInicial.AutoIncrement = False
            colvarNumeroDiasInicial.IsNullable = True
            colvarNumeroDiasInicial.IsPrimaryKey = False
            colvarNumeroDiasInicial.IsForeignKey = False
            colvarNumeroDiasInicial.IsReadOnly = False
            schema.Columns.Add(colvarNumeroDiasInicial)

            ' Each column ending in Inicial has a counterpart without the suffix further down, for
            ' example NumeroDiasInicial and NumeroDias. Both sets are separate columns in the same
            ' row.
            Dim colvarRemuneracao111ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRemuneracao111ValorInicial.ColumnName = "Remuneracao111ValorInicial"
            ' Remuneracao111ValorInicial takes index 15, and its counterpart Remuneracao111Valor
            ' takes index 23. The Inicial group runs from 11 to 18 and the unsuffixed group from
            ' 19 to 26, so each counterpart sits at the Inicial index plus 8. The 123 pair at 28
            ' and 29 is the exception.
            colvarRemuneracao111ValorInicial.DataType = DbType.[Double]
            colvarRemuneracao111ValorInicial.MaxLength = 0
            colvarRemuneracao111ValorInicial.AutoIncrement = False
            colvarRemuneracao111ValorInicial.IsNullable = True
            colvarRemuneracao111ValorInicial.IsPrimaryKey = False
            colvarRemuneracao111ValorInicial.IsForeignKey = False
            colvarRemuneracao111ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracao111ValorInicial)

            Dim colvarRemuneracao242ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Remuneracao242ValorInicial takes index 16 and pairs with Remuneracao242Valor at
            ' index 24, following the plus-8 spacing.
            colvarRemuneracao242ValorInicial.ColumnName = "Remuneracao242ValorInicial"
            colvarRemuneracao242ValorInicial.DataType = DbType.[Double]
            colvarRemuneracao242ValorInicial.MaxLength = 0
            colvarRemuneracao242ValorInicial.AutoIncrement = False
            colvarRemuneracao242ValorInicial.IsNullable = True
            colvarRemuneracao242ValorInicial.IsPrimaryKey = False
            colvarRemuneracao242ValorInicial.IsForeignKey = False
            colvarRemuneracao242ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracao242ValorInicial)

            Dim colvarRemuneracaoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' RemuneracaoInicial takes index 17. It is stored as given, and nothing in this class
            ' computes it from the 111, 242 or 123 amounts.
            colvarRemuneracaoInicial.ColumnName = "RemuneracaoInicial"
            colvarRemuneracaoInicial.DataType = DbType.[Double]
            colvarRemuneracaoInicial.MaxLength = 0
            colvarRemuneracaoInicial.AutoIncrement = False
            colvarRemuneracaoInicial.IsNullable = True
            colvarRemuneracaoInicial.IsPrimaryKey = False
            colvarRemuneracaoInicial.IsForeignKey = False
            colvarRemuneracaoInicial.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracaoInicial)

            Dim colvarTaxaFuncionarioInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' TaxaFuncionarioInicial takes index 18, the last of the Inicial group. The class
            ' applies no range or scale to it.
            colvarTaxaFuncionarioInicial.ColumnName = "TaxaFuncionarioInicial"
            colvarTaxaFuncionarioInicial.DataType = DbType.[Double]
            colvarTaxaFuncionarioInicial.MaxLength = 0
            colvarTaxaFuncionarioInicial.AutoIncrement = False
            colvarTaxaFuncionarioInicial.IsNullable = True
            colvarTaxaFuncionarioInicial.IsPrimaryKey = False
            colvarTaxaFuncionarioInicial.IsForeignKey = False
            colvarTaxaFuncionarioInicial.IsReadOnly = False
            schema.Columns.Add(colvarTaxaFuncionarioInicial)

            Dim colvarMesReferencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' MesReferencia takes index 19 and opens the unsuffixed group, which mirrors the
            ' Inicial group column for column through TaxaFuncionario at index 26.
            colvarMesReferencia.ColumnName = "MesReferencia"
            colvarMesReferencia.DataType = DbType.AnsiString
            colvarMesReferencia.MaxLength = 50
            colvarMesReferencia.AutoIncrement = False
            colvarMesReferencia.IsNullable = True
            colvarMesReferencia.IsPrimaryKey = False
            colvarMesReferencia.IsForeignKey = False
            colvarMesReferencia.IsReadOnly = False
            schema.Columns.Add(colvarMesReferencia)

            Dim colvarNatureza As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Natureza takes index 20, eight places after NaturezaInicial.
            colvarNatureza.ColumnName = "Natureza"
            colvarNatureza.DataType = DbType.AnsiString
            colvarNatureza.MaxLength = 50
            colvarNatureza.AutoIncrement = False
            colvarNatureza.IsNullable = True
            colvarNatureza.IsPrimaryKey = False
            colvarNatureza.IsForeignKey = False
            colvarNatureza.IsReadOnly = False
            schema.Columns.Add(colvarNatureza)

            Dim colvarSinal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Sinal takes index 21 and, like SinalInicial, is text of up to 50 characters.
            colvarSinal.ColumnName = "Sinal"
            colvarSinal.DataType = DbType.AnsiString
            colvarSinal.MaxLength = 50
            colvarSinal.AutoIncrement = False
            colvarSinal.IsNullable = True
            colvarSinal.IsPrimaryKey = False
            colvarSinal.IsForeignKey = False
            colvarSinal.IsReadOnly = False
            schema.Columns.Add(colvarSinal)

            Dim colvarNumeroDias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' NumeroDias takes index 22 and is a Double, like NumeroDiasInicial at index 14.
            colvarNumeroDias.ColumnName = "NumeroDias"
            colvarNumeroDias.DataType = DbType.[Double]
            colvarNumeroDias.MaxLength = 0
            colvarNumeroDias.AutoIncrement = False
            colvarNumeroDias.IsNullable = True
            colvarNumeroDias.IsPrimaryKey = False
            colvarNumeroDias.IsForeignKey = False
            colvarNumeroDias.IsReadOnly = False
            schema.Columns.Add(colvarNumeroDias)

            Dim colvarRemuneracao111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Remuneracao111Valor takes index 23, the counterpart of index 15.
            colvarRemuneracao111Valor.ColumnName = "Remuneracao111Valor"
            colvarRemuneracao111Valor.DataType = DbType.[Double]
            colvarRemuneracao111Valor.MaxLength = 0
            colvarRemuneracao111Valor.AutoIncrement = False
            colvarRemuneracao111Valor.IsNullable = True
            colvarRemuneracao111Valor.IsPrimaryKey = False
            colvarRemuneracao111Valor.IsForeignKey = False
            colvarRemuneracao111Valor.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracao111Valor)

            Dim colvarRemuneracao242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Remuneracao242Valor takes index 24, the counterpart of index 16.
            colvarRemuneracao242Valor.ColumnName = "Remuneracao242Valor"
            colvarRemuneracao242Valor.DataType = DbType.[Double]
            colvarRemuneracao242Valor.MaxLength = 0
            colvarRemuneracao242Valor.AutoIncrement = False
            colvarRemuneracao242Valor.IsNullable = True
            colvarRemuneracao242Valor.IsPrimaryKey = False
            colvarRemuneracao242Valor.IsForeignKey = False
            colvarRemuneracao242Valor.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracao242Valor)

            Dim colvarRemuneracao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Remuneracao takes index 25. Like RemuneracaoInicial, it is stored as given and is
            ' not derived from the separate amount columns anywhere in this class.
            colvarRemuneracao.ColumnName = "Remuneracao"
            colvarRemuneracao.DataType = DbType.[Double]
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = False
            colvarRemuneracao.IsNullable = True
            colvarRemuneracao.IsPrimaryKey = False
            colvarRemuneracao.IsForeignKey = False
            colvarRemuneracao.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracao)

            Dim colvarTaxaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' TaxaFuncionario takes index 26 and closes the mirrored group.
            colvarTaxaFuncionario.ColumnName = "TaxaFuncionario"
            colvarTaxaFuncionario.DataType = DbType.[Double]
            colvarTaxaFuncionario.MaxLength = 0
            colvarTaxaFuncionario.AutoIncrement = False
            colvarTaxaFuncionario.IsNullable = True
            colvarTaxaFuncionario.IsPrimaryKey = False
            colvarTaxaFuncionario.IsForeignKey = False
            colvarTaxaFuncionario.IsReadOnly = False
            schema.Columns.Add(colvarTaxaFuncionario)

            Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Utilizador takes index 27, the last column before the 123 pair.
            colvarUtilizador.ColumnName = "Utilizador"
            colvarUtilizador.DataType = DbType.AnsiString
            colvarUtilizador.MaxLength = 255
            colvarUtilizador.AutoIncrement = False
            colvarUtilizador.IsNullable = True
            colvarUtilizador.IsPrimaryKey = False
            colvarUtilizador.IsForeignKey = False
            colvarUtilizador.IsReadOnly = False
            schema.Columns.Add(colvarUtilizador)

            ' The 123 pair is added after Utilizador rather than beside the 111 and 242 columns.
            ' Their typed indexes, 28 and 29, follow this position, not the name grouping.
            Dim colvarRemuneracao123ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRemuneracao123ValorInicial.ColumnName = "Remuneracao123ValorInicial"
            ' A Double, like the 111 and 242 amounts, and nullable like them.
            colvarRemuneracao123ValorInicial.DataType = DbType.[Double]
            colvarRemuneracao123ValorInicial.MaxLength = 0
            colvarRemuneracao123ValorInicial.AutoIncrement = False
            colvarRemuneracao123ValorInicial.IsNullable = True
            colvarRemuneracao123ValorInicial.IsPrimaryKey = False
            colvarRemuneracao123ValorInicial.IsForeignKey = False
            colvarRemuneracao123ValorInicial.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracao123ValorInicial)

            Dim colvarRemuneracao123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Remuneracao123Valor takes index 29, directly after its Inicial counterpart at 28.
            ' This pair therefore breaks the plus-8 spacing the other pairs follow.
            colvarRemuneracao123Valor.ColumnName = "Remuneracao123Valor"
            colvarRemuneracao123Valor.DataType = DbType.[Double]
            colvarRemuneracao123Valor.MaxLength = 0
            colvarRemuneracao123Valor.AutoIncrement = False
            colvarRemuneracao123Valor.IsNullable = True
            colvarRemuneracao123Valor.IsPrimaryKey = False
            colvarRemuneracao123Valor.IsForeignKey = False
            colvarRemuneracao123Valor.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracao123Valor)

            ' The audit columns are all nullable. Their DateTime properties read 1900-01-01 for
            ' NULL.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' CreatedOn takes index 30 and starts the six audit columns, which alternate DateTime
            ' and AnsiString through DeletedBy at index 35.
            colvarCreatedOn.DataType = DbType.[DateTime]
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' CreatedBy takes index 31.
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' CreatedBy, ModifiedBy and DeletedBy allow 250 characters, while Utilizador allows
            ' 255.
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' ModifiedOn takes index 32 and follows the same DateTime declaration as CreatedOn.
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.[DateTime]
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' ModifiedBy takes index 33.
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' DeletedOn takes index 34. A non-NULL value is just a stored date, and nothing in
            ' this class hides or filters rows by it.
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.[DateTime]
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' DeletedBy takes index 35, the last column added.
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            ' After this Add the collection holds 36 columns, which matches the typed column
            ' indexes 0 through 35.
            schema.Columns.Add(colvarDeletedBy)

            ' Keeps the built schema for this class, then registers it with the provider under the
            ' table name so queries can resolve the table by that name.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FicheiroSSValoresLOG", schema)
        End If
    End Sub

    ''' <summary>
    ''' Reading Schema here makes sure the table is described before the query is built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call returns a new Query object, so conditions added to one query do not carry over
        ' to the next.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' The XML attribute name uses Pk_ casing while the database column is PK_. XML names and
    ''' column names are independent of each other.
    ''' </summary>
    <XmlAttribute("Pk_FicheiroSSValoresLOG")> _
    Public Property Pk_FicheiroSSValoresLOG() As Integer
        Get
            ' The key column is not nullable, so this property has no HasValue companion.
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroSSValoresLOG)
        End Get
        Set(value As Integer)
            ' Update pairs this assignment with IsNew = False, so that Save targets the row with
            ' this key rather than inserting.
            SetColumnValue(Columns.Pk_FicheiroSSValoresLOG, value)
        End Set
    End Property

    ''' <summary>
    ''' Each XML attribute name in this region equals its property name. These differ from the
    ''' database column names only for the PK_ and FK_ columns.
    ''' </summary>
    <XmlAttribute("TipoLog")> _
    Public Property TipoLog() As String
        Get
            ' String columns map NULL straight to Nothing, so they need no HasValue companion.
            Return GetColumnValue(Of String)(Columns.TipoLog)
        End Get
        Set(value As String)
            ' Nothing passes straight through to SetColumnValue, the same value the HasValue
            ' setters use to clear a column.
            SetColumnValue(Columns.TipoLog, value)
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute is Fk_Escola, while Columns.Fk_Escola supplies the database spelling
    ''' FK_Escola for the value lookup.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' NULL reads as 0, so a stored 0 and a NULL look the same through this property.
            ' Fk_EscolaHasValue tells them apart. The setter always writes a value, never NULL.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not prop.HasValue Then
                Return 0
            Else
                ' Any stored value is returned as it is, including negative numbers. Only NULL is
                ' replaced.
                Return prop.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
    ''' <summary>
    ''' XmlIgnore keeps this flag out of serialized XML, so only the value attribute is written.
    ''' After a round trip through XML a NULL comes back as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As [Boolean]
        Get
            ' Reads the column as Integer? a second time rather than going through Fk_Escola,
            ' because that getter has already turned NULL into 0.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Escola) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            ' False writes NULL. True writes 0 only when the column is currently NULL, so it never
            ' overwrites a value: an Fk_Escola of 12 stays 12.
            If Not value Then
                ' Passing Nothing to SetColumnValue is how every HasValue setter in this class
                ' clears its column.
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is Nothing Then
                ' Worked case: with Fk_Escola NULL, setting Fk_EscolaHasValue to True stores 0.
                ' The Fk_Escola getter still returns 0, but Fk_EscolaHasValue now returns True.
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Ano follows the Fk_Escola pattern: a getter that maps NULL to 0, a setter that writes its
    ''' value as given, and a HasValue pair that is left out of XML.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' Ano uses the same NULL-to-0 rule. AnoHasValue is the way to see a missing year.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Integer)
            ' Setting Ano to 0 stores 0, not NULL. Only AnoHasValue = False clears the column.
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    ''' <summary>
    ''' Because this flag is not serialized, a NULL Ano is written to XML as 0 and is read back as a
    ''' stored 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoHasValue() As [Boolean]
        Get
            ' True only when the column holds a value. A stored 0 and a stored 5 both give True.
            Return If(GetColumnValue(Of Integer?)(Columns.Ano) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                ' After this call Ano reads 0 and AnoHasValue reads False.
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf value And GetColumnValue(Of Integer?)(Columns.Ano) Is Nothing Then
                ' Reached only when the column is NULL, so an existing year is never replaced.
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            ' Mes also reads 0 for NULL. Check MesHasValue rather than testing for 0.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Integer)
            ' Writes Mes as given. Values such as 0 or 13 are stored unchanged, because no range
            ' check is made here.
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property MesHasValue() As [Boolean]
        Get
            ' The only reliable test for a missing month, because the Mes getter returns 0 for
            ' NULL.
            Return If(GetColumnValue(Of Integer?)(Columns.Mes) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And GetColumnValue(Of Integer?)(Columns.Mes) Is Nothing Then
                ' A Mes of 3 stays 3 when MesHasValue is set to True. Only a NULL Mes becomes 0.
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_FicheiroSS")> _
    Public Property Fk_FicheiroSS() As Integer
        Get
            ' A NULL FK_FicheiroSS reads 0. Fk_FicheiroSSHasValue tells a missing link from a
            ' stored 0.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSS)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Integer)
            ' Writing 0 here makes Fk_FicheiroSSHasValue read True, even though the getter gives
            ' the same 0 it gives for NULL.
            SetColumnValue(Columns.Fk_FicheiroSS, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_FicheiroSSHasValue() As [Boolean]
        Get
            ' Tests the raw Integer? value, since the getter above cannot show a NULL.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSS) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                ' Clears the link. Fk_FicheiroSS then reads 0 and Fk_FicheiroSSHasValue reads
                ' False.
                SetColumnValue(Columns.Fk_FicheiroSS, Nothing)
            ElseIf value And GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSS) Is Nothing Then
                SetColumnValue(Columns.Fk_FicheiroSS, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_FicheiroSSValores")> _
    Public Property Fk_FicheiroSSValores() As Integer
        Get
            ' Same NULL-to-0 rule for FK_FicheiroSSValores.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSSValores)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Integer)
            ' Stores the value as given, including 0, which then counts as present for
            ' Fk_FicheiroSSValoresHasValue.
            SetColumnValue(Columns.Fk_FicheiroSSValores, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_FicheiroSSValoresHasValue() As [Boolean]
        Get
            ' Same raw read as the other HasValue getters: True for any stored integer, False only
            ' for NULL.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSSValores) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                ' Setting Fk_FicheiroSSValoresHasValue to False is the only way in this class to
                ' make this column NULL again, because the Integer setter cannot take Nothing.
                SetColumnValue(Columns.Fk_FicheiroSSValores, Nothing)
            ElseIf value And GetColumnValue(Of Integer?)(Columns.Fk_FicheiroSSValores) Is Nothing Then
                SetColumnValue(Columns.Fk_FicheiroSSValores, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            ' Same NULL-to-0 rule for FK_Pessoal. Fk_PessoalHasValue tells the cases apart.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Integer)
            ' Stores the given person id. A later Fk_PessoalHasValue = True leaves that id in
            ' place.
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                ' Writes NULL. The Fk_Pessoal getter then reports 0.
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value And GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NomeBeneficiario")> _
    Public Property NomeBeneficiario() As String
        Get
            ' Strings come back exactly as stored, with NULL as Nothing. No trimming happens here,
            ' and no check against the 255-character limit declared in the schema.
            Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
        End Get
        Set(value As String)
            SetColumnValue(Columns.NomeBeneficiario, value)
        End Set
    End Property

    <XmlAttribute("NumeroSS")> _
    Public Property NumeroSS() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroSS)
        End Get
        Set(value As String)
            ' NumeroSS is written as given. The 50-character limit exists only in the schema
            ' declaration.
            SetColumnValue(Columns.NumeroSS, value)
        End Set
    End Property

    <XmlAttribute("NumeroProcesso")> _
    Public Property NumeroProcesso() As Integer
        Get
            ' NumeroProcesso reads 0 for NULL as well.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Integer)
            ' Stores the process number as given. 0 here is a real value, as far as
            ' NumeroProcessoHasValue is concerned.
            SetColumnValue(Columns.NumeroProcesso, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property NumeroProcessoHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.NumeroProcesso) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                ' Clears NumeroProcesso, which the getter then shows as 0.
                SetColumnValue(Columns.NumeroProcesso, Nothing)
            ElseIf value And GetColumnValue(Of Integer?)(Columns.NumeroProcesso) Is Nothing Then
                SetColumnValue(Columns.NumeroProcesso, 0)
            End If
        End Set
    End Property

    <XmlAttribute("MesReferenciaInicial")> _
    Public Property MesReferenciaInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.MesReferenciaInicial)
        End Get
        Set(value As String)
            ' Text is stored as given. Nothing here parses or checks the month format.
            SetColumnValue(Columns.MesReferenciaInicial, value)
        End Set
    End Property

    <XmlAttribute("NaturezaInicial")> _
    Public Property NaturezaInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.NaturezaInicial)
        End Get
        Set(value As String)
            ' No validation is made against Natureza or any fixed set of values.
            SetColumnValue(Columns.NaturezaInicial, value)
        End Set
    End Property

    <XmlAttribute("SinalInicial")> _
    Public Property SinalInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.SinalInicial)
        End Get
        Set(value As String)
            ' Stored as text, with no conversion to a number or check on its content.
            SetColumnValue(Columns.SinalInicial, value)
        End Set
    End Property

    <XmlAttribute("NumeroDiasInicial")> _
    Public Property NumeroDiasInicial() As Double
        Get
            ' Double columns also read 0 for NULL. A NumeroDiasInicial of 0 may mean zero days or
            ' no value, and NumeroDiasInicialHasValue decides which.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.NumeroDiasInicial)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Double)
            ' A fractional value such as 15.5 is stored unchanged. No rounding happens in this
            ' setter.
            SetColumnValue(Columns.NumeroDiasInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property NumeroDiasInicialHasValue() As [Boolean]
        Get
            ' Reads Double? directly, because NumeroDiasInicial returns 0 for both NULL and a
            ' stored zero.
            Return If(GetColumnValue(Of Double?)(Columns.NumeroDiasInicial) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                ' Clears the initial day count. NumeroDiasInicial then reads 0 and
                ' NumeroDiasInicialHasValue reads False.
                SetColumnValue(Columns.NumeroDiasInicial, Nothing)
            ElseIf value And GetColumnValue(Of Double?)(Columns.NumeroDiasInicial) Is Nothing Then
                SetColumnValue(Columns.NumeroDiasInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao111ValorInicial")> _
    Public Property Remuneracao111ValorInicial() As Double
        Get
            ' Reads 0 for NULL. Remuneracao111ValorInicialHasValue separates a zero amount from a
            ' missing one.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Double)
            ' A negative amount is written as given. Nothing here checks the sign, and the sign
            ' text in SinalInicial is not consulted.
            SetColumnValue(Columns.Remuneracao111ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao111ValorInicialHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                ' Makes the initial 111 amount NULL again, the only way to do so through this
                ' class.
                SetColumnValue(Columns.Remuneracao111ValorInicial, Nothing)
            ElseIf value And GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial) Is Nothing Then
                SetColumnValue(Columns.Remuneracao111ValorInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao242ValorInicial")> _
    Public Property Remuneracao242ValorInicial() As Double
        Get
            ' Same NULL-to-0 rule for the initial 242 amount.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Double)
            ' Stores the initial 242 amount as given, so a 0 passed here counts as present.
            SetColumnValue(Columns.Remuneracao242ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao242ValorInicialHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                ' Clears the initial 242 amount to NULL.
                SetColumnValue(Columns.Remuneracao242ValorInicial, Nothing)
            ElseIf value And GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial) Is Nothing Then
                SetColumnValue(Columns.Remuneracao242ValorInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("RemuneracaoInicial")> _
    Public Property RemuneracaoInicial() As Double
        Get
            ' Same NULL-to-0 rule for RemuneracaoInicial.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoInicial)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Double)
            ' Stored as given, independent of the separate amounts recorded in the same row.
            SetColumnValue(Columns.RemuneracaoInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property RemuneracaoInicialHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.RemuneracaoInicial) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                SetColumnValue(Columns.RemuneracaoInicial, Nothing)
            ElseIf value And GetColumnValue(Of Double?)(Columns.RemuneracaoInicial) Is Nothing Then
                ' Reached only for a NULL column, which it turns into a stored 0 without touching
                ' an existing total.
                SetColumnValue(Columns.RemuneracaoInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("TaxaFuncionarioInicial")> _
    Public Property TaxaFuncionarioInicial() As Double
        Get
            ' A NULL rate reads 0, indistinguishable from a zero rate without
            ' TaxaFuncionarioInicialHasValue.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Double)
            ' The rate is written as given. The class applies no range or scale check.
            SetColumnValue(Columns.TaxaFuncionarioInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property TaxaFuncionarioInicialHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                SetColumnValue(Columns.TaxaFuncionarioInicial, Nothing)
            ElseIf value And GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial) Is Nothing Then
                ' Turns a NULL initial rate into a stored 0. Any existing rate is left alone.
                SetColumnValue(Columns.TaxaFuncionarioInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("MesReferencia")> _
    Public Property MesReferencia() As String
        Get
            Return GetColumnValue(Of String)(Columns.MesReferencia)
        End Get
        Set(value As String)
            ' Written as given, independently of MesReferenciaInicial.
            SetColumnValue(Columns.MesReferencia, value)
        End Set
    End Property

    <XmlAttribute("Natureza")> _
    Public Property Natureza() As String
        Get
            Return GetColumnValue(Of String)(Columns.Natureza)
        End Get
        Set(value As String)
            ' Stored as text without validation, like NaturezaInicial.
            SetColumnValue(Columns.Natureza, value)
        End Set
    End Property

    <XmlAttribute("Sinal")> _
    Public Property Sinal() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sinal)
        End Get
        Set(value As String)
            ' Stored as text and never applied to the amounts in this class.
            SetColumnValue(Columns.Sinal, value)
        End Set
    End Property

    <XmlAttribute("NumeroDias")> _
    Public Property NumeroDias() As Double
        Get
            ' NumeroDias reads 0 for NULL, like its Inicial counterpart.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Double)
            ' A fractional count is stored unchanged, as with NumeroDiasInicial.
            SetColumnValue(Columns.NumeroDias, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property NumeroDiasHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.NumeroDias) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                ' Clears the day count to NULL. The NumeroDias getter then returns 0.
                SetColumnValue(Columns.NumeroDias, Nothing)
            ElseIf value And GetColumnValue(Of Double?)(Columns.NumeroDias) Is Nothing Then
                SetColumnValue(Columns.NumeroDias, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao111Valor")> _
    Public Property Remuneracao111Valor() As Double
        Get
            ' Same NULL-to-0 rule for the changed 111 amount.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Double)
            ' Stored as given. This amount and Remuneracao111ValorInicial are written separately
            ' and never compared here.
            SetColumnValue(Columns.Remuneracao111Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao111ValorHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Remuneracao111Valor) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                ' Clears the 111 amount. Remuneracao111Valor then reads 0 and
                ' Remuneracao111ValorHasValue reads False.
                SetColumnValue(Columns.Remuneracao111Valor, Nothing)
            ElseIf value And GetColumnValue(Of Double?)(Columns.Remuneracao111Valor) Is Nothing Then
                SetColumnValue(Columns.Remuneracao111Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao242Valor")> _
    Public Property Remuneracao242Valor() As Double
        Get
            ' Same NULL-to-0 rule for the changed 242 amount.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Double)
            ' Stored as given. A 0 here counts as present for Remuneracao242ValorHasValue.
            SetColumnValue(Columns.Remuneracao242Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao242ValorHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Remuneracao242Valor) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                ' Clears the 242 amount to NULL.
                SetColumnValue(Columns.Remuneracao242Valor, Nothing)
            ElseIf value And GetColumnValue(Of Double?)(Columns.Remuneracao242Valor) Is Nothing Then
                SetColumnValue(Columns.Remuneracao242Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao")> _
    Public Property Remuneracao() As Double
        Get
            ' Remuneracao reads 0 for NULL.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Double)
            ' Written as given. Nothing in this class recomputes it from the other amounts.
            SetColumnValue(Columns.Remuneracao, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property RemuneracaoHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Remuneracao) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                SetColumnValue(Columns.Remuneracao, Nothing)
            ElseIf value And GetColumnValue(Of Double?)(Columns.Remuneracao) Is Nothing Then
                ' Only a NULL total becomes 0. A stored total stays as it is.
                SetColumnValue(Columns.Remuneracao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("TaxaFuncionario")> _
    Public Property TaxaFuncionario() As Double
        Get
            ' TaxaFuncionario reads 0 for NULL. Use TaxaFuncionarioHasValue before treating it as
            ' a real rate.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Double)
            ' The rate is written without any range check.
            SetColumnValue(Columns.TaxaFuncionario, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property TaxaFuncionarioHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.TaxaFuncionario) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                ' Clears the rate. TaxaFuncionario then returns 0, and only
                ' TaxaFuncionarioHasValue shows it is missing.
                SetColumnValue(Columns.TaxaFuncionario, Nothing)
            ElseIf value And GetColumnValue(Of Double?)(Columns.TaxaFuncionario) Is Nothing Then
                SetColumnValue(Columns.TaxaFuncionario, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Utilizador")> _
    Public Property Utilizador() As String
        Get
            Return GetColumnValue(Of String)(Columns.Utilizador)
        End Get
        Set(value As String)
            ' A plain stored column. Insert and Update fill it from their varUtilizador argument,
            ' not from the name they pass to Save.
            SetColumnValue(Columns.Utilizador, value)
        End Set
    End Property

    <XmlAttribute("Remuneracao123ValorInicial")> _
    Public Property Remuneracao123ValorInicial() As Double
        Get
            ' Same NULL-to-0 rule for the initial 123 amount.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Double)
            ' Stored as given, with the same rules as the 111 and 242 initial amounts.
            SetColumnValue(Columns.Remuneracao123ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao123ValorInicialHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                SetColumnValue(Columns.Remuneracao123ValorInicial, Nothing)
            ElseIf value And GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial) Is Nothing Then
                ' Turns a NULL initial 123 amount into 0 and leaves any stored amount in place.
                SetColumnValue(Columns.Remuneracao123ValorInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao123Valor")> _
    Public Property Remuneracao123Valor() As Double
        Get
            ' Same NULL-to-0 rule for the changed 123 amount.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123Valor)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Double)
            ' Written as given, independently of Remuneracao123ValorInicial.
            SetColumnValue(Columns.Remuneracao123Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao123ValorHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Remuneracao123Valor) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                SetColumnValue(Columns.Remuneracao123Valor, Nothing)
            ElseIf value And GetColumnValue(Of Double?)(Columns.Remuneracao123Valor) Is Nothing Then
                ' Reached only when the column is NULL, so an existing 123 amount is kept.
                SetColumnValue(Columns.Remuneracao123Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A NULL date reads as 1 January 1900, not DateTime.MinValue. Test CreatedOnHasValue
            ' rather than comparing against that date.
            Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not prop.HasValue Then
                ' Built anew on each NULL read, with DateTimeKind Unspecified.
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(value As DateTime)
            ' Any DateTime is written, DateTime.MinValue included. The 1900 date appears only on
            ' reads of NULL and in CreatedOnHasValue.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As [Boolean]
        Get
            ' Reads the raw DateTime?, because the getter returns 1900-01-01 for NULL, which looks
            ' like a real date.
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            ' False writes NULL. True on a NULL column stores 1900-01-01, the same value the
            ' getter already returns for NULL. The getter's result stays the same, but HasValue
            ' turns true.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                ' Worked case: with CreatedOn NULL, setting CreatedOnHasValue to True stores
                ' 1900-01-01. A later CreatedOnHasValue read gives True.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            ' Written as given. Insert and Update fill it from varCreatedBy.
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Same NULL rule as CreatedOn: reads as 1900-01-01, and ModifiedOnHasValue tells a
            ' real value from a missing one.
            Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(value As DateTime)
            ' Written as given. A caller of Update decides the value through varModifiedOn.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As [Boolean]
        Get
            ' True for any stored date, including a stored 1900-01-01.
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                ' Stores the same 1900 date the getter shows for NULL, but the column is now
                ' non-NULL.
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            ' Written as given, from varModifiedBy in Insert and Update.
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' DeletedOn follows the same rule. A row with no deletion date still returns
            ' 1900-01-01 here, so check DeletedOnHasValue.
            Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(value As DateTime)
            ' Any date written here makes DeletedOnHasValue read True.
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As [Boolean]
        Get
            ' The test to use before treating a row as having a deletion date.
            Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn) IsNot Nothing, True, False)
        End Get
        Set(value As [Boolean])
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing Then
                ' Only a NULL DeletedOn is replaced. An existing deletion date is kept.
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            ' Written as given. Insert and Update fill it from varDeletedBy.
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

    '''<summary>
    ''' Inserts a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Insert(varTipoLog As String, varFk_Escola As Integer, varAno As Integer, varMes As Integer, varFk_FicheiroSS As Integer, varFk_FicheiroSSValores As Integer, varFk_Pessoal As Integer, _
                              varNomeBeneficiario As String, varNumeroSS As String, varNumeroProcesso As Integer, varMesReferenciaInicial As String, varNaturezaInicial As String, varSinalInicial As String, _
                              varNumeroDiasInicial As Double, varRemuneracao111ValorInicial As Double, varRemuneracao242ValorInicial As Double, varRemuneracaoInicial As Double, _
                              varTaxaFuncionarioInicial As Double, varMesReferencia As String, varNatureza As String, varSinal As String, varNumeroDias As Double, varRemuneracao111Valor As Double, _
                              varRemuneracao242Valor As Double, varRemuneracao As Double, varTaxaFuncionario As Double, varUtilizador As String, varRemuneracao123ValorInicial As Double, _
                              varRemuneracao123Valor As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, _
                              varDeletedOn As DateTime, varDeletedBy As String)
        ' The parameterless constructor applies SetDefaults and marks the item new, so Save
        ' inserts. The key is never assigned because the PK column is auto-increment and the
        ' database supplies it.
        Dim item As New FicheiroSSValoresLOG()

        ' TipoLog is the first of 35 assignments, one for each non-key column, so no column keeps
        ' a value set by SetDefaults.
        item.TipoLog = varTipoLog

        ' Integer arguments cannot carry NULL. A caller meaning "no school" stores 0, and after
        ' this insert Fk_EscolaHasValue reads true.
        item.Fk_Escola = varFk_Escola

        ' Ano and Mes are written as given, and a 0 becomes a stored 0.
        item.Ano = varAno

        item.Mes = varMes

        ' The three link columns are set from plain Integers, so each ends up non-NULL after this
        ' insert.
        item.Fk_FicheiroSS = varFk_FicheiroSS

        item.Fk_FicheiroSSValores = varFk_FicheiroSSValores

        item.Fk_Pessoal = varFk_Pessoal

        ' A Nothing string reaches SetColumnValue unchanged, as with the string properties
        ' elsewhere.
        item.NomeBeneficiario = varNomeBeneficiario

        item.NumeroSS = varNumeroSS

        ' An Integer argument, so NumeroProcessoHasValue reads True on the inserted item.
        item.NumeroProcesso = varNumeroProcesso

        item.MesReferenciaInicial = varMesReferenciaInicial

        item.NaturezaInicial = varNaturezaInicial

        item.SinalInicial = varSinalInicial

        ' Each Double argument is stored as given. A 0 here makes the matching HasValue flag read
        ' True, not False.
        item.NumeroDiasInicial = varNumeroDiasInicial

        item.Remuneracao111ValorInicial = varRemuneracao111ValorInicial

        item.Remuneracao242ValorInicial = varRemuneracao242ValorInicial

        item.RemuneracaoInicial = varRemuneracaoInicial

        item.TaxaFuncionarioInicial = varTaxaFuncionarioInicial

        ' The unsuffixed group is filled from separate arguments, so the caller supplies both the
        ' Inicial and unsuffixed values.
        item.MesReferencia = varMesReferencia

        item.Natureza = varNatureza

        item.Sinal = varSinal

        item.NumeroDias = varNumeroDias

        item.Remuneracao111Valor = varRemuneracao111Valor

        item.Remuneracao242Valor = varRemuneracao242Valor

        item.Remuneracao = varRemuneracao

        item.TaxaFuncionario = varTaxaFuncionario

        ' Utilizador is an ordinary column set from the argument. It is separate from the user
        ' name passed to Save below.
        item.Utilizador = varUtilizador

        ' The 123 pair comes after Utilizador in the parameter list too, matching its place in the
        ' schema.
        item.Remuneracao123ValorInicial = varRemuneracao123ValorInicial

        item.Remuneracao123Valor = varRemuneracao123Valor

        ' The audit dates are typed DateTime here, so this method never leaves them NULL. They
        ' take whatever the caller passes.
        item.CreatedOn = varCreatedOn

        ' CreatedBy is taken from the argument. It does not come from the user name passed to Save
        ' below.
        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' DeletedOn receives a DateTime argument, so an inserted row always carries some deletion
        ' date. A caller wanting an undeleted row has no way to pass NULL here.
        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Outside a web request HttpContext.Current is Nothing, so the name comes from the thread
        ' principal instead. This lets the same method run from non-web code. The chosen name is
        ' what gets passed to Save as the acting user.
        If HttpContext.Current IsNot Nothing Then
            ' Inside a request, the name passed to Save is the request user's Identity.Name.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' Outside a request, Thread.CurrentPrincipal supplies the identity whose name is
            ' passed to Save.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    '''<summary>
    ''' Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(varPk_FicheiroSSValoresLOG As Integer, varTipoLog As String, varFk_Escola As Integer, varAno As Integer, varMes As Integer, varFk_FicheiroSS As Integer, varFk_FicheiroSSValores As Integer, varFk_Pessoal As Integer, _
                             varNomeBeneficiario As String, varNumeroSS As String, varNumeroProcesso As Integer, varMesReferenciaInicial As String, varNaturezaInicial As String, _
                             varSinalInicial As String, varNumeroDiasInicial As Double, varRemuneracao111ValorInicial As Double, varRemuneracao242ValorInicial As Double, varRemuneracaoInicial As Double, _
                             varTaxaFuncionarioInicial As Double, varMesReferencia As String, varNatureza As String, varSinal As String, varNumeroDias As Double, varRemuneracao111Valor As Double, _
                             varRemuneracao242Valor As Double, varRemuneracao As Double, varTaxaFuncionario As Double, varUtilizador As String, varRemuneracao123ValorInicial As Double, varRemuneracao123Valor As Double, _
                             varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        ' Update builds a fresh object rather than loading the row, so every column is written
        ' from the arguments. The integer, double and date parameters are non-nullable value
        ' types, so this method can never set one of those nullable columns back to NULL. Passing
        ' 0 writes 0.
        Dim item As New FicheiroSSValoresLOG()

        ' The key is the only argument that selects which row is updated. It must name an existing
        ' row.
        item.Pk_FicheiroSSValoresLOG = varPk_FicheiroSSValoresLOG

        ' Overwrites TipoLog with the argument. Stored values are not merged in, because the row
        ' is never read.
        item.TipoLog = varTipoLog

        ' As in Insert, the integer link columns are always written, so an Update call leaves each
        ' of them non-NULL.
        item.Fk_Escola = varFk_Escola

        item.Ano = varAno

        item.Mes = varMes

        item.Fk_FicheiroSS = varFk_FicheiroSS

        item.Fk_FicheiroSSValores = varFk_FicheiroSSValores

        item.Fk_Pessoal = varFk_Pessoal

        ' A Nothing argument is passed to SetColumnValue for the string columns, the value the
        ' HasValue setters use to clear a column.
        item.NomeBeneficiario = varNomeBeneficiario

        item.NumeroSS = varNumeroSS

        item.NumeroProcesso = varNumeroProcesso

        item.MesReferenciaInicial = varMesReferenciaInicial

        item.NaturezaInicial = varNaturezaInicial

        item.SinalInicial = varSinalInicial

        ' Each Double is written as given. Passing 0 replaces a stored amount with 0.
        item.NumeroDiasInicial = varNumeroDiasInicial

        item.Remuneracao111ValorInicial = varRemuneracao111ValorInicial

        item.Remuneracao242ValorInicial = varRemuneracao242ValorInicial

        item.RemuneracaoInicial = varRemuneracaoInicial

        item.TaxaFuncionarioInicial = varTaxaFuncionarioInicial

        item.MesReferencia = varMesReferencia

        item.Natureza = varNatureza

        item.Sinal = varSinal

        item.NumeroDias = varNumeroDias

        item.Remuneracao111Valor = varRemuneracao111Valor

        item.Remuneracao242Valor = varRemuneracao242Valor

        item.Remuneracao = varRemuneracao

        item.TaxaFuncionario = varTaxaFuncionario

        ' Utilizador is replaced by the argument, like every other column.
        item.Utilizador = varUtilizador

        item.Remuneracao123ValorInicial = varRemuneracao123ValorInicial

        item.Remuneracao123Valor = varRemuneracao123Valor

        ' The creation and deletion audit values are assigned from the arguments like every other
        ' column. A caller that wants to keep the stored creation values has to pass them back in.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        ' ModifiedOn is whatever the caller passes. Nothing in this method fills in the current
        ' time.
        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' A DateTime argument, so after an update DeletedOn always holds a date.
        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' The parameterless constructor marked this item new. Clearing the flag makes Save update
        ' the row whose key was set above instead of inserting another row.
        item.IsNew = False

        ' The user is resolved the same way as in Insert: the request user inside a web request,
        ' the thread principal otherwise.
        If HttpContext.Current IsNot Nothing Then
            ' Same resolution as Insert: the request user's name when a request is present.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' The thread principal's name is used when there is no HttpContext.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Typed Columns"
    Public Shared ReadOnly Property Pk_FicheiroSSValoresLOGColumn() As TableSchema.TableColumn
        Get
            ' The typed column accessors fetch by position, so they depend on the order of the
            ' Columns.Add calls in GetTableSchema. Index 0 is the key and 35 is DeletedBy.
            ' Inserting or reordering a column there shifts every index after it.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
        Get
            ' Each typed column getter reads through Schema, so the first one called builds the
            ' schema if no instance has been created yet. Index 1 must stay TipoLog.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            ' Index 2, FK_Escola. These positions match the Add order in GetTableSchema: 0 key, 1
            ' TipoLog, 2 FK_Escola.
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            ' Index 3, Ano.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            ' Index 4, Mes.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FicheiroSSColumn() As TableSchema.TableColumn
        Get
            ' Index 5, FK_FicheiroSS. The next getter reads FK_FicheiroSSValores at index 6.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FicheiroSSValoresColumn() As TableSchema.TableColumn
        Get
            ' Index 6, FK_FicheiroSSValores.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            ' Index 7, FK_Pessoal.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
        Get
            ' Index 8, NomeBeneficiario.
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroSSColumn() As TableSchema.TableColumn
        Get
            ' Index 9, NumeroSS.
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
        Get
            ' Index 10, NumeroProcesso, the last column before the Inicial group.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property MesReferenciaInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 11 starts the Inicial group. Its counterpart MesReferenciaColumn reads 11 + 8
            ' = 19.
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property NaturezaInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 12. Its counterpart NaturezaColumn reads 20.
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property SinalInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 13. Its counterpart SinalColumn reads 21.
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDiasInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 14. Its counterpart NumeroDiasColumn reads 22.
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao111ValorInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 15. Its counterpart Remuneracao111ValorColumn reads 23.
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao242ValorInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 16. Its counterpart Remuneracao242ValorColumn reads 24.
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 17. Its counterpart RemuneracaoColumn reads 25.
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaFuncionarioInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 18, the last of the Inicial group. Its counterpart TaxaFuncionarioColumn reads
            ' 26.
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property MesReferenciaColumn() As TableSchema.TableColumn
        Get
            ' Index 19, the first unsuffixed column.
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property NaturezaColumn() As TableSchema.TableColumn
        Get
            ' Index 20, Natureza.
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property SinalColumn() As TableSchema.TableColumn
        Get
            ' Index 21, Sinal.
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDiasColumn() As TableSchema.TableColumn
        Get
            ' Index 22, NumeroDias.
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao111ValorColumn() As TableSchema.TableColumn
        Get
            ' Index 23, Remuneracao111Valor.
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao242ValorColumn() As TableSchema.TableColumn
        Get
            ' Index 24, Remuneracao242Valor.
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
        Get
            ' Index 25, Remuneracao.
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaFuncionarioColumn() As TableSchema.TableColumn
        Get
            ' Index 26, TaxaFuncionario, the last of the mirrored group.
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
        Get
            ' Index 27, Utilizador.
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao123ValorInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 28 is the 123 initial column, placed after Utilizador in the schema order.
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao123ValorColumn() As TableSchema.TableColumn
        Get
            ' Index 29, one place after its Inicial counterpart rather than eight.
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 30 begins the audit columns.
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            ' Index 31, CreatedBy.
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 32, ModifiedOn.
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 33, ModifiedBy.
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 34, DeletedOn.
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Last index, 35. Another column would need index 36 here and a matching Add at the
            ' end of GetTableSchema.
            Return Schema.Columns(35)
        End Get
    End Property
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These strings must match the ColumnName values in GetTableSchema exactly, including the
    ''' upper-case PK_ and FK_ prefixes, even though the member names use Pk_ and Fk_. Every
    ''' property looks up its value by one of these strings, so renaming a column means changing
    ''' both places.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member. Every other member
        ''' here is Shared, so this field exists only to meet that rule.
        ''' </summary>
        Dim x As Int32
        ''' <summary>
        ''' Matches the ColumnName added at index 0. This string is also what
        ''' Pk_FicheiroSSValoresLOG passes to GetColumnValue and SetColumnValue.
        ''' </summary>
        Public Shared Pk_FicheiroSSValoresLOG As String = "PK_FicheiroSSValoresLOG"
        ''' <summary>
        ''' The Columns members and their strings are identical for every column without a PK_ or
        ''' FK_ prefix, TipoLog included.
        ''' </summary>
        Public Shared TipoLog As String = "TipoLog"
        ''' <summary>
        ''' Upper-case FK_ here, Fk_ in the member name, and Fk_Escola as the XML attribute.
        ''' </summary>
        Public Shared Fk_Escola As String = "FK_Escola"
        ''' <summary>
        ''' Used by the Ano property, its HasValue pair, and any load by this column.
        ''' </summary>
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        ''' <summary>
        ''' Must equal the ColumnName at index 5 exactly, including FK_.
        ''' </summary>
        Public Shared Fk_FicheiroSS As String = "FK_FicheiroSS"
        ''' <summary>
        ''' Must equal the ColumnName at index 6 exactly, including FK_.
        ''' </summary>
        Public Shared Fk_FicheiroSSValores As String = "FK_FicheiroSSValores"
        ''' <summary>
        ''' The value the two-argument constructor receives when a caller passes Columns.Fk_Pessoal.
        ''' </summary>
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared NomeBeneficiario As String = "NomeBeneficiario"
        Public Shared NumeroSS As String = "NumeroSS"
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        Public Shared MesReferenciaInicial As String = "MesReferenciaInicial"
        Public Shared NaturezaInicial As String = "NaturezaInicial"
        Public Shared SinalInicial As String = "SinalInicial"
        ''' <summary>
        ''' Shared by NumeroDiasInicial and NumeroDiasInicialHasValue, so a rename here reaches
        ''' both.
        ''' </summary>
        Public Shared NumeroDiasInicial As String = "NumeroDiasInicial"
        Public Shared Remuneracao111ValorInicial As String = "Remuneracao111ValorInicial"
        Public Shared Remuneracao242ValorInicial As String = "Remuneracao242ValorInicial"
        Public Shared RemuneracaoInicial As String = "RemuneracaoInicial"
        Public Shared TaxaFuncionarioInicial As String = "TaxaFuncionarioInicial"
        Public Shared MesReferencia As String = "MesReferencia"
        Public Shared Natureza As String = "Natureza"
        Public Shared Sinal As String = "Sinal"
        ''' <summary>
        ''' Shared by NumeroDias and NumeroDiasHasValue.
        ''' </summary>
        Public Shared NumeroDias As String = "NumeroDias"
        Public Shared Remuneracao111Valor As String = "Remuneracao111Valor"
        Public Shared Remuneracao242Valor As String = "Remuneracao242Valor"
        Public Shared Remuneracao As String = "Remuneracao"
        Public Shared TaxaFuncionario As String = "TaxaFuncionario"
        ''' <summary>
        ''' The Utilizador column name. It has no link to the user name passed to Save.
        ''' </summary>
        Public Shared Utilizador As String = "Utilizador"
        ''' <summary>
        ''' Listed after Utilizador, in the same order as the schema.
        ''' </summary>
        Public Shared Remuneracao123ValorInicial As String = "Remuneracao123ValorInicial"
        Public Shared Remuneracao123Valor As String = "Remuneracao123Valor"
        ''' <summary>
        ''' Both CreatedOn and CreatedOnHasValue read and write through this string.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' Both DeletedOn and DeletedOnHasValue use this string.
        ''' </summary>
        Public Shared DeletedOn As String = "DeletedOn"
        ''' <summary>
        ''' The last column string, matching index 35 in the schema.
        ''' </summary>
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure
#End Region
End Class
End Namespace
