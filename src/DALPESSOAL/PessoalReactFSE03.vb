' Maps one database table through SubSonic's ActiveRecord base class. A shared table schema is
' built once and registered with a named data provider, and each instance holds the column values
' of one row. Constructors always build the schema first, then either apply defaults and mark the
' row new, or load an existing row by key or by a column value. Typed properties read and write
' through GetColumnValue and SetColumnValue, keyed by the strings in Columns, and turn database
' NULL into 0, False or 1 January 1900; companion HasValue properties read or set the NULL state.
' Shared Insert and Update fill a fresh instance and save it under the caller's identity name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALPESSOAL
<Serializable()> _
Partial Public Class PessoalReactFSE03
     Inherits ActiveRecord(Of PessoalReactFSE03)
	''' <summary>
	''' SetSQLProps runs first so the schema and its column list exist before SetDefaults touches
	''' any column. MarkNew comes last and flags the instance as new, so a later Save on it takes
	''' the insert path rather than updating an existing row.
	''' </summary>
	Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub
	
	''' <summary>
	''' Differs from the parameterless constructor in two ways: defaults come from ForceDefaults
	''' instead of SetDefaults, and only when useDatabaseDefaults is True. With False no defaults
	''' are applied at all, but the instance is still marked new, so Save will insert it.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
	    SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		MarkNew()
	End Sub
	 
	''' <summary>
	''' Single place through which the constructors reach the base-class SetDefaults, so every
	''' defaulting constructor applies the same defaults.
	''' </summary>
	Private Sub InitSetDefaults()
SetDefaults()
	End Sub
	
	''' <summary>
	''' Builds the schema, applies defaults, then asks the base class to load the row whose primary
	''' key equals keyID. Unlike the two constructors above it does not call MarkNew; the new or
	''' existing state is left to the base-class load.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub
	 
	''' <summary>
	''' Same sequence as the key constructor, but the row is loaded by matching columnName against
	''' columnValue. Pass one of the Columns strings as columnName so the name matches a column
	''' declared in GetTableSchema.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub
	
	''' <summary>
	''' Shared entry point used by every constructor and by the Schema getter. It only delegates to
	''' GetTableSchema, whose initialisation guard makes repeated calls do no rebuilding.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
	
	''' <summary>
	''' Lazy accessor for the table description. When BaseSchema is still Nothing it builds the
	''' schema on demand, so shared callers such as CreateQuery and the positional *Column
	''' properties work even if no instance has been constructed yet.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
			If BaseSchema Is Nothing Then
				SetSQLProps()
			End If
			Return BaseSchema
		End Get
	End Property
	
	''' <summary>
	''' Builds the table description once: the IsSchemaInitialized check skips the whole body after
	''' the first build. Columns are added in a fixed order, and that order is the contract the
	''' positional *Column properties rely on; for example Ano is the third column added, so
	''' AnoColumn returns Columns(2).
	''' </summary>
	Private Shared Sub GetTableSchema()
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim tblSchema As TableSchema.Table = New TableSchema.Table("PessoalReactFSE03", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
			' A fresh, empty column collection is required before the Add calls below, which fill
			' it in order.
			tblSchema.Columns = New TableSchema.TableColumnCollection()
			tblSchema.SchemaName = "dbo"
			'columns
			
			Dim colvarPk_PessoalReactFSE03 As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' The primary key column is the only one declared not nullable.
			colvarPk_PessoalReactFSE03.ColumnName = "PK_PessoalReactFSE03"
			colvarPk_PessoalReactFSE03.DataType = DbType.Int32
			colvarPk_PessoalReactFSE03.MaxLength = 0
			' AutoIncrement together with IsPrimaryKey means the database generates this value;
			' that is why Insert never sets Pk_PessoalReactFSE03, while Update must receive it to
			' say which row to overwrite.
			colvarPk_PessoalReactFSE03.AutoIncrement = True
			colvarPk_PessoalReactFSE03.IsNullable = False
			colvarPk_PessoalReactFSE03.IsPrimaryKey = True
			colvarPk_PessoalReactFSE03.IsForeignKey = False
			colvarPk_PessoalReactFSE03.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarPk_PessoalReactFSE03)
			
			Dim colvarFk_EixoReact As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' Nullable Int32 column. The schema marks it IsForeignKey False, so within this class
			' it is only a nullable integer and no relation is followed or checked.
			colvarFk_EixoReact.ColumnName = "FK_EixoReact"
			colvarFk_EixoReact.DataType = DbType.Int32
			colvarFk_EixoReact.MaxLength = 0
			colvarFk_EixoReact.AutoIncrement = False
			colvarFk_EixoReact.IsNullable = True
			colvarFk_EixoReact.IsPrimaryKey = False
			colvarFk_EixoReact.IsForeignKey = False
			colvarFk_EixoReact.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarFk_EixoReact)
			
			Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' Ano and Mes are stored as separate nullable Int32 columns. Nothing in this class
			' checks their ranges, so for example Mes accepts any integer, including 0 or 13.
			colvarAno.ColumnName = "Ano"
			colvarAno.DataType = DbType.Int32
			colvarAno.MaxLength = 0
			colvarAno.AutoIncrement = False
			colvarAno.IsNullable = True
			colvarAno.IsPrimaryKey = False
			colvarAno.IsForeignKey = False
			colvarAno.IsReadOnly = False
			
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
			
			tblSchema.Columns.Add(colvarMes)
			
			Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' Another nullable Int32 that the schema does not flag as a foreign key.
			colvarFk_Pessoal.ColumnName = "FK_Pessoal"
			colvarFk_Pessoal.DataType = DbType.Int32
			colvarFk_Pessoal.MaxLength = 0
			colvarFk_Pessoal.AutoIncrement = False
			colvarFk_Pessoal.IsNullable = True
			colvarFk_Pessoal.IsPrimaryKey = False
			colvarFk_Pessoal.IsForeignKey = False
			colvarFk_Pessoal.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarFk_Pessoal)
			
			Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' Non-Unicode string with a declared maximum of 200 characters; this class does not
			' trim or check the length before Save.
			colvarNome.ColumnName = "Nome"
			colvarNome.DataType = DbType.AnsiString
			colvarNome.MaxLength = 200
			colvarNome.AutoIncrement = False
			colvarNome.IsNullable = True
			colvarNome.IsPrimaryKey = False
			colvarNome.IsForeignKey = False
			colvarNome.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarNome)
			
			Dim colvarVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarVencimento.ColumnName = "Vencimento"
			' Vencimento and every following numeric column through TotalImputado are Double, so
			' their values are binary floating point: a value such as 0.1 is not held exactly, and
			' any rounding is left to callers.
			colvarVencimento.DataType = DbType.Double
			colvarVencimento.MaxLength = 0
			colvarVencimento.AutoIncrement = False
			colvarVencimento.IsNullable = True
			colvarVencimento.IsPrimaryKey = False
			colvarVencimento.IsForeignKey = False
			colvarVencimento.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarVencimento)
			
			Dim colvarTaxaSSCGA As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarTaxaSSCGA.ColumnName = "TaxaSSCGA"
			colvarTaxaSSCGA.DataType = DbType.Double
			colvarTaxaSSCGA.MaxLength = 0
			colvarTaxaSSCGA.AutoIncrement = False
			colvarTaxaSSCGA.IsNullable = True
			colvarTaxaSSCGA.IsPrimaryKey = False
			colvarTaxaSSCGA.IsForeignKey = False
			colvarTaxaSSCGA.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarTaxaSSCGA)
			
			Dim colvarValorSSCGA As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarValorSSCGA.ColumnName = "ValorSSCGA"
			colvarValorSSCGA.DataType = DbType.Double
			colvarValorSSCGA.MaxLength = 0
			colvarValorSSCGA.AutoIncrement = False
			colvarValorSSCGA.IsNullable = True
			colvarValorSSCGA.IsPrimaryKey = False
			colvarValorSSCGA.IsForeignKey = False
			colvarValorSSCGA.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarValorSSCGA)
			
			Dim colvarSubRefeicaoDia As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarSubRefeicaoDia.ColumnName = "SubRefeicaoDia"
			' SubRefeicaoDia, SubRefeicaoNumDias and SubRefeicaoTotal are three independent
			' columns. Nothing here derives the total from the other two, so each must be set
			' explicitly, and a stored total need not equal day value times number of days.
			colvarSubRefeicaoDia.DataType = DbType.Double
			colvarSubRefeicaoDia.MaxLength = 0
			colvarSubRefeicaoDia.AutoIncrement = False
			colvarSubRefeicaoDia.IsNullable = True
			colvarSubRefeicaoDia.IsPrimaryKey = False
			colvarSubRefeicaoDia.IsForeignKey = False
			colvarSubRefeicaoDia.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarSubRefeicaoDia)
			
			Dim colvarSubRefeicaoNumDias As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarSubRefeicaoNumDias.ColumnName = "SubRefeicaoNumDias"
			' The day count is declared Double rather than Int32, so fractional counts such as
			' 10.5 can be stored.
			colvarSubRefeicaoNumDias.DataType = DbType.Double
			colvarSubRefeicaoNumDias.MaxLength = 0
			colvarSubRefeicaoNumDias.AutoIncrement = False
			colvarSubRefeicaoNumDias.IsNullable = True
			colvarSubRefeicaoNumDias.IsPrimaryKey = False
			colvarSubRefeicaoNumDias.IsForeignKey = False
			colvarSubRefeicaoNumDias.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarSubRefeicaoNumDias)
			
			Dim colvarSubRefeicaoTotal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarSubRefeicaoTotal.ColumnName = "SubRefeicaoTotal"
			colvarSubRefeicaoTotal.DataType = DbType.Double
			colvarSubRefeicaoTotal.MaxLength = 0
			colvarSubRefeicaoTotal.AutoIncrement = False
			colvarSubRefeicaoTotal.IsNullable = True
			colvarSubRefeicaoTotal.IsPrimaryKey = False
			colvarSubRefeicaoTotal.IsForeignKey = False
			colvarSubRefeicaoTotal.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarSubRefeicaoTotal)
			
			Dim colvarHorasVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarHorasVencimento.ColumnName = "HorasVencimento"
			colvarHorasVencimento.DataType = DbType.Double
			colvarHorasVencimento.MaxLength = 0
			colvarHorasVencimento.AutoIncrement = False
			colvarHorasVencimento.IsNullable = True
			colvarHorasVencimento.IsPrimaryKey = False
			colvarHorasVencimento.IsForeignKey = False
			colvarHorasVencimento.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarHorasVencimento)
			
			Dim colvarChpoph As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' The database column name is upper case CHPOPH, while the property and the Columns
			' member are spelled Chpoph; every lookup goes through Columns.Chpoph, which holds the
			' exact upper-case name.
			colvarChpoph.ColumnName = "CHPOPH"
			colvarChpoph.DataType = DbType.Double
			colvarChpoph.MaxLength = 0
			colvarChpoph.AutoIncrement = False
			colvarChpoph.IsNullable = True
			colvarChpoph.IsPrimaryKey = False
			colvarChpoph.IsForeignKey = False
			colvarChpoph.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarChpoph)
			
			Dim colvarHorasMensais As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarHorasMensais.ColumnName = "HorasMensais"
			colvarHorasMensais.DataType = DbType.Double
			colvarHorasMensais.MaxLength = 0
			colvarHorasMensais.AutoIncrement = False
			colvarHorasMensais.IsNullable = True
			colvarHorasMensais.IsPrimaryKey = False
			colvarHorasMensais.IsForeignKey = False
			colvarHorasMensais.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarHorasMensais)
			
			Dim colvarTotalImputado As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarTotalImputado.ColumnName = "TotalImputado"
			colvarTotalImputado.DataType = DbType.Double
			colvarTotalImputado.MaxLength = 0
			colvarTotalImputado.AutoIncrement = False
			colvarTotalImputado.IsNullable = True
			colvarTotalImputado.IsPrimaryKey = False
			colvarTotalImputado.IsForeignKey = False
			colvarTotalImputado.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarTotalImputado)
			
			Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarTipo.ColumnName = "Tipo"
			' Non-Unicode string limited to 50 characters in the schema.
			colvarTipo.DataType = DbType.AnsiString
			colvarTipo.MaxLength = 50
			colvarTipo.AutoIncrement = False
			colvarTipo.IsNullable = True
			colvarTipo.IsPrimaryKey = False
			colvarTipo.IsForeignKey = False
			colvarTipo.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarTipo)
			
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' CreatedOn, ModifiedOn and DeletedOn are nullable DateTime columns; their properties
			' further down report NULL as 1 January 1900, so test the matching HasValue property
			' to detect a missing date.
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = False
			colvarCreatedOn.IsNullable = True
			colvarCreatedOn.IsPrimaryKey = False
			colvarCreatedOn.IsForeignKey = False
			colvarCreatedOn.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarCreatedOn)
			
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			' CreatedBy, ModifiedBy and DeletedBy are non-Unicode strings of up to 250 characters.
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
			
			Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarDeletedOn.ColumnName = "DeletedOn"
			colvarDeletedOn.DataType = DbType.DateTime
			colvarDeletedOn.MaxLength = 0
			colvarDeletedOn.AutoIncrement = False
			colvarDeletedOn.IsNullable = True
			colvarDeletedOn.IsPrimaryKey = False
			colvarDeletedOn.IsForeignKey = False
			colvarDeletedOn.IsReadOnly = False
			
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
			
			tblSchema.Columns.Add(colvarDeletedBy)
			
			Dim colvarContaContabGeral As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' Non-Unicode string of up to 255 characters, the longest string column in this table.
			colvarContaContabGeral.ColumnName = "ContaContabGeral"
			colvarContaContabGeral.DataType = DbType.AnsiString
			colvarContaContabGeral.MaxLength = 255
			colvarContaContabGeral.AutoIncrement = False
			colvarContaContabGeral.IsNullable = True
			colvarContaContabGeral.IsPrimaryKey = False
			colvarContaContabGeral.IsForeignKey = False
			colvarContaContabGeral.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarContaContabGeral)
			
			Dim colvarNumLancContabGeral As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarNumLancContabGeral.ColumnName = "NumLancContabGeral"
			' NumLancContabGeral, NDocComprovDespesa and NDocComprovPagamento are Int32, so any
			' leading zeros in a source value are not kept.
			colvarNumLancContabGeral.DataType = DbType.Int32
			colvarNumLancContabGeral.MaxLength = 0
			colvarNumLancContabGeral.AutoIncrement = False
			colvarNumLancContabGeral.IsNullable = True
			colvarNumLancContabGeral.IsPrimaryKey = False
			colvarNumLancContabGeral.IsForeignKey = False
			colvarNumLancContabGeral.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarNumLancContabGeral)
			
			Dim colvarNDocComprovDespesa As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarNDocComprovDespesa.ColumnName = "NDocComprovDespesa"
			colvarNDocComprovDespesa.DataType = DbType.Int32
			colvarNDocComprovDespesa.MaxLength = 0
			colvarNDocComprovDespesa.AutoIncrement = False
			colvarNDocComprovDespesa.IsNullable = True
			colvarNDocComprovDespesa.IsPrimaryKey = False
			colvarNDocComprovDespesa.IsForeignKey = False
			colvarNDocComprovDespesa.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarNDocComprovDespesa)
			
			Dim colvarDataDocComprovDespesa As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarDataDocComprovDespesa.ColumnName = "DataDocComprovDespesa"
			colvarDataDocComprovDespesa.DataType = DbType.DateTime
			colvarDataDocComprovDespesa.MaxLength = 0
			colvarDataDocComprovDespesa.AutoIncrement = False
			colvarDataDocComprovDespesa.IsNullable = True
			colvarDataDocComprovDespesa.IsPrimaryKey = False
			colvarDataDocComprovDespesa.IsForeignKey = False
			colvarDataDocComprovDespesa.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarDataDocComprovDespesa)
			
			Dim colvarTipoDocDespesa As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarTipoDocDespesa.ColumnName = "TipoDocDespesa"
			colvarTipoDocDespesa.DataType = DbType.AnsiString
			' String limit here is 100 characters, while TipoDocPagamento further down allows 150.
			colvarTipoDocDespesa.MaxLength = 100
			colvarTipoDocDespesa.AutoIncrement = False
			colvarTipoDocDespesa.IsNullable = True
			colvarTipoDocDespesa.IsPrimaryKey = False
			colvarTipoDocDespesa.IsForeignKey = False
			colvarTipoDocDespesa.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarTipoDocDespesa)
			
			Dim colvarNDocComprovPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarNDocComprovPagamento.ColumnName = "NDocComprovPagamento"
			colvarNDocComprovPagamento.DataType = DbType.Int32
			colvarNDocComprovPagamento.MaxLength = 0
			colvarNDocComprovPagamento.AutoIncrement = False
			colvarNDocComprovPagamento.IsNullable = True
			colvarNDocComprovPagamento.IsPrimaryKey = False
			colvarNDocComprovPagamento.IsForeignKey = False
			colvarNDocComprovPagamento.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarNDocComprovPagamento)
			
			Dim colvarDataComprovPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarDataComprovPagamento.ColumnName = "DataComprovPagamento"
			colvarDataComprovPagamento.DataType = DbType.DateTime
			colvarDataComprovPagamento.MaxLength = 0
			colvarDataComprovPagamento.AutoIncrement = False
			colvarDataComprovPagamento.IsNullable = True
			colvarDataComprovPagamento.IsPrimaryKey = False
			colvarDataComprovPagamento.IsForeignKey = False
			colvarDataComprovPagamento.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarDataComprovPagamento)
			
			Dim colvarTipoDocPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarTipoDocPagamento.ColumnName = "TipoDocPagamento"
			colvarTipoDocPagamento.DataType = DbType.AnsiString
			colvarTipoDocPagamento.MaxLength = 150
			colvarTipoDocPagamento.AutoIncrement = False
			colvarTipoDocPagamento.IsNullable = True
			colvarTipoDocPagamento.IsPrimaryKey = False
			colvarTipoDocPagamento.IsForeignKey = False
			colvarTipoDocPagamento.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarTipoDocPagamento)
			
			Dim colvarPDocente As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarPDocente.ColumnName = "PDocente"
			' Nullable Boolean: the database can hold True, False or NULL. The PDocente property
			' folds NULL into False, so only PDocenteHasValue tells a stored False from a NULL.
			colvarPDocente.DataType = DbType.Boolean
			colvarPDocente.MaxLength = 0
			colvarPDocente.AutoIncrement = False
			colvarPDocente.IsNullable = True
			colvarPDocente.IsPrimaryKey = False
			colvarPDocente.IsForeignKey = False
			colvarPDocente.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarPDocente)
			
			Dim colvarPcc As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' PCC and PNISS use upper-case database names while their properties are spelled Pcc
			' and Pniss; both are limited to 50 characters.
			colvarPcc.ColumnName = "PCC"
			colvarPcc.DataType = DbType.AnsiString
			colvarPcc.MaxLength = 50
			colvarPcc.AutoIncrement = False
			colvarPcc.IsNullable = True
			colvarPcc.IsPrimaryKey = False
			colvarPcc.IsForeignKey = False
			colvarPcc.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarPcc)
			
			Dim colvarPniss As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarPniss.ColumnName = "PNISS"
			colvarPniss.DataType = DbType.AnsiString
			colvarPniss.MaxLength = 50
			colvarPniss.AutoIncrement = False
			colvarPniss.IsNullable = True
			colvarPniss.IsPrimaryKey = False
			colvarPniss.IsForeignKey = False
			colvarPniss.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarPniss)
			
			Dim colvarIndiceVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' IndiceVencimento is the only Int32 among the columns that follow the string document
			' columns; the last column added is a Double.
			colvarIndiceVencimento.ColumnName = "IndiceVencimento"
			colvarIndiceVencimento.DataType = DbType.Int32
			colvarIndiceVencimento.MaxLength = 0
			colvarIndiceVencimento.AutoIncrement = False
			colvarIndiceVencimento.IsNullable = True
			colvarIndiceVencimento.IsPrimaryKey = False
			colvarIndiceVencimento.IsForeignKey = False
			colvarIndiceVencimento.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarIndiceVencimento)
			
			Dim colvarValorReceberVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarValorReceberVencimento.ColumnName = "ValorReceberVencimento"
			colvarValorReceberVencimento.DataType = DbType.Double
			colvarValorReceberVencimento.MaxLength = 0
			colvarValorReceberVencimento.AutoIncrement = False
			colvarValorReceberVencimento.IsNullable = True
			colvarValorReceberVencimento.IsPrimaryKey = False
			colvarValorReceberVencimento.IsForeignKey = False
			colvarValorReceberVencimento.IsReadOnly = False
			
			tblSchema.Columns.Add(colvarValorReceberVencimento)
			
			' From this assignment on, Schema returns this table and IsSchemaInitialized guards
			' later calls. The registration that follows makes the schema available by table name
			' through the provider.
			BaseSchema = tblSchema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalReactFSE03",tblSchema)
		End If
	End Sub
	
	#Region "Query Accessor"
	''' <summary>
	''' Returns a new SubSonic Query over this table; reading Schema ensures the schema has been
	''' built first.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	#End Region
	
	#Region "Public Properties"

	''' <summary>
	''' Serialized as an XML attribute like every column property; the key is read as a plain
	''' Integer rather than Integer? because the column is not nullable, and it has no HasValue
	''' companion.
	''' </summary>
	<XmlAttribute("Pk_PessoalReactFSE03")> _
	Public Property Pk_PessoalReactFSE03 As Integer
		Get
				Return GetColumnValue(Of Integer) (Columns.Pk_PessoalReactFSE03)
		End Get
		Set(ByVal value As integer)
			SetColumnValue(Columns.Pk_PessoalReactFSE03,Value)
		End Set
	End Property
	
	''' <summary>
	''' Getter returns 0 when the column is NULL, so a result of 0 is ambiguous;
	''' Fk_EixoReactHasValue separates the two cases. The setter always writes a value and cannot
	''' write NULL.
	''' </summary>
	<XmlAttribute("Fk_EixoReact")> _
	Public Property Fk_EixoReact As Integer 
		Get
			Dim value As Nullable(Of Integer) = GetColumnValue(Of Integer?) (Columns.Fk_EixoReact)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_EixoReact,Value)
		End Set
	End Property
		
	''' <summary>
	''' Marked XmlIgnore, so the NULL flag is not serialized. Get reports whether the column holds a
	''' value. Set False writes NULL; Set True writes 0 only when the column is currently NULL and
	''' leaves an existing value alone. Example: with Fk_EixoReact = 7, setting True keeps 7;
	''' setting False makes the getter return 0 and this property return False.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_EixoReactHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Integer?)(Columns.Fk_EixoReact) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			' The current value is read before the branch but is only consulted in the True case,
			' to avoid overwriting an existing value.
			Dim casted As Int32? = CType(GetColumnValue(Of Int32?)(Columns.Fk_EixoReact),Int32?)
			If (Not value ) Then
				SetColumnValue(Columns.Fk_EixoReact, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.Fk_EixoReact, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' Same NULL-to-0 mapping as Fk_EixoReact. Example: a loaded row with NULL Ano gives Ano = 0
	''' and AnoHasValue = False; setting AnoHasValue = True stores 0, after which AnoHasValue is
	''' True while Ano still reads 0.
	''' </summary>
	<XmlAttribute("Ano")> _
	Public Property Ano As Integer 
		Get
			Dim value As Nullable(Of Integer) = GetColumnValue(Of Integer?) (Columns.Ano)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Ano,Value)
		End Set
	End Property
		
	''' <summary>
	''' In every HasValue setter the value written for True equals what the getter already returns
	''' for NULL, so switching to True changes only the NULL state and never the value callers see.
	''' </summary>
	<XmlIgnore()> _
	Public Property AnoHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Integer?)(Columns.Ano) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Int32? = CType(GetColumnValue(Of Int32?)(Columns.Ano),Int32?)
			If (Not value ) Then
				SetColumnValue(Columns.Ano, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.Ano, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' Returns 0 for NULL; since no month check exists, a 0 from this getter can mean either NULL
	''' or a stored 0, so consult MesHasValue.
	''' </summary>
	<XmlAttribute("Mes")> _
	Public Property Mes As Integer 
		Get
			Dim value As Nullable(Of Integer) = GetColumnValue(Of Integer?) (Columns.Mes)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Mes,Value)
		End Set
	End Property
		
	''' <summary>
	''' False writes NULL into Mes; True writes 0 only if Mes is currently NULL.
	''' </summary>
	<XmlIgnore()> _
	Public Property MesHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Integer?)(Columns.Mes) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Int32? = CType(GetColumnValue(Of Int32?)(Columns.Mes),Int32?)
			If (Not value ) Then
				SetColumnValue(Columns.Mes, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.Mes, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' NULL reads as 0; the setter always stores the given integer, including 0.
	''' </summary>
	<XmlAttribute("Fk_Pessoal")> _
	Public Property Fk_Pessoal As Integer 
		Get
			Dim value As Nullable(Of Integer) = GetColumnValue(Of Integer?) (Columns.Fk_Pessoal)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Pessoal,Value)
		End Set
	End Property
		
	''' <summary>
	''' Use this to store NULL in FK_Pessoal, which the Integer setter cannot do.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_PessoalHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Int32? = CType(GetColumnValue(Of Int32?)(Columns.Fk_Pessoal),Int32?)
			If (Not value ) Then
				SetColumnValue(Columns.Fk_Pessoal, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.Fk_Pessoal, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' String columns get no substitute value and no HasValue companion; the getter passes through
	''' whatever GetColumnValue(Of String) yields, so callers test the result themselves.
	''' </summary>
	<XmlAttribute("Nome")> _
	Public Property Nome As String 
		Get
			Return GetColumnValue(Of String) (Columns.Nome)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nome,Value)
		End Set
	End Property
	''' <summary>
	''' Double getters return 0 when the column is NULL, so a 0 amount and a missing one read the
	''' same here.
	''' </summary>
	<XmlAttribute("Vencimento")> _
	Public Property Vencimento As Double 
		Get
			Dim value As Nullable(Of Double) = GetColumnValue(Of Double?) (Columns.Vencimento)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Vencimento,Value)
		End Set
	End Property
		
	''' <summary>
	''' True stores 0 only when Vencimento is NULL; False clears it to NULL.
	''' </summary>
	<XmlIgnore()> _
	Public Property VencimentoHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Double?)(Columns.Vencimento) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Double? = CType(GetColumnValue(Of Double?)(Columns.Vencimento),Double?)
			If (Not value ) Then
				SetColumnValue(Columns.Vencimento, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.Vencimento, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' Same Double pattern: NULL reads as 0, and the setter stores the given value as is.
	''' </summary>
	<XmlAttribute("TaxaSSCGA")> _
	Public Property TaxaSSCGA As Double 
		Get
			Dim value As Nullable(Of Double) = GetColumnValue(Of Double?) (Columns.TaxaSSCGA)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.TaxaSSCGA,Value)
		End Set
	End Property
		
	''' <summary>
	''' Clears TaxaSSCGA to NULL on False; on True fills 0 only into a NULL column.
	''' </summary>
	<XmlIgnore()> _
	Public Property TaxaSSCGAHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Double?)(Columns.TaxaSSCGA) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Double? = CType(GetColumnValue(Of Double?)(Columns.TaxaSSCGA),Double?)
			If (Not value ) Then
				SetColumnValue(Columns.TaxaSSCGA, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.TaxaSSCGA, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' ValorSSCGA is stored independently of TaxaSSCGA and Vencimento; nothing here computes one
	''' from the others.
	''' </summary>
	<XmlAttribute("ValorSSCGA")> _
	Public Property ValorSSCGA As Double 
		Get
			Dim value As Nullable(Of Double) = GetColumnValue(Of Double?) (Columns.ValorSSCGA)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.ValorSSCGA,Value)
		End Set
	End Property
		
	<XmlIgnore()> _
	Public Property ValorSSCGAHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Double?)(Columns.ValorSSCGA) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Double? = CType(GetColumnValue(Of Double?)(Columns.ValorSSCGA),Double?)
			If (Not value ) Then
				SetColumnValue(Columns.ValorSSCGA, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.ValorSSCGA, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' Per-day value; it does not feed SubRefeicaoTotal automatically.
	''' </summary>
	<XmlAttribute("SubRefeicaoDia")> _
	Public Property SubRefeicaoDia As Double 
		Get
			Dim value As Nullable(Of Double) = GetColumnValue(Of Double?) (Columns.SubRefeicaoDia)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.SubRefeicaoDia,Value)
		End Set
	End Property
		
	<XmlIgnore()> _
	Public Property SubRefeicaoDiaHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Double?)(Columns.SubRefeicaoDia) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Double? = CType(GetColumnValue(Of Double?)(Columns.SubRefeicaoDia),Double?)
			If (Not value ) Then
				SetColumnValue(Columns.SubRefeicaoDia, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.SubRefeicaoDia, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' Double property, so a fractional count such as 10.5 round-trips unchanged.
	''' </summary>
	<XmlAttribute("SubRefeicaoNumDias")> _
	Public Property SubRefeicaoNumDias As Double 
		Get
			Dim value As Nullable(Of Double) = GetColumnValue(Of Double?) (Columns.SubRefeicaoNumDias)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.SubRefeicaoNumDias,Value)
		End Set
	End Property
		
	<XmlIgnore()> _
	Public Property SubRefeicaoNumDiasHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Double?)(Columns.SubRefeicaoNumDias) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Double? = CType(GetColumnValue(Of Double?)(Columns.SubRefeicaoNumDias),Double?)
			If (Not value ) Then
				SetColumnValue(Columns.SubRefeicaoNumDias, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.SubRefeicaoNumDias, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' Holds whatever total the caller sets; it is not recalculated when SubRefeicaoDia or
	''' SubRefeicaoNumDias change.
	''' </summary>
	<XmlAttribute("SubRefeicaoTotal")> _
	Public Property SubRefeicaoTotal As Double 
		Get
			Dim value As Nullable(Of Double) = GetColumnValue(Of Double?) (Columns.SubRefeicaoTotal)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.SubRefeicaoTotal,Value)
		End Set
	End Property
		
	<XmlIgnore()> _
	Public Property SubRefeicaoTotalHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Double?)(Columns.SubRefeicaoTotal) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Double? = CType(GetColumnValue(Of Double?)(Columns.SubRefeicaoTotal),Double?)
			If (Not value ) Then
				SetColumnValue(Columns.SubRefeicaoTotal, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.SubRefeicaoTotal, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' NULL reads as 0, as with the other Double columns.
	''' </summary>
	<XmlAttribute("HorasVencimento")> _
	Public Property HorasVencimento As Double 
		Get
			Dim value As Nullable(Of Double) = GetColumnValue(Of Double?) (Columns.HorasVencimento)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.HorasVencimento,Value)
		End Set
	End Property
		
	<XmlIgnore()> _
	Public Property HorasVencimentoHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Double?)(Columns.HorasVencimento) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Double? = CType(GetColumnValue(Of Double?)(Columns.HorasVencimento),Double?)
			If (Not value ) Then
				SetColumnValue(Columns.HorasVencimento, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.HorasVencimento, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' Reads and writes the CHPOPH column through Columns.Chpoph; the XML attribute keeps the
	''' mixed-case spelling Chpoph.
	''' </summary>
	<XmlAttribute("Chpoph")> _
	Public Property Chpoph As Double 
		Get
			Dim value As Nullable(Of Double) = GetColumnValue(Of Double?) (Columns.Chpoph)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Chpoph,Value)
		End Set
	End Property
		
	<XmlIgnore()> _
	Public Property ChpophHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Double?)(Columns.Chpoph) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Double? = CType(GetColumnValue(Of Double?)(Columns.Chpoph),Double?)
			If (Not value ) Then
				SetColumnValue(Columns.Chpoph, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.Chpoph, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' NULL reads as 0; use HorasMensaisHasValue to tell it from a stored 0.
	''' </summary>
	<XmlAttribute("HorasMensais")> _
	Public Property HorasMensais As Double 
		Get
			Dim value As Nullable(Of Double) = GetColumnValue(Of Double?) (Columns.HorasMensais)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.HorasMensais,Value)
		End Set
	End Property
		
	<XmlIgnore()> _
	Public Property HorasMensaisHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Double?)(Columns.HorasMensais) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Double? = CType(GetColumnValue(Of Double?)(Columns.HorasMensais),Double?)
			If (Not value ) Then
				SetColumnValue(Columns.HorasMensais, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.HorasMensais, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' Stored value only; this class does not sum any other column into TotalImputado.
	''' </summary>
	<XmlAttribute("TotalImputado")> _
	Public Property TotalImputado As Double 
		Get
			Dim value As Nullable(Of Double) = GetColumnValue(Of Double?) (Columns.TotalImputado)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.TotalImputado,Value)
		End Set
	End Property
		
	<XmlIgnore()> _
	Public Property TotalImputadoHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Double?)(Columns.TotalImputado) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Double? = CType(GetColumnValue(Of Double?)(Columns.TotalImputado),Double?)
			If (Not value ) Then
				SetColumnValue(Columns.TotalImputado, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.TotalImputado, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' Plain string pass-through with a 50-character schema limit.
	''' </summary>
	<XmlAttribute("Tipo")> _
	Public Property Tipo As String 
		Get
			Return GetColumnValue(Of String) (Columns.Tipo)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Tipo,Value)
		End Set
	End Property
	''' <summary>
	''' A NULL date comes back as 1 January 1900, so code reading this property cannot tell a stored
	''' 1 January 1900 from NULL; CreatedOnHasValue can.
	''' </summary>
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn As Date 
		Get
			Dim value As Nullable(Of DateTime) = GetColumnValue(Of DateTime?) (Columns.CreatedOn)
			Return If(value Is Nothing, New DateTime(1900,1,1), value.Value)
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.CreatedOn,Value)
		End Set
	End Property
		
	''' <summary>
	''' True on a NULL column stores 1 January 1900 rather than 0, matching the getter's NULL
	''' substitute so the visible date does not change.
	''' </summary>
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Date?)(Columns.CreatedOn) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Date? = CType(GetColumnValue(Of Date?)(Columns.CreatedOn),Date?)
			If (Not value ) Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
			End If
		End Set	
	End Property
	''' <summary>
	''' Plain string with no default substitution; a NULL column is not turned into an empty string
	''' here.
	''' </summary>
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy As String 
		Get
			Return GetColumnValue(Of String) (Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy,Value)
		End Set
	End Property
	''' <summary>
	''' Same date pattern as CreatedOn: NULL reads as 1 January 1900.
	''' </summary>
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn As Date 
		Get
			Dim value As Nullable(Of DateTime) = GetColumnValue(Of DateTime?) (Columns.ModifiedOn)
			Return If(value Is Nothing, New DateTime(1900,1,1), value.Value)
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.ModifiedOn,Value)
		End Set
	End Property
		
	''' <summary>
	''' False writes NULL into ModifiedOn; True fills 1 January 1900 only when it is NULL.
	''' </summary>
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Date?)(Columns.ModifiedOn) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Date? = CType(GetColumnValue(Of Date?)(Columns.ModifiedOn),Date?)
			If (Not value ) Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
			End If
		End Set	
	End Property
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy As String 
		Get
			Return GetColumnValue(Of String) (Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy,Value)
		End Set
	End Property
	''' <summary>
	''' DeletedOn also reads NULL as 1 January 1900; nothing in this class filters rows by it.
	''' </summary>
	<XmlAttribute("DeletedOn")> _
	Public Property DeletedOn As Date 
		Get
			Dim value As Nullable(Of DateTime) = GetColumnValue(Of DateTime?) (Columns.DeletedOn)
			Return If(value Is Nothing, New DateTime(1900,1,1), value.Value)
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.DeletedOn,Value)
		End Set
	End Property
		
	''' <summary>
	''' Setting False clears DeletedOn to NULL; True fills 1 January 1900 only into a NULL column.
	''' </summary>
	<XmlIgnore()> _
	Public Property DeletedOnHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Date?)(Columns.DeletedOn) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Date? = CType(GetColumnValue(Of Date?)(Columns.DeletedOn),Date?)
			If (Not value ) Then
				SetColumnValue(Columns.DeletedOn, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
			End If
		End Set	
	End Property
	<XmlAttribute("DeletedBy")> _
	Public Property DeletedBy As String 
		Get
			Return GetColumnValue(Of String) (Columns.DeletedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.DeletedBy,Value)
		End Set
	End Property
	''' <summary>
	''' String pass-through, declared up to 255 characters.
	''' </summary>
	<XmlAttribute("ContaContabGeral")> _
	Public Property ContaContabGeral As String 
		Get
			Return GetColumnValue(Of String) (Columns.ContaContabGeral)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ContaContabGeral,Value)
		End Set
	End Property
	''' <summary>
	''' NULL reads as 0; the setter cannot store NULL.
	''' </summary>
	<XmlAttribute("NumLancContabGeral")> _
	Public Property NumLancContabGeral As Integer 
		Get
			Dim value As Nullable(Of Integer) = GetColumnValue(Of Integer?) (Columns.NumLancContabGeral)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.NumLancContabGeral,Value)
		End Set
	End Property
		
	<XmlIgnore()> _
	Public Property NumLancContabGeralHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Integer?)(Columns.NumLancContabGeral) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Int32? = CType(GetColumnValue(Of Int32?)(Columns.NumLancContabGeral),Int32?)
			If (Not value ) Then
				SetColumnValue(Columns.NumLancContabGeral, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.NumLancContabGeral, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' Int32 document number: NULL reads as 0, and leading zeros are not representable.
	''' </summary>
	<XmlAttribute("NDocComprovDespesa")> _
	Public Property NDocComprovDespesa As Integer 
		Get
			Dim value As Nullable(Of Integer) = GetColumnValue(Of Integer?) (Columns.NDocComprovDespesa)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.NDocComprovDespesa,Value)
		End Set
	End Property
		
	<XmlIgnore()> _
	Public Property NDocComprovDespesaHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Integer?)(Columns.NDocComprovDespesa) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Int32? = CType(GetColumnValue(Of Int32?)(Columns.NDocComprovDespesa),Int32?)
			If (Not value ) Then
				SetColumnValue(Columns.NDocComprovDespesa, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.NDocComprovDespesa, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' NULL reads as 1 January 1900, as with the audit dates.
	''' </summary>
	<XmlAttribute("DataDocComprovDespesa")> _
	Public Property DataDocComprovDespesa As Date 
		Get
			Dim value As Nullable(Of DateTime) = GetColumnValue(Of DateTime?) (Columns.DataDocComprovDespesa)
			Return If(value Is Nothing, New DateTime(1900,1,1), value.Value)
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.DataDocComprovDespesa,Value)
		End Set
	End Property
		
	''' <summary>
	''' True stores 1 January 1900 only when the column is NULL.
	''' </summary>
	<XmlIgnore()> _
	Public Property DataDocComprovDespesaHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Date?)(Columns.DataDocComprovDespesa) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Date? = CType(GetColumnValue(Of Date?)(Columns.DataDocComprovDespesa),Date?)
			If (Not value ) Then
				SetColumnValue(Columns.DataDocComprovDespesa, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.DataDocComprovDespesa, New DateTime(1900,1,1))
			End If
		End Set	
	End Property
	''' <summary>
	''' String pass-through limited to 100 characters in the schema.
	''' </summary>
	<XmlAttribute("TipoDocDespesa")> _
	Public Property TipoDocDespesa As String 
		Get
			Return GetColumnValue(Of String) (Columns.TipoDocDespesa)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.TipoDocDespesa,Value)
		End Set
	End Property
	''' <summary>
	''' Integer property with the usual NULL-to-0 mapping.
	''' </summary>
	<XmlAttribute("NDocComprovPagamento")> _
	Public Property NDocComprovPagamento As Integer 
		Get
			Dim value As Nullable(Of Integer) = GetColumnValue(Of Integer?) (Columns.NDocComprovPagamento)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.NDocComprovPagamento,Value)
		End Set
	End Property
		
	<XmlIgnore()> _
	Public Property NDocComprovPagamentoHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Integer?)(Columns.NDocComprovPagamento) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Int32? = CType(GetColumnValue(Of Int32?)(Columns.NDocComprovPagamento),Int32?)
			If (Not value ) Then
				SetColumnValue(Columns.NDocComprovPagamento, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.NDocComprovPagamento, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' NULL reads as 1 January 1900.
	''' </summary>
	<XmlAttribute("DataComprovPagamento")> _
	Public Property DataComprovPagamento As Date 
		Get
			Dim value As Nullable(Of DateTime) = GetColumnValue(Of DateTime?) (Columns.DataComprovPagamento)
			Return If(value Is Nothing, New DateTime(1900,1,1), value.Value)
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.DataComprovPagamento,Value)
		End Set
	End Property
		
	''' <summary>
	''' Same date rule as the other date HasValue properties.
	''' </summary>
	<XmlIgnore()> _
	Public Property DataComprovPagamentoHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Date?)(Columns.DataComprovPagamento) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Date? = CType(GetColumnValue(Of Date?)(Columns.DataComprovPagamento),Date?)
			If (Not value ) Then
				SetColumnValue(Columns.DataComprovPagamento, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.DataComprovPagamento, New DateTime(1900,1,1))
			End If
		End Set	
	End Property
	''' <summary>
	''' String pass-through limited to 150 characters in the schema.
	''' </summary>
	<XmlAttribute("TipoDocPagamento")> _
	Public Property TipoDocPagamento As String 
		Get
			Return GetColumnValue(Of String) (Columns.TipoDocPagamento)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.TipoDocPagamento,Value)
		End Set
	End Property
	''' <summary>
	''' NULL reads as False, so False is ambiguous without PDocenteHasValue.
	''' </summary>
	<XmlAttribute("PDocente")> _
	Public Property PDocente As Boolean 
		Get
			Dim value As Nullable(Of Boolean) = GetColumnValue(Of Boolean?) (Columns.PDocente)
			Return If(value Is Nothing, False, value.Value)
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.PDocente,Value)
		End Set
	End Property
		
	''' <summary>
	''' True on a NULL column stores False, matching the getter; False clears the column to NULL.
	''' </summary>
	<XmlIgnore()> _
	Public Property PDocenteHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Boolean?)(Columns.PDocente) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Boolean? = CType(GetColumnValue(Of Boolean?)(Columns.PDocente),Boolean?)
			If (Not value ) Then
				SetColumnValue(Columns.PDocente, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.PDocente, False)
			End If
		End Set	
	End Property
	''' <summary>
	''' Reads and writes the upper-case PCC column; no HasValue companion, as for all string
	''' columns.
	''' </summary>
	<XmlAttribute("Pcc")> _
	Public Property Pcc As String 
		Get
			Return GetColumnValue(Of String) (Columns.Pcc)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Pcc,Value)
		End Set
	End Property
	''' <summary>
	''' Reads and writes the upper-case PNISS column.
	''' </summary>
	<XmlAttribute("Pniss")> _
	Public Property Pniss As String 
		Get
			Return GetColumnValue(Of String) (Columns.Pniss)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Pniss,Value)
		End Set
	End Property
	''' <summary>
	''' Integer property: NULL reads as 0.
	''' </summary>
	<XmlAttribute("IndiceVencimento")> _
	Public Property IndiceVencimento As Integer 
		Get
			Dim value As Nullable(Of Integer) = GetColumnValue(Of Integer?) (Columns.IndiceVencimento)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.IndiceVencimento,Value)
		End Set
	End Property
		
	<XmlIgnore()> _
	Public Property IndiceVencimentoHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Integer?)(Columns.IndiceVencimento) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Int32? = CType(GetColumnValue(Of Int32?)(Columns.IndiceVencimento),Int32?)
			If (Not value ) Then
				SetColumnValue(Columns.IndiceVencimento, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.IndiceVencimento, 0)
			End If
		End Set	
	End Property
	''' <summary>
	''' Last column property; NULL reads as 0.
	''' </summary>
	<XmlAttribute("ValorReceberVencimento")> _
	Public Property ValorReceberVencimento As Double 
		Get
			Dim value As Nullable(Of Double) = GetColumnValue(Of Double?) (Columns.ValorReceberVencimento)
			Return If(value Is Nothing, 0, value.Value)
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.ValorReceberVencimento,Value)
		End Set
	End Property
		
	''' <summary>
	''' False clears ValorReceberVencimento to NULL; True fills 0 only when it is NULL.
	''' </summary>
	<XmlIgnore()> _
	Public Property ValorReceberVencimentoHasValue() As Boolean 
		Get
			Return GetColumnValue(Of Double?)(Columns.ValorReceberVencimento) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim casted As Double? = CType(GetColumnValue(Of Double?)(Columns.ValorReceberVencimento),Double?)
			If (Not value ) Then
				SetColumnValue(Columns.ValorReceberVencimento, Nothing)
			ElseIf (value And casted Is Nothing) Then
				SetColumnValue(Columns.ValorReceberVencimento, 0)
			End If
		End Set	
	End Property
	
	#End Region
	
	
	
	#Region "Shared Insert"	
	
	Public Shared Sub [Insert](varFk_EixoReact as Integer,varAno as Integer,varMes as Integer,varFk_Pessoal as Integer,varNome as String,varVencimento as Double,varTaxaSSCGA as Double,varValorSSCGA as Double,varSubRefeicaoDia as Double,varSubRefeicaoNumDias as Double,varSubRefeicaoTotal as Double,varHorasVencimento as Double,varChpoph as Double,varHorasMensais as Double,varTotalImputado as Double,varTipo as String,varCreatedOn as Date,varCreatedBy as String,varModifiedOn as Date,varModifiedBy as String,varDeletedOn as Date,varDeletedBy as String,varContaContabGeral as String,varNumLancContabGeral as Integer,varNDocComprovDespesa as Integer,varDataDocComprovDespesa as Date,varTipoDocDespesa as String,varNDocComprovPagamento as Integer,varDataComprovPagamento as Date,varTipoDocPagamento as String,varPDocente as Boolean,varPcc as String,varPniss as String,varIndiceVencimento as Integer,varValorReceberVencimento as Double)
		' The parameterless constructor applies defaults and calls MarkNew, so the Save below
		' inserts a new row; every default is then overwritten by an argument.
		Dim item As New PessoalReactFSE03()
		
		' Pk_PessoalReactFSE03 is deliberately not assigned: the key column is AutoIncrement, so
		' the database supplies it.
		item.Fk_EixoReact = varFk_EixoReact
		
		item.Ano = varAno
		
		item.Mes = varMes
		
		item.Fk_Pessoal = varFk_Pessoal
		
		item.Nome = varNome
		
		item.Vencimento = varVencimento
		
		item.TaxaSSCGA = varTaxaSSCGA
		
		item.ValorSSCGA = varValorSSCGA
		
		item.SubRefeicaoDia = varSubRefeicaoDia
		
		item.SubRefeicaoNumDias = varSubRefeicaoNumDias
		
		item.SubRefeicaoTotal = varSubRefeicaoTotal
		
		item.HorasVencimento = varHorasVencimento
		
		item.Chpoph = varChpoph
		
		item.HorasMensais = varHorasMensais
		
		item.TotalImputado = varTotalImputado
		
		item.Tipo = varTipo
		
		' Because varCreatedOn is a Date, a date is always written; the same holds for ModifiedOn,
		' DeletedOn, DataDocComprovDespesa and DataComprovPagamento.
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.DeletedOn = varDeletedOn
		
		item.DeletedBy = varDeletedBy
		
		item.ContaContabGeral = varContaContabGeral
		
		item.NumLancContabGeral = varNumLancContabGeral
		
		item.NDocComprovDespesa = varNDocComprovDespesa
		
		item.DataDocComprovDespesa = varDataDocComprovDespesa
		
		item.TipoDocDespesa = varTipoDocDespesa
		
		item.NDocComprovPagamento = varNDocComprovPagamento
		
		item.DataComprovPagamento = varDataComprovPagamento
		
		item.TipoDocPagamento = varTipoDocPagamento
		
		' A Boolean argument means PDocente is stored as True or False, never NULL, on this path.
		item.PDocente = varPDocente
		
		item.Pcc = varPcc
		
		item.Pniss = varPniss
		
		item.IndiceVencimento = varIndiceVencimento
		
		item.ValorReceberVencimento = varValorReceberVencimento
	
		' The name passed to Save comes from the web request's user when an ASP.NET context
		' exists, and otherwise from the current thread's principal, so the same method serves web
		' and non-web callers.
		If (System.Web.HttpContext.Current IsNot Nothing) Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else 
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	#End Region
	

	
	#Region "Shared Update"
	
	''' <summary>
	''' Overwrites one existing row by key without loading it first: a fresh instance is filled
	''' entirely from the arguments, so every column is replaced. To change a single field the
	''' caller must pass the current values of all the others, or they are overwritten with whatever
	''' was passed.
	''' </summary>
	Public Shared Sub Update(varPk_PessoalReactFSE03 as Integer,varFk_EixoReact as Integer,varAno as Integer,varMes as Integer,varFk_Pessoal as Integer,varNome as String,varVencimento as Double,varTaxaSSCGA as Double,varValorSSCGA as Double,varSubRefeicaoDia as Double,varSubRefeicaoNumDias as Double,varSubRefeicaoTotal as Double,varHorasVencimento as Double,varChpoph as Double,varHorasMensais as Double,varTotalImputado as Double,varTipo as String,varCreatedOn as Date,varCreatedBy as String,varModifiedOn as Date,varModifiedBy as String,varDeletedOn as Date,varDeletedBy as String,varContaContabGeral as String,varNumLancContabGeral as Integer,varNDocComprovDespesa as Integer,varDataDocComprovDespesa as Date,varTipoDocDespesa as String,varNDocComprovPagamento as Integer,varDataComprovPagamento as Date,varTipoDocPagamento as String,varPDocente as Boolean,varPcc as String,varPniss as String,varIndiceVencimento as Integer,varValorReceberVencimento as Double)
		' The constructor runs SetDefaults and MarkNew; IsNew is turned off further down before
		' saving.
		Dim item As New PessoalReactFSE03()
		
			' The key selects which row Save updates, so it must match an existing
			' PK_PessoalReactFSE03.
			item.Pk_PessoalReactFSE03 = varPk_PessoalReactFSE03
		
			item.Fk_EixoReact = varFk_EixoReact
		
			item.Ano = varAno
		
			item.Mes = varMes
		
			item.Fk_Pessoal = varFk_Pessoal
		
			item.Nome = varNome
		
			item.Vencimento = varVencimento
		
			item.TaxaSSCGA = varTaxaSSCGA
		
			item.ValorSSCGA = varValorSSCGA
		
			item.SubRefeicaoDia = varSubRefeicaoDia
		
			item.SubRefeicaoNumDias = varSubRefeicaoNumDias
		
			item.SubRefeicaoTotal = varSubRefeicaoTotal
		
			item.HorasVencimento = varHorasVencimento
		
			item.Chpoph = varChpoph
		
			item.HorasMensais = varHorasMensais
		
			item.TotalImputado = varTotalImputado
		
			item.Tipo = varTipo
		
			item.CreatedOn = varCreatedOn
		
			item.CreatedBy = varCreatedBy
		
			item.ModifiedOn = varModifiedOn
		
			item.ModifiedBy = varModifiedBy
		
			item.DeletedOn = varDeletedOn
		
			item.DeletedBy = varDeletedBy
		
			item.ContaContabGeral = varContaContabGeral
		
			item.NumLancContabGeral = varNumLancContabGeral
		
			item.NDocComprovDespesa = varNDocComprovDespesa
		
			item.DataDocComprovDespesa = varDataDocComprovDespesa
		
			item.TipoDocDespesa = varTipoDocDespesa
		
			item.NDocComprovPagamento = varNDocComprovPagamento
		
			item.DataComprovPagamento = varDataComprovPagamento
		
			item.TipoDocPagamento = varTipoDocPagamento
		
			item.PDocente = varPDocente
		
			item.Pcc = varPcc
		
			item.Pniss = varPniss
		
			item.IndiceVencimento = varIndiceVencimento
		
			item.ValorReceberVencimento = varValorReceberVencimento
		
		' Must follow construction, because the constructor's MarkNew set the instance as new;
		' without this line Save would take the insert path instead of updating the row with this
		' key.
		item.IsNew = false
		' Same identity choice as Insert: request user when a web context exists, thread principal
		' otherwise.
		If (System.Web.HttpContext.Current IsNot Nothing) Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else 
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	#End Region
	
    ''' <summary>
    ''' The positional *Column properties index Schema.Columns by the order of the Add calls in
    ''' GetTableSchema; inserting or reordering a column there shifts every index below. Here index
    ''' 0 is the primary key.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PessoalReactFSE03Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_EixoReactColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 2 is Ano, the third column added.
    ''' </summary>
    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 5 is Nome.
    ''' </summary>
    Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property TaxaSSCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property ValorSSCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property SubRefeicaoDiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property SubRefeicaoNumDiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property SubRefeicaoTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property HorasVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 13 returns the column named CHPOPH.
    ''' </summary>
    Public Shared ReadOnly Property ChpophColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
    Public Shared ReadOnly Property HorasMensaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    
    Public Shared ReadOnly Property TotalImputadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    
    Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 17 starts the six audit columns, which run through DeletedBy at index 22.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    
    Public Shared ReadOnly Property ContaContabGeralColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumLancContabGeralColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property
    
    Public Shared ReadOnly Property NDocComprovDespesaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataDocComprovDespesaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property
    
    Public Shared ReadOnly Property TipoDocDespesaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property
    
    Public Shared ReadOnly Property NDocComprovPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataComprovPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property
    
    Public Shared ReadOnly Property TipoDocPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 31 is the nullable Boolean PDocente.
    ''' </summary>
    Public Shared ReadOnly Property PDocenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property
    
    Public Shared ReadOnly Property PccColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property
    
    Public Shared ReadOnly Property PnissColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property
    
    Public Shared ReadOnly Property IndiceVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 35 is the last of the 36 columns added, so Schema.Columns holds indexes 0 to 35.
    ''' </summary>
    Public Shared ReadOnly Property ValorReceberVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property
    
	#Region "Shared ColumnNames"
    
    ''' <summary>
    ''' Shared name strings used as keys by every property's GetColumnValue and SetColumnValue call;
    ''' each must equal the ColumnName given in GetTableSchema, including case, for example CHPOPH,
    ''' PCC and PNISS.
    ''' </summary>
    Public Structure Columns
    
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member; x fills that
        ''' requirement and nothing in this class reads it.
        ''' </summary>
        Dim x as integer
		Public Shared Pk_PessoalReactFSE03 As String = "PK_PessoalReactFSE03"
        Public Shared Fk_EixoReact As String = "FK_EixoReact"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared Nome As String = "Nome"
        Public Shared Vencimento As String = "Vencimento"
        Public Shared TaxaSSCGA As String = "TaxaSSCGA"
        Public Shared ValorSSCGA As String = "ValorSSCGA"
        Public Shared SubRefeicaoDia As String = "SubRefeicaoDia"
        Public Shared SubRefeicaoNumDias As String = "SubRefeicaoNumDias"
        Public Shared SubRefeicaoTotal As String = "SubRefeicaoTotal"
        Public Shared HorasVencimento As String = "HorasVencimento"
        ''' <summary>
        ''' Upper-case value matching the database column, although the member is spelled Chpoph.
        ''' </summary>
        Public Shared Chpoph As String = "CHPOPH"
        Public Shared HorasMensais As String = "HorasMensais"
        Public Shared TotalImputado As String = "TotalImputado"
        Public Shared Tipo As String = "Tipo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared ContaContabGeral As String = "ContaContabGeral"
        Public Shared NumLancContabGeral As String = "NumLancContabGeral"
        Public Shared NDocComprovDespesa As String = "NDocComprovDespesa"
        Public Shared DataDocComprovDespesa As String = "DataDocComprovDespesa"
        Public Shared TipoDocDespesa As String = "TipoDocDespesa"
        Public Shared NDocComprovPagamento As String = "NDocComprovPagamento"
        Public Shared DataComprovPagamento As String = "DataComprovPagamento"
        Public Shared TipoDocPagamento As String = "TipoDocPagamento"
        Public Shared PDocente As String = "PDocente"
        ''' <summary>
        ''' PCC and PNISS keep the upper-case database spelling behind the mixed-case member names
        ''' Pcc and Pniss.
        ''' </summary>
        Public Shared Pcc As String = "PCC"
        Public Shared Pniss As String = "PNISS"
        Public Shared IndiceVencimento As String = "IndiceVencimento"
        Public Shared ValorReceberVencimento As String = "ValorReceberVencimento"
        
	End Structure
	#End Region	

End Class
End Namespace
