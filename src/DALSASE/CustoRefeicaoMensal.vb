' Maps a SubSonic ActiveRecord type onto the R_CustoRefeicaoMensal table, describing its thirty
' columns in one shared schema that is built lazily on first use. Each constructor calls
' SetSQLProps before anything else, so the schema exists before defaults are applied or a row is
' loaded. Instances read and write values through the base GetColumnValue and SetColumnValue,
' keyed by the names in the nested Columns structure. Nullable columns appear as plain properties
' that read null as 0 or 1900-01-01, each paired with an XML-ignored HasValue property. Shared
' Insert and Update fill a fresh instance from arguments and save it under the current user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' ActiveRecord class that wraps the R_CustoRefeicaoMensal table
''' </summary>
<System.Serializable()> _
Public Class CustoRefeicaoMensal
    Inherits ActiveRecord(Of CustoRefeicaoMensal)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Parameterless constructor for a row that does not exist yet. It builds the schema, applies
    ''' the base-class defaults through InitSetDefaults, then calls MarkNew so that a later Save
    ''' inserts rather than updates. Insert and Update both start from this constructor; Update then
    ''' overrides the new flag with IsNew = False before saving.
    ''' </summary>
    Public Sub New()
        ' SetSQLProps comes first in every constructor so the table schema is in place before any
        ' base-class call that follows it.
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Constructor for a new row where the caller decides whether database defaults are applied.
    ''' With True, ForceDefaults runs; with False, no defaults step runs at all. Unlike the other
    ''' three constructors, this one never calls InitSetDefaults, so SetDefaults is skipped on both
    ''' branches.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ' ForceDefaults is reached only when useDatabaseDefaults is True.
            ForceDefaults()
        End If
        ' MarkNew runs on both branches, so Save on an object built here inserts a row.
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Private wrapper that only forwards to the base SetDefaults. The parameterless, key and
    ''' column-value constructors call it; the Boolean constructor does not.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by primary key. keyID is passed untouched to LoadByKey, so it has to
    ''' be a value comparable with the Int32 PK_CustoRefeicaoMensal column. MarkNew is not called
    ''' here, unlike in the two constructors for new rows.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Defaults are set before the load, so any value the load brings in replaces the default
        ' for that column.
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads a row whose column named columnName equals columnValue, through LoadByParam. Pass one
    ''' of the Columns names, for example Columns.Mes, so that the string matches a ColumnName
    ''' declared in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' As in the key constructor, defaults come first and loaded values take precedence over
        ' them.
        LoadByParam(columnName, columnValue)
    End Sub
    
    ''' <summary>
    ''' Shared entry point for schema set-up that only delegates to GetTableSchema. The
    ''' IsSchemaInitialized guard there makes the repeated calls from every constructor and from
    ''' Schema do no work after the first build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
#End Region
    
#Region "Schema and Query Accessor"
    
    ''' <summary>
    ''' Shared accessor for the table schema. It builds the schema on demand while BaseSchema is
    ''' still Nothing, so code that has never constructed an instance, such as CreateQuery or the
    ''' typed column properties, still gets a filled table.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema assigns it at the end of its build.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' Builds the TableSchema.Table for R_CustoRefeicaoMensal: a table bound to the named SubSonic
    ''' provider, thirty columns added in a fixed order, then the result is stored in BaseSchema and
    ''' registered with the same provider under the table name. The order of the Columns.Add calls
    ''' is part of the contract, because every typed column property returns Schema.Columns(n) by
    ''' position.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        
        ' When IsSchemaInitialized is already true the whole body is skipped and BaseSchema keeps
        ' the table built earlier.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("R_CustoRefeicaoMensal", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' The collection starts empty and is filled only by the Add calls below, so its
            ' indices run from 0 to 29 in the order written.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' Every column below belongs to this table in the dbo schema.
            schemaTable.SchemaName = "dbo"
            
            ' Index 0, returned by Pk_CustoRefeicaoMensalColumn. This is the key: an
            ' auto-increment Int32 that is not nullable. Insert never sets it, while Update sets
            ' it to pick the row. Its ColumnName uses the upper-case PK_ prefix, while the
            ' property is spelled Pk_; Columns.Pk_CustoRefeicaoMensal holds the upper-case form so
            ' that it matches this declaration.
            Dim colvarPk_CustoRefeicaoMensal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPk_CustoRefeicaoMensal.ColumnName = "PK_CustoRefeicaoMensal"
            colvarPk_CustoRefeicaoMensal.DataType = DbType.Int32
            ' MaxLength 0 is given for every numeric and date column in this schema; only the two
            ' AnsiString columns carry a length.
            colvarPk_CustoRefeicaoMensal.MaxLength = 0
            ' AutoIncrement marks the value as assigned by the database on insert, which is why
            ' Insert leaves the key alone.
            colvarPk_CustoRefeicaoMensal.AutoIncrement = True
            colvarPk_CustoRefeicaoMensal.IsNullable = False
            ' This is the only column declared not nullable and the only primary key; every other
            ' column below has IsNullable True.
            colvarPk_CustoRefeicaoMensal.IsPrimaryKey = True
            colvarPk_CustoRefeicaoMensal.IsForeignKey = False
            colvarPk_CustoRefeicaoMensal.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_CustoRefeicaoMensal)
            
            ' Index 1, returned by Fk_EscolaAgrupamentoColumn. It is a nullable Int32, and
            ' IsForeignKey is False, so this schema describes no relation to another table for it.
            Dim colvarFk_EscolaAgrupamento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_EscolaAgrupamento.ColumnName = "FK_EscolaAgrupamento"
            colvarFk_EscolaAgrupamento.DataType = DbType.Int32
            colvarFk_EscolaAgrupamento.MaxLength = 0
            colvarFk_EscolaAgrupamento.AutoIncrement = False
            ' Because the column is nullable, the property for it gets a HasValue companion and
            ' reads null as 0.
            colvarFk_EscolaAgrupamento.IsNullable = True
            colvarFk_EscolaAgrupamento.IsPrimaryKey = False
            colvarFk_EscolaAgrupamento.IsForeignKey = False
            colvarFk_EscolaAgrupamento.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_EscolaAgrupamento)
            
            ' Index 2, returned by MesColumn: a nullable Int32 read through the Mes property,
            ' which returns 0 for null.
            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            schemaTable.Columns.Add(colvarMes)
            
            ' Index 3, returned by AnoLetivoColumn: the last Int32 column, also nullable, read as
            ' 0 when null.
            Dim colvarAnoLetivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAnoLetivo.ColumnName = "AnoLetivo"
            colvarAnoLetivo.DataType = DbType.Int32
            colvarAnoLetivo.MaxLength = 0
            colvarAnoLetivo.AutoIncrement = False
            colvarAnoLetivo.IsNullable = True
            colvarAnoLetivo.IsPrimaryKey = False
            colvarAnoLetivo.IsForeignKey = False
            colvarAnoLetivo.IsReadOnly = False
            schemaTable.Columns.Add(colvarAnoLetivo)
            
            ' Index 4, returned by TotalEscalaoAColumn. It starts a block of eleven nullable
            ' Double columns that ends with TotalTaxasAdicionais at index 14; all carry the same
            ' flags and differ only in name.
            Dim colvarTotalEscalaoA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalEscalaoA.ColumnName = "TotalEscalaoA"
            colvarTotalEscalaoA.DataType = DbType.Double
            colvarTotalEscalaoA.MaxLength = 0
            colvarTotalEscalaoA.AutoIncrement = False
            colvarTotalEscalaoA.IsNullable = True
            colvarTotalEscalaoA.IsPrimaryKey = False
            colvarTotalEscalaoA.IsForeignKey = False
            colvarTotalEscalaoA.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalEscalaoA)
            
            ' Index 5, returned by TotalEscalaoBColumn.
            Dim colvarTotalEscalaoB As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalEscalaoB.ColumnName = "TotalEscalaoB"
            colvarTotalEscalaoB.DataType = DbType.Double
            colvarTotalEscalaoB.MaxLength = 0
            colvarTotalEscalaoB.AutoIncrement = False
            colvarTotalEscalaoB.IsNullable = True
            colvarTotalEscalaoB.IsPrimaryKey = False
            colvarTotalEscalaoB.IsForeignKey = False
            colvarTotalEscalaoB.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalEscalaoB)
            
            ' Index 6, returned by TotalPOPHAColumn.
            Dim colvarTotalPOPHA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalPOPHA.ColumnName = "TotalPOPHA"
            colvarTotalPOPHA.DataType = DbType.Double
            colvarTotalPOPHA.MaxLength = 0
            colvarTotalPOPHA.AutoIncrement = False
            colvarTotalPOPHA.IsNullable = True
            colvarTotalPOPHA.IsPrimaryKey = False
            colvarTotalPOPHA.IsForeignKey = False
            colvarTotalPOPHA.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalPOPHA)
            
            ' Index 7, returned by TotalPOPHBColumn.
            Dim colvarTotalPOPHB As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalPOPHB.ColumnName = "TotalPOPHB"
            colvarTotalPOPHB.DataType = DbType.Double
            colvarTotalPOPHB.MaxLength = 0
            colvarTotalPOPHB.AutoIncrement = False
            colvarTotalPOPHB.IsNullable = True
            colvarTotalPOPHB.IsPrimaryKey = False
            colvarTotalPOPHB.IsForeignKey = False
            colvarTotalPOPHB.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalPOPHB)
            
            ' Index 8, returned by TotalPOPHSColumn.
            Dim colvarTotalPOPHS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalPOPHS.ColumnName = "TotalPOPHS"
            colvarTotalPOPHS.DataType = DbType.Double
            colvarTotalPOPHS.MaxLength = 0
            colvarTotalPOPHS.AutoIncrement = False
            colvarTotalPOPHS.IsNullable = True
            colvarTotalPOPHS.IsPrimaryKey = False
            colvarTotalPOPHS.IsForeignKey = False
            colvarTotalPOPHS.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalPOPHS)
            
            ' Index 9, returned by TotalOutrosColumn.
            Dim colvarTotalOutros As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalOutros.ColumnName = "TotalOutros"
            colvarTotalOutros.DataType = DbType.Double
            colvarTotalOutros.MaxLength = 0
            colvarTotalOutros.AutoIncrement = False
            colvarTotalOutros.IsNullable = True
            colvarTotalOutros.IsPrimaryKey = False
            colvarTotalOutros.IsForeignKey = False
            colvarTotalOutros.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalOutros)
            
            ' Index 10, returned by TotalPreEscolarColumn.
            Dim colvarTotalPreEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalPreEscolar.ColumnName = "TotalPreEscolar"
            colvarTotalPreEscolar.DataType = DbType.Double
            colvarTotalPreEscolar.MaxLength = 0
            colvarTotalPreEscolar.AutoIncrement = False
            colvarTotalPreEscolar.IsNullable = True
            colvarTotalPreEscolar.IsPrimaryKey = False
            colvarTotalPreEscolar.IsForeignKey = False
            colvarTotalPreEscolar.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalPreEscolar)
            
            ' Index 11, returned by TotalPrimeiroCicloColumn.
            Dim colvarTotalPrimeiroCiclo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalPrimeiroCiclo.ColumnName = "TotalPrimeiroCiclo"
            colvarTotalPrimeiroCiclo.DataType = DbType.Double
            colvarTotalPrimeiroCiclo.MaxLength = 0
            colvarTotalPrimeiroCiclo.AutoIncrement = False
            colvarTotalPrimeiroCiclo.IsNullable = True
            colvarTotalPrimeiroCiclo.IsPrimaryKey = False
            colvarTotalPrimeiroCiclo.IsForeignKey = False
            colvarTotalPrimeiroCiclo.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalPrimeiroCiclo)
            
            ' Index 12, returned by TotalEscolaProfissionalColumn.
            Dim colvarTotalEscolaProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalEscolaProfissional.ColumnName = "TotalEscolaProfissional"
            colvarTotalEscolaProfissional.DataType = DbType.Double
            colvarTotalEscolaProfissional.MaxLength = 0
            colvarTotalEscolaProfissional.AutoIncrement = False
            colvarTotalEscolaProfissional.IsNullable = True
            colvarTotalEscolaProfissional.IsPrimaryKey = False
            colvarTotalEscolaProfissional.IsForeignKey = False
            colvarTotalEscolaProfissional.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalEscolaProfissional)
            
            ' Index 13, returned by TotalProfessorFuncionarioColumn.
            Dim colvarTotalProfessorFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalProfessorFuncionario.ColumnName = "TotalProfessorFuncionario"
            colvarTotalProfessorFuncionario.DataType = DbType.Double
            colvarTotalProfessorFuncionario.MaxLength = 0
            colvarTotalProfessorFuncionario.AutoIncrement = False
            colvarTotalProfessorFuncionario.IsNullable = True
            colvarTotalProfessorFuncionario.IsPrimaryKey = False
            colvarTotalProfessorFuncionario.IsForeignKey = False
            colvarTotalProfessorFuncionario.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalProfessorFuncionario)
            
            ' Index 14, returned by TotalTaxasAdicionaisColumn; the last Double of the first
            ' block.
            Dim colvarTotalTaxasAdicionais As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalTaxasAdicionais.ColumnName = "TotalTaxasAdicionais"
            colvarTotalTaxasAdicionais.DataType = DbType.Double
            colvarTotalTaxasAdicionais.MaxLength = 0
            colvarTotalTaxasAdicionais.AutoIncrement = False
            colvarTotalTaxasAdicionais.IsNullable = True
            colvarTotalTaxasAdicionais.IsPrimaryKey = False
            colvarTotalTaxasAdicionais.IsForeignKey = False
            colvarTotalTaxasAdicionais.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalTaxasAdicionais)
            
            ' Index 15, returned by CreatedOnColumn: a nullable DateTime. Its property reads null
            ' as 1 January 1900 rather than DateTime.MinValue.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)
            
            ' Index 16, returned by CreatedByColumn: a nullable AnsiString with a declared limit
            ' of 50 characters.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' The 50 here and on ModifiedBy are the only lengths declared in the schema.
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)
            
            ' Index 17, returned by ModifiedOnColumn; a nullable DateTime with the same 1900-01-01
            ' substitute as CreatedOn.
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)
            
            ' Index 18, returned by ModifiedByColumn; the same 50-character nullable AnsiString as
            ' CreatedBy.
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)
            
            ' Index 19, returned by TotalReceitaEscAColumn. It begins the second block of eleven
            ' nullable Double columns, which ends with TotalReceitaTaxasAd at index 29.
            Dim colvarTotalReceitaEscA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalReceitaEscA.ColumnName = "TotalReceitaEscA"
            colvarTotalReceitaEscA.DataType = DbType.Double
            colvarTotalReceitaEscA.MaxLength = 0
            colvarTotalReceitaEscA.AutoIncrement = False
            colvarTotalReceitaEscA.IsNullable = True
            colvarTotalReceitaEscA.IsPrimaryKey = False
            colvarTotalReceitaEscA.IsForeignKey = False
            colvarTotalReceitaEscA.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalReceitaEscA)
            
            ' Index 20, returned by TotalReceitaEscBColumn.
            Dim colvarTotalReceitaEscB As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalReceitaEscB.ColumnName = "TotalReceitaEscB"
            colvarTotalReceitaEscB.DataType = DbType.Double
            colvarTotalReceitaEscB.MaxLength = 0
            colvarTotalReceitaEscB.AutoIncrement = False
            colvarTotalReceitaEscB.IsNullable = True
            colvarTotalReceitaEscB.IsPrimaryKey = False
            colvarTotalReceitaEscB.IsForeignKey = False
            colvarTotalReceitaEscB.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalReceitaEscB)
            
            ' Index 21, returned by TotalReceitaEscPOPHAColumn.
            Dim colvarTotalReceitaEscPOPHA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalReceitaEscPOPHA.ColumnName = "TotalReceitaEscPOPHA"
            colvarTotalReceitaEscPOPHA.DataType = DbType.Double
            colvarTotalReceitaEscPOPHA.MaxLength = 0
            colvarTotalReceitaEscPOPHA.AutoIncrement = False
            colvarTotalReceitaEscPOPHA.IsNullable = True
            colvarTotalReceitaEscPOPHA.IsPrimaryKey = False
            colvarTotalReceitaEscPOPHA.IsForeignKey = False
            colvarTotalReceitaEscPOPHA.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalReceitaEscPOPHA)
            
            ' Index 22, returned by TotalReceitaEscPOPHBColumn.
            Dim colvarTotalReceitaEscPOPHB As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalReceitaEscPOPHB.ColumnName = "TotalReceitaEscPOPHB"
            colvarTotalReceitaEscPOPHB.DataType = DbType.Double
            colvarTotalReceitaEscPOPHB.MaxLength = 0
            colvarTotalReceitaEscPOPHB.AutoIncrement = False
            colvarTotalReceitaEscPOPHB.IsNullable = True
            colvarTotalReceitaEscPOPHB.IsPrimaryKey = False
            colvarTotalReceitaEscPOPHB.IsForeignKey = False
            colvarTotalReceitaEscPOPHB.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalReceitaEscPOPHB)
            
            ' Index 23, returned by TotalReceitaEscPOPHSColumn.
            Dim colvarTotalReceitaEscPOPHS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalReceitaEscPOPHS.ColumnName = "TotalReceitaEscPOPHS"
            colvarTotalReceitaEscPOPHS.DataType = DbType.Double
            colvarTotalReceitaEscPOPHS.MaxLength = 0
            colvarTotalReceitaEscPOPHS.AutoIncrement = False
            colvarTotalReceitaEscPOPHS.IsNullable = True
            colvarTotalReceitaEscPOPHS.IsPrimaryKey = False
            colvarTotalReceitaEscPOPHS.IsForeignKey = False
            colvarTotalReceitaEscPOPHS.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalReceitaEscPOPHS)
            
            ' Index 24, returned by TotalReceitaEscOutrosColumn.
            Dim colvarTotalReceitaEscOutros As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalReceitaEscOutros.ColumnName = "TotalReceitaEscOutros"
            colvarTotalReceitaEscOutros.DataType = DbType.Double
            colvarTotalReceitaEscOutros.MaxLength = 0
            colvarTotalReceitaEscOutros.AutoIncrement = False
            colvarTotalReceitaEscOutros.IsNullable = True
            colvarTotalReceitaEscOutros.IsPrimaryKey = False
            colvarTotalReceitaEscOutros.IsForeignKey = False
            colvarTotalReceitaEscOutros.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalReceitaEscOutros)
            
            ' Index 25, returned by TotalReceitaPreEscColumn.
            Dim colvarTotalReceitaPreEsc As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalReceitaPreEsc.ColumnName = "TotalReceitaPreEsc"
            colvarTotalReceitaPreEsc.DataType = DbType.Double
            colvarTotalReceitaPreEsc.MaxLength = 0
            colvarTotalReceitaPreEsc.AutoIncrement = False
            colvarTotalReceitaPreEsc.IsNullable = True
            colvarTotalReceitaPreEsc.IsPrimaryKey = False
            colvarTotalReceitaPreEsc.IsForeignKey = False
            colvarTotalReceitaPreEsc.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalReceitaPreEsc)
            
            ' Index 26, returned by TotalReceita1CicloColumn.
            Dim colvarTotalReceita1Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalReceita1Ciclo.ColumnName = "TotalReceita1Ciclo"
            colvarTotalReceita1Ciclo.DataType = DbType.Double
            colvarTotalReceita1Ciclo.MaxLength = 0
            colvarTotalReceita1Ciclo.AutoIncrement = False
            colvarTotalReceita1Ciclo.IsNullable = True
            colvarTotalReceita1Ciclo.IsPrimaryKey = False
            colvarTotalReceita1Ciclo.IsForeignKey = False
            colvarTotalReceita1Ciclo.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalReceita1Ciclo)
            
            ' Index 27, returned by TotalReceitaProfissionalColumn.
            Dim colvarTotalReceitaProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalReceitaProfissional.ColumnName = "TotalReceitaProfissional"
            colvarTotalReceitaProfissional.DataType = DbType.Double
            colvarTotalReceitaProfissional.MaxLength = 0
            colvarTotalReceitaProfissional.AutoIncrement = False
            colvarTotalReceitaProfissional.IsNullable = True
            colvarTotalReceitaProfissional.IsPrimaryKey = False
            colvarTotalReceitaProfissional.IsForeignKey = False
            colvarTotalReceitaProfissional.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalReceitaProfissional)
            
            ' Index 28, returned by TotalReceitaProfFuncColumn.
            Dim colvarTotalReceitaProfFunc As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalReceitaProfFunc.ColumnName = "TotalReceitaProfFunc"
            colvarTotalReceitaProfFunc.DataType = DbType.Double
            colvarTotalReceitaProfFunc.MaxLength = 0
            colvarTotalReceitaProfFunc.AutoIncrement = False
            colvarTotalReceitaProfFunc.IsNullable = True
            colvarTotalReceitaProfFunc.IsPrimaryKey = False
            colvarTotalReceitaProfFunc.IsForeignKey = False
            colvarTotalReceitaProfFunc.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalReceitaProfFunc)
            
            ' Index 29, returned by TotalReceitaTaxasAdColumn; the last column, so the collection
            ' holds thirty entries.
            Dim colvarTotalReceitaTaxasAd As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTotalReceitaTaxasAd.ColumnName = "TotalReceitaTaxasAd"
            colvarTotalReceitaTaxasAd.DataType = DbType.Double
            colvarTotalReceitaTaxasAd.MaxLength = 0
            colvarTotalReceitaTaxasAd.AutoIncrement = False
            colvarTotalReceitaTaxasAd.IsNullable = True
            colvarTotalReceitaTaxasAd.IsPrimaryKey = False
            colvarTotalReceitaTaxasAd.IsForeignKey = False
            colvarTotalReceitaTaxasAd.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalReceitaTaxasAd)
            
            ' BaseSchema is set only once every column is in place. The registration that follows
            ' lets the provider find R_CustoRefeicaoMensal by name when it builds queries against
            ' this table.
            BaseSchema = schemaTable
            'add this schema to the provider
            '  so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("R_CustoRefeicaoMensal", schemaTable)
        End If
    End Sub
    
#End Region
    
#Region "Query Accessor"
	''' <summary>
	''' Returns a new SubSonic Query over this table. It goes through Schema, so calling it before
	''' any instance exists still builds and registers the schema first.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region
    
