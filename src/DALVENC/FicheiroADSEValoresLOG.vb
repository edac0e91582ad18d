Option Explicit On
Option Strict On
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Threading
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
' Class for Table - FicheiroADSEValoresLOG

<Serializable()> _
Public Class FicheiroADSEValoresLOG
    Inherits ActiveRecord(Of FicheiroADSEValoresLOG)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' SetSQLProps runs first in every constructor so the shared schema exists before defaults are
    ''' applied or a row is loaded. MarkNew makes the first Save an insert.
    ''' </summary>
    Public Sub New()
    ' Building the schema comes first because the default and load steps that follow act on this
    ' class's columns. SetSQLProps builds the table only while the schema is uninitialized, so
    ' from the second construction onward this call finds the cached table and returns.
    SetSQLProps()
    ' InitSetDefaults does nothing but call SetDefaults. The three constructors that use it
    ' therefore apply defaults identically, and a change made inside InitSetDefaults reaches all
    ' three.
    InitSetDefaults()
    ' MarkNew is the last step, so a record from this constructor is flagged new with its defaults
    ' already in place. Static Update and static Insert both start from this constructor, and
    ' Update then sets IsNew to False itself.
    MarkNew()
    End Sub

    ''' <summary>
    ''' This constructor never calls InitSetDefaults. With False, neither default step runs. With
    ''' True, ForceDefaults is used instead of SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults as Boolean)
	    ' This is the same first step as in the other constructors. Once any constructor has run,
	    ' Schema and every XxxColumn accessor can be used without building anything further.
	    SetSQLProps()
        ' The argument only decides whether ForceDefaults runs. MarkNew follows on both paths, so
        ' New(True) and New(False) both give records that Save treats as new.
        If (useDatabaseDefaults) Then
            ForceDefaults()
        End If
		MarkNew()
    End Sub

	''' <summary>
	''' This private helper has three callers: New(), New(keyID) and New(columnName, columnValue).
	''' Keeping the SetDefaults call in one place means those three constructors cannot drift apart
	''' in how they apply defaults.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub

    ''' <summary>
    ''' Loads the row whose PK_FicheiroADSEValoresLOG equals keyID. MarkNew is not called, so a
    ''' later Save on a loaded row updates it.
    ''' </summary>
    Public Sub New(ByVal keyID AS Object)
	    ' The schema is built before LoadByKey, so the key column PK_FicheiroADSEValoresLOG is
	    ' defined when the row is looked up by keyID.
	    SetSQLProps()
		' Defaults are applied before the load, in the same order New() uses, so the load is the
		' last step that writes column values on this record.
		InitSetDefaults()
        ' keyID is typed Object, so any value compiles here. The key column is declared Int32, so
        ' an Integer such as 42 is the value that matches it.
        LoadByKey(keyID)
    End Sub

	''' <summary>
	''' columnName must be a database column name, such as Columns.Nif ("NIF"), not the property
	''' name.
	''' </summary>
	Public Sub New(ByVal columnName as String, ByVal columnValue as Object)
	    ' The schema-first step is needed here as well, because columnName is resolved against the
	    ' columns defined in GetTableSchema.
	    SetSQLProps()
		InitSetDefaults()
        ' Any column can be matched, for example New(Columns.Ano, 2020). When several rows share
        ' the value, LoadByParam decides which one the record ends up holding; this constructor
        ' adds no rule of its own.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' The method is Protected and Shared so the constructors and the Schema getter share one entry
    ''' point. It only forwards to GetTableSchema, which holds the once-only check.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first use, so it can be read before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
            ' BaseSchema stays Nothing only until the first build. After that, this getter returns
            ' the cached table without calling anything else.
            If BaseSchema Is Nothing
                ' Building through SetSQLProps keeps a single build path. A schema built from
                ' here, before any instance exists, is therefore the same table a constructor
                ' would build.
                SetSQLProps()
            End If
            ' CreateQuery and every XxxColumn accessor read from this returned table, which is why
            ' they all work without an instance of the class.
            Return BaseSchema
		End Get
	End Property

	''' <summary>
	''' The method is Shared, so the one table definition belongs to the type and every
	''' FicheiroADSEValoresLOG record reads the same BaseSchema.
	''' </summary>
	Private Shared Sub GetTableSchema()
        ' The schema is built once. Later calls find it initialized and reuse BaseSchema. The
        ' order of the Columns.Add calls below is the order Schema.Columns is indexed by.
        If (Not IsSchemaInitialized) Then
        'Schema declaration
        Dim tblSchema As TableSchema.Table = New TableSchema.Table("FicheiroADSEValoresLOG", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
		' A fresh collection is needed before the Columns.Add calls. Each Add appends, so the
		' first column added becomes index 0 and each later one takes the next index.
		tblSchema.Columns = New TableSchema.TableColumnCollection
        ' The table is addressed in the dbo schema. A table under another schema name would not be
        ' found through this definition.
        tblSchema.SchemaName = "dbo"
        'columns

		Dim colvarPkFicheiroADSEValoresLOG As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' This spelling, with upper-case PK, is the same string held in
			' Columns.Pk_FicheiroADSEValoresLOG, which the Pk property passes to GetColumnValue
			' and SetColumnValue.
			colvarPkFicheiroADSEValoresLOG.ColumnName = "PK_FicheiroADSEValoresLOG"
			' Int32 allows keys up to 2,147,483,647. The Pk property reads and writes the value as
			' Integer, the matching VB type, so no conversion happens on either side.
			colvarPkFicheiroADSEValoresLOG.DataType = DbType.Int32
			' Every fixed-size column in this table, whether Int32, Double or DateTime, gets
			' MaxLength 0. Only the AnsiString columns declare a length.
			colvarPkFicheiroADSEValoresLOG.MaxLength = 0
			' The database assigns the key. Insert never sets it, and Update must be given it.
			colvarPkFicheiroADSEValoresLOG.AutoIncrement = True
			' The key is the only column declared not nullable, which is why
			' Pk_FicheiroADSEValoresLOG is the only numeric property without a HasValue partner.
			colvarPkFicheiroADSEValoresLOG.IsNullable = False
			' IsPrimaryKey marks the column that New(keyID) loads by and that static Update fills
			' from its first argument, varPk_FicheiroADSEValoresLOG.
			colvarPkFicheiroADSEValoresLOG.IsPrimaryKey = True
			colvarPkFicheiroADSEValoresLOG.IsForeignKey = False
			colvarPkFicheiroADSEValoresLOG.IsReadOnly = False
			' This is the first Add, so the column is Schema.Columns(0), the index that
			' Pk_FicheiroADSEValoresLOGColumn returns.
			tblSchema.Columns.Add(colvarPkFicheiroADSEValoresLOG)

        Dim colvarTipoLog As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarTipoLog.ColumnName = "TipoLog"
        ' AnsiString is non-Unicode text, unlike DbType.String. Every text column in this table
        ' uses AnsiString, from TipoLog through DeletedBy.
        colvarTipoLog.DataType = DbType.AnsiString
        ' TipoLog allows 255 characters. The TipoLog setter passes the string straight to
        ' SetColumnValue, so nothing in this class trims it or checks its length before Save.
        colvarTipoLog.MaxLength = 255
        colvarTipoLog.AutoIncrement = False
        ' Every column except the key is nullable. The typed getters map NULL to 0, or to
        ' 1900-01-01 for dates, and the HasValue properties expose the real state.
        colvarTipoLog.IsNullable = True
        colvarTipoLog.IsPrimaryKey = False
        colvarTipoLog.IsForeignKey = False
        colvarTipoLog.IsReadOnly = False
        ' This is the second Add, index 1, the position TipoLogColumn reads.
        tblSchema.Columns.Add(colvarTipoLog)

        Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarFk_Escola.ColumnName = "FK_Escola"
        ' FK_Escola is Int32, the same type as the key column, and its property exposes it as
        ' Integer.
        colvarFk_Escola.DataType = DbType.Int32
        colvarFk_Escola.MaxLength = 0
        colvarFk_Escola.AutoIncrement = False
        colvarFk_Escola.IsNullable = True
        colvarFk_Escola.IsPrimaryKey = False
        ' The FK_ columns are declared with IsForeignKey False, so the schema carries no relation
        ' for them. Nothing here checks that an FK_Escola value exists elsewhere.
        colvarFk_Escola.IsForeignKey = False
        colvarFk_Escola.IsReadOnly = False
        ' FK_Escola is index 2. Ano and Mes come next at 3 and 4, so FK_Escola is separated from
        ' the other three FK_ columns, which sit at 5 to 7.
        tblSchema.Columns.Add(colvarFk_Escola)

        Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarAno.ColumnName = "Ano"
        ' Ano is a plain Int32. No range is checked anywhere in this class, so Ano = -1 or Ano =
        ' 99999 is stored as given.
        colvarAno.DataType = DbType.Int32
        colvarAno.MaxLength = 0
        colvarAno.AutoIncrement = False
        colvarAno.IsNullable = True
        colvarAno.IsPrimaryKey = False
        colvarAno.IsForeignKey = False
        colvarAno.IsReadOnly = False
        ' Index 3, the position AnoColumn reads.
        tblSchema.Columns.Add(colvarAno)

        Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarMes.ColumnName = "Mes"
        ' Mes is a separate Int32 with no range check, so Mes = 13 is stored as given. Nothing in
        ' this class ties its value to Ano.
        colvarMes.DataType = DbType.Int32
        colvarMes.MaxLength = 0
        colvarMes.AutoIncrement = False
        colvarMes.IsNullable = True
        colvarMes.IsPrimaryKey = False
        colvarMes.IsForeignKey = False
        colvarMes.IsReadOnly = False
        ' Mes is index 4. The AnoMes columns further down are text rather than Int32, and nothing
        ' here derives them from Ano and Mes or checks them against these two.
        tblSchema.Columns.Add(colvarMes)

        Dim colvarFk_FicheiroADSE As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarFk_FicheiroADSE.ColumnName = "FK_FicheiroADSE"
        ' FK_FicheiroADSE and FK_FicheiroADSEValores differ only by the Valores suffix, and both
        ' map to Integer properties. Mixing the two up therefore compiles without any warning.
        colvarFk_FicheiroADSE.DataType = DbType.Int32
        colvarFk_FicheiroADSE.MaxLength = 0
        colvarFk_FicheiroADSE.AutoIncrement = False
        colvarFk_FicheiroADSE.IsNullable = True
        colvarFk_FicheiroADSE.IsPrimaryKey = False
        colvarFk_FicheiroADSE.IsForeignKey = False
        colvarFk_FicheiroADSE.IsReadOnly = False
        ' Index 5, the position Fk_FicheiroADSEColumn reads.
        tblSchema.Columns.Add(colvarFk_FicheiroADSE)

        Dim colvarFk_FicheiroADSEValores As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarFk_FicheiroADSEValores.ColumnName = "FK_FicheiroADSEValores"
        colvarFk_FicheiroADSEValores.DataType = DbType.Int32
        colvarFk_FicheiroADSEValores.MaxLength = 0
        colvarFk_FicheiroADSEValores.AutoIncrement = False
        colvarFk_FicheiroADSEValores.IsNullable = True
        colvarFk_FicheiroADSEValores.IsPrimaryKey = False
        colvarFk_FicheiroADSEValores.IsForeignKey = False
        colvarFk_FicheiroADSEValores.IsReadOnly = False
        ' Index 6, directly after FK_FicheiroADSE.
        tblSchema.Columns.Add(colvarFk_FicheiroADSEValores)

        Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarFk_Pessoal.ColumnName = "FK_Pessoal"
        colvarFk_Pessoal.DataType = DbType.Int32
        colvarFk_Pessoal.MaxLength = 0
        colvarFk_Pessoal.AutoIncrement = False
        colvarFk_Pessoal.IsNullable = True
        colvarFk_Pessoal.IsPrimaryKey = False
        colvarFk_Pessoal.IsForeignKey = False
        colvarFk_Pessoal.IsReadOnly = False
        ' Index 7, the last of the FK_ columns. NomeBeneficiario follows at 8.
        tblSchema.Columns.Add(colvarFk_Pessoal)

        Dim colvarNomeBeneficiario As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
        colvarNomeBeneficiario.DataType = DbType.AnsiString
        ' This is the same 255-character limit as TipoLog and Utilizador.
        colvarNomeBeneficiario.MaxLength = 255
        colvarNomeBeneficiario.AutoIncrement = False
        colvarNomeBeneficiario.IsNullable = True
        colvarNomeBeneficiario.IsPrimaryKey = False
        colvarNomeBeneficiario.IsForeignKey = False
        colvarNomeBeneficiario.IsReadOnly = False
        ' Index 8.
        tblSchema.Columns.Add(colvarNomeBeneficiario)

        Dim colvarNumeroProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarNumeroProcesso.ColumnName = "NumeroProcesso"
        ' NumeroProcesso is Int32, while the four identifiers after it are text. A process number
        ' therefore loses any leading zeros: "007" converted to Integer is stored as 7.
        colvarNumeroProcesso.DataType = DbType.Int32
        colvarNumeroProcesso.MaxLength = 0
        colvarNumeroProcesso.AutoIncrement = False
        colvarNumeroProcesso.IsNullable = True
        colvarNumeroProcesso.IsPrimaryKey = False
        colvarNumeroProcesso.IsForeignKey = False
        colvarNumeroProcesso.IsReadOnly = False
        ' Index 9, the last numeric column before the four text identifiers.
        tblSchema.Columns.Add(colvarNumeroProcesso)

        Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        ' The database name is upper-case NIF, while the property is Nif. Columns.Nif holds "NIF"
        ' and is what links the two.
        colvarNif.ColumnName = "NIF"
        colvarNif.DataType = DbType.AnsiString
        ' NIF, NUB, NCGA and NISS are text of declared length 50, so leading zeros in these
        ' identifiers are kept as typed.
        colvarNif.MaxLength = 50
        colvarNif.AutoIncrement = False
        colvarNif.IsNullable = True
        colvarNif.IsPrimaryKey = False
        colvarNif.IsForeignKey = False
        colvarNif.IsReadOnly = False
        ' Index 10, the first of the four text identifiers at 10 to 13.
        tblSchema.Columns.Add(colvarNif)

        Dim colvarNub As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarNub.ColumnName = "NUB"
        ' This is the same AnsiString type as NIF, so NUB values are not converted to numbers
        ' either.
        colvarNub.DataType = DbType.AnsiString
        ' Fifty characters is the same limit as NIF, NCGA and NISS.
        colvarNub.MaxLength = 50
        colvarNub.AutoIncrement = False
        colvarNub.IsNullable = True
        colvarNub.IsPrimaryKey = False
        colvarNub.IsForeignKey = False
        colvarNub.IsReadOnly = False
        ' Index 11.
        tblSchema.Columns.Add(colvarNub)

        Dim colvarNcga As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarNcga.ColumnName = "NCGA"
        ' The database name is upper-case NCGA, while the property and XML attribute use Ncga.
        colvarNcga.DataType = DbType.AnsiString
        colvarNcga.MaxLength = 50
        colvarNcga.AutoIncrement = False
        colvarNcga.IsNullable = True
        colvarNcga.IsPrimaryKey = False
        colvarNcga.IsForeignKey = False
        colvarNcga.IsReadOnly = False
        ' Index 12.
        tblSchema.Columns.Add(colvarNcga)

        Dim colvarNiss As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarNiss.ColumnName = "NISS"
        ' The database name is upper-case NISS, matched by the string held in Columns.Niss.
        colvarNiss.DataType = DbType.AnsiString
        colvarNiss.MaxLength = 50
        colvarNiss.AutoIncrement = False
        colvarNiss.IsNullable = True
        colvarNiss.IsPrimaryKey = False
        colvarNiss.IsForeignKey = False
        colvarNiss.IsReadOnly = False
        ' Index 13, closing the identifier group.
        tblSchema.Columns.Add(colvarNiss)

        Dim colvarAnoMesReceita As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarAnoMesReceita.ColumnName = "AnoMesReceita"
        ' AnoMesReceita is free text, so two spellings of the same period, such as "2020-01" and
        ' "202001", are both accepted and compare as different strings.
        colvarAnoMesReceita.DataType = DbType.AnsiString
        colvarAnoMesReceita.MaxLength = 50
        colvarAnoMesReceita.AutoIncrement = False
        colvarAnoMesReceita.IsNullable = True
        colvarAnoMesReceita.IsPrimaryKey = False
        colvarAnoMesReceita.IsForeignKey = False
        colvarAnoMesReceita.IsReadOnly = False
        ' Index 14, the last column before the Inicial group.
        tblSchema.Columns.Add(colvarAnoMesReceita)

        Dim colvarTipoMovimentoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarTipoMovimentoInicial.ColumnName = "TipoMovimentoInicial"
        ' The Inicial fields start here at index 15 and run to 28. The fields with the same names
        ' minus Inicial follow at 29 to 42 in the same order, so each such pair is exactly 14
        ' indexes apart.
        colvarTipoMovimentoInicial.DataType = DbType.Int32
        colvarTipoMovimentoInicial.MaxLength = 0
        colvarTipoMovimentoInicial.AutoIncrement = False
        colvarTipoMovimentoInicial.IsNullable = True
        colvarTipoMovimentoInicial.IsPrimaryKey = False
        colvarTipoMovimentoInicial.IsForeignKey = False
        colvarTipoMovimentoInicial.IsReadOnly = False
        ' Index 15, paired with TipoMovimento at 29.
        tblSchema.Columns.Add(colvarTipoMovimentoInicial)

        Dim colvarAnoMesReporteInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarAnoMesReporteInicial.ColumnName = "AnoMesReporteInicial"
        ' This is text of length 50, the same shape as its counterpart AnoMesReporte.
        colvarAnoMesReporteInicial.DataType = DbType.AnsiString
        colvarAnoMesReporteInicial.MaxLength = 50
        colvarAnoMesReporteInicial.AutoIncrement = False
        colvarAnoMesReporteInicial.IsNullable = True
        colvarAnoMesReporteInicial.IsPrimaryKey = False
        colvarAnoMesReporteInicial.IsForeignKey = False
        colvarAnoMesReporteInicial.IsReadOnly = False
        ' Index 16, paired with AnoMesReporte at 30.
        tblSchema.Columns.Add(colvarAnoMesReporteInicial)

        Dim colvarTipoTransferenciaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarTipoTransferenciaInicial.ColumnName = "TipoTransferenciaInicial"
        ' This is an Int32, like TipoMovimentoInicial. Both are stored as whatever Integer the
        ' caller gives, because no list of allowed values is checked in this class.
        colvarTipoTransferenciaInicial.DataType = DbType.Int32
        colvarTipoTransferenciaInicial.MaxLength = 0
        colvarTipoTransferenciaInicial.AutoIncrement = False
        colvarTipoTransferenciaInicial.IsNullable = True
        colvarTipoTransferenciaInicial.IsPrimaryKey = False
        colvarTipoTransferenciaInicial.IsForeignKey = False
        colvarTipoTransferenciaInicial.IsReadOnly = False
        ' Index 17, paired with TipoTransferencia at 31.
        tblSchema.Columns.Add(colvarTipoTransferenciaInicial)

        Dim colvarNIPCTransferenciaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarNIPCTransferenciaInicial.ColumnName = "NIPCTransferenciaInicial"
        ' NIPC values are AnsiString of length 50, like the identifiers at 10 to 13, so they stay
        ' text and are never converted to numbers.
        colvarNIPCTransferenciaInicial.DataType = DbType.AnsiString
        colvarNIPCTransferenciaInicial.MaxLength = 50
        colvarNIPCTransferenciaInicial.AutoIncrement = False
        colvarNIPCTransferenciaInicial.IsNullable = True
        colvarNIPCTransferenciaInicial.IsPrimaryKey = False
        colvarNIPCTransferenciaInicial.IsForeignKey = False
        colvarNIPCTransferenciaInicial.IsReadOnly = False
        ' Index 18, paired with NIPCTransferencia at 32.
        tblSchema.Columns.Add(colvarNIPCTransferenciaInicial)

        Dim colvarDataTransferenciaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarDataTransferenciaInicial.ColumnName = "DataTransferenciaInicial"
        ' Transfer dates are held as AnsiString of length 50, not as DateTime. Comparing or
        ' ordering them is textual, so "10/01" sorts before "9/01".
        colvarDataTransferenciaInicial.DataType = DbType.AnsiString
        ' Fifty characters is the same limit as the other text columns in this group.
        colvarDataTransferenciaInicial.MaxLength = 50
        colvarDataTransferenciaInicial.AutoIncrement = False
        colvarDataTransferenciaInicial.IsNullable = True
        colvarDataTransferenciaInicial.IsPrimaryKey = False
        colvarDataTransferenciaInicial.IsForeignKey = False
        colvarDataTransferenciaInicial.IsReadOnly = False
        ' Index 19, paired with DataTransferencia at 33.
        tblSchema.Columns.Add(colvarDataTransferenciaInicial)

        Dim colvarRemuneracao111ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao111ValorInicial.ColumnName = "Remuneracao111ValorInicial"
        ' Pay, deduction, contribution and rate values are DbType.Double, which is binary floating
        ' point. For example, 0.1 + 0.2 gives 0.30000000000000004, so two totals that should match
        ' can differ in the last digits.
        colvarRemuneracao111ValorInicial.DataType = DbType.Double
        colvarRemuneracao111ValorInicial.MaxLength = 0
        colvarRemuneracao111ValorInicial.AutoIncrement = False
        colvarRemuneracao111ValorInicial.IsNullable = True
        colvarRemuneracao111ValorInicial.IsPrimaryKey = False
        colvarRemuneracao111ValorInicial.IsForeignKey = False
        colvarRemuneracao111ValorInicial.IsReadOnly = False
        ' Index 20 is the first of nine Double columns at 20 to 28 that end in Inicial: three
        ' Remuneracao values, three Desconto values and three Contribuicao values.
        tblSchema.Columns.Add(colvarRemuneracao111ValorInicial)

        Dim colvarRemuneracao242ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao242ValorInicial.ColumnName = "Remuneracao242ValorInicial"
        ' The numbers 111 and 242, and the later 123, are part of the column names only. Nothing
        ' in this class computes with them or selects columns by them.
        colvarRemuneracao242ValorInicial.DataType = DbType.Double
        colvarRemuneracao242ValorInicial.MaxLength = 0
        colvarRemuneracao242ValorInicial.AutoIncrement = False
        colvarRemuneracao242ValorInicial.IsNullable = True
        colvarRemuneracao242ValorInicial.IsPrimaryKey = False
        colvarRemuneracao242ValorInicial.IsForeignKey = False
        colvarRemuneracao242ValorInicial.IsReadOnly = False
        ' Index 21.
        tblSchema.Columns.Add(colvarRemuneracao242ValorInicial)

        Dim colvarRemuneracaoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracaoInicial.ColumnName = "RemuneracaoInicial"
        ' RemuneracaoInicial carries no number, and nothing in this class computes it from
        ' Remuneracao111ValorInicial and Remuneracao242ValorInicial. Any relation among the three
        ' is left to callers.
        colvarRemuneracaoInicial.DataType = DbType.Double
        colvarRemuneracaoInicial.MaxLength = 0
        colvarRemuneracaoInicial.AutoIncrement = False
        colvarRemuneracaoInicial.IsNullable = True
        colvarRemuneracaoInicial.IsPrimaryKey = False
        colvarRemuneracaoInicial.IsForeignKey = False
        colvarRemuneracaoInicial.IsReadOnly = False
        ' Index 22, closing the first pay triple.
        tblSchema.Columns.Add(colvarRemuneracaoInicial)

        Dim colvarDesconto111ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarDesconto111ValorInicial.ColumnName = "Desconto111ValorInicial"
        ' Desconto111ValorInicial opens the deduction triple at 23 to 25. It has the same 111,
        ' 242, unnumbered shape as the pay triple at 20 to 22.
        colvarDesconto111ValorInicial.DataType = DbType.Double
        colvarDesconto111ValorInicial.MaxLength = 0
        colvarDesconto111ValorInicial.AutoIncrement = False
        colvarDesconto111ValorInicial.IsNullable = True
        colvarDesconto111ValorInicial.IsPrimaryKey = False
        colvarDesconto111ValorInicial.IsForeignKey = False
        colvarDesconto111ValorInicial.IsReadOnly = False
        ' Index 23.
        tblSchema.Columns.Add(colvarDesconto111ValorInicial)

        Dim colvarDesconto242ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarDesconto242ValorInicial.ColumnName = "Desconto242ValorInicial"
        colvarDesconto242ValorInicial.DataType = DbType.Double
        colvarDesconto242ValorInicial.MaxLength = 0
        colvarDesconto242ValorInicial.AutoIncrement = False
        colvarDesconto242ValorInicial.IsNullable = True
        colvarDesconto242ValorInicial.IsPrimaryKey = False
        colvarDesconto242ValorInicial.IsForeignKey = False
        colvarDesconto242ValorInicial.IsReadOnly = False
        ' Index 24.
        tblSchema.Columns.Add(colvarDesconto242ValorInicial)

        Dim colvarDescontoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarDescontoInicial.ColumnName = "DescontoInicial"
        ' DescontoInicial is index 25. Like RemuneracaoInicial, it is stored as given rather than
        ' summed here.
        colvarDescontoInicial.DataType = DbType.Double
        colvarDescontoInicial.MaxLength = 0
        colvarDescontoInicial.AutoIncrement = False
        colvarDescontoInicial.IsNullable = True
        colvarDescontoInicial.IsPrimaryKey = False
        colvarDescontoInicial.IsForeignKey = False
        colvarDescontoInicial.IsReadOnly = False
        ' Index 25.
        tblSchema.Columns.Add(colvarDescontoInicial)

        Dim colvarContribuicao111ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarContribuicao111ValorInicial.ColumnName = "Contribuicao111ValorInicial"
        ' The contribution triple at 26 to 28 closes the first block of Inicial Double columns.
        colvarContribuicao111ValorInicial.DataType = DbType.Double
        colvarContribuicao111ValorInicial.MaxLength = 0
        colvarContribuicao111ValorInicial.AutoIncrement = False
        colvarContribuicao111ValorInicial.IsNullable = True
        colvarContribuicao111ValorInicial.IsPrimaryKey = False
        colvarContribuicao111ValorInicial.IsForeignKey = False
        colvarContribuicao111ValorInicial.IsReadOnly = False
        ' Index 26.
        tblSchema.Columns.Add(colvarContribuicao111ValorInicial)

        Dim colvarContribuicao242ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarContribuicao242ValorInicial.ColumnName = "Contribuicao242ValorInicial"
        colvarContribuicao242ValorInicial.DataType = DbType.Double
        colvarContribuicao242ValorInicial.MaxLength = 0
        colvarContribuicao242ValorInicial.AutoIncrement = False
        colvarContribuicao242ValorInicial.IsNullable = True
        colvarContribuicao242ValorInicial.IsPrimaryKey = False
        colvarContribuicao242ValorInicial.IsForeignKey = False
        colvarContribuicao242ValorInicial.IsReadOnly = False
        ' Index 27.
        tblSchema.Columns.Add(colvarContribuicao242ValorInicial)

        Dim colvarContribuicaoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarContribuicaoInicial.ColumnName = "ContribuicaoInicial"
        colvarContribuicaoInicial.DataType = DbType.Double
        colvarContribuicaoInicial.MaxLength = 0
        colvarContribuicaoInicial.AutoIncrement = False
        colvarContribuicaoInicial.IsNullable = True
        colvarContribuicaoInicial.IsPrimaryKey = False
        colvarContribuicaoInicial.IsForeignKey = False
        colvarContribuicaoInicial.IsReadOnly = False
        ' Index 28. The other Inicial values, for the 123 columns, the entity columns and the two
        ' rates, are added much later, after Utilizador.
        tblSchema.Columns.Add(colvarContribuicaoInicial)

        Dim colvarTipoMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarTipoMovimento.ColumnName = "TipoMovimento"
        ' TipoMovimento at 29 is 15 + 14, the value paired with TipoMovimentoInicial.
        colvarTipoMovimento.DataType = DbType.Int32
        colvarTipoMovimento.MaxLength = 0
        colvarTipoMovimento.AutoIncrement = False
        colvarTipoMovimento.IsNullable = True
        colvarTipoMovimento.IsPrimaryKey = False
        colvarTipoMovimento.IsForeignKey = False
        colvarTipoMovimento.IsReadOnly = False
        ' Index 29.
        tblSchema.Columns.Add(colvarTipoMovimento)

        Dim colvarAnoMesReporte As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarAnoMesReporte.ColumnName = "AnoMesReporte"
        colvarAnoMesReporte.DataType = DbType.AnsiString
        colvarAnoMesReporte.MaxLength = 50
        colvarAnoMesReporte.AutoIncrement = False
        colvarAnoMesReporte.IsNullable = True
        colvarAnoMesReporte.IsPrimaryKey = False
        colvarAnoMesReporte.IsForeignKey = False
        colvarAnoMesReporte.IsReadOnly = False
        ' Index 30.
        tblSchema.Columns.Add(colvarAnoMesReporte)

        Dim colvarTipoTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarTipoTransferencia.ColumnName = "TipoTransferencia"
        colvarTipoTransferencia.DataType = DbType.Int32
        colvarTipoTransferencia.MaxLength = 0
        colvarTipoTransferencia.AutoIncrement = False
        colvarTipoTransferencia.IsNullable = True
        colvarTipoTransferencia.IsPrimaryKey = False
        colvarTipoTransferencia.IsForeignKey = False
        colvarTipoTransferencia.IsReadOnly = False
        ' Index 31.
        tblSchema.Columns.Add(colvarTipoTransferencia)

        Dim colvarNIPCTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarNIPCTransferencia.ColumnName = "NIPCTransferencia"
        colvarNIPCTransferencia.DataType = DbType.AnsiString
        colvarNIPCTransferencia.MaxLength = 50
        colvarNIPCTransferencia.AutoIncrement = False
        colvarNIPCTransferencia.IsNullable = True
        colvarNIPCTransferencia.IsPrimaryKey = False
        colvarNIPCTransferencia.IsForeignKey = False
        colvarNIPCTransferencia.IsReadOnly = False
        ' Index 32.
        tblSchema.Columns.Add(colvarNIPCTransferencia)

        Dim colvarDataTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarDataTransferencia.ColumnName = "DataTransferencia"
        colvarDataTransferencia.DataType = DbType.AnsiString
        colvarDataTransferencia.MaxLength = 50
        colvarDataTransferencia.AutoIncrement = False
        colvarDataTransferencia.IsNullable = True
        colvarDataTransferencia.IsPrimaryKey = False
        colvarDataTransferencia.IsForeignKey = False
        colvarDataTransferencia.IsReadOnly = False
        ' Index 33, the last text column before the current pay values.
        tblSchema.Columns.Add(colvarDataTransferencia)

        Dim colvarRemuneracao111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao111Valor.ColumnName = "Remuneracao111Valor"
        ' Remuneracao111Valor at 34 is 20 + 14, the counterpart of Remuneracao111ValorInicial.
        colvarRemuneracao111Valor.DataType = DbType.Double
        colvarRemuneracao111Valor.MaxLength = 0
        colvarRemuneracao111Valor.AutoIncrement = False
        colvarRemuneracao111Valor.IsNullable = True
        colvarRemuneracao111Valor.IsPrimaryKey = False
        colvarRemuneracao111Valor.IsForeignKey = False
        colvarRemuneracao111Valor.IsReadOnly = False
        ' Index 34.
        tblSchema.Columns.Add(colvarRemuneracao111Valor)

        Dim colvarRemuneracao242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao242Valor.ColumnName = "Remuneracao242Valor"
        colvarRemuneracao242Valor.DataType = DbType.Double
        colvarRemuneracao242Valor.MaxLength = 0
        colvarRemuneracao242Valor.AutoIncrement = False
        colvarRemuneracao242Valor.IsNullable = True
        colvarRemuneracao242Valor.IsPrimaryKey = False
        colvarRemuneracao242Valor.IsForeignKey = False
        colvarRemuneracao242Valor.IsReadOnly = False
        ' Index 35.
        tblSchema.Columns.Add(colvarRemuneracao242Valor)

        Dim colvarRemuneracao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao.ColumnName = "Remuneracao"
        ' Remuneracao at 36 pairs with RemuneracaoInicial at 22. Like it, Remuneracao is never
        ' computed from its two numbered neighbours.
        colvarRemuneracao.DataType = DbType.Double
        colvarRemuneracao.MaxLength = 0
        colvarRemuneracao.AutoIncrement = False
        colvarRemuneracao.IsNullable = True
        colvarRemuneracao.IsPrimaryKey = False
        colvarRemuneracao.IsForeignKey = False
        colvarRemuneracao.IsReadOnly = False
        ' Index 36.
        tblSchema.Columns.Add(colvarRemuneracao)

        Dim colvarDesconto111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarDesconto111Valor.ColumnName = "Desconto111Valor"
        ' The deduction triple at 37 to 39 mirrors 23 to 25, each 14 indexes later.
        colvarDesconto111Valor.DataType = DbType.Double
        colvarDesconto111Valor.MaxLength = 0
        colvarDesconto111Valor.AutoIncrement = False
        colvarDesconto111Valor.IsNullable = True
        colvarDesconto111Valor.IsPrimaryKey = False
        colvarDesconto111Valor.IsForeignKey = False
        colvarDesconto111Valor.IsReadOnly = False
        ' Index 37.
        tblSchema.Columns.Add(colvarDesconto111Valor)

        Dim colvarDesconto242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarDesconto242Valor.ColumnName = "Desconto242Valor"
        colvarDesconto242Valor.DataType = DbType.Double
        colvarDesconto242Valor.MaxLength = 0
        colvarDesconto242Valor.AutoIncrement = False
        colvarDesconto242Valor.IsNullable = True
        colvarDesconto242Valor.IsPrimaryKey = False
        colvarDesconto242Valor.IsForeignKey = False
        colvarDesconto242Valor.IsReadOnly = False
        ' Index 38.
        tblSchema.Columns.Add(colvarDesconto242Valor)

        Dim colvarDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarDesconto.ColumnName = "Desconto"
        colvarDesconto.DataType = DbType.Double
        colvarDesconto.MaxLength = 0
        colvarDesconto.AutoIncrement = False
        colvarDesconto.IsNullable = True
        colvarDesconto.IsPrimaryKey = False
        colvarDesconto.IsForeignKey = False
        colvarDesconto.IsReadOnly = False
        ' Index 39.
        tblSchema.Columns.Add(colvarDesconto)

        Dim colvarContribuicao111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarContribuicao111Valor.ColumnName = "Contribuicao111Valor"
        ' The contribution triple at 40 to 42 mirrors 26 to 28 and ends the 14-apart pairing that
        ' began at 15.
        colvarContribuicao111Valor.DataType = DbType.Double
        colvarContribuicao111Valor.MaxLength = 0
        colvarContribuicao111Valor.AutoIncrement = False
        colvarContribuicao111Valor.IsNullable = True
        colvarContribuicao111Valor.IsPrimaryKey = False
        colvarContribuicao111Valor.IsForeignKey = False
        colvarContribuicao111Valor.IsReadOnly = False
        ' Index 40.
        tblSchema.Columns.Add(colvarContribuicao111Valor)

        Dim colvarContribuicao242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarContribuicao242Valor.ColumnName = "Contribuicao242Valor"
        colvarContribuicao242Valor.DataType = DbType.Double
        colvarContribuicao242Valor.MaxLength = 0
        colvarContribuicao242Valor.AutoIncrement = False
        colvarContribuicao242Valor.IsNullable = True
        colvarContribuicao242Valor.IsPrimaryKey = False
        colvarContribuicao242Valor.IsForeignKey = False
        colvarContribuicao242Valor.IsReadOnly = False
        ' Index 41.
        tblSchema.Columns.Add(colvarContribuicao242Valor)

        Dim colvarContribuicao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarContribuicao.ColumnName = "Contribuicao"
        colvarContribuicao.DataType = DbType.Double
        colvarContribuicao.MaxLength = 0
        colvarContribuicao.AutoIncrement = False
        colvarContribuicao.IsNullable = True
        colvarContribuicao.IsPrimaryKey = False
        colvarContribuicao.IsForeignKey = False
        colvarContribuicao.IsReadOnly = False
        ' Index 42, the last column covered by the 14-apart pairing.
        tblSchema.Columns.Add(colvarContribuicao)

        Dim colvarTaxaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarTaxaFuncionario.ColumnName = "TaxaFuncionario"
        ' TaxaFuncionario at 43 and TaxaEntidade at 44 have their Inicial partners at 66 and 67,
        ' the end of the table. The 14-apart rule therefore does not hold for the two rates.
        colvarTaxaFuncionario.DataType = DbType.Double
        colvarTaxaFuncionario.MaxLength = 0
        colvarTaxaFuncionario.AutoIncrement = False
        colvarTaxaFuncionario.IsNullable = True
        colvarTaxaFuncionario.IsPrimaryKey = False
        colvarTaxaFuncionario.IsForeignKey = False
        colvarTaxaFuncionario.IsReadOnly = False
        ' Index 43.
        tblSchema.Columns.Add(colvarTaxaFuncionario)

        Dim colvarTaxaEntidade As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarTaxaEntidade.ColumnName = "TaxaEntidade"
        colvarTaxaEntidade.DataType = DbType.Double
        colvarTaxaEntidade.MaxLength = 0
        colvarTaxaEntidade.AutoIncrement = False
        colvarTaxaEntidade.IsNullable = True
        colvarTaxaEntidade.IsPrimaryKey = False
        colvarTaxaEntidade.IsForeignKey = False
        colvarTaxaEntidade.IsReadOnly = False
        ' Index 44.
        tblSchema.Columns.Add(colvarTaxaEntidade)

        Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarUtilizador.ColumnName = "Utilizador"
        colvarUtilizador.DataType = DbType.AnsiString
        ' Utilizador allows 255 characters, five more than CreatedBy. No code in this class copies
        ' one into the other.
        colvarUtilizador.MaxLength = 255
        colvarUtilizador.AutoIncrement = False
        colvarUtilizador.IsNullable = True
        colvarUtilizador.IsPrimaryKey = False
        colvarUtilizador.IsForeignKey = False
        colvarUtilizador.IsReadOnly = False
        ' Index 45.
        tblSchema.Columns.Add(colvarUtilizador)

        Dim colvarRemuneracao123ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao123ValorInicial.ColumnName = "Remuneracao123ValorInicial"
        ' The 123 family is appended after Utilizador, so Remuneracao123ValorInicial is index 46,
        ' not next to Remuneracao111ValorInicial at 20.
        colvarRemuneracao123ValorInicial.DataType = DbType.Double
        colvarRemuneracao123ValorInicial.MaxLength = 0
        colvarRemuneracao123ValorInicial.AutoIncrement = False
        colvarRemuneracao123ValorInicial.IsNullable = True
        colvarRemuneracao123ValorInicial.IsPrimaryKey = False
        colvarRemuneracao123ValorInicial.IsForeignKey = False
        colvarRemuneracao123ValorInicial.IsReadOnly = False
        ' Index 46.
        tblSchema.Columns.Add(colvarRemuneracao123ValorInicial)

        Dim colvarDesconto123ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarDesconto123ValorInicial.ColumnName = "Desconto123ValorInicial"
        ' Here the columns are grouped by kind. The three 123 Inicial values take 46 to 48 and the
        ' three current 123 values take 49 to 51, so each pair is 3 apart rather than 14.
        colvarDesconto123ValorInicial.DataType = DbType.Double
        colvarDesconto123ValorInicial.MaxLength = 0
        colvarDesconto123ValorInicial.AutoIncrement = False
        colvarDesconto123ValorInicial.IsNullable = True
        colvarDesconto123ValorInicial.IsPrimaryKey = False
        colvarDesconto123ValorInicial.IsForeignKey = False
        colvarDesconto123ValorInicial.IsReadOnly = False
        ' Index 47.
        tblSchema.Columns.Add(colvarDesconto123ValorInicial)

        Dim colvarContribuicao123ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarContribuicao123ValorInicial.ColumnName = "Contribuicao123ValorInicial"
        colvarContribuicao123ValorInicial.DataType = DbType.Double
        colvarContribuicao123ValorInicial.MaxLength = 0
        colvarContribuicao123ValorInicial.AutoIncrement = False
        colvarContribuicao123ValorInicial.IsNullable = True
        colvarContribuicao123ValorInicial.IsPrimaryKey = False
        colvarContribuicao123ValorInicial.IsForeignKey = False
        colvarContribuicao123ValorInicial.IsReadOnly = False
        ' Index 48.
        tblSchema.Columns.Add(colvarContribuicao123ValorInicial)

        Dim colvarRemuneracao123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao123Valor.ColumnName = "Remuneracao123Valor"
        ' Remuneracao123Valor at 49 is 46 + 3, the partner of Remuneracao123ValorInicial.
        colvarRemuneracao123Valor.DataType = DbType.Double
        colvarRemuneracao123Valor.MaxLength = 0
        colvarRemuneracao123Valor.AutoIncrement = False
        colvarRemuneracao123Valor.IsNullable = True
        colvarRemuneracao123Valor.IsPrimaryKey = False
        colvarRemuneracao123Valor.IsForeignKey = False
        colvarRemuneracao123Valor.IsReadOnly = False
        ' Index 49.
        tblSchema.Columns.Add(colvarRemuneracao123Valor)

        Dim colvarDesconto123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarDesconto123Valor.ColumnName = "Desconto123Valor"
        colvarDesconto123Valor.DataType = DbType.Double
        colvarDesconto123Valor.MaxLength = 0
        colvarDesconto123Valor.AutoIncrement = False
        colvarDesconto123Valor.IsNullable = True
        colvarDesconto123Valor.IsPrimaryKey = False
        colvarDesconto123Valor.IsForeignKey = False
        colvarDesconto123Valor.IsReadOnly = False
        ' Index 50.
        tblSchema.Columns.Add(colvarDesconto123Valor)

        Dim colvarContribuicao123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarContribuicao123Valor.ColumnName = "Contribuicao123Valor"
        colvarContribuicao123Valor.DataType = DbType.Double
        colvarContribuicao123Valor.MaxLength = 0
        colvarContribuicao123Valor.AutoIncrement = False
        colvarContribuicao123Valor.IsNullable = True
        colvarContribuicao123Valor.IsPrimaryKey = False
        colvarContribuicao123Valor.IsForeignKey = False
        colvarContribuicao123Valor.IsReadOnly = False
        ' Index 51, the end of the 123 group.
        tblSchema.Columns.Add(colvarContribuicao123Valor)

        Dim colvarRemuneracao111EntidadeInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao111EntidadeInicial.ColumnName = "Remuneracao111EntidadeInicial"
        ' The entity block holds four Inicial values at 52 to 55, in the order 111, 123, 242,
        ' unnumbered. The same four current values follow at 56 to 59, so each pair is 4 apart.
        colvarRemuneracao111EntidadeInicial.DataType = DbType.Double
        colvarRemuneracao111EntidadeInicial.MaxLength = 0
        colvarRemuneracao111EntidadeInicial.AutoIncrement = False
        colvarRemuneracao111EntidadeInicial.IsNullable = True
        colvarRemuneracao111EntidadeInicial.IsPrimaryKey = False
        colvarRemuneracao111EntidadeInicial.IsForeignKey = False
        colvarRemuneracao111EntidadeInicial.IsReadOnly = False
        ' Index 52.
        tblSchema.Columns.Add(colvarRemuneracao111EntidadeInicial)

        Dim colvarRemuneracao123EntidadeInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao123EntidadeInicial.ColumnName = "Remuneracao123EntidadeInicial"
        colvarRemuneracao123EntidadeInicial.DataType = DbType.Double
        colvarRemuneracao123EntidadeInicial.MaxLength = 0
        colvarRemuneracao123EntidadeInicial.AutoIncrement = False
        colvarRemuneracao123EntidadeInicial.IsNullable = True
        colvarRemuneracao123EntidadeInicial.IsPrimaryKey = False
        colvarRemuneracao123EntidadeInicial.IsForeignKey = False
        colvarRemuneracao123EntidadeInicial.IsReadOnly = False
        ' Index 53.
        tblSchema.Columns.Add(colvarRemuneracao123EntidadeInicial)

        Dim colvarRemuneracao242EntidadeInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao242EntidadeInicial.ColumnName = "Remuneracao242EntidadeInicial"
        colvarRemuneracao242EntidadeInicial.DataType = DbType.Double
        colvarRemuneracao242EntidadeInicial.MaxLength = 0
        colvarRemuneracao242EntidadeInicial.AutoIncrement = False
        colvarRemuneracao242EntidadeInicial.IsNullable = True
        colvarRemuneracao242EntidadeInicial.IsPrimaryKey = False
        colvarRemuneracao242EntidadeInicial.IsForeignKey = False
        colvarRemuneracao242EntidadeInicial.IsReadOnly = False
        ' Index 54.
        tblSchema.Columns.Add(colvarRemuneracao242EntidadeInicial)

        Dim colvarRemuneracaoEntidadeInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracaoEntidadeInicial.ColumnName = "RemuneracaoEntidadeInicial"
        ' RemuneracaoEntidadeInicial at 55 is stored as given. No code in this class adds the
        ' three numbered entity values into it.
        colvarRemuneracaoEntidadeInicial.DataType = DbType.Double
        colvarRemuneracaoEntidadeInicial.MaxLength = 0
        colvarRemuneracaoEntidadeInicial.AutoIncrement = False
        colvarRemuneracaoEntidadeInicial.IsNullable = True
        colvarRemuneracaoEntidadeInicial.IsPrimaryKey = False
        colvarRemuneracaoEntidadeInicial.IsForeignKey = False
        colvarRemuneracaoEntidadeInicial.IsReadOnly = False
        ' Index 55.
        tblSchema.Columns.Add(colvarRemuneracaoEntidadeInicial)

        Dim colvarRemuneracao111Entidade As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao111Entidade.ColumnName = "Remuneracao111Entidade"
        ' Remuneracao111Entidade at 56 is 52 + 4, the partner of Remuneracao111EntidadeInicial.
        colvarRemuneracao111Entidade.DataType = DbType.Double
        colvarRemuneracao111Entidade.MaxLength = 0
        colvarRemuneracao111Entidade.AutoIncrement = False
        colvarRemuneracao111Entidade.IsNullable = True
        colvarRemuneracao111Entidade.IsPrimaryKey = False
        colvarRemuneracao111Entidade.IsForeignKey = False
        colvarRemuneracao111Entidade.IsReadOnly = False
        ' Index 56.
        tblSchema.Columns.Add(colvarRemuneracao111Entidade)

        Dim colvarRemuneracao123Entidade As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao123Entidade.ColumnName = "Remuneracao123Entidade"
        colvarRemuneracao123Entidade.DataType = DbType.Double
        colvarRemuneracao123Entidade.MaxLength = 0
        colvarRemuneracao123Entidade.AutoIncrement = False
        colvarRemuneracao123Entidade.IsNullable = True
        colvarRemuneracao123Entidade.IsPrimaryKey = False
        colvarRemuneracao123Entidade.IsForeignKey = False
        colvarRemuneracao123Entidade.IsReadOnly = False
        ' Index 57.
        tblSchema.Columns.Add(colvarRemuneracao123Entidade)

        Dim colvarRemuneracao242Entidade As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracao242Entidade.ColumnName = "Remuneracao242Entidade"
        colvarRemuneracao242Entidade.DataType = DbType.Double
        colvarRemuneracao242Entidade.MaxLength = 0
        colvarRemuneracao242Entidade.AutoIncrement = False
        colvarRemuneracao242Entidade.IsNullable = True
        colvarRemuneracao242Entidade.IsPrimaryKey = False
        colvarRemuneracao242Entidade.IsForeignKey = False
        colvarRemuneracao242Entidade.IsReadOnly = False
        ' Index 58.
        tblSchema.Columns.Add(colvarRemuneracao242Entidade)

        Dim colvarRemuneracaoEntidade As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarRemuneracaoEntidade.ColumnName = "RemuneracaoEntidade"
        colvarRemuneracaoEntidade.DataType = DbType.Double
        colvarRemuneracaoEntidade.MaxLength = 0
        colvarRemuneracaoEntidade.AutoIncrement = False
        colvarRemuneracaoEntidade.IsNullable = True
        colvarRemuneracaoEntidade.IsPrimaryKey = False
        colvarRemuneracaoEntidade.IsForeignKey = False
        colvarRemuneracaoEntidade.IsReadOnly = False
        ' Index 59, the last pay column.
        tblSchema.Columns.Add(colvarRemuneracaoEntidade)

        Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarCreatedOn.ColumnName = "CreatedOn"
        ' CreatedOn, ModifiedOn and DeletedOn are the only DateTime columns in the table. That is
        ' why only their getters fall back to 1900-01-01 instead of 0.
        colvarCreatedOn.DataType = DbType.DateTime
        colvarCreatedOn.MaxLength = 0
        colvarCreatedOn.AutoIncrement = False
        colvarCreatedOn.IsNullable = True
        colvarCreatedOn.IsPrimaryKey = False
        colvarCreatedOn.IsForeignKey = False
        colvarCreatedOn.IsReadOnly = False
        ' Index 60.
        tblSchema.Columns.Add(colvarCreatedOn)

        Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarCreatedBy.ColumnName = "CreatedBy"
        colvarCreatedBy.DataType = DbType.AnsiString
        ' CreatedBy, ModifiedBy and DeletedBy allow 250 characters, while Utilizador and TipoLog
        ' allow 255. A 253-character name fits Utilizador but not CreatedBy.
        colvarCreatedBy.MaxLength = 250
        colvarCreatedBy.AutoIncrement = False
        colvarCreatedBy.IsNullable = True
        colvarCreatedBy.IsPrimaryKey = False
        colvarCreatedBy.IsForeignKey = False
        colvarCreatedBy.IsReadOnly = False
        ' Index 61.
        tblSchema.Columns.Add(colvarCreatedBy)

        Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarModifiedOn.ColumnName = "ModifiedOn"
        ' ModifiedOn is DateTime, like CreatedOn, and its property follows the same 1900-01-01
        ' fallback.
        colvarModifiedOn.DataType = DbType.DateTime
        colvarModifiedOn.MaxLength = 0
        colvarModifiedOn.AutoIncrement = False
        colvarModifiedOn.IsNullable = True
        colvarModifiedOn.IsPrimaryKey = False
        colvarModifiedOn.IsForeignKey = False
        colvarModifiedOn.IsReadOnly = False
        ' Index 62.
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
        ' Index 63.
        tblSchema.Columns.Add(colvarModifiedBy)

        Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarDeletedOn.ColumnName = "DeletedOn"
        ' DeletedOn is declared nullable, yet static Insert and Update always assign it a DateTime
        ' argument.
        colvarDeletedOn.DataType = DbType.DateTime
        colvarDeletedOn.MaxLength = 0
        colvarDeletedOn.AutoIncrement = False
        colvarDeletedOn.IsNullable = True
        colvarDeletedOn.IsPrimaryKey = False
        colvarDeletedOn.IsForeignKey = False
        colvarDeletedOn.IsReadOnly = False
        ' Index 64.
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
        ' Index 65.
        tblSchema.Columns.Add(colvarDeletedBy)

        Dim colvarTaxaFuncionarioInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarTaxaFuncionarioInicial.ColumnName = "TaxaFuncionarioInicial"
        ' TaxaFuncionarioInicial at 66 is 23 indexes after TaxaFuncionario at 43.
        colvarTaxaFuncionarioInicial.DataType = DbType.Double
        colvarTaxaFuncionarioInicial.MaxLength = 0
        colvarTaxaFuncionarioInicial.AutoIncrement = False
        colvarTaxaFuncionarioInicial.IsNullable = True
        colvarTaxaFuncionarioInicial.IsPrimaryKey = False
        colvarTaxaFuncionarioInicial.IsForeignKey = False
        colvarTaxaFuncionarioInicial.IsReadOnly = False
        ' Index 66.
        tblSchema.Columns.Add(colvarTaxaFuncionarioInicial)

        Dim colvarTaxaEntidadeInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
        colvarTaxaEntidadeInicial.ColumnName = "TaxaEntidadeInicial"
        colvarTaxaEntidadeInicial.DataType = DbType.Double
        colvarTaxaEntidadeInicial.MaxLength = 0
        colvarTaxaEntidadeInicial.AutoIncrement = False
        colvarTaxaEntidadeInicial.IsNullable = True
        colvarTaxaEntidadeInicial.IsPrimaryKey = False
        colvarTaxaEntidadeInicial.IsForeignKey = False
        colvarTaxaEntidadeInicial.IsReadOnly = False
        ' Index 67 is the final Add, so the collection now holds 68 columns, numbered 0 to 67.
        tblSchema.Columns.Add(colvarTaxaEntidadeInicial)


        ' BaseSchema is assigned before the schema is registered with the provider. A lookup that
        ' fails between the two still sees the schema through Schema.
        BaseSchema = tblSchema
		'add this schema to the provider
		'so we can query it later
        DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FicheiroADSEValoresLOG", tblSchema)
        End If
	End Sub

	''' <summary>
	''' The query runs against the provider this schema was registered with in GetTableSchema.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		' Each call builds a new Query on the cached Schema. Separate calls therefore give
		' separate query objects that share one table definition.
		Return New Query(Schema)
	End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The key column is not nullable, so this getter reads Integer directly, without the
    ''' Nullable-to-0 mapping used by the other numeric properties.
    ''' </summary>
    <XmlAttribute("Pk_FicheiroADSEValoresLOG")> _
    Public Property Pk_FicheiroADSEValoresLOG() As Integer
		Get
            ' On a record built by New(keyID), this returns the key of the loaded row.
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroADSEValoresLOG)
        End Get
		Set(ByVal value As Integer)
			' Static Update is the caller in this class that assigns the key, so that Save can
			' address the existing row. Insert leaves the key untouched.
			SetColumnValue(Columns.Pk_FicheiroADSEValoresLOG, value)
		End Set
	End Property

    ''' <summary>
    ''' String properties have no HasValue partner and no fallback value. The getter returns
    ''' whatever GetColumnValue gives for the column.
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
    ''' The XML attribute is spelled Fk_Escola, like the property, while the database column is
    ''' FK_Escola. XML names and database names are set independently.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' A NULL column reads as 0, so a stored 0 and a NULL look the same here.
            ' Fk_EscolaHasValue is the only way to tell them apart. The same holds for every
            ' nullable numeric property below.
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter takes a plain Integer, so it cannot store NULL. Setting Fk_Escola = 0
            ' stores 0 and makes Fk_EscolaHasValue True.
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
    ''' <summary>
    ''' HasValue is not serialized, while the value itself is an XmlAttribute. A NULL column
    ''' therefore serializes as "0" and comes back after deserialization as a set 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            ' This reads Integer? directly instead of calling the Fk_Escola getter, which would
            ' already have turned NULL into 0.
            If GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is fetched before the branches so the True case can tell a NULL
            ' column from one that already holds a number.
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            ' False clears the column to NULL. True on a NULL column stores 0. True on a column
            ' that already has a value leaves it unchanged. For example, after Ano = 2020, setting
            ' AnoHasValue = True keeps 2020. Setting AnoHasValue = False clears it, and setting it
            ' True again gives 0. Every HasValue setter in this class follows the same rule.
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Fk_Escola, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' A NULL Ano reads 0 here. Reading Ano and passing the result to static Update
            ' therefore writes 0 where NULL was.
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is stored without a range check, negative values included.
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Ano).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The ElseIf below is reached only when value is True, so its test of value never
            ' changes the outcome; ImNullable.HasValue alone decides.
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If Not value Then
                ' Setting AnoHasValue to False is the only way in this class to put NULL into Ano,
                ' because static Insert and Update always write a number.
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Ano, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Changing Mes leaves Ano and the AnoMes text columns as they were.
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            ' This reads the nullable value directly, so it stays False for NULL even though Mes
            ' reads 0.
            If GetColumnValue(Of Integer?)(Columns.Mes).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not value Then
                ' Clearing Mes to NULL leaves Ano untouched, because the two are independent
                ' columns.
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Mes, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Fk_FicheiroADSE")> _
    Public Property Fk_FicheiroADSE() As Integer
        Get
            ' This reads column FK_FicheiroADSE at index 5. The neighbouring
            ' Fk_FicheiroADSEValores has the same code shape but reads index 6.
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADSE)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' No lookup is made for the number given, so any Integer, including -1, is stored.
            SetColumnValue(Columns.Fk_FicheiroADSE, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_FicheiroADSEHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADSE).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADSE)
            If Not value Then
                ' This clears only FK_FicheiroADSE; Fk_FicheiroADSEValores keeps its value.
                SetColumnValue(Columns.Fk_FicheiroADSE, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Fk_FicheiroADSE, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Fk_FicheiroADSEValores")> _
    Public Property Fk_FicheiroADSEValores() As Integer
        Get
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADSEValores)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Setting this does not change Fk_FicheiroADSE, because the two numbers are stored
            ' independently.
            SetColumnValue(Columns.Fk_FicheiroADSEValores, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_FicheiroADSEValoresHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADSEValores).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADSEValores)
            If Not value Then
                ' Clearing FK_FicheiroADSEValores does not clear FK_FicheiroADSE; each HasValue
                ' setter touches only its own column.
                SetColumnValue(Columns.Fk_FicheiroADSEValores, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Fk_FicheiroADSEValores, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Fk_Pessoal is the last Integer property of the FK_ group and, like the others,
            ' accepts any Integer without a check.
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not value Then
                ' After Fk_PessoalHasValue = False, a later static Update replaces the NULL with
                ' whatever Integer it is given, 0 included.
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer leaves a Nothing string attribute out of the XML rather than writing a value.
    ''' The numeric attributes, by contrast, always carry a number.
    ''' </summary>
    <XmlAttribute("NomeBeneficiario")> _
    Public Property NomeBeneficiario() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
        End Get
        Set(ByVal value As String)
            ' Nothing here trims the value or checks it against the 255-character column length.
            SetColumnValue(Columns.NomeBeneficiario, value)
        End Set
    End Property

    <XmlAttribute("NumeroProcesso")> _
    Public Property NumeroProcesso() As Integer
        Get
            ' NumeroProcesso reads 0 for NULL. Because it is an Integer, a text number "007"
            ' assigned through CInt reads back as 7.
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Under Option Strict On, a String such as "007" needs an explicit conversion before
            ' this setter accepts it.
            SetColumnValue(Columns.NumeroProcesso, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property NumeroProcessoHasValue() As Boolean
        Get
            ' This reads the nullable value directly, so it stays False for NULL even though
            ' NumeroProcesso reads 0.
            If GetColumnValue(Of Integer?)(Columns.NumeroProcesso).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
            If Not value Then
                ' Clearing NumeroProcesso leaves NIF and the other identifiers as they were.
                SetColumnValue(Columns.NumeroProcesso, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.NumeroProcesso, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Nif")> _
    Public Property Nif() As String
        Get
            ' Nif returns the stored text exactly as it is; no formatting is applied on read.
            Return GetColumnValue(Of String)(Columns.Nif)
        End Get
        Set(ByVal value As String)
            ' No format or length check is made. A 60-character string reaches Save unchanged,
            ' even though the column is declared with 50 characters.
            SetColumnValue(Columns.Nif, value)
        End Set
    End Property

    <XmlAttribute("Nub")> _
    Public Property Nub() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nub)
        End Get
        Set(ByVal value As String)
            ' The NUB column gets the same unchecked text handling as Nif.
            SetColumnValue(Columns.Nub, value)
        End Set
    End Property

    <XmlAttribute("Ncga")> _
    Public Property Ncga() As String
        Get
            Return GetColumnValue(Of String)(Columns.Ncga)
        End Get
        Set(ByVal value As String)
            ' The NCGA column gets the same unchecked text handling.
            SetColumnValue(Columns.Ncga, value)
        End Set
    End Property

    <XmlAttribute("Niss")> _
    Public Property Niss() As String
        Get
            Return GetColumnValue(Of String)(Columns.Niss)
        End Get
        Set(ByVal value As String)
            ' The NISS column gets the same handling. The four identifier setters are independent,
            ' and none of them fills another.
            SetColumnValue(Columns.Niss, value)
        End Set
    End Property

    <XmlAttribute("AnoMesReceita")> _
    Public Property AnoMesReceita() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoMesReceita)
        End Get
        Set(ByVal value As String)
            ' The value is free text, and this setter does not parse it into Ano or Mes.
            SetColumnValue(Columns.AnoMesReceita, value)
        End Set
    End Property

    <XmlAttribute("TipoMovimentoInicial")> _
    Public Property TipoMovimentoInicial() As Integer
        Get
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimentoInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' TipoMovimentoInicial and TipoMovimento are separate columns, so setting one never
            ' changes the other.
            SetColumnValue(Columns.TipoMovimentoInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property TipoMovimentoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.TipoMovimentoInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimentoInicial)
            If Not value Then
                ' Clearing TipoMovimentoInicial leaves TipoMovimento as it was.
                SetColumnValue(Columns.TipoMovimentoInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.TipoMovimentoInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("AnoMesReporteInicial")> _
    Public Property AnoMesReporteInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoMesReporteInicial)
        End Get
        Set(ByVal value As String)
            ' The value is stored as given and is never compared with AnoMesReporte here.
            SetColumnValue(Columns.AnoMesReporteInicial, value)
        End Set
    End Property

    <XmlAttribute("TipoTransferenciaInicial")> _
    Public Property TipoTransferenciaInicial() As Integer
        Get
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.TipoTransferenciaInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is accepted, because no list of allowed values is checked.
            SetColumnValue(Columns.TipoTransferenciaInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property TipoTransferenciaInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.TipoTransferenciaInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.TipoTransferenciaInicial)
            If Not value Then
                SetColumnValue(Columns.TipoTransferenciaInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.TipoTransferenciaInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("NIPCTransferenciaInicial")> _
    Public Property NIPCTransferenciaInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.NIPCTransferenciaInicial)
        End Get
        Set(ByVal value As String)
            ' Text is stored as given, so spaces or punctuation inside a NIPC value are kept.
            SetColumnValue(Columns.NIPCTransferenciaInicial, value)
        End Set
    End Property

    <XmlAttribute("DataTransferenciaInicial")> _
    Public Property DataTransferenciaInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.DataTransferenciaInicial)
        End Get
        Set(ByVal value As String)
            ' The date arrives as a String, so no DateTime parsing or validation happens when it
            ' is set.
            SetColumnValue(Columns.DataTransferenciaInicial, value)
        End Set
    End Property

    <XmlAttribute("Remuneracao111ValorInicial")> _
    Public Property Remuneracao111ValorInicial() As Double
        Get
            ' The Return 0 below widens to the Double 0.0. Option Strict allows this because
            ' Integer to Double is a widening conversion.
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' Setting this does not update RemuneracaoInicial. For example, assigning 100 here and
            ' 50 to Remuneracao242ValorInicial leaves RemuneracaoInicial at its previous value,
            ' not 150.
            SetColumnValue(Columns.Remuneracao111ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao111ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial)
            If Not value Then
                ' Clearing one numbered value leaves the unnumbered value untouched, so
                ' RemuneracaoInicial keeps its value when this column becomes NULL.
                SetColumnValue(Columns.Remuneracao111ValorInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao111ValorInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao242ValorInicial")> _
    Public Property Remuneracao242ValorInicial() As Double
        Get
            ' A NULL Remuneracao242ValorInicial reads 0.0. Adding it to a
            ' Remuneracao111ValorInicial of 100 therefore gives 100, the same result as if 0 had
            ' been stored.
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' This value is independent of its 111 partner; each numbered value is written on its
            ' own.
            SetColumnValue(Columns.Remuneracao242ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao242ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Remuneracao242ValorInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao242ValorInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("RemuneracaoInicial")> _
    Public Property RemuneracaoInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' RemuneracaoInicial is written only through this setter and is never derived from the
            ' numbered values.
            SetColumnValue(Columns.RemuneracaoInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property RemuneracaoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.RemuneracaoInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoInicial)
            If Not value Then
                ' Clearing RemuneracaoInicial does not clear the numbered values at indexes 20 and
                ' 21.
                SetColumnValue(Columns.RemuneracaoInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.RemuneracaoInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Desconto111ValorInicial")> _
    Public Property Desconto111ValorInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto111ValorInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' Like the pay values, setting a deduction leaves DescontoInicial unchanged. Assigning
            ' 20 and 5 to the two numbered deductions does not make it 25.
            SetColumnValue(Columns.Desconto111ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Desconto111ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto111ValorInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto111ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Desconto111ValorInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Desconto111ValorInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Desconto242ValorInicial")> _
    Public Property Desconto242ValorInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto242ValorInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto242ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Desconto242ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto242ValorInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto242ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Desconto242ValorInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Desconto242ValorInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("DescontoInicial")> _
    Public Property DescontoInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.DescontoInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DescontoInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DescontoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.DescontoInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.DescontoInicial)
            If Not value Then
                SetColumnValue(Columns.DescontoInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.DescontoInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Contribuicao111ValorInicial")> _
    Public Property Contribuicao111ValorInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao111ValorInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' Each contribution value is written on its own, and ContribuicaoInicial is not
            ' recomputed.
            SetColumnValue(Columns.Contribuicao111ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Contribuicao111ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao111ValorInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao111ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Contribuicao111ValorInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Contribuicao111ValorInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Contribuicao242ValorInicial")> _
    Public Property Contribuicao242ValorInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao242ValorInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao242ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Contribuicao242ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao242ValorInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao242ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Contribuicao242ValorInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Contribuicao242ValorInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("ContribuicaoInicial")> _
    Public Property ContribuicaoInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.ContribuicaoInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ContribuicaoInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ContribuicaoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.ContribuicaoInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.ContribuicaoInicial)
            If Not value Then
                SetColumnValue(Columns.ContribuicaoInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.ContribuicaoInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("TipoMovimento")> _
    Public Property TipoMovimento() As Integer
        Get
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimento)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Setting TipoMovimento leaves TipoMovimentoInicial as it was, so the two columns can
            ' hold different values on one row.
            SetColumnValue(Columns.TipoMovimento, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property TipoMovimentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.TipoMovimento).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimento)
            If Not value Then
                ' Clearing TipoMovimento leaves TipoMovimentoInicial untouched.
                SetColumnValue(Columns.TipoMovimento, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.TipoMovimento, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("AnoMesReporte")> _
    Public Property AnoMesReporte() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoMesReporte)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoMesReporte, value)
        End Set
    End Property

    <XmlAttribute("TipoTransferencia")> _
    Public Property TipoTransferencia() As Integer
        Get
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.TipoTransferencia)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is accepted, and TipoTransferenciaInicial is left untouched.
            SetColumnValue(Columns.TipoTransferencia, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property TipoTransferenciaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.TipoTransferencia).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Integer? = GetColumnValue(Of Integer?)(Columns.TipoTransferencia)
            If Not value Then
                SetColumnValue(Columns.TipoTransferencia, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.TipoTransferencia, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("NIPCTransferencia")> _
    Public Property NIPCTransferencia() As String
        Get
            Return GetColumnValue(Of String)(Columns.NIPCTransferencia)
        End Get
        Set(ByVal value As String)
            ' The value is stored as given and is never compared with NIPCTransferenciaInicial.
            SetColumnValue(Columns.NIPCTransferencia, value)
        End Set
    End Property

    <XmlAttribute("DataTransferencia")> _
    Public Property DataTransferencia() As String
        Get
            Return GetColumnValue(Of String)(Columns.DataTransferencia)
        End Get
        Set(ByVal value As String)
            ' The value is text, so no date validation happens when it is set.
            SetColumnValue(Columns.DataTransferencia, value)
        End Set
    End Property

    <XmlAttribute("Remuneracao111Valor")> _
    Public Property Remuneracao111Valor() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' Remuneracao111Valor is index 34. Its Inicial partner is a separate column that this
            ' setter never touches.
            SetColumnValue(Columns.Remuneracao111Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao111ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao111Valor).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor)
            If Not value Then
                SetColumnValue(Columns.Remuneracao111Valor, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao111Valor, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao242Valor")> _
    Public Property Remuneracao242Valor() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao242Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao242ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao242Valor).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor)
            If Not value Then
                SetColumnValue(Columns.Remuneracao242Valor, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao242Valor, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao")> _
    Public Property Remuneracao() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' Remuneracao is set only here. With 1000 in Remuneracao111Valor and 250 in
            ' Remuneracao242Valor, Remuneracao still reads whatever was last assigned to it, not
            ' 1250.
            SetColumnValue(Columns.Remuneracao, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property RemuneracaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
            If Not value Then
                SetColumnValue(Columns.Remuneracao, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Desconto111Valor")> _
    Public Property Desconto111Valor() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto111Valor)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto111Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Desconto111ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto111Valor).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto111Valor)
            If Not value Then
                SetColumnValue(Columns.Desconto111Valor, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Desconto111Valor, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Desconto242Valor")> _
    Public Property Desconto242Valor() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto242Valor)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto242Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Desconto242ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto242Valor).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto242Valor)
            If Not value Then
                SetColumnValue(Columns.Desconto242Valor, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Desconto242Valor, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Desconto")> _
    Public Property Desconto() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' Desconto is written on its own, like Remuneracao, and is not derived from
            ' Desconto111Valor and Desconto242Valor.
            SetColumnValue(Columns.Desconto, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DescontoHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto)
            If Not value Then
                SetColumnValue(Columns.Desconto, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Desconto, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Contribuicao111Valor")> _
    Public Property Contribuicao111Valor() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao111Valor)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao111Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Contribuicao111ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao111Valor).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao111Valor)
            If Not value Then
                SetColumnValue(Columns.Contribuicao111Valor, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Contribuicao111Valor, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Contribuicao242Valor")> _
    Public Property Contribuicao242Valor() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao242Valor)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao242Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Contribuicao242ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao242Valor).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao242Valor)
            If Not value Then
                SetColumnValue(Columns.Contribuicao242Valor, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Contribuicao242Valor, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Contribuicao")> _
    Public Property Contribuicao() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' Contribuicao is likewise written only when assigned, independent of its two numbered
            ' values.
            SetColumnValue(Columns.Contribuicao, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ContribuicaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao)
            If Not value Then
                SetColumnValue(Columns.Contribuicao, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Contribuicao, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("TaxaFuncionario")> _
    Public Property TaxaFuncionario() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' No range is enforced, so negative or very large rates are stored as given.
            SetColumnValue(Columns.TaxaFuncionario, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property TaxaFuncionarioHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.TaxaFuncionario).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
            If Not value Then
                ' Clearing TaxaFuncionario leaves TaxaFuncionarioInicial at column 66 untouched.
                SetColumnValue(Columns.TaxaFuncionario, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.TaxaFuncionario, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("TaxaEntidade")> _
    Public Property TaxaEntidade() As Double
        Get
            ' A NULL rate reads 0.0, so multiplying any amount by TaxaEntidade on such a row gives
            ' 0.
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.TaxaEntidade)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' TaxaEntidade is independent of TaxaFuncionario, and neither is computed from the
            ' other.
            SetColumnValue(Columns.TaxaEntidade, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property TaxaEntidadeHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.TaxaEntidade).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.TaxaEntidade)
            If Not value Then
                SetColumnValue(Columns.TaxaEntidade, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.TaxaEntidade, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Utilizador")> _
    Public Property Utilizador() As String
        Get
            ' Utilizador is an ordinary column written from the caller's value. It is not the user
            ' name that Insert and Update pass to Save.
            Return GetColumnValue(Of String)(Columns.Utilizador)
        End Get
        Set(ByVal value As String)
            ' Any string the caller passes is accepted, including Nothing.
            SetColumnValue(Columns.Utilizador, value)
        End Set
    End Property

    <XmlAttribute("Remuneracao123ValorInicial")> _
    Public Property Remuneracao123ValorInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The 123 values follow the same pattern as the 111 and 242 values.
            ' Remuneracao123ValorInicial is index 46.
            SetColumnValue(Columns.Remuneracao123ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao123ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Remuneracao123ValorInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao123ValorInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Desconto123ValorInicial")> _
    Public Property Desconto123ValorInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto123ValorInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto123ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Desconto123ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto123ValorInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto123ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Desconto123ValorInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Desconto123ValorInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Contribuicao123ValorInicial")> _
    Public Property Contribuicao123ValorInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao123ValorInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao123ValorInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Contribuicao123ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao123ValorInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao123ValorInicial)
            If Not value Then
                SetColumnValue(Columns.Contribuicao123ValorInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Contribuicao123ValorInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao123Valor")> _
    Public Property Remuneracao123Valor() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123Valor)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' Remuneracao123Valor is not linked to Remuneracao or RemuneracaoInicial; no total in
            ' this class includes it.
            SetColumnValue(Columns.Remuneracao123Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao123ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao123Valor).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123Valor)
            If Not value Then
                SetColumnValue(Columns.Remuneracao123Valor, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao123Valor, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Desconto123Valor")> _
    Public Property Desconto123Valor() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto123Valor)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto123Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Desconto123ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto123Valor).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Desconto123Valor)
            If Not value Then
                SetColumnValue(Columns.Desconto123Valor, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Desconto123Valor, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Contribuicao123Valor")> _
    Public Property Contribuicao123Valor() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao123Valor)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Contribuicao123Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Contribuicao123ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Contribuicao123Valor).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Contribuicao123Valor)
            If Not value Then
                SetColumnValue(Columns.Contribuicao123Valor, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Contribuicao123Valor, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao111EntidadeInicial")> _
    Public Property Remuneracao111EntidadeInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111EntidadeInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The entity values start here. Remuneracao111EntidadeInicial is index 52, and no code
            ' links it to Remuneracao111ValorInicial.
            SetColumnValue(Columns.Remuneracao111EntidadeInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao111EntidadeInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao111EntidadeInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111EntidadeInicial)
            If Not value Then
                SetColumnValue(Columns.Remuneracao111EntidadeInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao111EntidadeInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao123EntidadeInicial")> _
    Public Property Remuneracao123EntidadeInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123EntidadeInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao123EntidadeInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao123EntidadeInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao123EntidadeInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123EntidadeInicial)
            If Not value Then
                SetColumnValue(Columns.Remuneracao123EntidadeInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao123EntidadeInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao242EntidadeInicial")> _
    Public Property Remuneracao242EntidadeInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242EntidadeInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao242EntidadeInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao242EntidadeInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao242EntidadeInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242EntidadeInicial)
            If Not value Then
                SetColumnValue(Columns.Remuneracao242EntidadeInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao242EntidadeInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("RemuneracaoEntidadeInicial")> _
    Public Property RemuneracaoEntidadeInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoEntidadeInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' RemuneracaoEntidadeInicial is stored as given; the three numbered entity values are
            ' not summed into it.
            SetColumnValue(Columns.RemuneracaoEntidadeInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property RemuneracaoEntidadeInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.RemuneracaoEntidadeInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoEntidadeInicial)
            If Not value Then
                SetColumnValue(Columns.RemuneracaoEntidadeInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.RemuneracaoEntidadeInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao111Entidade")> _
    Public Property Remuneracao111Entidade() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Entidade)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao111Entidade, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao111EntidadeHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao111Entidade).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Entidade)
            If Not value Then
                SetColumnValue(Columns.Remuneracao111Entidade, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao111Entidade, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao123Entidade")> _
    Public Property Remuneracao123Entidade() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123Entidade)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao123Entidade, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao123EntidadeHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao123Entidade).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123Entidade)
            If Not value Then
                SetColumnValue(Columns.Remuneracao123Entidade, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao123Entidade, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("Remuneracao242Entidade")> _
    Public Property Remuneracao242Entidade() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Entidade)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao242Entidade, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Remuneracao242EntidadeHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao242Entidade).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Entidade)
            If Not value Then
                SetColumnValue(Columns.Remuneracao242Entidade, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.Remuneracao242Entidade, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("RemuneracaoEntidade")> _
    Public Property RemuneracaoEntidade() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoEntidade)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' Like the other unnumbered values, RemuneracaoEntidade is written only when it is
            ' assigned.
            SetColumnValue(Columns.RemuneracaoEntidade, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property RemuneracaoEntidadeHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.RemuneracaoEntidade).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoEntidade)
            If Not value Then
                SetColumnValue(Columns.RemuneracaoEntidade, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.RemuneracaoEntidade, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    ''' <summary>
    ''' For a NULL CreatedOn the XML carries 1900-01-01, because the attribute is written from the
    ''' getter and CreatedOnHasValue is not serialized.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim ImNullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not ImNullable.HasValue Then
                ' A NULL date reads as 1900-01-01. A date actually stored as 1900-01-01 cannot be
                ' told apart from NULL except through CreatedOnHasValue. ModifiedOn and DeletedOn
                ' behave the same.
                Return New DateTime(1900, 1, 1)
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Any DateTime is stored as passed. DateTime.MinValue, for example, is written as
            ' 0001-01-01 rather than NULL.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                ' After CreatedOn is cleared, its getter reads 1900-01-01 until a new date is
                ' assigned.
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                ' True on a NULL date stores the same 1900-01-01 that the getter returns for NULL.
                ' CreatedOn therefore reads the same before and after, but CreatedOnHasValue
                ' changes from False to True.
                SetColumnValue(Columns.CreatedOn, new DateTime(1900,1,1))
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            ' No length check is made in this setter.
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim ImNullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not ImNullable.HasValue Then
                ' If both CreatedOn and ModifiedOn are NULL, both read 1900-01-01. ModifiedOn >
                ' CreatedOn is then False, and ModifiedOn = CreatedOn is True.
                Return New DateTime(1900, 1, 1)
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                ' Clearing ModifiedOn leaves CreatedOn and DeletedOn as they were.
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' In VB, DeletedOn = Nothing compares with DateTime.MinValue, so it is False for a
            ' NULL DeletedOn, which reads 1900-01-01. DeletedOnHasValue is the test that detects
            ' NULL.
            Dim ImNullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not ImNullable.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Assigning any date here makes DeletedOnHasValue True.
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not value Then
                ' After DeletedOnHasValue = False, DeletedOn reads 1900-01-01, and DeletedOn =
                ' Nothing is still False.
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.DeletedOn, new DateTime(1900,1,1))
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

    <XmlAttribute("TaxaFuncionarioInicial")> _
    Public Property TaxaFuncionarioInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' TaxaFuncionarioInicial is column 66, far from TaxaFuncionario at 43, and setting one
            ' does not touch the other.
            SetColumnValue(Columns.TaxaFuncionarioInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property TaxaFuncionarioInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial)
            If Not value Then
                SetColumnValue(Columns.TaxaFuncionarioInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.TaxaFuncionarioInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property

    <XmlAttribute("TaxaEntidadeInicial")> _
    Public Property TaxaEntidadeInicial() As Double
        Get
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.TaxaEntidadeInicial)
            If Not ImNullable.HasValue Then
                Return 0
            Else
                Return ImNullable.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' TaxaEntidadeInicial is the last property, backed by column 67.
            SetColumnValue(Columns.TaxaEntidadeInicial, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property TaxaEntidadeInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.TaxaEntidadeInicial).HasValue Then
                return true
            else
                return false
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim ImNullable As Double? = GetColumnValue(Of Double?)(Columns.TaxaEntidadeInicial)
            If Not value Then
                SetColumnValue(Columns.TaxaEntidadeInicial, Nothing)
            ElseIf value and Not ImNullable.HasValue Then
                SetColumnValue(Columns.TaxaEntidadeInicial, 0)
            Else
                'DO NOTHING AS ITS ALREADY A VALUE
            End If
        End Set
    End Property


#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Most Used Finders"



#End Region

#Region "Shortcut Finders"

 #End Region

#Region " ActiveRecord Support"

    ''' <summary>
    ''' Insert writes every column from its arguments except PK_FicheiroADSEValoresLOG, which is
    ''' AutoIncrement and left to the database. As with Update, numeric and date columns always
    ''' receive a value and never NULL. A Nothing passed for a DateTime arrives as DateTime.MinValue
    ''' (0001-01-01), not as NULL.
    ''' </summary>
    Public Shared Sub Insert( varTipoLog As String,varFk_Escola As Integer,varAno As Integer,varMes As Integer,varFk_FicheiroADSE As Integer,varFk_FicheiroADSEValores As Integer,varFk_Pessoal As Integer,varNomeBeneficiario As String,varNumeroProcesso As Integer,varNif As String,varNub As String,varNcga As String,varNiss As String,varAnoMesReceita As String,varTipoMovimentoInicial As Integer,varAnoMesReporteInicial As String,varTipoTransferenciaInicial As Integer,varNIPCTransferenciaInicial As String,varDataTransferenciaInicial As String,varRemuneracao111ValorInicial As Double,varRemuneracao242ValorInicial As Double,varRemuneracaoInicial As Double,varDesconto111ValorInicial As Double,varDesconto242ValorInicial As Double,varDescontoInicial As Double,varContribuicao111ValorInicial As Double,varContribuicao242ValorInicial As Double,varContribuicaoInicial As Double,varTipoMovimento As Integer,varAnoMesReporte As String,varTipoTransferencia As Integer,varNIPCTransferencia As String,varDataTransferencia As String,varRemuneracao111Valor As Double,varRemuneracao242Valor As Double,varRemuneracao As Double,varDesconto111Valor As Double,varDesconto242Valor As Double,varDesconto As Double,varContribuicao111Valor As Double,varContribuicao242Valor As Double,varContribuicao As Double,varTaxaFuncionario As Double,varTaxaEntidade As Double,varUtilizador As String,varRemuneracao123ValorInicial As Double,varDesconto123ValorInicial As Double,varContribuicao123ValorInicial As Double,varRemuneracao123Valor As Double,varDesconto123Valor As Double,varContribuicao123Valor As Double,varRemuneracao111EntidadeInicial As Double,varRemuneracao123EntidadeInicial As Double,varRemuneracao242EntidadeInicial As Double,varRemuneracaoEntidadeInicial As Double,varRemuneracao111Entidade As Double,varRemuneracao123Entidade As Double,varRemuneracao242Entidade As Double,varRemuneracaoEntidade As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varTaxaFuncionarioInicial As Double,varTaxaEntidadeInicial As Double)
		' New() applies defaults and marks the record new, so the Save below inserts a row.
		Dim newRecord As New FicheiroADSEValoresLOG()

        ' Insert's arguments follow the GetTableSchema order with the key left out, so argument n
        ' fills column index n. varTipoLog is argument 1 and column 1, and varTaxaEntidadeInicial
        ' is argument 67 and column 67.
        newRecord.TipoLog = varTipoLog

        ' Passing Nothing for an Integer argument such as varFk_Escola gives 0, so Fk_Escola is
        ' stored as 0, not NULL.
        newRecord.Fk_Escola = varFk_Escola

        newRecord.Ano = varAno

        newRecord.Mes = varMes

        ' Arguments 5, 6 and 7 are all Integer, so a call that swaps any two of them still
        ' compiles.
        newRecord.Fk_FicheiroADSE = varFk_FicheiroADSE

        newRecord.Fk_FicheiroADSEValores = varFk_FicheiroADSEValores

        newRecord.Fk_Pessoal = varFk_Pessoal

        ' String arguments are the only ones that can carry Nothing through to the setter
        ' unchanged.
        newRecord.NomeBeneficiario = varNomeBeneficiario

        ' varNumeroProcesso is an Integer, so any leading zeros were already gone before this
        ' call.
        newRecord.NumeroProcesso = varNumeroProcesso

        ' Arguments 10 to 13 are the four text identifiers, and no format check happens on the way
        ' in.
        newRecord.Nif = varNif

        newRecord.Nub = varNub

        newRecord.Ncga = varNcga

        newRecord.Niss = varNiss

        newRecord.AnoMesReceita = varAnoMesReceita

        ' Arguments 15 to 19 are the Inicial fields that are not money values. They pair with
        ' arguments 29 to 33.
        newRecord.TipoMovimentoInicial = varTipoMovimentoInicial

        newRecord.AnoMesReporteInicial = varAnoMesReporteInicial

        newRecord.TipoTransferenciaInicial = varTipoTransferenciaInicial

        newRecord.NIPCTransferenciaInicial = varNIPCTransferenciaInicial

        newRecord.DataTransferenciaInicial = varDataTransferenciaInicial

        ' Each value ending in Inicial is paired with a same-named value without the suffix, for
        ' example Remuneracao111ValorInicial with Remuneracao111Valor. Both are written from
        ' separate arguments, so swapping argument order would silently exchange the before and
        ' after values.
        newRecord.Remuneracao111ValorInicial = varRemuneracao111ValorInicial

        newRecord.Remuneracao242ValorInicial = varRemuneracao242ValorInicial

        newRecord.RemuneracaoInicial = varRemuneracaoInicial

        newRecord.Desconto111ValorInicial = varDesconto111ValorInicial

        newRecord.Desconto242ValorInicial = varDesconto242ValorInicial

        newRecord.DescontoInicial = varDescontoInicial

        newRecord.Contribuicao111ValorInicial = varContribuicao111ValorInicial

        newRecord.Contribuicao242ValorInicial = varContribuicao242ValorInicial

        newRecord.ContribuicaoInicial = varContribuicaoInicial

        ' TipoMovimento is argument 29, fourteen after TipoMovimentoInicial at 15, matching the
        ' column offset.
        newRecord.TipoMovimento = varTipoMovimento

        newRecord.AnoMesReporte = varAnoMesReporte

        newRecord.TipoTransferencia = varTipoTransferencia

        newRecord.NIPCTransferencia = varNIPCTransferencia

        newRecord.DataTransferencia = varDataTransferencia

        newRecord.Remuneracao111Valor = varRemuneracao111Valor

        newRecord.Remuneracao242Valor = varRemuneracao242Valor

        newRecord.Remuneracao = varRemuneracao

        newRecord.Desconto111Valor = varDesconto111Valor

        newRecord.Desconto242Valor = varDesconto242Valor

        newRecord.Desconto = varDesconto

        newRecord.Contribuicao111Valor = varContribuicao111Valor

        newRecord.Contribuicao242Valor = varContribuicao242Valor

        newRecord.Contribuicao = varContribuicao

        ' The rates are arguments 43 and 44; their Inicial partners come at 66 and 67.
        newRecord.TaxaFuncionario = varTaxaFuncionario

        newRecord.TaxaEntidade = varTaxaEntidade

        ' Utilizador is argument 45. It is stored from the caller's value, separate from the name
        ' given to Save below.
        newRecord.Utilizador = varUtilizador

        ' Arguments 46 to 51 fill the 123 columns, the three Inicial values first and then the
        ' three current ones.
        newRecord.Remuneracao123ValorInicial = varRemuneracao123ValorInicial

        newRecord.Desconto123ValorInicial = varDesconto123ValorInicial

        newRecord.Contribuicao123ValorInicial = varContribuicao123ValorInicial

        newRecord.Remuneracao123Valor = varRemuneracao123Valor

        newRecord.Desconto123Valor = varDesconto123Valor

        newRecord.Contribuicao123Valor = varContribuicao123Valor

        ' Arguments 52 to 59 fill the entity pay columns, four Inicial values followed by four
        ' current ones.
        newRecord.Remuneracao111EntidadeInicial = varRemuneracao111EntidadeInicial

        newRecord.Remuneracao123EntidadeInicial = varRemuneracao123EntidadeInicial

        newRecord.Remuneracao242EntidadeInicial = varRemuneracao242EntidadeInicial

        newRecord.RemuneracaoEntidadeInicial = varRemuneracaoEntidadeInicial

        newRecord.Remuneracao111Entidade = varRemuneracao111Entidade

        newRecord.Remuneracao123Entidade = varRemuneracao123Entidade

        newRecord.Remuneracao242Entidade = varRemuneracao242Entidade

        newRecord.RemuneracaoEntidade = varRemuneracaoEntidade

        ' Audit dates and names are stored exactly as passed. Nothing in this method fills them in
        ' from the clock or the current user.
        newRecord.CreatedOn = varCreatedOn

        ' varCreatedBy is written here; the name handed to Save below is a separate value.
        newRecord.CreatedBy = varCreatedBy

        newRecord.ModifiedOn = varModifiedOn

        newRecord.ModifiedBy = varModifiedBy

        ' DeletedOn is a value-type argument, so every inserted log row gets a DeletedOn value,
        ' even if it is only the date the caller happened to pass.
        newRecord.DeletedOn = varDeletedOn

        newRecord.DeletedBy = varDeletedBy

        ' The Inicial rates, arguments 66 and 67, are the last values set before Save.
        newRecord.TaxaFuncionarioInicial = varTaxaFuncionarioInicial

        newRecord.TaxaEntidadeInicial = varTaxaEntidadeInicial

	    ' The save user comes from the web request when there is one, otherwise from the thread
	    ' principal. Inside a request, HttpContext.Current.User must not be Nothing, or this line
	    ' throws before anything is saved.
	    if (System.Web.HttpContext.Current IsNot Nothing) then
			newRecord.Save(System.Web.HttpContext.Current.User.Identity.Name)
		else
			' Outside a web request, such as a background job, the name is whatever principal the
			' current thread carries.
			newRecord.Save(Thread.CurrentPrincipal.Identity.Name)
		end if
	End Sub

	''' <summary>
	''' Update does not read the row first. It overwrites every column with its arguments. To change
	''' one field, pass the current value of every other field, or that field is replaced. Numeric
	''' and date arguments are value types, so a column that was NULL is written back as 0 or as the
	''' date passed. NULL can only be stored through an instance's HasValue setters.
	''' </summary>
	Public Shared Sub Update( varPk_FicheiroADSEValoresLOG As Integer,varTipoLog As String,varFk_Escola As Integer,varAno As Integer,varMes As Integer,varFk_FicheiroADSE As Integer,varFk_FicheiroADSEValores As Integer,varFk_Pessoal As Integer,varNomeBeneficiario As String,varNumeroProcesso As Integer,varNif As String,varNub As String,varNcga As String,varNiss As String,varAnoMesReceita As String,varTipoMovimentoInicial As Integer,varAnoMesReporteInicial As String,varTipoTransferenciaInicial As Integer,varNIPCTransferenciaInicial As String,varDataTransferenciaInicial As String,varRemuneracao111ValorInicial As Double,varRemuneracao242ValorInicial As Double,varRemuneracaoInicial As Double,varDesconto111ValorInicial As Double,varDesconto242ValorInicial As Double,varDescontoInicial As Double,varContribuicao111ValorInicial As Double,varContribuicao242ValorInicial As Double,varContribuicaoInicial As Double,varTipoMovimento As Integer,varAnoMesReporte As String,varTipoTransferencia As Integer,varNIPCTransferencia As String,varDataTransferencia As String,varRemuneracao111Valor As Double,varRemuneracao242Valor As Double,varRemuneracao As Double,varDesconto111Valor As Double,varDesconto242Valor As Double,varDesconto As Double,varContribuicao111Valor As Double,varContribuicao242Valor As Double,varContribuicao As Double,varTaxaFuncionario As Double,varTaxaEntidade As Double,varUtilizador As String,varRemuneracao123ValorInicial As Double,varDesconto123ValorInicial As Double,varContribuicao123ValorInicial As Double,varRemuneracao123Valor As Double,varDesconto123Valor As Double,varContribuicao123Valor As Double,varRemuneracao111EntidadeInicial As Double,varRemuneracao123EntidadeInicial As Double,varRemuneracao242EntidadeInicial As Double,varRemuneracaoEntidadeInicial As Double,varRemuneracao111Entidade As Double,varRemuneracao123Entidade As Double,varRemuneracao242Entidade As Double,varRemuneracaoEntidade As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varTaxaFuncionarioInicial As Double,varTaxaEntidadeInicial As Double)
		' New() marks the record new here too. IsNew is reversed further down, before Save.
		Dim newRecord As New FicheiroADSEValoresLOG()

        ' Update takes the key as argument 0, followed by the same 67 values as Insert in the same
        ' order. Its argument n therefore fills column index n, counting the key.
        newRecord.Pk_FicheiroADSEValoresLOG = varPk_FicheiroADSEValoresLOG

        ' TipoLog is overwritten like every other column, because there is no way to pass a value
        ' meaning leave this unchanged.
        newRecord.TipoLog = varTipoLog

        newRecord.Fk_Escola = varFk_Escola

        ' Passing 0 for varAno writes 0, even if the stored Ano was NULL.
        newRecord.Ano = varAno

        newRecord.Mes = varMes

        newRecord.Fk_FicheiroADSE = varFk_FicheiroADSE

        newRecord.Fk_FicheiroADSEValores = varFk_FicheiroADSEValores

        newRecord.Fk_Pessoal = varFk_Pessoal

        newRecord.NomeBeneficiario = varNomeBeneficiario

        newRecord.NumeroProcesso = varNumeroProcesso

        newRecord.Nif = varNif

        newRecord.Nub = varNub

        newRecord.Ncga = varNcga

        newRecord.Niss = varNiss

        newRecord.AnoMesReceita = varAnoMesReceita

        newRecord.TipoMovimentoInicial = varTipoMovimentoInicial

        newRecord.AnoMesReporteInicial = varAnoMesReporteInicial

        newRecord.TipoTransferenciaInicial = varTipoTransferenciaInicial

        newRecord.NIPCTransferenciaInicial = varNIPCTransferenciaInicial

        newRecord.DataTransferenciaInicial = varDataTransferenciaInicial

        ' The Inicial values are overwritten too. Update keeps none of the stored Inicial values
        ' unless the caller passes them back.
        newRecord.Remuneracao111ValorInicial = varRemuneracao111ValorInicial

        newRecord.Remuneracao242ValorInicial = varRemuneracao242ValorInicial

        newRecord.RemuneracaoInicial = varRemuneracaoInicial

        newRecord.Desconto111ValorInicial = varDesconto111ValorInicial

        newRecord.Desconto242ValorInicial = varDesconto242ValorInicial

        newRecord.DescontoInicial = varDescontoInicial

        newRecord.Contribuicao111ValorInicial = varContribuicao111ValorInicial

        newRecord.Contribuicao242ValorInicial = varContribuicao242ValorInicial

        newRecord.ContribuicaoInicial = varContribuicaoInicial

        newRecord.TipoMovimento = varTipoMovimento

        newRecord.AnoMesReporte = varAnoMesReporte

        newRecord.TipoTransferencia = varTipoTransferencia

        newRecord.NIPCTransferencia = varNIPCTransferencia

        newRecord.DataTransferencia = varDataTransferencia

        newRecord.Remuneracao111Valor = varRemuneracao111Valor

        newRecord.Remuneracao242Valor = varRemuneracao242Valor

        newRecord.Remuneracao = varRemuneracao

        newRecord.Desconto111Valor = varDesconto111Valor

        newRecord.Desconto242Valor = varDesconto242Valor

        newRecord.Desconto = varDesconto

        newRecord.Contribuicao111Valor = varContribuicao111Valor

        newRecord.Contribuicao242Valor = varContribuicao242Valor

        newRecord.Contribuicao = varContribuicao

        newRecord.TaxaFuncionario = varTaxaFuncionario

        newRecord.TaxaEntidade = varTaxaEntidade

        ' Utilizador is replaced by the argument, independent of the name handed to Save.
        newRecord.Utilizador = varUtilizador

        newRecord.Remuneracao123ValorInicial = varRemuneracao123ValorInicial

        newRecord.Desconto123ValorInicial = varDesconto123ValorInicial

        newRecord.Contribuicao123ValorInicial = varContribuicao123ValorInicial

        newRecord.Remuneracao123Valor = varRemuneracao123Valor

        newRecord.Desconto123Valor = varDesconto123Valor

        newRecord.Contribuicao123Valor = varContribuicao123Valor

        newRecord.Remuneracao111EntidadeInicial = varRemuneracao111EntidadeInicial

        newRecord.Remuneracao123EntidadeInicial = varRemuneracao123EntidadeInicial

        newRecord.Remuneracao242EntidadeInicial = varRemuneracao242EntidadeInicial

        newRecord.RemuneracaoEntidadeInicial = varRemuneracaoEntidadeInicial

        newRecord.Remuneracao111Entidade = varRemuneracao111Entidade

        newRecord.Remuneracao123Entidade = varRemuneracao123Entidade

        newRecord.Remuneracao242Entidade = varRemuneracao242Entidade

        newRecord.RemuneracaoEntidade = varRemuneracaoEntidade

        ' CreatedOn and CreatedBy are overwritten as well, so a caller that wants to keep the
        ' creation data passes the stored values back.
        newRecord.CreatedOn = varCreatedOn

        newRecord.CreatedBy = varCreatedBy

        newRecord.ModifiedOn = varModifiedOn

        newRecord.ModifiedBy = varModifiedBy

        ' After any Update, DeletedOn holds a date, so DeletedOnHasValue reads True for that row
        ' when it is loaded again.
        newRecord.DeletedOn = varDeletedOn

        newRecord.DeletedBy = varDeletedBy

        newRecord.TaxaFuncionarioInicial = varTaxaFuncionarioInicial

        newRecord.TaxaEntidadeInicial = varTaxaEntidadeInicial

		' Setting IsNew to False makes Save update the existing row keyed by
		' varPk_FicheiroADSEValoresLOG. Without this line, Save would treat the record as new,
		' because New() below called MarkNew.
		newRecord.IsNew = false
	    ' Uses the same user source as Insert, so a row inserted and later updated on the same
	    ' path records the same kind of identity.
	    if (System.Web.HttpContext.Current IsNot Nothing) then
			newRecord.Save(System.Web.HttpContext.Current.User.Identity.Name)
		else
			newRecord.Save(Thread.CurrentPrincipal.Identity.Name)
		end if
	End Sub

#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_FicheiroADSEValoresLOGColumn() As TableSchema.TableColumn
        Get
            ' Every XxxColumn accessor picks its column by position. Position follows the order of
            ' the Columns.Add calls in GetTableSchema. Inserting, removing or moving a column
            ' there shifts every index after it, and the accessors then return the wrong column
            ' with no error.
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' These accessors are Shared and go through Schema, so they work before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    ''' <summary>
    ''' Fk_EscolaColumn at 2 is separated from the other FK_ accessors at 5 to 7 by Ano and Mes at 3
    ''' and 4.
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

    Public Shared ReadOnly Property Fk_FicheiroADSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FicheiroADSEValoresColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    ''' <summary>
    ''' NifColumn at 10 starts the four identifier accessors at 10 to 13.
    ''' </summary>
    Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property NubColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property NcgaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property NissColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property AnoMesReceitaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    ''' <summary>
    ''' TipoMovimentoInicialColumn at 15 and TipoMovimentoColumn at 29 differ by 14, as every pair
    ''' from 15 to 42 does.
    ''' </summary>
    Public Shared ReadOnly Property TipoMovimentoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property AnoMesReporteInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property TipoTransferenciaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property NIPCTransferenciaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property DataTransferenciaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    ''' <summary>
    ''' Remuneracao111ValorInicialColumn at 20 pairs with Remuneracao111ValorColumn at 34.
    ''' </summary>
    Public Shared ReadOnly Property Remuneracao111ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao242ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property Desconto111ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property Desconto242ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property DescontoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao111ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao242ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property ContribuicaoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    ''' <summary>
    ''' TipoMovimentoColumn at 29 starts the current-value accessors, which end at 42.
    ''' </summary>
    Public Shared ReadOnly Property TipoMovimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property AnoMesReporteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property TipoTransferenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property NIPCTransferenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property DataTransferenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property Desconto111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property

    Public Shared ReadOnly Property Desconto242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property

    Public Shared ReadOnly Property DescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property

    Public Shared ReadOnly Property ContribuicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(42)
        End Get
    End Property

    ''' <summary>
    ''' TaxaFuncionarioColumn is at 43, and its Inicial accessor is at 66.
    ''' </summary>
    Public Shared ReadOnly Property TaxaFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaEntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(44)
        End Get
    End Property

    Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
        Get
            ' Utilizador is the 46th column added, which is why it sits at index 45.
            Return Schema.Columns(45)
        End Get
    End Property

    ''' <summary>
    ''' Remuneracao123ValorInicialColumn at 46 pairs with Remuneracao123ValorColumn at 49, three
    ''' apart.
    ''' </summary>
    Public Shared ReadOnly Property Remuneracao123ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(46)
        End Get
    End Property

    Public Shared ReadOnly Property Desconto123ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(47)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao123ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(48)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(49)
        End Get
    End Property

    Public Shared ReadOnly Property Desconto123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(50)
        End Get
    End Property

    Public Shared ReadOnly Property Contribuicao123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(51)
        End Get
    End Property

    ''' <summary>
    ''' The entity accessors run from 52 to 59. Remuneracao111EntidadeInicialColumn at 52 pairs with
    ''' Remuneracao111EntidadeColumn at 56.
    ''' </summary>
    Public Shared ReadOnly Property Remuneracao111EntidadeInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(52)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao123EntidadeInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(53)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao242EntidadeInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(54)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoEntidadeInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(55)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao111EntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(56)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao123EntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(57)
        End Get
    End Property

    Public Shared ReadOnly Property Remuneracao242EntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(58)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoEntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(59)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' CreatedOn at index 60 follows the eight entity pay columns at 52–59. The audit
            ' columns run 60–65 and the two initial rates are 66 and 67.
            Return Schema.Columns(60)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(61)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(62)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(63)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(64)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(65)
        End Get
    End Property

    ''' <summary>
    ''' TaxaFuncionarioInicialColumn at 66 comes 23 indexes after TaxaFuncionarioColumn at 43.
    ''' </summary>
    Public Shared ReadOnly Property TaxaFuncionarioInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(66)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaEntidadeInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 67 is the 68th and last column added. A new column appended in GetTableSchema
            ' would be index 68.
            Return Schema.Columns(67)
        End Get
    End Property

    ''' <summary>
    ''' These strings are the database column names that every getter and setter passes to
    ''' GetColumnValue and SetColumnValue. They differ from the property names in case, for example
    ''' Nif maps to "NIF" and Fk_Escola to "FK_Escola". Each must equal a ColumnName set in
    ''' GetTableSchema.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A VB Structure must declare at least one instance member variable or event. x is the
        ''' only instance member here; every name below is Shared.
        ''' </summary>
        Dim x As Integer
		 ''' <summary>
		 ''' These are writable Shared fields, not Const, so the strings are read at each get and
		 ''' set. The key name keeps the upper-case PK prefix.
		 ''' </summary>
		 Public Shared Pk_FicheiroADSEValoresLOG As String = "PK_FicheiroADSEValoresLOG"
         Public Shared TipoLog As String = "TipoLog"
         ''' <summary>
         ''' FK_ is upper-case in the database name, while the property and XML attribute use Fk_.
         ''' </summary>
         Public Shared Fk_Escola As String = "FK_Escola"
         Public Shared Ano As String = "Ano"
         Public Shared Mes As String = "Mes"
         Public Shared Fk_FicheiroADSE As String = "FK_FicheiroADSE"
         Public Shared Fk_FicheiroADSEValores As String = "FK_FicheiroADSEValores"
         Public Shared Fk_Pessoal As String = "FK_Pessoal"
         Public Shared NomeBeneficiario As String = "NomeBeneficiario"
         Public Shared NumeroProcesso As String = "NumeroProcesso"
         ''' <summary>
         ''' NIF, NUB, NCGA and NISS are upper-case database names behind the mixed-case properties
         ''' Nif, Nub, Ncga and Niss.
         ''' </summary>
         Public Shared Nif As String = "NIF"
         Public Shared Nub As String = "NUB"
         Public Shared Ncga As String = "NCGA"
         Public Shared Niss As String = "NISS"
         Public Shared AnoMesReceita As String = "AnoMesReceita"
         ''' <summary>
         ''' From here to DataTransferenciaInicial, the names match the schema's Inicial columns at
         ''' 15 to 19.
         ''' </summary>
         Public Shared TipoMovimentoInicial As String = "TipoMovimentoInicial"
         Public Shared AnoMesReporteInicial As String = "AnoMesReporteInicial"
         Public Shared TipoTransferenciaInicial As String = "TipoTransferenciaInicial"
         Public Shared NIPCTransferenciaInicial As String = "NIPCTransferenciaInicial"
         Public Shared DataTransferenciaInicial As String = "DataTransferenciaInicial"
         Public Shared Remuneracao111ValorInicial As String = "Remuneracao111ValorInicial"
         Public Shared Remuneracao242ValorInicial As String = "Remuneracao242ValorInicial"
         Public Shared RemuneracaoInicial As String = "RemuneracaoInicial"
         Public Shared Desconto111ValorInicial As String = "Desconto111ValorInicial"
         Public Shared Desconto242ValorInicial As String = "Desconto242ValorInicial"
         Public Shared DescontoInicial As String = "DescontoInicial"
         Public Shared Contribuicao111ValorInicial As String = "Contribuicao111ValorInicial"
         Public Shared Contribuicao242ValorInicial As String = "Contribuicao242ValorInicial"
         Public Shared ContribuicaoInicial As String = "ContribuicaoInicial"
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
         ''' <summary>
         ''' Utilizador is the same string in the property, the XML attribute and the database.
         ''' </summary>
         Public Shared Utilizador As String = "Utilizador"
         Public Shared Remuneracao123ValorInicial As String = "Remuneracao123ValorInicial"
         Public Shared Desconto123ValorInicial As String = "Desconto123ValorInicial"
         Public Shared Contribuicao123ValorInicial As String = "Contribuicao123ValorInicial"
         Public Shared Remuneracao123Valor As String = "Remuneracao123Valor"
         Public Shared Desconto123Valor As String = "Desconto123Valor"
         Public Shared Contribuicao123Valor As String = "Contribuicao123Valor"
         Public Shared Remuneracao111EntidadeInicial As String = "Remuneracao111EntidadeInicial"
         Public Shared Remuneracao123EntidadeInicial As String = "Remuneracao123EntidadeInicial"
         Public Shared Remuneracao242EntidadeInicial As String = "Remuneracao242EntidadeInicial"
         Public Shared RemuneracaoEntidadeInicial As String = "RemuneracaoEntidadeInicial"
         Public Shared Remuneracao111Entidade As String = "Remuneracao111Entidade"
         Public Shared Remuneracao123Entidade As String = "Remuneracao123Entidade"
         Public Shared Remuneracao242Entidade As String = "Remuneracao242Entidade"
         Public Shared RemuneracaoEntidade As String = "RemuneracaoEntidade"
         ''' <summary>
         ''' The audit names match the database column names exactly.
         ''' </summary>
         Public Shared CreatedOn As String = "CreatedOn"
         Public Shared CreatedBy As String = "CreatedBy"
         Public Shared ModifiedOn As String = "ModifiedOn"
         Public Shared ModifiedBy As String = "ModifiedBy"
         Public Shared DeletedOn As String = "DeletedOn"
         Public Shared DeletedBy As String = "DeletedBy"
         Public Shared TaxaFuncionarioInicial As String = "TaxaFuncionarioInicial"
         ''' <summary>
         ''' This is the last of 68 names, one for each column added in GetTableSchema.
         ''' </summary>
         Public Shared TaxaEntidadeInicial As String = "TaxaEntidadeInicial"

    End Structure
#End Region

End Class
End Namespace
