Option Strict Off
Option Explicit On 

Imports SubSonic
Imports System.Xml.Serialization
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
	''' <summary>
	''' This is an ActiveRecord class which wraps the FicheiroIRSValoresLOG table.
	''' </summary>
	<Serializable()> _
	Public Class FicheiroIRSValoresLOG
		Inherits ActiveRecord(Of FicheiroIRSValoresLOG)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Record for one row of the FicheiroIRSValoresLOG table. This constructor gives a new,
		''' unsaved row. The schema is built first so the column list exists before defaults are
		''' applied and the row is marked new.
		''' </summary>
		Public Sub New()
			' The three calls run in this order only in this constructor. The Boolean constructor
			' below skips InitSetDefaults. The key and column constructors put a load call where
			' MarkNew stands here.
			SetSQLProps()
			' Goes through the private InitSetDefaults wrapper rather than calling SetDefaults
			' directly. The key and column constructors take the same route, so all three share
			' one entry point to the defaults.
			InitSetDefaults()
			' Runs after the defaults, so the record is flagged new with its default values
			' already in place. Update below also builds its record through this constructor and
			' later sets IsNew to False itself.
			MarkNew()
		End Sub
		
		''' <summary>
		''' With True, values come from ForceDefaults. With False no defaults are applied at all, so
		''' every column starts unset rather than at the SetDefaults values.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			' No call to InitSetDefaults follows in this constructor, so SetDefaults never runs on
			' a record built here, whichever flag is passed.
			SetSQLProps()
			' The flag only decides whether ForceDefaults runs. For example, New
			' FicheiroIRSValoresLOG(False) builds the schema, marks the record new and does
			' nothing else.
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			' MarkNew runs for both values of the flag, so a record from this constructor counts
			' as new whether or not defaults were applied.
			MarkNew()
		End Sub
        
        ''' <summary>
        ''' A private one-line wrapper that gives the parameterless, key and column constructors a
        ''' single path to SetDefaults. The Boolean constructor does not use it.
        ''' </summary>
        Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads the row whose primary key is keyID. Defaults are applied before the load and are
		''' replaced by the stored values when a row is found.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			' The schema must exist before the load. LoadByKey has to know which column is the
			' primary key, and GetTableSchema marks PK_FicheiroIRSValoresLOG with IsPrimaryKey for
			' that.
			SetSQLProps()
			InitSetDefaults()
			' keyID is typed Object, so an Integer key such as 42 arrives boxed. No MarkNew call
			' follows, so whether the record ends up new or loaded is whatever LoadByKey leaves.
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Same as the key constructor, but selects by the value of the named column. Use a name
		''' from Columns so it matches the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			' Pass a name from the Columns structure, for example Columns.Nif, which holds "NIF".
			' The column name is not always spelled like the property.
			SetSQLProps()
			InitSetDefaults()
			' As with LoadByKey, no MarkNew call follows. The value is handed on as Object exactly
			' as the caller gave it, with no conversion to the column's DbType here.
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Called from every constructor and from Schema. GetTableSchema returns at once after the
		''' first build, so repeated calls cost nothing.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			' The method is Protected and Shared. Derived classes and the shared Schema getter can
			' therefore trigger the build without holding an instance.
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Built on first read, even before any instance exists. The shared Column properties and
	    ''' CreateQuery therefore work without constructing a record.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get 
		' BaseSchema is assigned only at the end of GetTableSchema, after all 39 columns are
		' added. A value other than Nothing here therefore means the column list is complete.
		If BaseSchema Is Nothing Then
			SetSQLProps
		End If
		' Every call after the first build returns the same shared table object. The index-based
		' Column properties and each Query from CreateQuery all read this one schema instance.
		Return BaseSchema
				End Get 
		End Property
		
		''' <summary>
		''' Declares 39 columns in a fixed order, then publishes the table in two places: as
		''' BaseSchema for this class, and to the provider named SubSonicProviderVencimentosP under
		''' the table name. Each column block sets the same eight things: name, DbType, length,
		''' identity, nullability, primary key, foreign key and read-only. The provider name appears
		''' both in the table constructor and in the AddSchema call, and the two must stay
		''' identical.
		''' </summary>
		Private Shared Sub GetTableSchema()
			
			' Only the first call builds the table definition. After that IsSchemaInitialized is
			' true and the method does nothing, so every constructor can call it cheaply.
			If (Not IsSchemaInitialized) Then
			'Schema declaration
			Dim schemaTable As TableSchema.Table = New TableSchema.Table("FicheiroIRSValoresLOG", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
			' A fresh, empty collection is attached before any column is created. Each TableColumn
			' below is built with schemaTable as its owner and then added to this collection.
			schemaTable.Columns = New TableSchema.TableColumnCollection()
			' The table is placed in the dbo schema. This applies to every column added below and
			' to each query built from this table definition.
			schemaTable.SchemaName = "dbo"
			'columns
			
			Dim colvarPkFicheiroIrsValoresLOG As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' The database name uses an uppercase PK, while the property and its XML attribute use
			' Pk_. Columns.Pk_FicheiroIRSValoresLOG holds the uppercase form that is written here.
			colvarPkFicheiroIrsValoresLOG.ColumnName = "PK_FicheiroIRSValoresLOG"
			colvarPkFicheiroIrsValoresLOG.DataType = DbType.Int32
			' MaxLength is 0 for every Int32, Double and DateTime column in this table. Only the
			' AnsiString and Binary columns declare a length.
			colvarPkFicheiroIrsValoresLOG.MaxLength = 0
			' Identity column filled by the database, which is why Insert has no key argument.
			colvarPkFicheiroIrsValoresLOG.AutoIncrement = True
			' This is the only column declared not nullable. Every later column sets IsNullable to
			' True, which is why the other value-type properties read through nullable types and
			' pair with HasValue properties.
			colvarPkFicheiroIrsValoresLOG.IsNullable = False
			' Exactly one column in the table is the primary key. The key constructor's LoadByKey
			' call selects by it.
			colvarPkFicheiroIrsValoresLOG.IsPrimaryKey = True
			' IsForeignKey is False here and for every later column, including the four FK_
			' columns. The schema therefore records no relation to any other table.
			colvarPkFicheiroIrsValoresLOG.IsForeignKey = False
			' IsReadOnly is False even for the identity column, so the Pk property setter can
			' assign it. Update relies on this to name the row it changes.
			colvarPkFicheiroIrsValoresLOG.IsReadOnly = False
			' Added first, so the key sits at index 0. Pk_FicheiroIRSValoresLOGColumn reads that
			' index.
			schemaTable.Columns.Add(colvarPkFicheiroIrsValoresLOG)
			
			Dim colvarTipoLog As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' TipoLog is the second column added, at index 1, where TipoLogColumn reads it back.
			' Its property is a String with no HasValue pair.
			colvarTipoLog.ColumnName = "TipoLog"
			' AnsiString is the non-Unicode text type in DbType. 255 is the declared length for
			' this column.
			colvarTipoLog.DataType = DbType.AnsiString
			colvarTipoLog.MaxLength = 255
			colvarTipoLog.AutoIncrement = False
			colvarTipoLog.IsNullable = True
			colvarTipoLog.IsPrimaryKey = False
			colvarTipoLog.IsForeignKey = False
			colvarTipoLog.IsReadOnly = False
			schemaTable.Columns.Add(colvarTipoLog)
			
			Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' FK_Escola is a nullable Int32. Fk_Escola therefore has the Fk_EscolaHasValue
			' companion, which is the only way to see a NULL in this column.
			colvarFkEscola.ColumnName = "FK_Escola"
			colvarFkEscola.DataType = DbType.Int32
			colvarFkEscola.MaxLength = 0
			colvarFkEscola.AutoIncrement = False
			colvarFkEscola.IsNullable = True
			colvarFkEscola.IsPrimaryKey = False
			colvarFkEscola.IsForeignKey = False
			colvarFkEscola.IsReadOnly = False
			schemaTable.Columns.Add(colvarFkEscola)
			
			Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' Ano is a plain nullable Int32. The schema puts no range on it, so any Integer can be
			' stored, including 0 and negative numbers.
			colvarAno.ColumnName = "Ano"
			colvarAno.DataType = DbType.Int32
			colvarAno.MaxLength = 0
			colvarAno.AutoIncrement = False
			colvarAno.IsNullable = True
			colvarAno.IsPrimaryKey = False
			colvarAno.IsForeignKey = False
			colvarAno.IsReadOnly = False
			schemaTable.Columns.Add(colvarAno)
			
			Dim colvarFkFicheiroIrs As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' FK_FicheiroIRS and FK_FicheiroIRSValores, which follows, are two separate nullable
			' integers. Nothing in this class ties one to the other or checks one against the
			' other.
			colvarFkFicheiroIrs.ColumnName = "FK_FicheiroIRS"
			colvarFkFicheiroIrs.DataType = DbType.Int32
			colvarFkFicheiroIrs.MaxLength = 0
			colvarFkFicheiroIrs.AutoIncrement = False
			colvarFkFicheiroIrs.IsNullable = True
			colvarFkFicheiroIrs.IsPrimaryKey = False
			colvarFkFicheiroIrs.IsForeignKey = False
			colvarFkFicheiroIrs.IsReadOnly = False
			schemaTable.Columns.Add(colvarFkFicheiroIrs)
			
			Dim colvarFkFicheiroIrsValores As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' Index 5. Keep this block right after FK_FicheiroIRS, because
			' Fk_FicheiroIRSValoresColumn reads position 5.
			colvarFkFicheiroIrsValores.ColumnName = "FK_FicheiroIRSValores"
			colvarFkFicheiroIrsValores.DataType = DbType.Int32
			colvarFkFicheiroIrsValores.MaxLength = 0
			colvarFkFicheiroIrsValores.AutoIncrement = False
			colvarFkFicheiroIrsValores.IsNullable = True
			colvarFkFicheiroIrsValores.IsPrimaryKey = False
			colvarFkFicheiroIrsValores.IsForeignKey = False
			colvarFkFicheiroIrsValores.IsReadOnly = False
			schemaTable.Columns.Add(colvarFkFicheiroIrsValores)
			
			Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' FK_Pessoal is the last of the integer reference columns, at index 6. The text column
			' NomeBeneficiario follows it.
			colvarFkPessoal.ColumnName = "FK_Pessoal"
			colvarFkPessoal.DataType = DbType.Int32
			colvarFkPessoal.MaxLength = 0
			colvarFkPessoal.AutoIncrement = False
			colvarFkPessoal.IsNullable = True
			colvarFkPessoal.IsPrimaryKey = False
			colvarFkPessoal.IsForeignKey = False
			colvarFkPessoal.IsReadOnly = False
			schemaTable.Columns.Add(colvarFkPessoal)
			
			Dim colvarNomeBeneficiario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' Nullable AnsiString of length 255, the same size as TipoLog, Utilizador and
			' NomeFicheiro.
			colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
			colvarNomeBeneficiario.DataType = DbType.AnsiString
			colvarNomeBeneficiario.MaxLength = 255
			colvarNomeBeneficiario.AutoIncrement = False
			colvarNomeBeneficiario.IsNullable = True
			colvarNomeBeneficiario.IsPrimaryKey = False
			colvarNomeBeneficiario.IsForeignKey = False
			colvarNomeBeneficiario.IsReadOnly = False
			schemaTable.Columns.Add(colvarNomeBeneficiario)
			
			Dim colvarNumeroProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' NumeroProcesso is an Int32, unlike NIF just below, which is text. Being a number, it
			' cannot keep leading zeros: a typed 0042 is stored and read back as 42.
			colvarNumeroProcesso.ColumnName = "NumeroProcesso"
			colvarNumeroProcesso.DataType = DbType.Int32
			colvarNumeroProcesso.MaxLength = 0
			colvarNumeroProcesso.AutoIncrement = False
			colvarNumeroProcesso.IsNullable = True
			colvarNumeroProcesso.IsPrimaryKey = False
			colvarNumeroProcesso.IsForeignKey = False
			colvarNumeroProcesso.IsReadOnly = False
			schemaTable.Columns.Add(colvarNumeroProcesso)
			
			Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarNif.ColumnName = "NIF"
			colvarNif.DataType = DbType.AnsiString
			' NIF is held as text of up to 50 characters, not as a number. Leading zeros are kept
			' as typed.
			colvarNif.MaxLength = 50
			colvarNif.AutoIncrement = False
			colvarNif.IsNullable = True
			colvarNif.IsPrimaryKey = False
			colvarNif.IsForeignKey = False
			colvarNif.IsReadOnly = False
			schemaTable.Columns.Add(colvarNif)
			
			Dim colvarValorAnosAnterioresInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' First of the ten Inicial columns, at indexes 10 to 19. The ten columns without the
			' suffix follow at 20 to 29 in the same order, so index plus 10 finds the matching
			' column: 10 pairs with 20, and 17 pairs with 27.
			colvarValorAnosAnterioresInicial.ColumnName = "ValorAnosAnterioresInicial"
			' Amounts use DbType.Double. The matching properties are therefore Double and read a
			' NULL through Double?.
			colvarValorAnosAnterioresInicial.DataType = DbType.Double
			colvarValorAnosAnterioresInicial.MaxLength = 0
			colvarValorAnosAnterioresInicial.AutoIncrement = False
			colvarValorAnosAnterioresInicial.IsNullable = True
			colvarValorAnosAnterioresInicial.IsPrimaryKey = False
			colvarValorAnosAnterioresInicial.IsForeignKey = False
			colvarValorAnosAnterioresInicial.IsReadOnly = False
			schemaTable.Columns.Add(colvarValorAnosAnterioresInicial)
			
			Dim colvarNumeroAnosAnterioresInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarNumeroAnosAnterioresInicial.ColumnName = "NumeroAnosAnterioresInicial"
			' Int32 here, while its partner NumeroAnosAnteriores at index 21 is declared Double.
			' The property types and the Insert and Update parameter types follow these two DbType
			' choices.
			colvarNumeroAnosAnterioresInicial.DataType = DbType.Int32
			colvarNumeroAnosAnterioresInicial.MaxLength = 0
			colvarNumeroAnosAnterioresInicial.AutoIncrement = False
			colvarNumeroAnosAnterioresInicial.IsNullable = True
			colvarNumeroAnosAnterioresInicial.IsPrimaryKey = False
			colvarNumeroAnosAnterioresInicial.IsForeignKey = False
			colvarNumeroAnosAnterioresInicial.IsReadOnly = False
			schemaTable.Columns.Add(colvarNumeroAnosAnterioresInicial)
			
			Dim colvarRendimentosAnoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarRendimentosAnoInicial.ColumnName = "RendimentosAnoInicial"
			' RendimentosAnoInicial, RetencaoAnoInicial and the four Inicial contribution and
			' quota columns after them are nullable Doubles with identical settings.
			colvarRendimentosAnoInicial.DataType = DbType.Double
			colvarRendimentosAnoInicial.MaxLength = 0
			colvarRendimentosAnoInicial.AutoIncrement = False
			colvarRendimentosAnoInicial.IsNullable = True
			colvarRendimentosAnoInicial.IsPrimaryKey = False
			colvarRendimentosAnoInicial.IsForeignKey = False
			colvarRendimentosAnoInicial.IsReadOnly = False
			schemaTable.Columns.Add(colvarRendimentosAnoInicial)
			
			Dim colvarRetencaoAnoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarRetencaoAnoInicial.ColumnName = "RetencaoAnoInicial"
			colvarRetencaoAnoInicial.DataType = DbType.Double
			colvarRetencaoAnoInicial.MaxLength = 0
			colvarRetencaoAnoInicial.AutoIncrement = False
			colvarRetencaoAnoInicial.IsNullable = True
			colvarRetencaoAnoInicial.IsPrimaryKey = False
			colvarRetencaoAnoInicial.IsForeignKey = False
			colvarRetencaoAnoInicial.IsReadOnly = False
			schemaTable.Columns.Add(colvarRetencaoAnoInicial)
			
			Dim colvarContribuicoesCGAInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarContribuicoesCGAInicial.ColumnName = "ContribuicoesCGAInicial"
			colvarContribuicoesCGAInicial.DataType = DbType.Double
			colvarContribuicoesCGAInicial.MaxLength = 0
			colvarContribuicoesCGAInicial.AutoIncrement = False
			colvarContribuicoesCGAInicial.IsNullable = True
			colvarContribuicoesCGAInicial.IsPrimaryKey = False
			colvarContribuicoesCGAInicial.IsForeignKey = False
			colvarContribuicoesCGAInicial.IsReadOnly = False
			schemaTable.Columns.Add(colvarContribuicoesCGAInicial)
			
			Dim colvarContribuicoesSSInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarContribuicoesSSInicial.ColumnName = "ContribuicoesSSInicial"
			colvarContribuicoesSSInicial.DataType = DbType.Double
			colvarContribuicoesSSInicial.MaxLength = 0
			colvarContribuicoesSSInicial.AutoIncrement = False
			colvarContribuicoesSSInicial.IsNullable = True
			colvarContribuicoesSSInicial.IsPrimaryKey = False
			colvarContribuicoesSSInicial.IsForeignKey = False
			colvarContribuicoesSSInicial.IsReadOnly = False
			schemaTable.Columns.Add(colvarContribuicoesSSInicial)
			
			Dim colvarContribuicoesADSEInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarContribuicoesADSEInicial.ColumnName = "ContribuicoesADSEInicial"
			colvarContribuicoesADSEInicial.DataType = DbType.Double
			colvarContribuicoesADSEInicial.MaxLength = 0
			colvarContribuicoesADSEInicial.AutoIncrement = False
			colvarContribuicoesADSEInicial.IsNullable = True
			colvarContribuicoesADSEInicial.IsPrimaryKey = False
			colvarContribuicoesADSEInicial.IsForeignKey = False
			colvarContribuicoesADSEInicial.IsReadOnly = False
			schemaTable.Columns.Add(colvarContribuicoesADSEInicial)
			
			Dim colvarQuotizacaoSindicatosInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarQuotizacaoSindicatosInicial.ColumnName = "QuotizacaoSindicatosInicial"
			colvarQuotizacaoSindicatosInicial.DataType = DbType.Double
			colvarQuotizacaoSindicatosInicial.MaxLength = 0
			colvarQuotizacaoSindicatosInicial.AutoIncrement = False
			colvarQuotizacaoSindicatosInicial.IsNullable = True
			colvarQuotizacaoSindicatosInicial.IsPrimaryKey = False
			colvarQuotizacaoSindicatosInicial.IsForeignKey = False
			colvarQuotizacaoSindicatosInicial.IsReadOnly = False
			schemaTable.Columns.Add(colvarQuotizacaoSindicatosInicial)
			
			Dim colvarTipoRendimentoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' The two Inicial text columns are shorter than the name columns: 50 characters each,
			' the same as their partners TipoRendimento and LocalRendimento at 28 and 29.
			colvarTipoRendimentoInicial.ColumnName = "TipoRendimentoInicial"
			colvarTipoRendimentoInicial.DataType = DbType.AnsiString
			colvarTipoRendimentoInicial.MaxLength = 50
			colvarTipoRendimentoInicial.AutoIncrement = False
			colvarTipoRendimentoInicial.IsNullable = True
			colvarTipoRendimentoInicial.IsPrimaryKey = False
			colvarTipoRendimentoInicial.IsForeignKey = False
			colvarTipoRendimentoInicial.IsReadOnly = False
			schemaTable.Columns.Add(colvarTipoRendimentoInicial)
			
			Dim colvarLocalRendimentoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarLocalRendimentoInicial.ColumnName = "LocalRendimentoInicial"
			colvarLocalRendimentoInicial.DataType = DbType.AnsiString
			colvarLocalRendimentoInicial.MaxLength = 50
			colvarLocalRendimentoInicial.AutoIncrement = False
			colvarLocalRendimentoInicial.IsNullable = True
			colvarLocalRendimentoInicial.IsPrimaryKey = False
			colvarLocalRendimentoInicial.IsForeignKey = False
			colvarLocalRendimentoInicial.IsReadOnly = False
			schemaTable.Columns.Add(colvarLocalRendimentoInicial)
			
			Dim colvarValorAnosAnteriores As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarValorAnosAnteriores.ColumnName = "ValorAnosAnteriores"
			colvarValorAnosAnteriores.DataType = DbType.Double
			colvarValorAnosAnteriores.MaxLength = 0
			colvarValorAnosAnteriores.AutoIncrement = False
			colvarValorAnosAnteriores.IsNullable = True
			colvarValorAnosAnteriores.IsPrimaryKey = False
			colvarValorAnosAnteriores.IsForeignKey = False
			colvarValorAnosAnteriores.IsReadOnly = False
			schemaTable.Columns.Add(colvarValorAnosAnteriores)
			
			Dim colvarNumeroAnosAnteriores As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarNumeroAnosAnteriores.ColumnName = "NumeroAnosAnteriores"
			' Double, so a value such as 2.5 can be stored here, while the Inicial partner at
			' index 11 holds only whole numbers.
			colvarNumeroAnosAnteriores.DataType = DbType.Double
			colvarNumeroAnosAnteriores.MaxLength = 0
			colvarNumeroAnosAnteriores.AutoIncrement = False
			colvarNumeroAnosAnteriores.IsNullable = True
			colvarNumeroAnosAnteriores.IsPrimaryKey = False
			colvarNumeroAnosAnteriores.IsForeignKey = False
			colvarNumeroAnosAnteriores.IsReadOnly = False
			schemaTable.Columns.Add(colvarNumeroAnosAnteriores)
			
			Dim colvarRendimentosAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarRendimentosAno.ColumnName = "RendimentosAno"
			colvarRendimentosAno.DataType = DbType.Double
			colvarRendimentosAno.MaxLength = 0
			colvarRendimentosAno.AutoIncrement = False
			colvarRendimentosAno.IsNullable = True
			colvarRendimentosAno.IsPrimaryKey = False
			colvarRendimentosAno.IsForeignKey = False
			colvarRendimentosAno.IsReadOnly = False
			schemaTable.Columns.Add(colvarRendimentosAno)
			
			Dim colvarRetencaoAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarRetencaoAno.ColumnName = "RetencaoAno"
			colvarRetencaoAno.DataType = DbType.Double
			colvarRetencaoAno.MaxLength = 0
			colvarRetencaoAno.AutoIncrement = False
			colvarRetencaoAno.IsNullable = True
			colvarRetencaoAno.IsPrimaryKey = False
			colvarRetencaoAno.IsForeignKey = False
			colvarRetencaoAno.IsReadOnly = False
			schemaTable.Columns.Add(colvarRetencaoAno)
			
			Dim colvarContribuicoesCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarContribuicoesCGA.ColumnName = "ContribuicoesCGA"
			colvarContribuicoesCGA.DataType = DbType.Double
			colvarContribuicoesCGA.MaxLength = 0
			colvarContribuicoesCGA.AutoIncrement = False
			colvarContribuicoesCGA.IsNullable = True
			colvarContribuicoesCGA.IsPrimaryKey = False
			colvarContribuicoesCGA.IsForeignKey = False
			colvarContribuicoesCGA.IsReadOnly = False
			schemaTable.Columns.Add(colvarContribuicoesCGA)
			
			Dim colvarContribuicoesSS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarContribuicoesSS.ColumnName = "ContribuicoesSS"
			colvarContribuicoesSS.DataType = DbType.Double
			colvarContribuicoesSS.MaxLength = 0
			colvarContribuicoesSS.AutoIncrement = False
			colvarContribuicoesSS.IsNullable = True
			colvarContribuicoesSS.IsPrimaryKey = False
			colvarContribuicoesSS.IsForeignKey = False
			colvarContribuicoesSS.IsReadOnly = False
			schemaTable.Columns.Add(colvarContribuicoesSS)
			
			Dim colvarContribuicoesADSE As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarContribuicoesADSE.ColumnName = "ContribuicoesADSE"
			colvarContribuicoesADSE.DataType = DbType.Double
			colvarContribuicoesADSE.MaxLength = 0
			colvarContribuicoesADSE.AutoIncrement = False
			colvarContribuicoesADSE.IsNullable = True
			colvarContribuicoesADSE.IsPrimaryKey = False
			colvarContribuicoesADSE.IsForeignKey = False
			colvarContribuicoesADSE.IsReadOnly = False
			schemaTable.Columns.Add(colvarContribuicoesADSE)
			
			Dim colvarQuotizacaoSindicatos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarQuotizacaoSindicatos.ColumnName = "QuotizacaoSindicatos"
			colvarQuotizacaoSindicatos.DataType = DbType.Double
			colvarQuotizacaoSindicatos.MaxLength = 0
			colvarQuotizacaoSindicatos.AutoIncrement = False
			colvarQuotizacaoSindicatos.IsNullable = True
			colvarQuotizacaoSindicatos.IsPrimaryKey = False
			colvarQuotizacaoSindicatos.IsForeignKey = False
			colvarQuotizacaoSindicatos.IsReadOnly = False
			schemaTable.Columns.Add(colvarQuotizacaoSindicatos)
			
			Dim colvarTipoRendimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarTipoRendimento.ColumnName = "TipoRendimento"
			colvarTipoRendimento.DataType = DbType.AnsiString
			colvarTipoRendimento.MaxLength = 50
			colvarTipoRendimento.AutoIncrement = False
			colvarTipoRendimento.IsNullable = True
			colvarTipoRendimento.IsPrimaryKey = False
			colvarTipoRendimento.IsForeignKey = False
			colvarTipoRendimento.IsReadOnly = False
			schemaTable.Columns.Add(colvarTipoRendimento)
			
			Dim colvarLocalRendimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarLocalRendimento.ColumnName = "LocalRendimento"
			colvarLocalRendimento.DataType = DbType.AnsiString
			colvarLocalRendimento.MaxLength = 50
			colvarLocalRendimento.AutoIncrement = False
			colvarLocalRendimento.IsNullable = True
			colvarLocalRendimento.IsPrimaryKey = False
			colvarLocalRendimento.IsForeignKey = False
			colvarLocalRendimento.IsReadOnly = False
			schemaTable.Columns.Add(colvarLocalRendimento)
			
			Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' Utilizador is its own 255-character column, apart from the audit user columns, which
			' are declared 250. Insert and Update fill it only from their varUtilizador argument.
			colvarUtilizador.ColumnName = "Utilizador"
			colvarUtilizador.DataType = DbType.AnsiString
			colvarUtilizador.MaxLength = 255
			colvarUtilizador.AutoIncrement = False
			colvarUtilizador.IsNullable = True
			colvarUtilizador.IsPrimaryKey = False
			colvarUtilizador.IsForeignKey = False
			colvarUtilizador.IsReadOnly = False
			schemaTable.Columns.Add(colvarUtilizador)
			
			Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' NomeFicheiro holds a name next to the Ficheiro content column that follows. Nothing
			' in this class checks that the two agree or that both are set together.
			colvarNomeFicheiro.ColumnName = "NomeFicheiro"
			colvarNomeFicheiro.DataType = DbType.AnsiString
			colvarNomeFicheiro.MaxLength = 255
			colvarNomeFicheiro.AutoIncrement = False
			colvarNomeFicheiro.IsNullable = True
			colvarNomeFicheiro.IsPrimaryKey = False
			colvarNomeFicheiro.IsForeignKey = False
			colvarNomeFicheiro.IsReadOnly = False
			schemaTable.Columns.Add(colvarNomeFicheiro)
			
			Dim colvarFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarFicheiro.ColumnName = "Ficheiro"
			' DbType.Binary is the type behind the Byte() property Ficheiro. It is the only binary
			' column in the table.
			colvarFicheiro.DataType = DbType.Binary
			' 2147483647 is Int32.MaxValue, the largest length a column can declare, so no size
			' cap is set for the stored file.
			colvarFicheiro.MaxLength = 2147483647
			colvarFicheiro.AutoIncrement = False
			colvarFicheiro.IsNullable = True
			colvarFicheiro.IsPrimaryKey = False
			colvarFicheiro.IsForeignKey = False
			colvarFicheiro.IsReadOnly = False
			schemaTable.Columns.Add(colvarFicheiro)
			
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' The six audit columns, at indexes 33 to 38, alternate a DateTime and a 250-character
			' text column, in the order Created, Modified, then Deleted.
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = False
			colvarCreatedOn.IsNullable = True
			colvarCreatedOn.IsPrimaryKey = False
			colvarCreatedOn.IsForeignKey = False
			colvarCreatedOn.IsReadOnly = False
			schemaTable.Columns.Add(colvarCreatedOn)
			
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			' 250 here, not 255. The three audit user columns are five characters shorter than
			' Utilizador and the other name columns.
			colvarCreatedBy.MaxLength = 250
			colvarCreatedBy.AutoIncrement = False
			colvarCreatedBy.IsNullable = True
			colvarCreatedBy.IsPrimaryKey = False
			colvarCreatedBy.IsForeignKey = False
			colvarCreatedBy.IsReadOnly = False
			schemaTable.Columns.Add(colvarCreatedBy)
			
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
			
			Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 250
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False
			schemaTable.Columns.Add(colvarModifiedBy)
			
			Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarDeletedOn.ColumnName = "DeletedOn"
			' DeletedOn is an ordinary nullable date. This class never filters or hides rows by
			' it, and the Insert and Update helpers assign it like any other column.
			colvarDeletedOn.DataType = DbType.DateTime
			colvarDeletedOn.MaxLength = 0
			colvarDeletedOn.AutoIncrement = False
			colvarDeletedOn.IsNullable = True
			colvarDeletedOn.IsPrimaryKey = False
			colvarDeletedOn.IsForeignKey = False
			colvarDeletedOn.IsReadOnly = False
			schemaTable.Columns.Add(colvarDeletedOn)
			
			Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarDeletedBy.ColumnName = "DeletedBy"
			colvarDeletedBy.DataType = DbType.AnsiString
			colvarDeletedBy.MaxLength = 250
			colvarDeletedBy.AutoIncrement = False
			colvarDeletedBy.IsNullable = True
			colvarDeletedBy.IsPrimaryKey = False
			colvarDeletedBy.IsForeignKey = False
			colvarDeletedBy.IsReadOnly = False
			' This is the final Add. The table definition is complete only after this line, which
			' is why BaseSchema is assigned afterwards rather than when the table is created.
			schemaTable.Columns.Add(colvarDeletedBy)
			
			' The columns were added in a fixed order above. The index-based Column properties and
			' the Columns names both rely on that order and spelling.
			BaseSchema = schemaTable
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FicheiroIRSValoresLOG",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Goes through the Schema property, so calling CreateQuery before any record exists still
		''' builds the table definition first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			' Each call returns a fresh Query over this table's schema, so callers can add
			' conditions without affecting each other.
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' The XML attribute name repeats the property spelling with a lowercase k, not the
		''' database column name. A serialized record therefore uses names that differ from the SQL
		''' column names.
		''' </summary>
		<XmlAttribute("Pk_FicheiroIRSValoresLOG")> _
		Public Property Pk_FicheiroIRSValoresLOG() As Integer
			Get
				' Read as a plain Integer with no NULL fallback, because the schema declares this
				' key column not nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroIRSValoresLOG)
			End Get
			Set(ByVal value As Integer)
			    ' The setter only records the value on this object and loads nothing. Together
			    ' with IsNew set to False, as Update does, it picks the row that Save changes.
			    SetColumnValue(Columns.Pk_FicheiroIRSValoresLOG, value)
			End Set
		End Property
		
		''' <summary>
		''' Serialized as an XML attribute named TipoLog. XmlSerializer omits an attribute whose
		''' value is Nothing, so a NULL TipoLog leaves no attribute at all.
		''' </summary>
		<XmlAttribute("TipoLog")> _
		Public Property TipoLog() As String
			Get
				' String columns have no fallback and no HasValue pair. A NULL column reads as
				' Nothing, so callers must handle Nothing themselves.
				Return GetColumnValue(Of String)(Columns.TipoLog)
			End Get
			Set(ByVal value As String)
			    ' Nothing can be assigned here and stores NULL, since String is a reference type.
			    ' This is why text columns need no HasValue pair.
			    SetColumnValue(Columns.TipoLog, value)
			End Set
		End Property
		
		''' <summary>
		''' The XML name Fk_Escola differs from the column name FK_Escola in case only. XML
		''' attribute names are case-sensitive, so readers of the XML must use this exact spelling.
		''' </summary>
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola() As Integer
			Get
				' A NULL column reads as 0. Check Fk_EscolaHasValue to tell a NULL from a stored
				' 0.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
				' Example: a row with FK_Escola NULL gives prop.HasValue False, so 0 is returned.
				' A row holding 12 returns 12.
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
			    ' Always stores a value. Only Fk_EscolaHasValue = False can put NULL back.
			    SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property
		
		''' <summary>
		''' Excluded from XML serialization. The serialized form carries only the Fk_Escola
		''' attribute, so it shows a NULL column as 0 and cannot tell the two apart.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue() As Boolean
			Get
				' True when the stored column is not NULL. This is the only way to tell a NULL
				' from a stored 0, because Fk_Escola returns 0 for both.
				Return Not GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				' False writes NULL. True only writes the placeholder 0, and only when the column
				' is currently NULL. An existing value is left alone, so setting True never
				' overwrites data.
				If Not value Then
				    ' Passing Nothing clears the column. The next read through GetColumnValue(Of
				    ' Integer?) has no value, so Fk_Escola returns 0 and Fk_EscolaHasValue returns
				    ' False.
				    SetColumnValue(Columns.Fk_Escola, Nothing)
				ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue() Then
				    ' Reached only with True on a NULL column. Inside this branch value is already
				    ' True, so the test rests on the HasValue check alone.
				    SetColumnValue(Columns.Fk_Escola, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Ano follows the same NULL-as-0 rule as the foreign key properties, with AnoHasValue as
		''' its pair.
		''' </summary>
		<XmlAttribute("Ano")> _
		Public Property Ano() As Integer
			Get
				' NULL reads as 0. Check AnoHasValue before treating 0 as a year.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
			    ' Any Integer is stored as given. Setting 0 here and setting AnoHasValue to True
			    ' on a NULL column both end in the same stored 0.
			    SetColumnValue(Columns.Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoHasValue() As Boolean
			Get
				' Reads the column through Integer? rather than calling Ano, because Ano has
				' already turned NULL into 0.
				Return Not GetColumnValue(Of Integer?)(Columns.Ano) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				' Example: Ano holds 2020, and AnoHasValue = False writes NULL. A later
				' AnoHasValue = True writes 0, not 2020, so the earlier year is gone.
				If Not value Then
				    SetColumnValue(Columns.Ano, Nothing)
				ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Ano).HasValue() Then
				    SetColumnValue(Columns.Ano, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' An Integer view of a nullable Int32 column, using the same read and write pattern as
		''' Fk_Escola.
		''' </summary>
		<XmlAttribute("Fk_FicheiroIRS")> _
		Public Property Fk_FicheiroIRS() As Integer
			Get
				' Read as Integer? first, so a NULL column can be told from a stored value before
				' it is turned into 0.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRS)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
			    SetColumnValue(Columns.Fk_FicheiroIRS, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_FicheiroIRSHasValue() As Boolean
			Get
				' True only when FK_FicheiroIRS holds a value. A stored 0 also counts as a value
				' here, even though the getter above shows 0 for both cases.
				Return Not GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRS) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.Fk_FicheiroIRS, Nothing)
				ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRS).HasValue() Then
				    SetColumnValue(Columns.Fk_FicheiroIRS, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_FicheiroIRSValores")> _
		Public Property Fk_FicheiroIRSValores() As Integer
			Get
				' Same read path as Fk_FicheiroIRS: Integer? first, then 0 when there is no value.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRSValores)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
			    SetColumnValue(Columns.Fk_FicheiroIRSValores, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_FicheiroIRSValoresHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRSValores) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    ' Example: with the column holding 7, setting Fk_FicheiroIRSValoresHasValue to
				    ' False stores NULL. After that Fk_FicheiroIRSValores reads 0 and the HasValue
				    ' getter reads False.
				    SetColumnValue(Columns.Fk_FicheiroIRSValores, Nothing)
				ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_FicheiroIRSValores).HasValue() Then
				    SetColumnValue(Columns.Fk_FicheiroIRSValores, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_Pessoal")> _
		Public Property Fk_Pessoal() As Integer
			Get
				' NULL reads as 0 here too. Check Fk_PessoalHasValue before treating 0 as a real
				' reference.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
			    SetColumnValue(Columns.Fk_Pessoal, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_PessoalHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    ' Setting Fk_PessoalHasValue to True on a column that already holds 15 changes
				    ' nothing. On a NULL column it stores 0, and the 15 is not recovered.
				    SetColumnValue(Columns.Fk_Pessoal, Nothing)
				ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue() Then
				    SetColumnValue(Columns.Fk_Pessoal, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Plain text property. A NULL column reads as Nothing, and Nothing written here stores
		''' NULL.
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
		
		<XmlAttribute("NumeroProcesso")> _
		Public Property NumeroProcesso() As Integer
			Get
				' NULL reads as 0. NumeroProcessoHasValue tells a missing number apart from a
				' stored 0.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
			    SetColumnValue(Columns.NumeroProcesso, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumeroProcessoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.NumeroProcesso) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.NumeroProcesso, Nothing)
				ElseIf value And Not GetColumnValue(Of Integer?)(Columns.NumeroProcesso).HasValue() Then
				    SetColumnValue(Columns.NumeroProcesso, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Text property over the NIF column. Columns.Nif holds the uppercase column name "NIF",
		''' while the property and its XML attribute are spelled Nif.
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
		''' The Inicial columns sit beside columns of the same name without the suffix, such as
		''' ValorAnosAnteriores. Each is a separate column, and nothing in this class copies one
		''' into the other.
		''' </summary>
		<XmlAttribute("ValorAnosAnterioresInicial")> _
		Public Property ValorAnosAnterioresInicial() As Double
			Get
				' NULL reads as 0.0, the same as a stored zero amount. Use
				' ValorAnosAnterioresInicialHasValue when the difference matters.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.ValorAnosAnterioresInicial)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.ValorAnosAnterioresInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorAnosAnterioresInicialHasValue() As Boolean
			Get
				' A stored 0.0 gives True here and a NULL gives False, while the Double getter
				' above returns 0.0 for both.
				Return Not GetColumnValue(Of Double?)(Columns.ValorAnosAnterioresInicial) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.ValorAnosAnterioresInicial, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.ValorAnosAnterioresInicial).HasValue() Then
				    ' The placeholder 0 lands in a Double column and reads back as 0.0.
				    SetColumnValue(Columns.ValorAnosAnterioresInicial, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Integer, unlike the Double NumeroAnosAnteriores. With Option Strict Off, assigning that
		''' Double to this property compiles and rounds to the nearest even value on ties: 2.5
		''' becomes 2 and 3.5 becomes 4.
		''' </summary>
		<XmlAttribute("NumeroAnosAnterioresInicial")> _
		Public Property NumeroAnosAnterioresInicial() As Integer
			Get
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroAnosAnterioresInicial)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
			    SetColumnValue(Columns.NumeroAnosAnterioresInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumeroAnosAnterioresInicialHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.NumeroAnosAnterioresInicial) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.NumeroAnosAnterioresInicial, Nothing)
				ElseIf value And Not GetColumnValue(Of Integer?)(Columns.NumeroAnosAnterioresInicial).HasValue() Then
				    SetColumnValue(Columns.NumeroAnosAnterioresInicial, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("RendimentosAnoInicial")> _
		Public Property RendimentosAnoInicial() As Double
			Get
				' Same Double? read as ValorAnosAnterioresInicial: a NULL column becomes 0.0.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.RendimentosAnoInicial)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.RendimentosAnoInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property RendimentosAnoInicialHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.RendimentosAnoInicial) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.RendimentosAnoInicial, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.RendimentosAnoInicial).HasValue() Then
				    SetColumnValue(Columns.RendimentosAnoInicial, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("RetencaoAnoInicial")> _
		Public Property RetencaoAnoInicial() As Double
			Get
				' Example: a stored 123.45 comes back as 123.45. A NULL comes back as 0.0, with
				' RetencaoAnoInicialHasValue False.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.RetencaoAnoInicial)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.RetencaoAnoInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property RetencaoAnoInicialHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.RetencaoAnoInicial) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.RetencaoAnoInicial, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.RetencaoAnoInicial).HasValue() Then
				    SetColumnValue(Columns.RetencaoAnoInicial, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("ContribuicoesCGAInicial")> _
		Public Property ContribuicoesCGAInicial() As Double
			Get
				' Independent of ContribuicoesCGA at index 24. Setting one leaves the other
				' unchanged, and neither is derived from the other here.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesCGAInicial)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.ContribuicoesCGAInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ContribuicoesCGAInicialHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.ContribuicoesCGAInicial) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.ContribuicoesCGAInicial, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.ContribuicoesCGAInicial).HasValue() Then
				    SetColumnValue(Columns.ContribuicoesCGAInicial, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("ContribuicoesSSInicial")> _
		Public Property ContribuicoesSSInicial() As Double
			Get
				' Reads only the Inicial column at index 15. ContribuicoesSS at index 25 is read
				' by its own property.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesSSInicial)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.ContribuicoesSSInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ContribuicoesSSInicialHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.ContribuicoesSSInicial) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.ContribuicoesSSInicial, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.ContribuicoesSSInicial).HasValue() Then
				    SetColumnValue(Columns.ContribuicoesSSInicial, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("ContribuicoesADSEInicial")> _
		Public Property ContribuicoesADSEInicial() As Double
			Get
				' NULL becomes 0.0 here. ContribuicoesADSEInicialHasValue is the check that tells
				' the two cases apart.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesADSEInicial)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.ContribuicoesADSEInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ContribuicoesADSEInicialHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.ContribuicoesADSEInicial) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.ContribuicoesADSEInicial, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.ContribuicoesADSEInicial).HasValue() Then
				    SetColumnValue(Columns.ContribuicoesADSEInicial, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("QuotizacaoSindicatosInicial")> _
		Public Property QuotizacaoSindicatosInicial() As Double
			Get
				' Last of the Inicial amounts, at index 17. Its partner without the suffix,
				' QuotizacaoSindicatos, is at 27.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatosInicial)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.QuotizacaoSindicatosInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property QuotizacaoSindicatosInicialHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatosInicial) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.QuotizacaoSindicatosInicial, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatosInicial).HasValue() Then
				    SetColumnValue(Columns.QuotizacaoSindicatosInicial, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("TipoRendimentoInicial")> _
		Public Property TipoRendimentoInicial() As String
			Get
				' Returns Nothing for a NULL column. The 50-character limit for this column is the
				' one declared in GetTableSchema.
				Return GetColumnValue(Of String)(Columns.TipoRendimentoInicial)
			End Get
			Set(ByVal value As String)
			    SetColumnValue(Columns.TipoRendimentoInicial, value)
			End Set
		End Property
		
		<XmlAttribute("LocalRendimentoInicial")> _
		Public Property LocalRendimentoInicial() As String
			Get
				' Text over LocalRendimentoInicial at index 19, the last of the Inicial group.
				Return GetColumnValue(Of String)(Columns.LocalRendimentoInicial)
			End Get
			Set(ByVal value As String)
			    SetColumnValue(Columns.LocalRendimentoInicial, value)
			End Set
		End Property
		
		<XmlAttribute("ValorAnosAnteriores")> _
		Public Property ValorAnosAnteriores() As Double
			Get
				' Like every amount column here, NULL reads as 0.0. Sums over these properties
				' therefore count a NULL as zero.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.ValorAnosAnteriores)
				If Not prop.HasValue Then
					Return 0.0
				Else
					' Example: ValorAnosAnteriores NULL and RendimentosAno 1000.5 add up to 1000.5
					' when summed through these properties, because the NULL arrives as 0.0.
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.ValorAnosAnteriores, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorAnosAnterioresHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.ValorAnosAnteriores) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.ValorAnosAnteriores, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.ValorAnosAnteriores).HasValue() Then
				    SetColumnValue(Columns.ValorAnosAnteriores, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Stored as a Double, unlike NumeroAnosAnterioresInicial, which is an Integer. The Insert
		''' and Update parameters follow the same split.
		''' </summary>
		<XmlAttribute("NumeroAnosAnteriores")> _
		Public Property NumeroAnosAnteriores() As Double
			Get
				' Read as Double?, matching the Double column at index 21, so fractional counts
				' survive the read.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.NumeroAnosAnteriores)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    ' The setter takes a Double, so values such as 1.5 are stored unchanged, unlike
			    ' NumeroAnosAnterioresInicial.
			    SetColumnValue(Columns.NumeroAnosAnteriores, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumeroAnosAnterioresHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.NumeroAnosAnteriores) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.NumeroAnosAnteriores, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.NumeroAnosAnteriores).HasValue() Then
				    SetColumnValue(Columns.NumeroAnosAnteriores, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("RendimentosAno")> _
		Public Property RendimentosAno() As Double
			Get
				' Separate from RendimentosAnoInicial at index 12. This getter reads only the
				' column without the suffix.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.RendimentosAno)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.RendimentosAno, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property RendimentosAnoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.RendimentosAno) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.RendimentosAno, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.RendimentosAno).HasValue() Then
				    SetColumnValue(Columns.RendimentosAno, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("RetencaoAno")> _
		Public Property RetencaoAno() As Double
			Get
				' NULL reads as 0.0. RetencaoAnoHasValue tells a missing amount apart from a
				' stored zero.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.RetencaoAno)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.RetencaoAno, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property RetencaoAnoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.RetencaoAno) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.RetencaoAno, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.RetencaoAno).HasValue() Then
				    SetColumnValue(Columns.RetencaoAno, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("ContribuicoesCGA")> _
		Public Property ContribuicoesCGA() As Double
			Get
				' Reads ContribuicoesCGA at index 24, not its Inicial partner at 14.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesCGA)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.ContribuicoesCGA, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ContribuicoesCGAHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.ContribuicoesCGA) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.ContribuicoesCGA, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.ContribuicoesCGA).HasValue() Then
				    SetColumnValue(Columns.ContribuicoesCGA, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("ContribuicoesSS")> _
		Public Property ContribuicoesSS() As Double
			Get
				' Same NULL-as-0.0 rule as the other amounts. ContribuicoesSSHasValue gives the
				' raw state.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesSS)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.ContribuicoesSS, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ContribuicoesSSHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.ContribuicoesSS) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.ContribuicoesSS, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.ContribuicoesSS).HasValue() Then
				    SetColumnValue(Columns.ContribuicoesSS, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("ContribuicoesADSE")> _
		Public Property ContribuicoesADSE() As Double
			Get
				' Reads index 26. Its Inicial partner ContribuicoesADSEInicial is at 16.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.ContribuicoesADSE)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.ContribuicoesADSE, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ContribuicoesADSEHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.ContribuicoesADSE) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.ContribuicoesADSE, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.ContribuicoesADSE).HasValue() Then
				    SetColumnValue(Columns.ContribuicoesADSE, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("QuotizacaoSindicatos")> _
		Public Property QuotizacaoSindicatos() As Double
			Get
				' Last of the amounts without the suffix, at index 27. NULL reads as 0.0.
				Dim prop As Double? = GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatos)
				If Not prop.HasValue Then
					Return 0.0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
			    SetColumnValue(Columns.QuotizacaoSindicatos, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property QuotizacaoSindicatosHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatos) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.QuotizacaoSindicatos, Nothing)
				ElseIf value And Not GetColumnValue(Of Double?)(Columns.QuotizacaoSindicatos).HasValue() Then
				    SetColumnValue(Columns.QuotizacaoSindicatos, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("TipoRendimento")> _
		Public Property TipoRendimento() As String
			Get
				' Read as String with no fallback. A NULL column gives Nothing, so string members
				' called on the result need a Nothing check first.
				Return GetColumnValue(Of String)(Columns.TipoRendimento)
			End Get
			Set(ByVal value As String)
			    SetColumnValue(Columns.TipoRendimento, value)
			End Set
		End Property
		
		<XmlAttribute("LocalRendimento")> _
		Public Property LocalRendimento() As String
			Get
				' Text over LocalRendimento at index 29, the partner of LocalRendimentoInicial at
				' 19.
				Return GetColumnValue(Of String)(Columns.LocalRendimento)
			End Get
			Set(ByVal value As String)
			    SetColumnValue(Columns.LocalRendimento, value)
			End Set
		End Property
		
		<XmlAttribute("Utilizador")> _
		Public Property Utilizador() As String
			Get
				' Holds only what callers assign. Insert and Update fill it from varUtilizador,
				' which is separate from the user name they pass to Save.
				Return GetColumnValue(Of String)(Columns.Utilizador)
			End Get
			Set(ByVal value As String)
			    SetColumnValue(Columns.Utilizador, value)
			End Set
		End Property
		
		<XmlAttribute("NomeFicheiro")> _
		Public Property NomeFicheiro() As String
			Get
				' Nothing for a NULL column. The name is not derived from or checked against the
				' Ficheiro content.
				Return GetColumnValue(Of String)(Columns.NomeFicheiro)
			End Get
			Set(ByVal value As String)
			    SetColumnValue(Columns.NomeFicheiro, value)
			End Set
		End Property
		
		''' <summary>
		''' Binary column declared with MaxLength Int32.MaxValue, so the whole file content is held
		''' in this byte array. XmlSerializer writes a byte array attribute as base64 text, so the
		''' serialized record grows by about a third of the file size.
		''' </summary>
		<XmlAttribute("Ficheiro")> _
		Public Property Ficheiro() As Byte()
			Get
				' Returns the array held by the record, or Nothing when the column is NULL. No
				' HasValue pair exists because Nothing already marks NULL.
				Return GetColumnValue(Of Byte())(Columns.Ficheiro)
			End Get
			Set(ByVal value As Byte())
			    ' Nothing stores NULL. An array of length 0 is still an array, not Nothing, so it
			    ' is passed on as a value.
			    SetColumnValue(Columns.Ficheiro, value)
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A NULL date reads as 1 January 1900, not DateTime.MinValue. A NULL and a stored
				' 1900-01-01 read the same, so date comparisons should check CreatedOnHasValue
				' first.
				Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				' The fallback is a new DateTime built on each read, at midnight with
				' DateTimeKind.Unspecified.
				If Not prop.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As DateTime)
			    ' Any DateTime is accepted, including its time of day. A 1900-01-01 written here
			    ' cannot be told from NULL through this getter.
			    SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				' True when the stored date is not NULL. CreatedOn returns 1900-01-01 for both
				' cases.
				Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue() Then
				    ' The placeholder written for True is the same 1900-01-01 the getter returns
				    ' for NULL. Reading straight after setting True gives the same date as before,
				    ' but the column is no longer NULL.
				    SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Text with no fallback. Insert and Update assign it from varCreatedBy,
				' independently of the name they pass to Save.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
			    SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not prop.HasValue Then
					' Same 1900-01-01 fallback as CreatedOn. Use ModifiedOnHasValue to tell it
					' apart from NULL.
					Return New DateTime(1900, 1, 1)
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As DateTime)
			    ' Stores the given date. Writing a value here also makes ModifiedOnHasValue read
			    ' True from then on.
			    SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				' Reads the raw nullable column, because ModifiedOn has already replaced NULL with
				' 1900-01-01.
				Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    ' False writes NULL, and ModifiedOn then reads 1900-01-01 until a new date is
				    ' set.
				    SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue() Then
				    SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				' Text audit column of 250 characters. Nothing written here stores NULL.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
			    SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not prop.HasValue Then
					' Same 1900-01-01 fallback. A record whose DeletedOn reads 1900-01-01 may just
					' have a NULL column, so check DeletedOnHasValue.
					Return New DateTime(1900, 1, 1)
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As DateTime)
			    ' Setting DeletedOn only stores a date. This class has no code that removes or
			    ' hides a row because of it.
			    SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing
			End Get
			Set (ByVal value As Boolean)
				If Not value Then
				    SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And Not GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue() Then
				    ' Example: with DeletedOn NULL, setting DeletedOnHasValue to True stores
				    ' 1900-01-01, and DeletedOnHasValue then reads True.
				    SetColumnValue(Columns.DeletedOn, new DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				' Text audit column of 250 characters. A NULL column reads as Nothing.
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
			    SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		#End Region
		
		#Region "Shared Methods"
		''' <summary>
		''' Creates and saves one new row. There is no key argument because PK_FicheiroIRSValoresLOG
		''' is declared AutoIncrement and is filled by the database. Value-type arguments always
		''' reach the record as values, so FK_Escola, Ano, the foreign keys, the amounts and the
		''' dates are set to 0 or to the passed date, never left NULL. To keep such a column NULL,
		''' build an instance and set the matching HasValue property to False before saving.
		''' </summary>
		Public Shared Sub Insert(ByVal varTipoLog As String,ByVal varFk_Escola As Integer,ByVal varAno As Integer,ByVal varFk_FicheiroIRS As Integer,ByVal varFk_FicheiroIRSValores As Integer,ByVal varFk_Pessoal As Integer,ByVal varNomeBeneficiario As String,ByVal varNumeroProcesso As Integer,ByVal varNif As String,ByVal varValorAnosAnterioresInicial As Double,ByVal varNumeroAnosAnterioresInicial As Integer,ByVal varRendimentosAnoInicial As Double,ByVal varRetencaoAnoInicial As Double,ByVal varContribuicoesCGAInicial As Double,ByVal varContribuicoesSSInicial As Double,ByVal varContribuicoesADSEInicial As Double,ByVal varQuotizacaoSindicatosInicial As Double,ByVal varTipoRendimentoInicial As String,ByVal varLocalRendimentoInicial As String,ByVal varValorAnosAnteriores As Double,ByVal varNumeroAnosAnteriores As Double,ByVal varRendimentosAno As Double,ByVal varRetencaoAno As Double,ByVal varContribuicoesCGA As Double,ByVal varContribuicoesSS As Double,ByVal varContribuicoesADSE As Double,ByVal varQuotizacaoSindicatos As Double,ByVal varTipoRendimento As String,ByVal varLocalRendimento As String,ByVal varUtilizador As String,ByVal varNomeFicheiro As String,ByVal varFicheiro() As Byte,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
			' A new instance starts marked new, so the Save at the end inserts rather than
			' updates.
			Dim item As New FicheiroIRSValoresLOG()
			
			' Each assignment goes through the property setter, the same SetColumnValue path a
			' caller would use one by one. Their order makes no difference before Save.
			item.TipoLog = varTipoLog
			
			' Integer argument: passing 0 stores 0, so the column is not NULL after the insert.
			item.Fk_Escola = varFk_Escola
			
			item.Ano = varAno
			
			item.Fk_FicheiroIRS = varFk_FicheiroIRS
			
			item.Fk_FicheiroIRSValores = varFk_FicheiroIRSValores
			
			item.Fk_Pessoal = varFk_Pessoal
			
			' String arguments such as varNomeBeneficiario may be Nothing, which leaves that
			' column NULL on the new row.
			item.NomeBeneficiario = varNomeBeneficiario
			
			item.NumeroProcesso = varNumeroProcesso
			
			item.Nif = varNif
			
			' Double argument, so it is assigned as a value. A 0.0 passed here is a stored zero,
			' not NULL.
			item.ValorAnosAnterioresInicial = varValorAnosAnterioresInicial
			
			' Integer parameter for the Integer column. Compare varNumeroAnosAnteriores below,
			' which is a Double.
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
			
			' Double parameter matching the Double column, so a value such as 1.5 is assigned as
			' is.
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
			
			item.NomeFicheiro = varNomeFicheiro
			
			' Nothing leaves the binary column NULL. Arrays of any length are accepted, since the
			' schema sets the largest length.
			item.Ficheiro = varFicheiro
			
			' A DateTime parameter cannot hold Nothing. A caller passing Nothing gets
			' DateTime.MinValue, 1 January 0001, and that date is what is assigned.
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			' ModifiedOn is assigned on the new row from varModifiedOn like any other column, even
			' though the row is only now being created.
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			' Whatever date is passed is stored on the new row. This helper offers no way to leave
			' DeletedOn NULL.
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
		    ' The user name given to Save comes from the current ASP.NET request when there is
		    ' one, and otherwise from the thread's principal. This lets the same helper run both
		    ' from pages and from code outside a request.
		    If System.Web.HttpContext.Current IsNot Nothing Then
                ' Save receives only the identity name as a string, read at the moment of this
                ' call.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a request, the name comes from the principal attached to the current
                ' thread.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
		''' <summary>
		''' Assigns every column of the row named by varPk_FicheiroIRSValoresLOG from the arguments.
		''' The stored row is not read first, so a caller that wants to keep a column unchanged must
		''' pass its current value. Integer, Double and DateTime arguments cannot be Nothing, so
		''' this helper never writes NULL to those columns. A caller with no value passes 0 or some
		''' date, and that is what gets assigned.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_FicheiroIRSValoresLOG As Integer,ByVal varTipoLog As String,ByVal varFk_Escola As Integer,ByVal varAno As Integer,ByVal varFk_FicheiroIRS As Integer,ByVal varFk_FicheiroIRSValores As Integer,ByVal varFk_Pessoal As Integer,ByVal varNomeBeneficiario As String,ByVal varNumeroProcesso As Integer,ByVal varNif As String,ByVal varValorAnosAnterioresInicial As Double,ByVal varNumeroAnosAnterioresInicial As Integer,ByVal varRendimentosAnoInicial As Double,ByVal varRetencaoAnoInicial As Double,ByVal varContribuicoesCGAInicial As Double,ByVal varContribuicoesSSInicial As Double,ByVal varContribuicoesADSEInicial As Double,ByVal varQuotizacaoSindicatosInicial As Double,ByVal varTipoRendimentoInicial As String,ByVal varLocalRendimentoInicial As String,ByVal varValorAnosAnteriores As Double,ByVal varNumeroAnosAnteriores As Double,ByVal varRendimentosAno As Double,ByVal varRetencaoAno As Double,ByVal varContribuicoesCGA As Double,ByVal varContribuicoesSS As Double,ByVal varContribuicoesADSE As Double,ByVal varQuotizacaoSindicatos As Double,ByVal varTipoRendimento As String,ByVal varLocalRendimento As String,ByVal varUtilizador As String,ByVal varNomeFicheiro As String,ByVal varFicheiro() As Byte,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
			' Built with the parameterless constructor, so defaults are applied and the object
			' starts marked new. Every default is then replaced by the assignments below.
			Dim item As New FicheiroIRSValoresLOG()
			
				' This key picks which row the update targets. It must be the key of an existing
				' row, because the row is not loaded to check.
				item.Pk_FicheiroIRSValoresLOG = varPk_FicheiroIRSValoresLOG
				
				' String assignments here overwrite. Passing Nothing for varTipoLog assigns NULL
				' rather than keeping the stored text.
				item.TipoLog = varTipoLog
				
				' Value-type arguments are assigned as given, so 0 for varFk_Escola stores 0 in
				' place of any earlier value or NULL.
				item.Fk_Escola = varFk_Escola
				
				item.Ano = varAno
				
				item.Fk_FicheiroIRS = varFk_FicheiroIRS
				
				item.Fk_FicheiroIRSValores = varFk_FicheiroIRSValores
				
				item.Fk_Pessoal = varFk_Pessoal
				
				item.NomeBeneficiario = varNomeBeneficiario
				
				item.NumeroProcesso = varNumeroProcesso
				
				item.Nif = varNif
				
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
				
				item.NomeFicheiro = varNomeFicheiro
				
				' Passing Nothing for varFicheiro assigns NULL to the stored file, because the
				' current content is not read first.
				item.Ficheiro = varFicheiro
				
				' varCreatedOn is assigned as well, so a caller must pass the original creation
				' date to keep it.
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.DeletedOn = varDeletedOn
				
				item.DeletedBy = varDeletedBy
				
				' Set after all the assignments and just before saving, so Save takes the update
				' path for the key assigned above instead of inserting a new row.
				item.IsNew = false
				' Same user-name choice as in Insert: the request user inside ASP.NET, the thread
				' principal elsewhere.
				If System.Web.HttpContext.Current IsNot Nothing Then
                    ' Same identity choice as Insert. Only the name string is handed to Save.
                    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
                Else
                    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
                End If
		End Sub
		
		#End Region
		
		#Region "Columns Struct"
		Public Shared ReadOnly Property Pk_FicheiroIRSValoresLOGColumn() As TableSchema.TableColumn
			Get
				' Position-based lookup: index 0 is the first column added in GetTableSchema.
				' Every index in this region depends on that Add order, so inserting or moving a
				' column there shifts all later indexes.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		''' <summary>
		''' Index 2. Indexes 2 to 6 follow the Add order FK_Escola, Ano, FK_FicheiroIRS,
		''' FK_FicheiroIRSValores, FK_Pessoal, so Ano sits among them at 3.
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
		
		Public Shared ReadOnly Property Fk_FicheiroIRSColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_FicheiroIRSValoresColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
			Get
				' Index 9 only because NIF is the tenth column added in GetTableSchema.
				Return Schema.Columns(9)
			End Get
		End Property
		
		''' <summary>
		''' Index 10 starts the Inicial group. ValorAnosAnterioresColumn at 20, ten places on, is
		''' its partner.
		''' </summary>
		Public Shared ReadOnly Property ValorAnosAnterioresInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		''' <summary>
		''' Index 11 returns an Int32 column, while its partner at 21 is a Double column.
		''' </summary>
		Public Shared ReadOnly Property NumeroAnosAnterioresInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property RendimentosAnoInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property RetencaoAnoInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property ContribuicoesCGAInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property ContribuicoesSSInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property ContribuicoesADSEInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property QuotizacaoSindicatosInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		''' <summary>
		''' Index 18. TipoRendimentoColumn at 28 returns the same-named column without the suffix.
		''' </summary>
		Public Shared ReadOnly Property TipoRendimentoInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property LocalRendimentoInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		''' <summary>
		''' Index 20 begins the ten columns without the suffix, which end with LocalRendimento at
		''' 29.
		''' </summary>
		Public Shared ReadOnly Property ValorAnosAnterioresColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumeroAnosAnterioresColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property
		
		Public Shared ReadOnly Property RendimentosAnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get
		End Property
		
		Public Shared ReadOnly Property RetencaoAnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(23)
			End Get
		End Property
		
		Public Shared ReadOnly Property ContribuicoesCGAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(24)
			End Get
		End Property
		
		Public Shared ReadOnly Property ContribuicoesSSColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(25)
			End Get
		End Property
		
		Public Shared ReadOnly Property ContribuicoesADSEColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(26)
			End Get
		End Property
		
		Public Shared ReadOnly Property QuotizacaoSindicatosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(27)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoRendimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(28)
			End Get
		End Property
		
		Public Shared ReadOnly Property LocalRendimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(29)
			End Get
		End Property
		
		''' <summary>
		''' Index 30, the first column after both groups of ten.
		''' </summary>
		Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(30)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(31)
			End Get
		End Property
		
		''' <summary>
		''' Index 32 is the binary file column. NomeFicheiro sits just before it at 31.
		''' </summary>
		Public Shared ReadOnly Property FicheiroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(32)
			End Get
		End Property
		
		''' <summary>
		''' Index 33 starts the audit columns, in pairs: CreatedOn 33 and CreatedBy 34, ModifiedOn
		''' 35 and ModifiedBy 36, DeletedOn 37 and DeletedBy 38.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(33)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(34)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(35)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(36)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(37)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				' The last index, 38, matches the 39 columns added in GetTableSchema. Adding a
				' column there requires a new index here as well.
				Return Schema.Columns(38)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Column-name strings used by every property getter and setter. Each must be spelled
		''' exactly as the ColumnName set in GetTableSchema: Nif maps to "NIF" and Fk_Escola to
		''' "FK_Escola".
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member. The shared names
			''' alone would not compile.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' The value has an uppercase PK while the field is spelled Pk_. Only the value has to
			''' match the ColumnName set in GetTableSchema.
			''' </summary>
			Public Shared Pk_FicheiroIRSValoresLOG As String = "PK_FicheiroIRSValoresLOG"
			Public Shared TipoLog As String = "TipoLog"
			''' <summary>
			''' "FK_Escola" with an uppercase FK, as for the other three FK_ fields below.
			''' </summary>
			Public Shared Fk_Escola As String = "FK_Escola"
			Public Shared Ano As String = "Ano"
			Public Shared Fk_FicheiroIRS As String = "FK_FicheiroIRS"
			Public Shared Fk_FicheiroIRSValores As String = "FK_FicheiroIRSValores"
			Public Shared Fk_Pessoal As String = "FK_Pessoal"
			Public Shared NomeBeneficiario As String = "NomeBeneficiario"
			Public Shared NumeroProcesso As String = "NumeroProcesso"
			''' <summary>
			''' "NIF" in capitals. Apart from the PK and FK prefixes, this is the only value whose
			''' case differs from its field name.
			''' </summary>
			Public Shared Nif As String = "NIF"
			''' <summary>
			''' From here to DeletedBy, each string equals its field name exactly.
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
			Public Shared Utilizador As String = "Utilizador"
			Public Shared NomeFicheiro As String = "NomeFicheiro"
			''' <summary>
			''' Names the binary column at index 32, read and written as a Byte() by the Ficheiro
			''' property.
			''' </summary>
			Public Shared Ficheiro As String = "Ficheiro"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			''' <summary>
			''' The last of 39 names, one for each column added in GetTableSchema and each index
			''' from 0 to 38.
			''' </summary>
			Public Shared DeletedBy As String = "DeletedBy"
		End Structure
		#End Region
		
	End Class
End Namespace