#Region "Properties"
    
    ''' <summary>
    ''' Key property. It reads the column as a plain Integer with no null handling, matching the
    ''' not-nullable declaration of PK_CustoRefeicaoMensal.
    ''' </summary>
    <XmlAttribute("Pk_CustoRefeicaoMensal")> _
    Public Property Pk_CustoRefeicaoMensal() As Integer
        Get
            ' The key string comes from Columns, so the lookup uses the upper-case PK_ name from
            ' the schema.
            Return GetColumnValue(Of Integer)(Columns.Pk_CustoRefeicaoMensal)
        End Get
        Set
            ' Update sets the key through here before clearing IsNew, so that its Save targets the
            ' row with this key.
            SetColumnValue(Columns.Pk_CustoRefeicaoMensal, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable Int32 exposed as Integer. The getter reads a Nullable(Of Integer) and returns 0
    ''' when it has no value, so a null and a stored 0 look the same; use
    ''' Fk_EscolaAgrupamentoHasValue to tell them apart. With XmlAttribute the serializer writes 0
    ''' for a null, and reading that XML back calls the setter with 0, so a null becomes 0 after a
    ''' round trip.
    ''' </summary>
    <XmlAttribute("Fk_EscolaAgrupamento")> _
    Public Property Fk_EscolaAgrupamento() As Integer
        Get
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento)
            ' Example: a row holding NULL gives 0 here and False from the HasValue property; a row
            ' holding 7 gives 7 and True.
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            ' This setter always stores a value and cannot write null; only the HasValue setter
            ' clears the column.
            SetColumnValue(Columns.Fk_EscolaAgrupamento, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Companion flag, marked XmlIgnore so it is never serialized. The getter is True exactly when
    ''' the stored value is not null. The setter treats the two directions differently: False clears
    ''' the column to null whatever it held, while True writes 0 only when the column was null and
    ''' leaves an existing value alone.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaAgrupamentoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' The current value is read before the branch so that True can leave an existing value
            ' untouched.
            Dim varResult = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento)
            ' Example: with 5 stored, False makes it null; with null stored, True makes it 0; with
            ' 5 stored, True keeps 5.
            If Not value Then
                SetColumnValue(Columns.Fk_EscolaAgrupamento, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                ' 0 is the same substitute the getter returns for null, so after this call
                ' Fk_EscolaAgrupamento reads the same as before and only the HasValue flag
                ' changes.
                SetColumnValue(Columns.Fk_EscolaAgrupamento, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same pattern over the Mes column: null reads as 0, and neither side checks a range, so any
    ''' Integer passed in is stored as given.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            ' Returns 0 for a null column, so 0 here does not prove that a value was stored.
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    
    ''' <summary>
    ''' XML-ignored flag for Mes: True when the column is not null. Setting False clears the column;
    ''' setting True fills 0 only where it was null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' Read first so that setting True keeps a value that is already present.
            Dim varResult = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                ' Writes the getter's own substitute, 0, so Mes keeps reading 0 and only
                ' MesHasValue turns True.
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' AnoLetivo follows the same rules as Mes: null reads as 0, and the setter stores any Integer
    ''' without checking it against other columns.
    ''' </summary>
    <XmlAttribute("AnoLetivo")> _
    Public Property AnoLetivo() As Integer
        Get
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo)
            ' Null and a stored 0 both come back as 0 here.
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.AnoLetivo, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for AnoLetivo, excluded from XML. False clears the column to null; True writes 0 only
    ''' when the column was null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoLetivoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo)
            If Not value Then
                SetColumnValue(Columns.AnoLetivo, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                ' Reached only when True is set on a null column; an existing year value is never
                ' replaced by 0.
                SetColumnValue(Columns.AnoLetivo, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' First Double property. The If expression returns a Double, so the literal 0 in the null
    ''' branch becomes 0.0, and a null and a stored 0.0 read the same. As with the Integer columns,
    ''' XML serialization turns a null into 0.0 after a round trip.
    ''' </summary>
    <XmlAttribute("TotalEscalaoA")> _
    Public Property TotalEscalaoA() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalEscalaoA)
            ' Example: NULL gives 0.0 and TotalEscalaoAHasValue False; 12.5 gives 12.5 and True.
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalEscalaoA, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Null flag for TotalEscalaoA, excluded from XML. False clears the column; True stores 0 only
    ''' if it held null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalEscalaoAHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalEscalaoA).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalEscalaoA)
            If Not value Then
                SetColumnValue(Columns.TotalEscalaoA, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalEscalaoA, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same Double pattern for TotalEscalaoB: null reads as 0.0, and the setter always writes a
    ''' non-null Double.
    ''' </summary>
    <XmlAttribute("TotalEscalaoB")> _
    Public Property TotalEscalaoB() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalEscalaoB)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalEscalaoB, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Null flag for TotalEscalaoB. Reading it is the only way to see whether 0.0 from
    ''' TotalEscalaoB was stored or substituted.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalEscalaoBHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalEscalaoB).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalEscalaoB)
            If Not value Then
                SetColumnValue(Columns.TotalEscalaoB, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalEscalaoB, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalPOPHA reads null as 0.0; a negative or any other Double is stored as given, since no
    ''' check is made here.
    ''' </summary>
    <XmlAttribute("TotalPOPHA")> _
    Public Property TotalPOPHA() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPOPHA)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalPOPHA, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalPOPHA: False writes null, True writes 0.0 only over a null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalPOPHAHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPOPHA).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPOPHA)
            If Not value Then
                SetColumnValue(Columns.TotalPOPHA, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalPOPHA, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalPOPHB, same nullable-Double pattern with 0.0 for null.
    ''' </summary>
    <XmlAttribute("TotalPOPHB")> _
    Public Property TotalPOPHB() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPOPHB)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalPOPHB, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalPOPHB, kept out of XML so only the value attribute is written.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalPOPHBHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPOPHB).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPOPHB)
            If Not value Then
                SetColumnValue(Columns.TotalPOPHB, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalPOPHB, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalPOPHS reads null as 0.0 and stores whatever Double it is given.
    ''' </summary>
    <XmlAttribute("TotalPOPHS")> _
    Public Property TotalPOPHS() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPOPHS)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalPOPHS, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalPOPHS: True over an existing value leaves it as it was, because the branch
    ''' checks HasValue first.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalPOPHSHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPOPHS).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPOPHS)
            If Not value Then
                SetColumnValue(Columns.TotalPOPHS, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalPOPHS, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalOutros, same pattern: null and 0.0 look alike through this property.
    ''' </summary>
    <XmlAttribute("TotalOutros")> _
    Public Property TotalOutros() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalOutros)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalOutros, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalOutros: False clears the column; True fills 0.0 only where it was null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalOutrosHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalOutros).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalOutros)
            If Not value Then
                SetColumnValue(Columns.TotalOutros, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalOutros, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalPreEscolar reads null as 0.0; any sum over several of these properties counts null
    ''' columns as 0.0.
    ''' </summary>
    <XmlAttribute("TotalPreEscolar")> _
    Public Property TotalPreEscolar() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPreEscolar)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalPreEscolar, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalPreEscolar, excluded from XML serialization.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalPreEscolarHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPreEscolar).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPreEscolar)
            If Not value Then
                SetColumnValue(Columns.TotalPreEscolar, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalPreEscolar, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalPrimeiroCiclo, nullable Double read as 0.0 when null.
    ''' </summary>
    <XmlAttribute("TotalPrimeiroCiclo")> _
    Public Property TotalPrimeiroCiclo() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPrimeiroCiclo)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalPrimeiroCiclo, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalPrimeiroCiclo: False writes null, True writes 0.0 only over a null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalPrimeiroCicloHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPrimeiroCiclo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalPrimeiroCiclo)
            If Not value Then
                SetColumnValue(Columns.TotalPrimeiroCiclo, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalPrimeiroCiclo, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalEscolaProfissional, same pattern; its setter cannot clear the column, only the HasValue
    ''' setter can.
    ''' </summary>
    <XmlAttribute("TotalEscolaProfissional")> _
    Public Property TotalEscolaProfissional() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalEscolaProfissional)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalEscolaProfissional, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalEscolaProfissional: the getter is True exactly when the column is not null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalEscolaProfissionalHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalEscolaProfissional).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalEscolaProfissional)
            If Not value Then
                SetColumnValue(Columns.TotalEscolaProfissional, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalEscolaProfissional, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalProfessorFuncionario reads null as 0.0 and always writes a non-null value.
    ''' </summary>
    <XmlAttribute("TotalProfessorFuncionario")> _
    Public Property TotalProfessorFuncionario() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalProfessorFuncionario)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalProfessorFuncionario, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalProfessorFuncionario: True keeps an existing value, False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalProfessorFuncionarioHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalProfessorFuncionario).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalProfessorFuncionario)
            If Not value Then
                SetColumnValue(Columns.TotalProfessorFuncionario, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalProfessorFuncionario, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalTaxasAdicionais, the last Double of the first block; null reads as 0.0.
    ''' </summary>
    <XmlAttribute("TotalTaxasAdicionais")> _
    Public Property TotalTaxasAdicionais() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalTaxasAdicionais)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalTaxasAdicionais, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalTaxasAdicionais, excluded from XML.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalTaxasAdicionaisHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalTaxasAdicionais).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalTaxasAdicionais)
            If Not value Then
                SetColumnValue(Columns.TotalTaxasAdicionais, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalTaxasAdicionais, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' CreatedOn reads null as New DateTime(1900, 1, 1), a fixed substitute date and not
    ''' DateTime.MinValue; test CreatedOnHasValue rather than comparing with that date. XML
    ''' serialization writes the substitute for a null, so after a round trip the column holds
    ''' 1900-01-01.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim varResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            ' Example: a NULL column gives 1900-01-01 and CreatedOnHasValue False; a stored date
            ' comes back unchanged with True.
            Return If(varResult.HasValue, varResult.Value, New DateTime(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for CreatedOn, excluded from XML: False clears the column; True stores 1900-01-01 only
    ''' if it was null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                ' Stores the same date the getter reports for null, so CreatedOn reads the same
                ' before and after and only the flag changes.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' String column read and written as it stands: no default is substituted here, unlike the
    ''' numeric and date properties, and there is no HasValue companion for strings.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' The value goes straight through from the base class with the Columns.CreatedBy key.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    ''' <summary>
    ''' ModifiedOn follows the CreatedOn rules, with 1900-01-01 standing for null.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim varResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            Return If(varResult.HasValue, varResult.Value, New DateTime(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for ModifiedOn: False clears the column; True writes 1900-01-01 only over a null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                ' Same substitute date as the getter, so ModifiedOn keeps reading 1900-01-01 and
                ' only ModifiedOnHasValue changes.
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ModifiedBy, a string like CreatedBy, passed through with no default and no companion flag.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
    ''' <summary>
    ''' First property of the second Double block; TotalReceitaEscA reads null as 0.0.
    ''' </summary>
    <XmlAttribute("TotalReceitaEscA")> _
    Public Property TotalReceitaEscA() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscA)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceitaEscA, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalReceitaEscA: False clears the column; True writes 0.0 only over a null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceitaEscAHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscA).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscA)
            If Not value Then
                SetColumnValue(Columns.TotalReceitaEscA, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalReceitaEscA, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalReceitaEscB, nullable Double read as 0.0 when null.
    ''' </summary>
    <XmlAttribute("TotalReceitaEscB")> _
    Public Property TotalReceitaEscB() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscB)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceitaEscB, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalReceitaEscB, excluded from XML.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceitaEscBHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscB).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscB)
            If Not value Then
                SetColumnValue(Columns.TotalReceitaEscB, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalReceitaEscB, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalReceitaEscPOPHA reads null as 0.0 and stores any Double given.
    ''' </summary>
    <XmlAttribute("TotalReceitaEscPOPHA")> _
    Public Property TotalReceitaEscPOPHA() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscPOPHA)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceitaEscPOPHA, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalReceitaEscPOPHA: True keeps an existing value and fills 0.0 only where the
    ''' column was null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceitaEscPOPHAHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscPOPHA).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscPOPHA)
            If Not value Then
                SetColumnValue(Columns.TotalReceitaEscPOPHA, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalReceitaEscPOPHA, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalReceitaEscPOPHB, same pattern with 0.0 for null.
    ''' </summary>
    <XmlAttribute("TotalReceitaEscPOPHB")> _
    Public Property TotalReceitaEscPOPHB() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscPOPHB)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceitaEscPOPHB, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalReceitaEscPOPHB; the only way to see whether 0.0 was stored or substituted.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceitaEscPOPHBHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscPOPHB).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscPOPHB)
            If Not value Then
                SetColumnValue(Columns.TotalReceitaEscPOPHB, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalReceitaEscPOPHB, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalReceitaEscPOPHS reads null as 0.0.
    ''' </summary>
    <XmlAttribute("TotalReceitaEscPOPHS")> _
    Public Property TotalReceitaEscPOPHS() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscPOPHS)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceitaEscPOPHS, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalReceitaEscPOPHS: False writes null, True writes 0.0 only over a null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceitaEscPOPHSHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscPOPHS).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscPOPHS)
            If Not value Then
                SetColumnValue(Columns.TotalReceitaEscPOPHS, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalReceitaEscPOPHS, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalReceitaEscOutros, nullable Double with 0.0 for null; the setter cannot clear it.
    ''' </summary>
    <XmlAttribute("TotalReceitaEscOutros")> _
    Public Property TotalReceitaEscOutros() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscOutros)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceitaEscOutros, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalReceitaEscOutros, excluded from XML.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceitaEscOutrosHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscOutros).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaEscOutros)
            If Not value Then
                SetColumnValue(Columns.TotalReceitaEscOutros, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalReceitaEscOutros, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalReceitaPreEsc reads null as 0.0 and always writes a non-null value.
    ''' </summary>
    <XmlAttribute("TotalReceitaPreEsc")> _
    Public Property TotalReceitaPreEsc() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaPreEsc)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceitaPreEsc, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalReceitaPreEsc: the getter is True exactly when the column is not null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceitaPreEscHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaPreEsc).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaPreEsc)
            If Not value Then
                SetColumnValue(Columns.TotalReceitaPreEsc, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalReceitaPreEsc, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalReceita1Ciclo, same pattern; null and 0.0 look the same here.
    ''' </summary>
    <XmlAttribute("TotalReceita1Ciclo")> _
    Public Property TotalReceita1Ciclo() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceita1Ciclo)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceita1Ciclo, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalReceita1Ciclo: False clears the column; True fills 0.0 only where it was null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceita1CicloHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceita1Ciclo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceita1Ciclo)
            If Not value Then
                SetColumnValue(Columns.TotalReceita1Ciclo, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalReceita1Ciclo, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalReceitaProfissional reads null as 0.0.
    ''' </summary>
    <XmlAttribute("TotalReceitaProfissional")> _
    Public Property TotalReceitaProfissional() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaProfissional)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceitaProfissional, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalReceitaProfissional, excluded from XML.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceitaProfissionalHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaProfissional).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaProfissional)
            If Not value Then
                SetColumnValue(Columns.TotalReceitaProfissional, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalReceitaProfissional, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalReceitaProfFunc, nullable Double with 0.0 standing for null.
    ''' </summary>
    <XmlAttribute("TotalReceitaProfFunc")> _
    Public Property TotalReceitaProfFunc() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaProfFunc)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceitaProfFunc, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalReceitaProfFunc: True keeps an existing value, False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceitaProfFuncHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaProfFunc).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaProfFunc)
            If Not value Then
                SetColumnValue(Columns.TotalReceitaProfFunc, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalReceitaProfFunc, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TotalReceitaTaxasAd, the last column and the last Double; null reads as 0.0.
    ''' </summary>
    <XmlAttribute("TotalReceitaTaxasAd")> _
    Public Property TotalReceitaTaxasAd() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaTaxasAd)
            Return If(varResult.HasValue, varResult.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceitaTaxasAd, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for TotalReceitaTaxasAd: False writes null, True writes 0.0 only over a null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceitaTaxasAdHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaTaxasAd).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim varResult = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceitaTaxasAd)
            If Not value Then
                SetColumnValue(Columns.TotalReceitaTaxasAd, Nothing)
            ElseIf value = True And Not varResult.HasValue Then
                SetColumnValue(Columns.TotalReceitaTaxasAd, 0)
            End If
        End Set
    End Property
    
#End Region
    
#Region "ObjectDataSource support"
    
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_EscolaAgrupamento As Integer, ByVal varMes As Integer, ByVal varAnoLetivo As Integer, ByVal varTotalEscalaoA As Double, ByVal varTotalEscalaoB As Double, ByVal varTotalPOPHA As Double, ByVal varTotalPOPHB As Double, ByVal varTotalPOPHS As Double, ByVal varTotalOutros As Double, ByVal varTotalPreEscolar As Double, ByVal varTotalPrimeiroCiclo As Double, ByVal varTotalEscolaProfissional As Double, ByVal varTotalProfessorFuncionario As Double, ByVal varTotalTaxasAdicionais As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varTotalReceitaEscA As Double, ByVal varTotalReceitaEscB As Double, ByVal varTotalReceitaEscPOPHA As Double, ByVal varTotalReceitaEscPOPHB As Double, ByVal varTotalReceitaEscPOPHS As Double, ByVal varTotalReceitaEscOutros As Double, ByVal varTotalReceitaPreEsc As Double, ByVal varTotalReceita1Ciclo As Double, ByVal varTotalReceitaProfissional As Double, ByVal varTotalReceitaProfFunc As Double, ByVal varTotalReceitaTaxasAd As Double)
        ' Insert body: a new instance from the parameterless constructor, already marked new, gets
        ' every argument copied into its property and is then saved. The key is never set, since
        ' the database assigns it on insert. Every parameter has a non-nullable type, so each
        ' nullable column receives a value and none can be left null through this method; for
        ' example, varMes = 0 stores 0, not NULL, and HasValue is True afterwards.
        Dim item As CustoRefeicaoMensal = New CustoRefeicaoMensal()
        ' The values go through the property setters, which write with SetColumnValue and never
        ' write null.
        item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
        item.Mes = varMes
        item.AnoLetivo = varAnoLetivo
        item.TotalEscalaoA = varTotalEscalaoA
        item.TotalEscalaoB = varTotalEscalaoB
        item.TotalPOPHA = varTotalPOPHA
        item.TotalPOPHB = varTotalPOPHB
        item.TotalPOPHS = varTotalPOPHS
        item.TotalOutros = varTotalOutros
        item.TotalPreEscolar = varTotalPreEscolar
        item.TotalPrimeiroCiclo = varTotalPrimeiroCiclo
        item.TotalEscolaProfissional = varTotalEscolaProfissional
        item.TotalProfessorFuncionario = varTotalProfessorFuncionario
        item.TotalTaxasAdicionais = varTotalTaxasAdicionais
        ' The audit dates and names are taken from the arguments like any other column.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.TotalReceitaEscA = varTotalReceitaEscA
        item.TotalReceitaEscB = varTotalReceitaEscB
        item.TotalReceitaEscPOPHA = varTotalReceitaEscPOPHA
        item.TotalReceitaEscPOPHB = varTotalReceitaEscPOPHB
        item.TotalReceitaEscPOPHS = varTotalReceitaEscPOPHS
        item.TotalReceitaEscOutros = varTotalReceitaEscOutros
        item.TotalReceitaPreEsc = varTotalReceitaPreEsc
        item.TotalReceita1Ciclo = varTotalReceita1Ciclo
        item.TotalReceitaProfissional = varTotalReceitaProfissional
        item.TotalReceitaProfFunc = varTotalReceitaProfFunc
        item.TotalReceitaTaxasAd = varTotalReceitaTaxasAd
        ' The user name for Save comes from the web request's user when an HttpContext exists and
        ' from the thread principal otherwise, so the same method serves page code and code
        ' running outside a request.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' With the object marked new by its constructor, this Save inserts the row.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Same Save call when no HttpContext is present, with the name from
            ' Thread.CurrentPrincipal.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_CustoRefeicaoMensal As Integer, ByVal varFk_EscolaAgrupamento As Integer, ByVal varMes As Integer, ByVal varAnoLetivo As Integer, ByVal varTotalEscalaoA As Double, ByVal varTotalEscalaoB As Double, ByVal varTotalPOPHA As Double, ByVal varTotalPOPHB As Double, ByVal varTotalPOPHS As Double, ByVal varTotalOutros As Double, ByVal varTotalPreEscolar As Double, ByVal varTotalPrimeiroCiclo As Double, ByVal varTotalEscolaProfissional As Double, ByVal varTotalProfessorFuncionario As Double, ByVal varTotalTaxasAdicionais As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varTotalReceitaEscA As Double, ByVal varTotalReceitaEscB As Double, ByVal varTotalReceitaEscPOPHA As Double, ByVal varTotalReceitaEscPOPHB As Double, ByVal varTotalReceitaEscPOPHS As Double, ByVal varTotalReceitaEscOutros As Double, ByVal varTotalReceitaPreEsc As Double, ByVal varTotalReceita1Ciclo As Double, ByVal varTotalReceitaProfissional As Double, ByVal varTotalReceitaProfFunc As Double, ByVal varTotalReceitaTaxasAd As Double)
        ' Update body: instead of loading the row, it builds a detached instance from the
        ' arguments, so every column of the row is overwritten, including CreatedOn and CreatedBy.
        ' Callers must pass the current values of columns they do not mean to change; a 0 or
        ' 1900-01-01 passed for an untouched column is written as that value. As in Insert, no
        ' column can be set to NULL here.
        Dim item As CustoRefeicaoMensal = New CustoRefeicaoMensal()
        ' The key selects which row the later Save changes.
        item.Pk_CustoRefeicaoMensal = varPk_CustoRefeicaoMensal
        item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
        item.Mes = varMes
        item.AnoLetivo = varAnoLetivo
        item.TotalEscalaoA = varTotalEscalaoA
        item.TotalEscalaoB = varTotalEscalaoB
        item.TotalPOPHA = varTotalPOPHA
        item.TotalPOPHB = varTotalPOPHB
        item.TotalPOPHS = varTotalPOPHS
        item.TotalOutros = varTotalOutros
        item.TotalPreEscolar = varTotalPreEscolar
        item.TotalPrimeiroCiclo = varTotalPrimeiroCiclo
        item.TotalEscolaProfissional = varTotalEscolaProfissional
        item.TotalProfessorFuncionario = varTotalProfessorFuncionario
        item.TotalTaxasAdicionais = varTotalTaxasAdicionais
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.TotalReceitaEscA = varTotalReceitaEscA
        item.TotalReceitaEscB = varTotalReceitaEscB
        item.TotalReceitaEscPOPHA = varTotalReceitaEscPOPHA
        item.TotalReceitaEscPOPHB = varTotalReceitaEscPOPHB
        item.TotalReceitaEscPOPHS = varTotalReceitaEscPOPHS
        item.TotalReceitaEscOutros = varTotalReceitaEscOutros
        item.TotalReceitaPreEsc = varTotalReceitaPreEsc
        item.TotalReceita1Ciclo = varTotalReceita1Ciclo
        item.TotalReceitaProfissional = varTotalReceitaProfissional
        item.TotalReceitaProfFunc = varTotalReceitaProfFunc
        item.TotalReceitaTaxasAd = varTotalReceitaTaxasAd
        ' The parameterless constructor marked the object new. Clearing IsNew here is what makes
        ' the following Save update the row with varPk_CustoRefeicaoMensal; without it a new row
        ' would be inserted.
        item.IsNew = False
        ' Same user-name choice as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region
    
#Region "Typed Columns"
    
    ''' <summary>
    ''' Typed accessor for index 0, the key column. Each accessor in this region returns
    ''' Schema.Columns(n) by position, so n must match the Add order in GetTableSchema; inserting or
    ''' reordering a column there shifts every index after it. Going through Schema also builds the
    ''' schema if no instance has done so yet.
    ''' </summary>
    Public Shared ReadOnly Property Pk_CustoRefeicaoMensalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 1, the second column added.
    ''' </summary>
    Public Shared ReadOnly Property Fk_EscolaAgrupamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 2, the third column added.
    ''' </summary>
    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 3, the last Int32 column.
    ''' </summary>
    Public Shared ReadOnly Property AnoLetivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 4, first of the first Double block.
    ''' </summary>
    Public Shared ReadOnly Property TotalEscalaoAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 5.
    ''' </summary>
    Public Shared ReadOnly Property TotalEscalaoBColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 6.
    ''' </summary>
    Public Shared ReadOnly Property TotalPOPHAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 7.
    ''' </summary>
    Public Shared ReadOnly Property TotalPOPHBColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 8.
    ''' </summary>
    Public Shared ReadOnly Property TotalPOPHSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 9.
    ''' </summary>
    Public Shared ReadOnly Property TotalOutrosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 10.
    ''' </summary>
    Public Shared ReadOnly Property TotalPreEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 11.
    ''' </summary>
    Public Shared ReadOnly Property TotalPrimeiroCicloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 12.
    ''' </summary>
    Public Shared ReadOnly Property TotalEscolaProfissionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 13.
    ''' </summary>
    Public Shared ReadOnly Property TotalProfessorFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 14, last of the first Double block.
    ''' </summary>
    Public Shared ReadOnly Property TotalTaxasAdicionaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 15, the CreatedOn DateTime column.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 16, the 50-character CreatedBy column.
    ''' </summary>
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 17, the ModifiedOn DateTime column.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 18, the 50-character ModifiedBy column.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 19, first of the second Double block.
    ''' </summary>
    Public Shared ReadOnly Property TotalReceitaEscAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 20.
    ''' </summary>
    Public Shared ReadOnly Property TotalReceitaEscBColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 21.
    ''' </summary>
    Public Shared ReadOnly Property TotalReceitaEscPOPHAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 22.
    ''' </summary>
    Public Shared ReadOnly Property TotalReceitaEscPOPHBColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 23.
    ''' </summary>
    Public Shared ReadOnly Property TotalReceitaEscPOPHSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 24.
    ''' </summary>
    Public Shared ReadOnly Property TotalReceitaEscOutrosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 25.
    ''' </summary>
    Public Shared ReadOnly Property TotalReceitaPreEscColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 26.
    ''' </summary>
    Public Shared ReadOnly Property TotalReceita1CicloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 27.
    ''' </summary>
    Public Shared ReadOnly Property TotalReceitaProfissionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 28.
    ''' </summary>
    Public Shared ReadOnly Property TotalReceitaProfFuncColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property
    
    Public Shared ReadOnly Property TotalReceitaTaxasAdColumn() As TableSchema.TableColumn
        Get
            ' Index 29, the last entry; a thirty-first column would need both a new Add and a new
            ' accessor.
            Return Schema.Columns(29)
        End Get
    End Property
    
#End Region
#Region "Columns Struct"
    	''' <summary>
    	''' Holds the column names as shared strings. The properties use them as keys for
    	''' GetColumnValue and SetColumnValue, and they are the values to pass to the
    	''' column-and-value constructor. Each string must equal the ColumnName declared in
    	''' GetTableSchema.
    	''' </summary>
    	Public Structure Columns
		Dim x As Integer
		
		''' <summary>
		''' The value keeps the upper-case PK_ prefix of the schema; only the field name follows the
		''' property's Pk_ spelling.
		''' </summary>
		Public Shared Pk_CustoRefeicaoMensal As String = "PK_CustoRefeicaoMensal"
		''' <summary>
		''' Likewise the value uses the upper-case FK_ prefix declared for the column.
		''' </summary>
		Public Shared Fk_EscolaAgrupamento As String = "FK_EscolaAgrupamento"
		''' <summary>
		''' Key for the Mes and MesHasValue properties.
		''' </summary>
		Public Shared Mes As String = "Mes"
		''' <summary>
		''' Key for the AnoLetivo and AnoLetivoHasValue properties.
		''' </summary>
		Public Shared AnoLetivo As String = "AnoLetivo"
		''' <summary>
		''' First of the eleven Double names in the first block, in the same order as the schema.
		''' </summary>
		Public Shared TotalEscalaoA As String = "TotalEscalaoA"
		Public Shared TotalEscalaoB As String = "TotalEscalaoB"
		Public Shared TotalPOPHA As String = "TotalPOPHA"
		Public Shared TotalPOPHB As String = "TotalPOPHB"
		Public Shared TotalPOPHS As String = "TotalPOPHS"
		Public Shared TotalOutros As String = "TotalOutros"
		Public Shared TotalPreEscolar As String = "TotalPreEscolar"
		Public Shared TotalPrimeiroCiclo As String = "TotalPrimeiroCiclo"
		Public Shared TotalEscolaProfissional As String = "TotalEscolaProfissional"
		Public Shared TotalProfessorFuncionario As String = "TotalProfessorFuncionario"
		Public Shared TotalTaxasAdicionais As String = "TotalTaxasAdicionais"
		''' <summary>
		''' The four audit column names follow, in the same order as indices 15 to 18.
		''' </summary>
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		''' <summary>
		''' First of the eleven Double names in the second block, matching indices 19 to 29.
		''' </summary>
		Public Shared TotalReceitaEscA As String = "TotalReceitaEscA"
		Public Shared TotalReceitaEscB As String = "TotalReceitaEscB"
		Public Shared TotalReceitaEscPOPHA As String = "TotalReceitaEscPOPHA"
		Public Shared TotalReceitaEscPOPHB As String = "TotalReceitaEscPOPHB"
		Public Shared TotalReceitaEscPOPHS As String = "TotalReceitaEscPOPHS"
		Public Shared TotalReceitaEscOutros As String = "TotalReceitaEscOutros"
		Public Shared TotalReceitaPreEsc As String = "TotalReceitaPreEsc"
		Public Shared TotalReceita1Ciclo As String = "TotalReceita1Ciclo"
		Public Shared TotalReceitaProfissional As String = "TotalReceitaProfissional"
		Public Shared TotalReceitaProfFunc As String = "TotalReceitaProfFunc"
		''' <summary>
		''' Last name, matching the column at index 29.
		''' </summary>
		Public Shared TotalReceitaTaxasAd As String = "TotalReceitaTaxasAd"
	End Structure
#End Region
End Class
End Namespace
