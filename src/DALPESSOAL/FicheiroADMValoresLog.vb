' Maps one row of the FicheiroADMValoresLog table in the dbo schema onto a SubSonic ActiveRecord
' object, so callers can load, edit and save a row through typed properties. The table layout is
' built in code as a shared TableSchema of 51 columns and registered with the named data provider.
' Every constructor triggers that build before touching data, and the Schema property, CreateQuery
' and the positional column accessors build it on demand when it is missing. Each property reads
' and writes its column through GetColumnValue and SetColumnValue, keyed by the name strings in
' the nested Columns structure. Nullable number and date columns appear as plain Integer, Double
' or DateTime with a companion HasValue flag that carries the NULL state, and the shared Insert
' and Update helpers fill a fresh object from arguments and save it under the current web or
' thread identity.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
''' <summary>
''' ActiveRecord class which wraps the FicheiroADMValoresLog table.
''' </summary>
<Serializable()> _
Public Class FicheiroADMValoresLog
    Inherits ActiveRecord(Of FicheiroADMValoresLog)
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Constructor for a brand-new row: it builds or reuses the shared schema first, then applies
    ''' SetDefaults through InitSetDefaults, and finally calls MarkNew, so a later Save treats the
    ''' object as a row to insert rather than one to update.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        Me.InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' New-row constructor that skips SetDefaults entirely: only when useDatabaseDefaults is True
    ''' does ForceDefaults run instead, and with False no default step runs at all before MarkNew,
    ''' so the columns start however the base class leaves them.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Thin wrapper over the base SetDefaults; the parameterless, key and column-value constructors
    ''' go through it, while the Boolean constructor bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by its primary key value: the schema and defaults are set up first,
    ''' then LoadByKey fills the columns, so values read from the row replace the defaults applied
    ''' just before. MarkNew is not called on this path.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        Me.InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads a row by matching one column: columnName is the column name as the schema spells it,
    ''' such as the strings in the Columns structure ("FK_Escola" rather than the property name
    ''' Fk_Escola), and columnValue is handed to LoadByParam with it.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        Me.InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Shared entry point that every constructor calls before anything else; it only delegates to
    ''' GetTableSchema, which does the real work and skips its body once the schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
    #End Region
    
    
    #Region "Schema and Query Accessor"
    
    ''' <summary>
    ''' Shared schema accessor used by CreateQuery and by every positional column property; before
    ''' any instance has been constructed BaseSchema is still Nothing, so it builds the schema on
    ''' demand before returning it.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' A Nothing BaseSchema is the only trigger for a build here; once set, the same table
            ' description is returned on every later call.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' Builds the table description column by column and publishes it; the IsSchemaInitialized
    ''' guard makes repeat calls from constructors and accessors skip the whole body, so the 51
    ''' column definitions are created only while the schema is not yet initialized.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("FicheiroADMValoresLog", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' A fresh column collection is attached before any column is added; the order of the
            ' Add calls below fixes each column's index, which the positional accessors read later
            ' (PK_FicheiroADMValorLog at 0, DeletedBy at 50).
            tblSchema.Columns = New TableSchema.TableColumnCollection
            ' Records dbo as the owning schema of the table, next to the table name given to the
            ' constructor above.
            tblSchema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_FicheiroADMValorLog As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 0 and the only key column: a non-nullable, auto-incrementing Int32, so the
            ' Insert helper never assigns it and leaves the number to the database, while the
            ' Update helper must supply it to pick the row.
            colvarPk_FicheiroADMValorLog.ColumnName = "PK_FicheiroADMValorLog"
            colvarPk_FicheiroADMValorLog.DataType = DbType.Int32
            colvarPk_FicheiroADMValorLog.MaxLength = 0
            colvarPk_FicheiroADMValorLog.AutoIncrement = true
            colvarPk_FicheiroADMValorLog.IsNullable = false
            colvarPk_FicheiroADMValorLog.IsPrimaryKey = true
            colvarPk_FicheiroADMValorLog.IsForeignKey = false
            colvarPk_FicheiroADMValorLog.IsReadOnly = false
            tblSchema.Columns.Add(colvarPk_FicheiroADMValorLog)
            
            Dim colvarTipoLog As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 1: nullable ANSI text capped at 255 characters; its property passes strings
            ' straight through, with no placeholder substituted for NULL as happens with the
            ' number columns.
            colvarTipoLog.ColumnName = "TipoLog"
            colvarTipoLog.DataType = DbType.AnsiString
            colvarTipoLog.MaxLength = 255
            colvarTipoLog.AutoIncrement = false
            colvarTipoLog.IsNullable = true
            colvarTipoLog.IsPrimaryKey = false
            colvarTipoLog.IsForeignKey = false
            colvarTipoLog.IsReadOnly = false
            tblSchema.Columns.Add(colvarTipoLog)
            
            Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 2: nullable Int32. Despite the FK_ prefix, IsForeignKey is False here and on
            ' every other FK_ column below, so the schema itself declares no relationship to any
            ' other table.
            colvarFk_Escola.ColumnName = "FK_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = false
            colvarFk_Escola.IsNullable = true
            colvarFk_Escola.IsPrimaryKey = false
            colvarFk_Escola.IsForeignKey = false
            colvarFk_Escola.IsReadOnly = false
            tblSchema.Columns.Add(colvarFk_Escola)
            
            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 3: nullable Int32; a NULL here reads as 0 through the Ano property, which is
            ' why the AnoHasValue flag exists.
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = false
            colvarAno.IsNullable = true
            colvarAno.IsPrimaryKey = false
            colvarAno.IsForeignKey = false
            colvarAno.IsReadOnly = false
            tblSchema.Columns.Add(colvarAno)
            
            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 4: nullable Int32 with the same NULL-as-0 reading as Ano; nothing in the
            ' schema restricts its range.
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = false
            colvarMes.IsNullable = true
            colvarMes.IsPrimaryKey = false
            colvarMes.IsForeignKey = false
            colvarMes.IsReadOnly = false
            tblSchema.Columns.Add(colvarMes)
            
            Dim colvarFk_FicheiroADM As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 5: nullable Int32, flagged as neither key nor foreign key like the other FK_
            ' columns.
            colvarFk_FicheiroADM.ColumnName = "FK_FicheiroADM"
            colvarFk_FicheiroADM.DataType = DbType.Int32
            colvarFk_FicheiroADM.MaxLength = 0
            colvarFk_FicheiroADM.AutoIncrement = false
            colvarFk_FicheiroADM.IsNullable = true
            colvarFk_FicheiroADM.IsPrimaryKey = false
            colvarFk_FicheiroADM.IsForeignKey = false
            colvarFk_FicheiroADM.IsReadOnly = false
            tblSchema.Columns.Add(colvarFk_FicheiroADM)
            
            Dim colvarFk_FicheiroADMValores As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 6: nullable Int32; the database spelling FK_FicheiroADMValores, not the
            ' property spelling Fk_FicheiroADMValores, is what ColumnName must hold.
            colvarFk_FicheiroADMValores.ColumnName = "FK_FicheiroADMValores"
            colvarFk_FicheiroADMValores.DataType = DbType.Int32
            colvarFk_FicheiroADMValores.MaxLength = 0
            colvarFk_FicheiroADMValores.AutoIncrement = false
            colvarFk_FicheiroADMValores.IsNullable = true
            colvarFk_FicheiroADMValores.IsPrimaryKey = false
            colvarFk_FicheiroADMValores.IsForeignKey = false
            colvarFk_FicheiroADMValores.IsReadOnly = false
            tblSchema.Columns.Add(colvarFk_FicheiroADMValores)
            
            Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 7: nullable Int32, declared the same way as the other FK_ columns.
            colvarFk_Vencimento.ColumnName = "FK_Vencimento"
            colvarFk_Vencimento.DataType = DbType.Int32
            colvarFk_Vencimento.MaxLength = 0
            colvarFk_Vencimento.AutoIncrement = false
            colvarFk_Vencimento.IsNullable = true
            colvarFk_Vencimento.IsPrimaryKey = false
            colvarFk_Vencimento.IsForeignKey = false
            colvarFk_Vencimento.IsReadOnly = false
            tblSchema.Columns.Add(colvarFk_Vencimento)
            
            Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 8: nullable Int32 and the last of the FK_ columns in the table.
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = false
            colvarFk_Pessoal.IsNullable = true
            colvarFk_Pessoal.IsPrimaryKey = false
            colvarFk_Pessoal.IsForeignKey = false
            colvarFk_Pessoal.IsReadOnly = false
            tblSchema.Columns.Add(colvarFk_Pessoal)
            
            Dim colvarNomeBeneficiario As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 9: nullable ANSI text of up to 255 characters, the same limit as TipoLog.
            colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
            colvarNomeBeneficiario.DataType = DbType.AnsiString
            colvarNomeBeneficiario.MaxLength = 255
            colvarNomeBeneficiario.AutoIncrement = false
            colvarNomeBeneficiario.IsNullable = true
            colvarNomeBeneficiario.IsPrimaryKey = false
            colvarNomeBeneficiario.IsForeignKey = false
            colvarNomeBeneficiario.IsReadOnly = false
            tblSchema.Columns.Add(colvarNomeBeneficiario)
            
            Dim colvarNumeroProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 10: stored as a nullable Int32 rather than text, so only whole numbers fit; a
            ' value with leading zeros or letters cannot be kept here as written.
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            colvarNumeroProcesso.DataType = DbType.Int32
            colvarNumeroProcesso.MaxLength = 0
            colvarNumeroProcesso.AutoIncrement = false
            colvarNumeroProcesso.IsNullable = true
            colvarNumeroProcesso.IsPrimaryKey = false
            colvarNumeroProcesso.IsForeignKey = false
            colvarNumeroProcesso.IsReadOnly = false
            tblSchema.Columns.Add(colvarNumeroProcesso)
            
            Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 11: nullable ANSI text capped at 50 characters; the database name is
            ' upper-case NIF while the property and the Columns field are spelled Nif.
            colvarNif.ColumnName = "NIF"
            colvarNif.DataType = DbType.AnsiString
            colvarNif.MaxLength = 50
            colvarNif.AutoIncrement = false
            colvarNif.IsNullable = true
            colvarNif.IsPrimaryKey = false
            colvarNif.IsForeignKey = false
            colvarNif.IsReadOnly = false
            tblSchema.Columns.Add(colvarNif)
            
            Dim colvarNub As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 12: nullable ANSI text of up to 50 characters, named NUB in the database and
            ' Nub in code.
            colvarNub.ColumnName = "NUB"
            colvarNub.DataType = DbType.AnsiString
            colvarNub.MaxLength = 50
            colvarNub.AutoIncrement = false
            colvarNub.IsNullable = true
            colvarNub.IsPrimaryKey = false
            colvarNub.IsForeignKey = false
            colvarNub.IsReadOnly = false
            tblSchema.Columns.Add(colvarNub)
            
            Dim colvarNcga As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 13: nullable ANSI text of up to 50 characters, named NCGA in the database and
            ' Ncga in code.
            colvarNcga.ColumnName = "NCGA"
            colvarNcga.DataType = DbType.AnsiString
            colvarNcga.MaxLength = 50
            colvarNcga.AutoIncrement = false
            colvarNcga.IsNullable = true
            colvarNcga.IsPrimaryKey = false
            colvarNcga.IsForeignKey = false
            colvarNcga.IsReadOnly = false
            tblSchema.Columns.Add(colvarNcga)
            
            Dim colvarNiss As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 14: nullable ANSI text of up to 50 characters, NISS in the database and Niss
            ' in code, and the last column before the Inicial block.
            colvarNiss.ColumnName = "NISS"
            colvarNiss.DataType = DbType.AnsiString
            colvarNiss.MaxLength = 50
            colvarNiss.AutoIncrement = false
            colvarNiss.IsNullable = true
            colvarNiss.IsPrimaryKey = false
            colvarNiss.IsForeignKey = false
            colvarNiss.IsReadOnly = false
            tblSchema.Columns.Add(colvarNiss)
            
            Dim colvarAnoMesReceitaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 15 opens fifteen Inicial columns (15 to 29) that mirror, name for name and
            ' type for type, the fifteen plain columns at 30 to 44; this one is ANSI text up to 50
            ' characters, like AnoMesReceita at 30.
            colvarAnoMesReceitaInicial.ColumnName = "AnoMesReceitaInicial"
            colvarAnoMesReceitaInicial.DataType = DbType.AnsiString
            colvarAnoMesReceitaInicial.MaxLength = 50
            colvarAnoMesReceitaInicial.AutoIncrement = false
            colvarAnoMesReceitaInicial.IsNullable = true
            colvarAnoMesReceitaInicial.IsPrimaryKey = false
            colvarAnoMesReceitaInicial.IsForeignKey = false
            colvarAnoMesReceitaInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarAnoMesReceitaInicial)
            
            Dim colvarTipoMovimentoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 16: nullable Int32, paired with TipoMovimento at 31.
            colvarTipoMovimentoInicial.ColumnName = "TipoMovimentoInicial"
            colvarTipoMovimentoInicial.DataType = DbType.Int32
            colvarTipoMovimentoInicial.MaxLength = 0
            colvarTipoMovimentoInicial.AutoIncrement = false
            colvarTipoMovimentoInicial.IsNullable = true
            colvarTipoMovimentoInicial.IsPrimaryKey = false
            colvarTipoMovimentoInicial.IsForeignKey = false
            colvarTipoMovimentoInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarTipoMovimentoInicial)
            
            Dim colvarAnoMesReporteInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 17: ANSI text up to 50 characters rather than a number or date type, paired
            ' with AnoMesReporte at 32.
            colvarAnoMesReporteInicial.ColumnName = "AnoMesReporteInicial"
            colvarAnoMesReporteInicial.DataType = DbType.AnsiString
            colvarAnoMesReporteInicial.MaxLength = 50
            colvarAnoMesReporteInicial.AutoIncrement = false
            colvarAnoMesReporteInicial.IsNullable = true
            colvarAnoMesReporteInicial.IsPrimaryKey = false
            colvarAnoMesReporteInicial.IsForeignKey = false
            colvarAnoMesReporteInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarAnoMesReporteInicial)
            
            Dim colvarTipoTransferenciaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 18: nullable Int32, paired with TipoTransferencia at 33.
            colvarTipoTransferenciaInicial.ColumnName = "TipoTransferenciaInicial"
            colvarTipoTransferenciaInicial.DataType = DbType.Int32
            colvarTipoTransferenciaInicial.MaxLength = 0
            colvarTipoTransferenciaInicial.AutoIncrement = false
            colvarTipoTransferenciaInicial.IsNullable = true
            colvarTipoTransferenciaInicial.IsPrimaryKey = false
            colvarTipoTransferenciaInicial.IsForeignKey = false
            colvarTipoTransferenciaInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarTipoTransferenciaInicial)
            
            Dim colvarNIPCTransferenciaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 19: nullable ANSI text up to 50 characters, paired with NIPCTransferencia at
            ' 34.
            colvarNIPCTransferenciaInicial.ColumnName = "NIPCTransferenciaInicial"
            colvarNIPCTransferenciaInicial.DataType = DbType.AnsiString
            colvarNIPCTransferenciaInicial.MaxLength = 50
            colvarNIPCTransferenciaInicial.AutoIncrement = false
            colvarNIPCTransferenciaInicial.IsNullable = true
            colvarNIPCTransferenciaInicial.IsPrimaryKey = false
            colvarNIPCTransferenciaInicial.IsForeignKey = false
            colvarNIPCTransferenciaInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarNIPCTransferenciaInicial)
            
            Dim colvarDataTransferenciaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 20: declared as ANSI text up to 50 characters rather than DbType.DateTime,
            ' unlike CreatedOn, so its property exposes a String and no date parsing or checking
            ' happens in this class; paired with DataTransferencia at 35.
            colvarDataTransferenciaInicial.ColumnName = "DataTransferenciaInicial"
            colvarDataTransferenciaInicial.DataType = DbType.AnsiString
            colvarDataTransferenciaInicial.MaxLength = 50
            colvarDataTransferenciaInicial.AutoIncrement = false
            colvarDataTransferenciaInicial.IsNullable = true
            colvarDataTransferenciaInicial.IsPrimaryKey = false
            colvarDataTransferenciaInicial.IsForeignKey = false
            colvarDataTransferenciaInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarDataTransferenciaInicial)
            
            Dim colvarRemuneracao111ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 21: nullable Double paired with Remuneracao111Valor at 36; like every number
            ' and date column here it has MaxLength 0, while only the text columns carry a
            ' character limit.
            colvarRemuneracao111ValorInicial.ColumnName = "Remuneracao111ValorInicial"
            colvarRemuneracao111ValorInicial.DataType = DbType.Double
            colvarRemuneracao111ValorInicial.MaxLength = 0
            colvarRemuneracao111ValorInicial.AutoIncrement = false
            colvarRemuneracao111ValorInicial.IsNullable = true
            colvarRemuneracao111ValorInicial.IsPrimaryKey = false
            colvarRemuneracao111ValorInicial.IsForeignKey = false
            colvarRemuneracao111ValorInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarRemuneracao111ValorInicial)
            
            Dim colvarRemuneracao123ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 22: nullable Double, paired with Remuneracao123Valor at 37.
            colvarRemuneracao123ValorInicial.ColumnName = "Remuneracao123ValorInicial"
            colvarRemuneracao123ValorInicial.DataType = DbType.Double
            colvarRemuneracao123ValorInicial.MaxLength = 0
            colvarRemuneracao123ValorInicial.AutoIncrement = false
            colvarRemuneracao123ValorInicial.IsNullable = true
            colvarRemuneracao123ValorInicial.IsPrimaryKey = false
            colvarRemuneracao123ValorInicial.IsForeignKey = false
            colvarRemuneracao123ValorInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarRemuneracao123ValorInicial)
            
            Dim colvarRemuneracao242ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 23: nullable Double, paired with Remuneracao242Valor at 38.
            colvarRemuneracao242ValorInicial.ColumnName = "Remuneracao242ValorInicial"
            colvarRemuneracao242ValorInicial.DataType = DbType.Double
            colvarRemuneracao242ValorInicial.MaxLength = 0
            colvarRemuneracao242ValorInicial.AutoIncrement = false
            colvarRemuneracao242ValorInicial.IsNullable = true
            colvarRemuneracao242ValorInicial.IsPrimaryKey = false
            colvarRemuneracao242ValorInicial.IsForeignKey = false
            colvarRemuneracao242ValorInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarRemuneracao242ValorInicial)
            
            Dim colvarRemuneracaoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 24: nullable Double paired with Remuneracao at 39; the schema holds no formula
            ' tying it to columns 21 to 23, so any relation between them is left to the code that
            ' sets them.
            colvarRemuneracaoInicial.ColumnName = "RemuneracaoInicial"
            colvarRemuneracaoInicial.DataType = DbType.Double
            colvarRemuneracaoInicial.MaxLength = 0
            colvarRemuneracaoInicial.AutoIncrement = false
            colvarRemuneracaoInicial.IsNullable = true
            colvarRemuneracaoInicial.IsPrimaryKey = false
            colvarRemuneracaoInicial.IsForeignKey = false
            colvarRemuneracaoInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarRemuneracaoInicial)
            
            Dim colvarDesconto111ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 25: nullable Double, paired with Desconto111Valor at 40.
            colvarDesconto111ValorInicial.ColumnName = "Desconto111ValorInicial"
            colvarDesconto111ValorInicial.DataType = DbType.Double
            colvarDesconto111ValorInicial.MaxLength = 0
            colvarDesconto111ValorInicial.AutoIncrement = false
            colvarDesconto111ValorInicial.IsNullable = true
            colvarDesconto111ValorInicial.IsPrimaryKey = false
            colvarDesconto111ValorInicial.IsForeignKey = false
            colvarDesconto111ValorInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarDesconto111ValorInicial)
            
            Dim colvarDesconto123ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 26: nullable Double, paired with Desconto123Valor at 41.
            colvarDesconto123ValorInicial.ColumnName = "Desconto123ValorInicial"
            colvarDesconto123ValorInicial.DataType = DbType.Double
            colvarDesconto123ValorInicial.MaxLength = 0
            colvarDesconto123ValorInicial.AutoIncrement = false
            colvarDesconto123ValorInicial.IsNullable = true
            colvarDesconto123ValorInicial.IsPrimaryKey = false
            colvarDesconto123ValorInicial.IsForeignKey = false
            colvarDesconto123ValorInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarDesconto123ValorInicial)
            
            Dim colvarDesconto242ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 27: nullable Double, paired with Desconto242Valor at 42.
            colvarDesconto242ValorInicial.ColumnName = "Desconto242ValorInicial"
            colvarDesconto242ValorInicial.DataType = DbType.Double
            colvarDesconto242ValorInicial.MaxLength = 0
            colvarDesconto242ValorInicial.AutoIncrement = false
            colvarDesconto242ValorInicial.IsNullable = true
            colvarDesconto242ValorInicial.IsPrimaryKey = false
            colvarDesconto242ValorInicial.IsForeignKey = false
            colvarDesconto242ValorInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarDesconto242ValorInicial)
            
            Dim colvarDescontoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 28: nullable Double paired with Desconto at 43; as with RemuneracaoInicial,
            ' nothing here derives it from the columns before it.
            colvarDescontoInicial.ColumnName = "DescontoInicial"
            colvarDescontoInicial.DataType = DbType.Double
            colvarDescontoInicial.MaxLength = 0
            colvarDescontoInicial.AutoIncrement = false
            colvarDescontoInicial.IsNullable = true
            colvarDescontoInicial.IsPrimaryKey = false
            colvarDescontoInicial.IsForeignKey = false
            colvarDescontoInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarDescontoInicial)
            
            Dim colvarTaxaFuncionarioInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 29: nullable Double and the last Inicial column, paired with TaxaFuncionario
            ' at 44; being binary floating point, a value such as 0.1 is held only approximately.
            colvarTaxaFuncionarioInicial.ColumnName = "TaxaFuncionarioInicial"
            colvarTaxaFuncionarioInicial.DataType = DbType.Double
            colvarTaxaFuncionarioInicial.MaxLength = 0
            colvarTaxaFuncionarioInicial.AutoIncrement = false
            colvarTaxaFuncionarioInicial.IsNullable = true
            colvarTaxaFuncionarioInicial.IsPrimaryKey = false
            colvarTaxaFuncionarioInicial.IsForeignKey = false
            colvarTaxaFuncionarioInicial.IsReadOnly = false
            tblSchema.Columns.Add(colvarTaxaFuncionarioInicial)
            
            Dim colvarAnoMesReceita As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 30 starts the plain block that mirrors columns 15 to 29; ANSI text of up to 50
            ' characters.
            colvarAnoMesReceita.ColumnName = "AnoMesReceita"
            colvarAnoMesReceita.DataType = DbType.AnsiString
            colvarAnoMesReceita.MaxLength = 50
            colvarAnoMesReceita.AutoIncrement = false
            colvarAnoMesReceita.IsNullable = true
            colvarAnoMesReceita.IsPrimaryKey = false
            colvarAnoMesReceita.IsForeignKey = false
            colvarAnoMesReceita.IsReadOnly = false
            tblSchema.Columns.Add(colvarAnoMesReceita)
            
            Dim colvarTipoMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 31: nullable Int32, twin of TipoMovimentoInicial at 16.
            colvarTipoMovimento.ColumnName = "TipoMovimento"
            colvarTipoMovimento.DataType = DbType.Int32
            colvarTipoMovimento.MaxLength = 0
            colvarTipoMovimento.AutoIncrement = false
            colvarTipoMovimento.IsNullable = true
            colvarTipoMovimento.IsPrimaryKey = false
            colvarTipoMovimento.IsForeignKey = false
            colvarTipoMovimento.IsReadOnly = false
            tblSchema.Columns.Add(colvarTipoMovimento)
            
            Dim colvarAnoMesReporte As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 32: ANSI text up to 50 characters, like its Inicial twin at 17.
            colvarAnoMesReporte.ColumnName = "AnoMesReporte"
            colvarAnoMesReporte.DataType = DbType.AnsiString
            colvarAnoMesReporte.MaxLength = 50
            colvarAnoMesReporte.AutoIncrement = false
            colvarAnoMesReporte.IsNullable = true
            colvarAnoMesReporte.IsPrimaryKey = false
            colvarAnoMesReporte.IsForeignKey = false
            colvarAnoMesReporte.IsReadOnly = false
            tblSchema.Columns.Add(colvarAnoMesReporte)
            
            Dim colvarTipoTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 33: nullable Int32, twin of TipoTransferenciaInicial at 18.
            colvarTipoTransferencia.ColumnName = "TipoTransferencia"
            colvarTipoTransferencia.DataType = DbType.Int32
            colvarTipoTransferencia.MaxLength = 0
            colvarTipoTransferencia.AutoIncrement = false
            colvarTipoTransferencia.IsNullable = true
            colvarTipoTransferencia.IsPrimaryKey = false
            colvarTipoTransferencia.IsForeignKey = false
            colvarTipoTransferencia.IsReadOnly = false
            tblSchema.Columns.Add(colvarTipoTransferencia)
            
            Dim colvarNIPCTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 34: ANSI text up to 50 characters, twin of NIPCTransferenciaInicial at 19.
            colvarNIPCTransferencia.ColumnName = "NIPCTransferencia"
            colvarNIPCTransferencia.DataType = DbType.AnsiString
            colvarNIPCTransferencia.MaxLength = 50
            colvarNIPCTransferencia.AutoIncrement = false
            colvarNIPCTransferencia.IsNullable = true
            colvarNIPCTransferencia.IsPrimaryKey = false
            colvarNIPCTransferencia.IsForeignKey = false
            colvarNIPCTransferencia.IsReadOnly = false
            tblSchema.Columns.Add(colvarNIPCTransferencia)
            
            Dim colvarDataTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 35: text rather than a date type, exactly like DataTransferenciaInicial at 20.
            colvarDataTransferencia.ColumnName = "DataTransferencia"
            colvarDataTransferencia.DataType = DbType.AnsiString
            colvarDataTransferencia.MaxLength = 50
            colvarDataTransferencia.AutoIncrement = false
            colvarDataTransferencia.IsNullable = true
            colvarDataTransferencia.IsPrimaryKey = false
            colvarDataTransferencia.IsForeignKey = false
            colvarDataTransferencia.IsReadOnly = false
            tblSchema.Columns.Add(colvarDataTransferencia)
            
            Dim colvarRemuneracao111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 36: nullable Double, twin of Remuneracao111ValorInicial at 21.
            colvarRemuneracao111Valor.ColumnName = "Remuneracao111Valor"
            colvarRemuneracao111Valor.DataType = DbType.Double
            colvarRemuneracao111Valor.MaxLength = 0
            colvarRemuneracao111Valor.AutoIncrement = false
            colvarRemuneracao111Valor.IsNullable = true
            colvarRemuneracao111Valor.IsPrimaryKey = false
            colvarRemuneracao111Valor.IsForeignKey = false
            colvarRemuneracao111Valor.IsReadOnly = false
            tblSchema.Columns.Add(colvarRemuneracao111Valor)
            
            Dim colvarRemuneracao123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 37: nullable Double, twin of column 22.
            colvarRemuneracao123Valor.ColumnName = "Remuneracao123Valor"
            colvarRemuneracao123Valor.DataType = DbType.Double
            colvarRemuneracao123Valor.MaxLength = 0
            colvarRemuneracao123Valor.AutoIncrement = false
            colvarRemuneracao123Valor.IsNullable = true
            colvarRemuneracao123Valor.IsPrimaryKey = false
            colvarRemuneracao123Valor.IsForeignKey = false
            colvarRemuneracao123Valor.IsReadOnly = false
            tblSchema.Columns.Add(colvarRemuneracao123Valor)
            
            Dim colvarRemuneracao242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 38: nullable Double, twin of column 23.
            colvarRemuneracao242Valor.ColumnName = "Remuneracao242Valor"
            colvarRemuneracao242Valor.DataType = DbType.Double
            colvarRemuneracao242Valor.MaxLength = 0
            colvarRemuneracao242Valor.AutoIncrement = false
            colvarRemuneracao242Valor.IsNullable = true
            colvarRemuneracao242Valor.IsPrimaryKey = false
            colvarRemuneracao242Valor.IsForeignKey = false
            colvarRemuneracao242Valor.IsReadOnly = false
            tblSchema.Columns.Add(colvarRemuneracao242Valor)
            
            Dim colvarRemuneracao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 39: nullable Double, twin of RemuneracaoInicial at 24.
            colvarRemuneracao.ColumnName = "Remuneracao"
            colvarRemuneracao.DataType = DbType.Double
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = false
            colvarRemuneracao.IsNullable = true
            colvarRemuneracao.IsPrimaryKey = false
            colvarRemuneracao.IsForeignKey = false
            colvarRemuneracao.IsReadOnly = false
            tblSchema.Columns.Add(colvarRemuneracao)
            
            Dim colvarDesconto111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 40: nullable Double, twin of column 25.
            colvarDesconto111Valor.ColumnName = "Desconto111Valor"
            colvarDesconto111Valor.DataType = DbType.Double
            colvarDesconto111Valor.MaxLength = 0
            colvarDesconto111Valor.AutoIncrement = false
            colvarDesconto111Valor.IsNullable = true
            colvarDesconto111Valor.IsPrimaryKey = false
            colvarDesconto111Valor.IsForeignKey = false
            colvarDesconto111Valor.IsReadOnly = false
            tblSchema.Columns.Add(colvarDesconto111Valor)
            
            Dim colvarDesconto123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 41: nullable Double, twin of column 26.
            colvarDesconto123Valor.ColumnName = "Desconto123Valor"
            colvarDesconto123Valor.DataType = DbType.Double
            colvarDesconto123Valor.MaxLength = 0
            colvarDesconto123Valor.AutoIncrement = false
            colvarDesconto123Valor.IsNullable = true
            colvarDesconto123Valor.IsPrimaryKey = false
            colvarDesconto123Valor.IsForeignKey = false
            colvarDesconto123Valor.IsReadOnly = false
            tblSchema.Columns.Add(colvarDesconto123Valor)
            
            Dim colvarDesconto242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 42: nullable Double, twin of column 27.
            colvarDesconto242Valor.ColumnName = "Desconto242Valor"
            colvarDesconto242Valor.DataType = DbType.Double
            colvarDesconto242Valor.MaxLength = 0
            colvarDesconto242Valor.AutoIncrement = false
            colvarDesconto242Valor.IsNullable = true
            colvarDesconto242Valor.IsPrimaryKey = false
            colvarDesconto242Valor.IsForeignKey = false
            colvarDesconto242Valor.IsReadOnly = false
            tblSchema.Columns.Add(colvarDesconto242Valor)
            
            Dim colvarDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 43: nullable Double, twin of DescontoInicial at 28.
            colvarDesconto.ColumnName = "Desconto"
            colvarDesconto.DataType = DbType.Double
            colvarDesconto.MaxLength = 0
            colvarDesconto.AutoIncrement = false
            colvarDesconto.IsNullable = true
            colvarDesconto.IsPrimaryKey = false
            colvarDesconto.IsForeignKey = false
            colvarDesconto.IsReadOnly = false
            tblSchema.Columns.Add(colvarDesconto)
            
            Dim colvarTaxaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 44: nullable Double and the last of the mirrored columns, twin of
            ' TaxaFuncionarioInicial at 29.
            colvarTaxaFuncionario.ColumnName = "TaxaFuncionario"
            colvarTaxaFuncionario.DataType = DbType.Double
            colvarTaxaFuncionario.MaxLength = 0
            colvarTaxaFuncionario.AutoIncrement = false
            colvarTaxaFuncionario.IsNullable = true
            colvarTaxaFuncionario.IsPrimaryKey = false
            colvarTaxaFuncionario.IsForeignKey = false
            colvarTaxaFuncionario.IsReadOnly = false
            tblSchema.Columns.Add(colvarTaxaFuncionario)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 45 begins six audit columns: the first DbType.DateTime column in the table,
            ' nullable like ModifiedOn and DeletedOn, and read through its property as
            ' DateTime(1900, 1, 1) when NULL.
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = true
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false
            tblSchema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 46: ANSI text up to 250 characters, slightly below the 255 used by TipoLog and
            ' NomeBeneficiario; ModifiedBy and DeletedBy share the 250 limit.
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = false
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false
            tblSchema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 47: nullable DateTime with the same placeholder reading as CreatedOn.
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
            colvarModifiedOn.IsNullable = true
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false
            tblSchema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 48: ANSI text up to 250 characters.
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            tblSchema.Columns.Add(colvarModifiedBy)
            
            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 49: nullable DateTime, the last of the three date columns.
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = false
            colvarDeletedOn.IsNullable = true
            colvarDeletedOn.IsPrimaryKey = false
            colvarDeletedOn.IsForeignKey = false
            colvarDeletedOn.IsReadOnly = false
            tblSchema.Columns.Add(colvarDeletedOn)
            
            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Index 50 and the final column; DeletedByColumn reads Schema.Columns(50), so
            ' inserting a column anywhere above would shift it and every accessor after the
            ' insertion point.
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = false
            colvarDeletedBy.IsNullable = true
            colvarDeletedBy.IsPrimaryKey = false
            colvarDeletedBy.IsForeignKey = false
            colvarDeletedBy.IsReadOnly = false
            tblSchema.Columns.Add(colvarDeletedBy)
            
            ' The table description is published only after all 51 columns have been added, so
            ' Schema does not hand out a half-filled column list from this build.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("FicheiroADMValoresLog",tblSchema)
        End If
    End Sub
    
    ''' <summary>
    ''' Each call builds a new Query over this table; going through the Schema property means it
    ''' works even before any instance exists, because that property builds the schema on demand.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
    #End Region
    
    #Region "Props"
      
    ''' <summary>
    ''' Primary key property: read as a plain Integer with no null check and no HasValue companion,
    ''' since the column is declared non-nullable; Update sets it to choose which row is written.
    ''' </summary>
    <XmlAttribute("Pk_FicheiroADMValorLog")> _
    Public Property Pk_FicheiroADMValorLog() As Integer
        Get
            ' Reads by the database name held in Columns, not by index, so this property is
            ' unaffected by the order of the Add calls.
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroADMValorLog)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_FicheiroADMValorLog, value)
        End Set
    End Property
      
    ''' <summary>
    ''' String passed through unchanged in both directions; no trimming and no check against the
    ''' 255-character limit is done here.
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
    ''' Integer view of a nullable column: the setter always stores a concrete number, so assigning
    ''' through this property can never write NULL; Fk_EscolaHasValue = False is the way to do that.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' Reads the raw column as Integer? so a database NULL survives the read as an empty
            ' nullable instead of failing a conversion.
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not ret.HasValue Then
                ' In a function returning Integer, Nothing becomes 0; for example a row whose
                ' FK_Escola is NULL and one whose FK_Escola is 0 both return 0 here.
                Return Nothing
            Else
                ' Only reached when HasValue is True, so returning the Integer? as Integer just
                ' unwraps the stored number.
                Return ret
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for FK_Escola; XmlIgnore keeps it out of XML, so a serialized object carries only
    ''' the 0 from Fk_Escola and the difference between NULL and 0 is lost.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            ' The flag is True exactly when the nullable read holds a number, including a stored
            ' 0.
            If GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears the column to NULL by passing Nothing to SetColumnValue.
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            Else
                ' Reached only when the new flag is True; the current value is read so that an
                ' existing number is left alone.
                Dim original As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                
                ' Since value is already True on this path, the test reduces to original Is
                ' Nothing: a NULL becomes 0, while an existing 17 stays 17.
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Same nullable pattern as Fk_Escola for Ano at index 3: NULL reads as 0 and the setter always
    ''' writes a number.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' Nullable read first, so the NULL case is decided before any conversion to Integer.
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Reports whether Ano is NULL; code that must tell an unset Ano from a stored 0 has to check
    ''' this before reading Ano.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Ano) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL into Ano.
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            Else
                Dim original As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
                
                ' True fills in 0 only when the column was NULL, so setting the flag True on a row
                ' holding 2 leaves 2.
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Ano, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Integer view of Mes with the same 0-for-NULL reading; the setter makes no range check, so
    ''' any Integer is accepted.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Mes; turning it on starts the column at 0, not at any other value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Mes) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            Else
                Dim original As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Mes, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Integer view of FK_FicheiroADM; because NULL reads as 0, a test such as Fk_FicheiroADM = 0
    ''' is True both for NULL and for a stored 0.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroADM")> _
    Public Property Fk_FicheiroADM() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADM)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FicheiroADM, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Companion flag; only this property, not Fk_FicheiroADM, can put NULL back into the column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_FicheiroADMHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADM) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_FicheiroADM, Nothing)
            Else
                Dim original As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADM)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Fk_FicheiroADM, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Integer view of FK_FicheiroADMValores; the XmlAttribute name keeps the code spelling Fk_, so
    ''' XML attribute names and database column names differ in case.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroADMValores")> _
    Public Property Fk_FicheiroADMValores() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADMValores)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FicheiroADMValores, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for FK_FicheiroADMValores, excluded from XML like every HasValue property.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_FicheiroADMValoresHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADMValores) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_FicheiroADMValores, Nothing)
            Else
                Dim original As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADMValores)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Fk_FicheiroADMValores, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Integer view of FK_Vencimento with NULL read as 0 and every assignment storing a number.
    ''' </summary>
    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag rules, shared by every HasValue setter: False stores NULL, True stores 0 only when the
    ''' column is NULL, and otherwise nothing changes.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Vencimento) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            Else
                Dim original As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Integer view of FK_Pessoal, the last FK_ column, with the same NULL-as-0 reading.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for FK_Pessoal.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            Else
                Dim original As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Text property with no HasValue companion; a String can hold Nothing itself, so no separate
    ''' flag is generated for any text column.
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
    ''' Integer view of an Int32 column; text input must be converted to Integer by the caller
    ''' before assignment, and a NULL reads as 0.
    ''' </summary>
    <XmlAttribute("NumeroProcesso")> _
    Public Property NumeroProcesso() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroProcesso, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for NumeroProcesso.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeroProcessoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.NumeroProcesso) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NumeroProcesso, Nothing)
            Else
                Dim original As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.NumeroProcesso, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Text property over the NIF column; Columns.Nif supplies the upper-case database name used
    ''' for the lookup.
    ''' </summary>
    <XmlAttribute("Nif")> _
    Public Property Nif() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nif)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nif, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Text property over the NUB column, limited by the schema to 50 characters but not checked
    ''' here.
    ''' </summary>
    <XmlAttribute("Nub")> _
    Public Property Nub() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nub)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nub, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Text property over the NCGA column, passed through unchanged.
    ''' </summary>
    <XmlAttribute("Ncga")> _
    Public Property Ncga() As String
        Get
            Return GetColumnValue(Of String)(Columns.Ncga)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Ncga, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Text property over the NISS column, passed through unchanged.
    ''' </summary>
    <XmlAttribute("Niss")> _
    Public Property Niss() As String
        Get
            Return GetColumnValue(Of String)(Columns.Niss)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Niss, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Text property; the value is stored exactly as given, with no format imposed by this class.
    ''' </summary>
    <XmlAttribute("AnoMesReceitaInicial")> _
    Public Property AnoMesReceitaInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoMesReceitaInicial)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoMesReceitaInicial, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Integer view of TipoMovimentoInicial; NULL reads as 0, so 0 cannot be told apart from NULL
    ''' without the flag below.
    ''' </summary>
    <XmlAttribute("TipoMovimentoInicial")> _
    Public Property TipoMovimentoInicial() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimentoInicial)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoMovimentoInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for TipoMovimentoInicial.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TipoMovimentoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.TipoMovimentoInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TipoMovimentoInicial, Nothing)
            Else
                Dim original As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimentoInicial)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.TipoMovimentoInicial, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Text property stored as given, no format imposed.
    ''' </summary>
    <XmlAttribute("AnoMesReporteInicial")> _
    Public Property AnoMesReporteInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoMesReporteInicial)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoMesReporteInicial, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Integer view of TipoTransferenciaInicial with NULL read as 0.
    ''' </summary>
    <XmlAttribute("TipoTransferenciaInicial")> _
    Public Property TipoTransferenciaInicial() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.TipoTransferenciaInicial)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoTransferenciaInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for TipoTransferenciaInicial.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TipoTransferenciaInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.TipoTransferenciaInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TipoTransferenciaInicial, Nothing)
            Else
                Dim original As Integer? = GetColumnValue(Of Integer?)(Columns.TipoTransferenciaInicial)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.TipoTransferenciaInicial, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Text property over NIPCTransferenciaInicial, passed through unchanged.
    ''' </summary>
    <XmlAttribute("NIPCTransferenciaInicial")> _
    Public Property NIPCTransferenciaInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.NIPCTransferenciaInicial)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NIPCTransferenciaInicial, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Exposed as String because the column is declared as ANSI text; callers format and parse any
    ''' date form themselves.
    ''' </summary>
    <XmlAttribute("DataTransferenciaInicial")> _
    Public Property DataTransferenciaInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.DataTransferenciaInicial)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DataTransferenciaInicial, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of a nullable column: NULL reads as 0.0, so a stored 0 and a NULL look alike
    ''' through this property.
    ''' </summary>
    <XmlAttribute("Remuneracao111ValorInicial")> _
    Public Property Remuneracao111ValorInicial() As Double
        Get
            ' Reads as Double? so the NULL check happens before conversion to Double.
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial)
            If Not ret.HasValue Then
                ' Nothing returned from a Double function becomes 0.0.
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao111ValorInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Remuneracao111ValorInicial; turning it on over a NULL stores 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Remuneracao111ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Remuneracao111ValorInicial, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111ValorInicial)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Remuneracao111ValorInicial, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Remuneracao123ValorInicial with NULL read as 0.0.
    ''' </summary>
    <XmlAttribute("Remuneracao123ValorInicial")> _
    Public Property Remuneracao123ValorInicial() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao123ValorInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Remuneracao123ValorInicial.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Remuneracao123ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Remuneracao123ValorInicial, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123ValorInicial)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Remuneracao123ValorInicial, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Remuneracao242ValorInicial with NULL read as 0.0.
    ''' </summary>
    <XmlAttribute("Remuneracao242ValorInicial")> _
    Public Property Remuneracao242ValorInicial() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao242ValorInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Remuneracao242ValorInicial.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Remuneracao242ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Remuneracao242ValorInicial, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242ValorInicial)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Remuneracao242ValorInicial, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of RemuneracaoInicial; nothing here computes it from the three columns before
    ''' it, so it holds whatever the caller assigns.
    ''' </summary>
    <XmlAttribute("RemuneracaoInicial")> _
    Public Property RemuneracaoInicial() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoInicial)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.RemuneracaoInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for RemuneracaoInicial.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RemuneracaoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.RemuneracaoInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.RemuneracaoInicial, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoInicial)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.RemuneracaoInicial, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Desconto111ValorInicial with NULL read as 0.0.
    ''' </summary>
    <XmlAttribute("Desconto111ValorInicial")> _
    Public Property Desconto111ValorInicial() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Desconto111ValorInicial)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto111ValorInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Desconto111ValorInicial.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Desconto111ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto111ValorInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Desconto111ValorInicial, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Desconto111ValorInicial)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Desconto111ValorInicial, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Desconto123ValorInicial with NULL read as 0.0.
    ''' </summary>
    <XmlAttribute("Desconto123ValorInicial")> _
    Public Property Desconto123ValorInicial() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Desconto123ValorInicial)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto123ValorInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Desconto123ValorInicial.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Desconto123ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto123ValorInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Desconto123ValorInicial, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Desconto123ValorInicial)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Desconto123ValorInicial, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Desconto242ValorInicial with NULL read as 0.0.
    ''' </summary>
    <XmlAttribute("Desconto242ValorInicial")> _
    Public Property Desconto242ValorInicial() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Desconto242ValorInicial)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto242ValorInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Desconto242ValorInicial.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Desconto242ValorInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto242ValorInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Desconto242ValorInicial, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Desconto242ValorInicial)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Desconto242ValorInicial, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of DescontoInicial; like RemuneracaoInicial it is stored, not derived.
    ''' </summary>
    <XmlAttribute("DescontoInicial")> _
    Public Property DescontoInicial() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.DescontoInicial)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DescontoInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for DescontoInicial.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DescontoInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.DescontoInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DescontoInicial, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.DescontoInicial)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.DescontoInicial, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of TaxaFuncionarioInicial with NULL read as 0.0.
    ''' </summary>
    <XmlAttribute("TaxaFuncionarioInicial")> _
    Public Property TaxaFuncionarioInicial() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaFuncionarioInicial, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for TaxaFuncionarioInicial, the last Inicial flag.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TaxaFuncionarioInicialHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TaxaFuncionarioInicial, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionarioInicial)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.TaxaFuncionarioInicial, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Text property for the plain twin of AnoMesReceitaInicial, stored as given.
    ''' </summary>
    <XmlAttribute("AnoMesReceita")> _
    Public Property AnoMesReceita() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoMesReceita)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoMesReceita, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Integer view of TipoMovimento with NULL read as 0.
    ''' </summary>
    <XmlAttribute("TipoMovimento")> _
    Public Property TipoMovimento() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimento)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoMovimento, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for TipoMovimento.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TipoMovimentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.TipoMovimento) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TipoMovimento, Nothing)
            Else
                Dim original As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimento)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.TipoMovimento, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Text property for AnoMesReporte, stored as given.
    ''' </summary>
    <XmlAttribute("AnoMesReporte")> _
    Public Property AnoMesReporte() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoMesReporte)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoMesReporte, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Integer view of TipoTransferencia with NULL read as 0.
    ''' </summary>
    <XmlAttribute("TipoTransferencia")> _
    Public Property TipoTransferencia() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.TipoTransferencia)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoTransferencia, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for TipoTransferencia.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TipoTransferenciaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.TipoTransferencia) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TipoTransferencia, Nothing)
            Else
                Dim original As Integer? = GetColumnValue(Of Integer?)(Columns.TipoTransferencia)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.TipoTransferencia, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Text property for NIPCTransferencia, passed through unchanged.
    ''' </summary>
    <XmlAttribute("NIPCTransferencia")> _
    Public Property NIPCTransferencia() As String
        Get
            Return GetColumnValue(Of String)(Columns.NIPCTransferencia)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NIPCTransferencia, value)
        End Set
    End Property
      
    ''' <summary>
    ''' String view of a text column; no date conversion happens here, as with its Inicial twin.
    ''' </summary>
    <XmlAttribute("DataTransferencia")> _
    Public Property DataTransferencia() As String
        Get
            Return GetColumnValue(Of String)(Columns.DataTransferencia)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DataTransferencia, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Remuneracao111Valor; NULL reads as 0.0.
    ''' </summary>
    <XmlAttribute("Remuneracao111Valor")> _
    Public Property Remuneracao111Valor() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao111Valor, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Remuneracao111Valor.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Remuneracao111ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao111Valor) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Remuneracao111Valor, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Remuneracao111Valor, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Remuneracao123Valor; NULL reads as 0.0.
    ''' </summary>
    <XmlAttribute("Remuneracao123Valor")> _
    Public Property Remuneracao123Valor() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123Valor)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao123Valor, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Remuneracao123Valor.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Remuneracao123ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao123Valor) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Remuneracao123Valor, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123Valor)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Remuneracao123Valor, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Remuneracao242Valor; NULL reads as 0.0.
    ''' </summary>
    <XmlAttribute("Remuneracao242Valor")> _
    Public Property Remuneracao242Valor() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao242Valor, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Remuneracao242Valor.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Remuneracao242ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao242Valor) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Remuneracao242Valor, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Remuneracao242Valor, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Remuneracao, stored as assigned rather than summed from the columns above it.
    ''' </summary>
    <XmlAttribute("Remuneracao")> _
    Public Property Remuneracao() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Remuneracao.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RemuneracaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Remuneracao) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Remuneracao, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Remuneracao, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Desconto111Valor; NULL reads as 0.0.
    ''' </summary>
    <XmlAttribute("Desconto111Valor")> _
    Public Property Desconto111Valor() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Desconto111Valor)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto111Valor, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Desconto111Valor.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Desconto111ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto111Valor) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Desconto111Valor, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Desconto111Valor)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Desconto111Valor, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Desconto123Valor; NULL reads as 0.0.
    ''' </summary>
    <XmlAttribute("Desconto123Valor")> _
    Public Property Desconto123Valor() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Desconto123Valor)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto123Valor, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Desconto123Valor.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Desconto123ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto123Valor) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Desconto123Valor, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Desconto123Valor)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Desconto123Valor, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Desconto242Valor; NULL reads as 0.0.
    ''' </summary>
    <XmlAttribute("Desconto242Valor")> _
    Public Property Desconto242Valor() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Desconto242Valor)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto242Valor, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Desconto242Valor.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Desconto242ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto242Valor) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Desconto242Valor, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Desconto242Valor)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Desconto242Valor, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of Desconto, stored as assigned.
    ''' </summary>
    <XmlAttribute("Desconto")> _
    Public Property Desconto() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Desconto)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for Desconto.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DescontoHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Desconto) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Desconto, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.Desconto)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.Desconto, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Double view of TaxaFuncionario, the last payload column; NULL reads as 0.0.
    ''' </summary>
    <XmlAttribute("TaxaFuncionario")> _
    Public Property TaxaFuncionario() As Double
        Get
            Dim ret As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
            If Not ret.HasValue Then
                Return Nothing
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaFuncionario, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for TaxaFuncionario.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TaxaFuncionarioHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.TaxaFuncionario) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TaxaFuncionario, Nothing)
            Else
                Dim original As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.TaxaFuncionario, 0)
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' DateTime view: unlike the number properties, a NULL reads as the fixed DateTime(1900, 1, 1)
    ''' rather than the DateTime default.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not ret.HasValue Then
                ' The same DateTime(1900, 1, 1) is what CreatedOnHasValue = True writes into a
                ' NULL column, so only CreatedOnHasValue tells a NULL from that stored value.
                Return new DateTime(1900, 1, 1)
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for CreatedOn; the date properties are the only ones whose flag setter writes
    ''' something other than 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                Dim original As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                
                ' True on a NULL column writes DateTime(1900, 1, 1), the same value the getter
                ' shows for NULL, so the visible value stays put while the column stops being
                ' NULL.
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Text property for CreatedBy; nothing in this class fills it, so it holds whatever is
    ''' assigned or loaded.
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
    ''' DateTime view of ModifiedOn with the DateTime(1900, 1, 1) reading for NULL.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not ret.HasValue Then
                Return new DateTime(1900, 1, 1)
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for ModifiedOn, following the CreatedOnHasValue rules.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                Dim original As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Text property for ModifiedBy, passed through unchanged.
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
    ''' DateTime view of DeletedOn with the same placeholder reading for NULL.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not ret.HasValue Then
                Return new DateTime(1900, 1, 1)
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL flag for DeletedOn; checking this, rather than comparing DeletedOn to a date, is how to
    ''' test whether the column is NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                Dim original As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                
                If value And original Is Nothing Then
                    'if it was null, now it has a value
                    SetColumnValue(Columns.DeletedOn, new DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Text property for DeletedBy, the last column of the table.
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
      
    #End Region
    
    
    
    #Region "Shared Insert Helpers"
    
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varTipoLog As String,varFk_Escola As Integer,varAno As Integer,varMes As Integer,varFk_FicheiroADM As Integer,varFk_FicheiroADMValores As Integer,varFk_Vencimento As Integer,varFk_Pessoal As Integer,varNomeBeneficiario As String,varNumeroProcesso As Integer,varNif As String,varNub As String,varNcga As String,varNiss As String,varAnoMesReceitaInicial As String,varTipoMovimentoInicial As Integer,varAnoMesReporteInicial As String,varTipoTransferenciaInicial As Integer,varNIPCTransferenciaInicial As String,varDataTransferenciaInicial As String,varRemuneracao111ValorInicial As Double,varRemuneracao123ValorInicial As Double,varRemuneracao242ValorInicial As Double,varRemuneracaoInicial As Double,varDesconto111ValorInicial As Double,varDesconto123ValorInicial As Double,varDesconto242ValorInicial As Double,varDescontoInicial As Double,varTaxaFuncionarioInicial As Double,varAnoMesReceita As String,varTipoMovimento As Integer,varAnoMesReporte As String,varTipoTransferencia As Integer,varNIPCTransferencia As String,varDataTransferencia As String,varRemuneracao111Valor As Double,varRemuneracao123Valor As Double,varRemuneracao242Valor As Double,varRemuneracao As Double,varDesconto111Valor As Double,varDesconto123Valor As Double,varDesconto242Valor As Double,varDesconto As Double,varTaxaFuncionario As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
        ' New() runs SetDefaults and MarkNew, so the Save at the end inserts a row; the key is
        ' never assigned because the column is auto-increment.
        Dim item As New FicheiroADMValoresLog()
        
        ' Arguments are copied through the public properties, so every value follows the same
        ' setter rules as ordinary assignments.
        item.TipoLog = varTipoLog
        
        ' Every number and date argument is a non-nullable type, so this helper always writes a
        ' value, at least 0, into columns that could otherwise stay NULL; there is no way to
        ' insert a NULL number or date through it.
        item.Fk_Escola = varFk_Escola
        
        item.Ano = varAno
        
        item.Mes = varMes
        
        item.Fk_FicheiroADM = varFk_FicheiroADM
        
        item.Fk_FicheiroADMValores = varFk_FicheiroADMValores
        
        item.Fk_Vencimento = varFk_Vencimento
        
        item.Fk_Pessoal = varFk_Pessoal
        
        ' String arguments pass through as given, so a Nothing argument is stored as Nothing in
        ' that text column.
        item.NomeBeneficiario = varNomeBeneficiario
        
        item.NumeroProcesso = varNumeroProcesso
        
        item.Nif = varNif
        
        item.Nub = varNub
        
        item.Ncga = varNcga
        
        item.Niss = varNiss
        
        item.AnoMesReceitaInicial = varAnoMesReceitaInicial
        
        item.TipoMovimentoInicial = varTipoMovimentoInicial
        
        item.AnoMesReporteInicial = varAnoMesReporteInicial
        
        item.TipoTransferenciaInicial = varTipoTransferenciaInicial
        
        item.NIPCTransferenciaInicial = varNIPCTransferenciaInicial
        
        item.DataTransferenciaInicial = varDataTransferenciaInicial
        
        ' The Double arguments are assigned one by one; no total is computed, so
        ' RemuneracaoInicial and DescontoInicial must be supplied by the caller.
        item.Remuneracao111ValorInicial = varRemuneracao111ValorInicial
        
        item.Remuneracao123ValorInicial = varRemuneracao123ValorInicial
        
        item.Remuneracao242ValorInicial = varRemuneracao242ValorInicial
        
        item.RemuneracaoInicial = varRemuneracaoInicial
        
        item.Desconto111ValorInicial = varDesconto111ValorInicial
        
        item.Desconto123ValorInicial = varDesconto123ValorInicial
        
        item.Desconto242ValorInicial = varDesconto242ValorInicial
        
        item.DescontoInicial = varDescontoInicial
        
        item.TaxaFuncionarioInicial = varTaxaFuncionarioInicial
        
        item.AnoMesReceita = varAnoMesReceita
        
        item.TipoMovimento = varTipoMovimento
        
        item.AnoMesReporte = varAnoMesReporte
        
        item.TipoTransferencia = varTipoTransferencia
        
        item.NIPCTransferencia = varNIPCTransferencia
        
        item.DataTransferencia = varDataTransferencia
        
        item.Remuneracao111Valor = varRemuneracao111Valor
        
        item.Remuneracao123Valor = varRemuneracao123Valor
        
        item.Remuneracao242Valor = varRemuneracao242Valor
        
        item.Remuneracao = varRemuneracao
        
        item.Desconto111Valor = varDesconto111Valor
        
        item.Desconto123Valor = varDesconto123Valor
        
        item.Desconto242Valor = varDesconto242Valor
        
        item.Desconto = varDesconto
        
        item.TaxaFuncionario = varTaxaFuncionario
        
        ' Audit columns come from the arguments like any other field; this helper computes none of
        ' them itself.
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
        ' Chooses the name passed to Save: inside a web request the request user's identity name,
        ' otherwise the current thread principal's name, so the same helper runs from pages and
        ' from code with no HTTP context.
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Outside a web request the thread principal is used as it stands, so whatever
            ' identity the calling code has set decides the name passed to Save.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    #End Region
    
    #Region "Shared Update Helpers"
    
    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FicheiroADMValorLog As Integer,varTipoLog As String,varFk_Escola As Integer,varAno As Integer,varMes As Integer,varFk_FicheiroADM As Integer,varFk_FicheiroADMValores As Integer,varFk_Vencimento As Integer,varFk_Pessoal As Integer,varNomeBeneficiario As String,varNumeroProcesso As Integer,varNif As String,varNub As String,varNcga As String,varNiss As String,varAnoMesReceitaInicial As String,varTipoMovimentoInicial As Integer,varAnoMesReporteInicial As String,varTipoTransferenciaInicial As Integer,varNIPCTransferenciaInicial As String,varDataTransferenciaInicial As String,varRemuneracao111ValorInicial As Double,varRemuneracao123ValorInicial As Double,varRemuneracao242ValorInicial As Double,varRemuneracaoInicial As Double,varDesconto111ValorInicial As Double,varDesconto123ValorInicial As Double,varDesconto242ValorInicial As Double,varDescontoInicial As Double,varTaxaFuncionarioInicial As Double,varAnoMesReceita As String,varTipoMovimento As Integer,varAnoMesReporte As String,varTipoTransferencia As Integer,varNIPCTransferencia As String,varDataTransferencia As String,varRemuneracao111Valor As Double,varRemuneracao123Valor As Double,varRemuneracao242Valor As Double,varRemuneracao As Double,varDesconto111Valor As Double,varDesconto123Valor As Double,varDesconto242Valor As Double,varDesconto As Double,varTaxaFuncionario As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
        ' Builds the object from scratch instead of loading the row first, so the row's current
        ' contents play no part: every field is set from the arguments, and a caller changing one
        ' field must still pass the current values of all the others.
        Dim item As New FicheiroADMValoresLog()
        
             ' Unlike Insert, the key is assigned here, and it is what ties this object to the row
             ' being written.
             item.Pk_FicheiroADMValorLog = varPk_FicheiroADMValorLog
        
             item.TipoLog = varTipoLog
        
             ' Same conversion as in Insert: a non-nullable argument means this column ends up
             ' holding a number, never NULL.
             item.Fk_Escola = varFk_Escola
        
             item.Ano = varAno
        
             item.Mes = varMes
        
             item.Fk_FicheiroADM = varFk_FicheiroADM
        
             item.Fk_FicheiroADMValores = varFk_FicheiroADMValores
        
             item.Fk_Vencimento = varFk_Vencimento
        
             item.Fk_Pessoal = varFk_Pessoal
        
             item.NomeBeneficiario = varNomeBeneficiario
        
             item.NumeroProcesso = varNumeroProcesso
        
             item.Nif = varNif
        
             item.Nub = varNub
        
             item.Ncga = varNcga
        
             item.Niss = varNiss
        
             item.AnoMesReceitaInicial = varAnoMesReceitaInicial
        
             item.TipoMovimentoInicial = varTipoMovimentoInicial
        
             item.AnoMesReporteInicial = varAnoMesReporteInicial
        
             item.TipoTransferenciaInicial = varTipoTransferenciaInicial
        
             item.NIPCTransferenciaInicial = varNIPCTransferenciaInicial
        
             item.DataTransferenciaInicial = varDataTransferenciaInicial
        
             item.Remuneracao111ValorInicial = varRemuneracao111ValorInicial
        
             item.Remuneracao123ValorInicial = varRemuneracao123ValorInicial
        
             item.Remuneracao242ValorInicial = varRemuneracao242ValorInicial
        
             item.RemuneracaoInicial = varRemuneracaoInicial
        
             item.Desconto111ValorInicial = varDesconto111ValorInicial
        
             item.Desconto123ValorInicial = varDesconto123ValorInicial
        
             item.Desconto242ValorInicial = varDesconto242ValorInicial
        
             item.DescontoInicial = varDescontoInicial
        
             item.TaxaFuncionarioInicial = varTaxaFuncionarioInicial
        
             item.AnoMesReceita = varAnoMesReceita
        
             item.TipoMovimento = varTipoMovimento
        
             item.AnoMesReporte = varAnoMesReporte
        
             item.TipoTransferencia = varTipoTransferencia
        
             item.NIPCTransferencia = varNIPCTransferencia
        
             item.DataTransferencia = varDataTransferencia
        
             item.Remuneracao111Valor = varRemuneracao111Valor
        
             item.Remuneracao123Valor = varRemuneracao123Valor
        
             item.Remuneracao242Valor = varRemuneracao242Valor
        
             item.Remuneracao = varRemuneracao
        
             item.Desconto111Valor = varDesconto111Valor
        
             item.Desconto123Valor = varDesconto123Valor
        
             item.Desconto242Valor = varDesconto242Valor
        
             item.Desconto = varDesconto
        
             item.TaxaFuncionario = varTaxaFuncionario
        
             ' As in Insert, the audit dates and names are written exactly as passed.
             item.CreatedOn = varCreatedOn
        
             item.CreatedBy = varCreatedBy
        
             item.ModifiedOn = varModifiedOn
        
             item.ModifiedBy = varModifiedBy
        
             item.DeletedOn = varDeletedOn
        
             item.DeletedBy = varDeletedBy
        
        ' The constructor called MarkNew; clearing IsNew after all assignments makes Save update
        ' the row with this key instead of inserting a new one.
        item.IsNew = false
        ' Same identity choice as in Insert: the web request user when an HTTP context exists,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
          item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
          item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    #End Region

    #Region "Columns Struct"
    ''' <summary>
    ''' Positional accessors: each returns Schema.Columns at a fixed index, and going through Schema
    ''' builds the table description if needed; index 0 is the key because it is the first Add in
    ''' GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FicheiroADMValorLogColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
        Get
            ' Index 1 matches TipoLog because it is the second Add.
            Return Schema.Columns(1)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 2 is FK_Escola because it is the third Add, after the key and TipoLog.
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
    
    Public Shared ReadOnly Property Fk_FicheiroADMColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_FicheiroADMValoresColumn() As TableSchema.TableColumn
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
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is NumeroProcesso, the eleventh Add; these numbers must move if columns are
            ' ever reordered in GetTableSchema.
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property NubColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    Public Shared ReadOnly Property NcgaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
    Public Shared ReadOnly Property NissColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 15, the first of the Inicial columns.
    ''' </summary>
    Public Shared ReadOnly Property AnoMesReceitaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    
    Public Shared ReadOnly Property TipoMovimentoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnoMesReporteInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    
    Public Shared ReadOnly Property TipoTransferenciaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    
    Public Shared ReadOnly Property NIPCTransferenciaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataTransferenciaInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 20, the text column DataTransferenciaInicial, in the middle of the Inicial
            ' block.
            Return Schema.Columns(20)
        End Get
    End Property
    
    Public Shared ReadOnly Property Remuneracao111ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    
    Public Shared ReadOnly Property Remuneracao123ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    
    Public Shared ReadOnly Property Remuneracao242ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    
    Public Shared ReadOnly Property RemuneracaoInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 24, RemuneracaoInicial.
            Return Schema.Columns(24)
        End Get
    End Property
    
    Public Shared ReadOnly Property Desconto111ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property
    
    Public Shared ReadOnly Property Desconto123ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property
    
    Public Shared ReadOnly Property Desconto242ValorInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property
    
    Public Shared ReadOnly Property DescontoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property
    
    Public Shared ReadOnly Property TaxaFuncionarioInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 29, the last Inicial column.
            Return Schema.Columns(29)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 30, the first of the plain columns that mirror 15 to 29; the offset between twins is
    ''' always 15.
    ''' </summary>
    Public Shared ReadOnly Property AnoMesReceitaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property
    
    Public Shared ReadOnly Property TipoMovimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnoMesReporteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property
    
    Public Shared ReadOnly Property TipoTransferenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property
    
    Public Shared ReadOnly Property NIPCTransferenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataTransferenciaColumn() As TableSchema.TableColumn
        Get
            ' Index 35, twin of index 20.
            Return Schema.Columns(35)
        End Get
    End Property
    
    Public Shared ReadOnly Property Remuneracao111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property
    
    Public Shared ReadOnly Property Remuneracao123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property
    
    Public Shared ReadOnly Property Remuneracao242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property
    
    Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
        Get
            ' Index 39, twin of index 24.
            Return Schema.Columns(39)
        End Get
    End Property
    
    Public Shared ReadOnly Property Desconto111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property
    
    Public Shared ReadOnly Property Desconto123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property
    
    Public Shared ReadOnly Property Desconto242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(42)
        End Get
    End Property
    
    Public Shared ReadOnly Property DescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get
    End Property
    
    Public Shared ReadOnly Property TaxaFuncionarioColumn() As TableSchema.TableColumn
        Get
            ' Index 44, the last mirrored column.
            Return Schema.Columns(44)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 45, the first audit column.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(45)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(46)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(47)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(48)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 49, DeletedOn.
            Return Schema.Columns(49)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 50 is the highest, since the collection holds 51 entries; a higher index here
            ' would fail at run time.
            Return Schema.Columns(50)
        End Get
    End Property
    
    #End Region
    
    #Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names as shared strings for every GetColumnValue and
    ''' SetColumnValue call; the field names follow the code spelling while the values follow the
    ''' database spelling, so Fk_Escola holds "FK_Escola".
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance field, and x fills
        ''' that role.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Name of the key column, the only one marked IsPrimaryKey in the schema.
        ''' </summary>
        Public Shared Pk_FicheiroADMValorLog As String = "PK_FicheiroADMValorLog"
        Public Shared TipoLog As String = "TipoLog"
        ''' <summary>
        ''' Field name and value differ in case: Fk_ in code, FK_ in the database; the same holds
        ''' for the other three FK_ fields below.
        ''' </summary>
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared Fk_FicheiroADM As String = "FK_FicheiroADM"
        Public Shared Fk_FicheiroADMValores As String = "FK_FicheiroADMValores"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared NomeBeneficiario As String = "NomeBeneficiario"
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        ''' <summary>
        ''' Upper-case database name NIF behind the Nif property; Nub, Ncga and Niss follow the same
        ''' pattern.
        ''' </summary>
        Public Shared Nif As String = "NIF"
        Public Shared Nub As String = "NUB"
        Public Shared Ncga As String = "NCGA"
        Public Shared Niss As String = "NISS"
        ''' <summary>
        ''' First of the fifteen Inicial names, listed in the same order as the schema columns 15 to
        ''' 29.
        ''' </summary>
        Public Shared AnoMesReceitaInicial As String = "AnoMesReceitaInicial"
        Public Shared TipoMovimentoInicial As String = "TipoMovimentoInicial"
        Public Shared AnoMesReporteInicial As String = "AnoMesReporteInicial"
        Public Shared TipoTransferenciaInicial As String = "TipoTransferenciaInicial"
        Public Shared NIPCTransferenciaInicial As String = "NIPCTransferenciaInicial"
        Public Shared DataTransferenciaInicial As String = "DataTransferenciaInicial"
        Public Shared Remuneracao111ValorInicial As String = "Remuneracao111ValorInicial"
        Public Shared Remuneracao123ValorInicial As String = "Remuneracao123ValorInicial"
        Public Shared Remuneracao242ValorInicial As String = "Remuneracao242ValorInicial"
        Public Shared RemuneracaoInicial As String = "RemuneracaoInicial"
        Public Shared Desconto111ValorInicial As String = "Desconto111ValorInicial"
        Public Shared Desconto123ValorInicial As String = "Desconto123ValorInicial"
        Public Shared Desconto242ValorInicial As String = "Desconto242ValorInicial"
        Public Shared DescontoInicial As String = "DescontoInicial"
        Public Shared TaxaFuncionarioInicial As String = "TaxaFuncionarioInicial"
        ''' <summary>
        ''' First of the plain names mirroring the Inicial ones, in schema order 30 to 44.
        ''' </summary>
        Public Shared AnoMesReceita As String = "AnoMesReceita"
        Public Shared TipoMovimento As String = "TipoMovimento"
        Public Shared AnoMesReporte As String = "AnoMesReporte"
        Public Shared TipoTransferencia As String = "TipoTransferencia"
        Public Shared NIPCTransferencia As String = "NIPCTransferencia"
        Public Shared DataTransferencia As String = "DataTransferencia"
        Public Shared Remuneracao111Valor As String = "Remuneracao111Valor"
        Public Shared Remuneracao123Valor As String = "Remuneracao123Valor"
        Public Shared Remuneracao242Valor As String = "Remuneracao242Valor"
        Public Shared Remuneracao As String = "Remuneracao"
        Public Shared Desconto111Valor As String = "Desconto111Valor"
        Public Shared Desconto123Valor As String = "Desconto123Valor"
        Public Shared Desconto242Valor As String = "Desconto242Valor"
        Public Shared Desconto As String = "Desconto"
        Public Shared TaxaFuncionario As String = "TaxaFuncionario"
        ''' <summary>
        ''' Audit column names; the three On columns are DateTime and the three By columns are text
        ''' up to 250 characters.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        ''' <summary>
        ''' Last name in the list, matching the last column added to the schema.
        ''' </summary>
        Public Shared DeletedBy As String = "DeletedBy"
        
    End Structure
    #End Region
    
End Class
End Namespace
